Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace TCInHouse

    ''' <summary>
    ''' The generated types that Reference.vb and Reference.DataClasses.vb name and did not hold: the
    ''' completed-event handlers, the event arguments not in Reference.DataClasses.vb, and the enums of the
    ''' service's data classes. Enum members travel by name; frmMakePayment.ProcessPayment.vb fixes their names and,
    ''' where it stores a number (AVX = 0, LITE = 1), their order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.cyviniainc.com/")>  _
    Public Enum PaymentMethods
        ''' <summary>
        ''' Unnumbered, CreditCard gets 0 and Check gets 1, so a field of this type left unset holds
        ''' CreditCard.
        ''' </summary>
        CreditCard
        ''' <summary>
        ''' Inserting a member above Check would move Check to 2. Any code that stores or compares
        ''' the numbers rather than the members would then read a different method.
        ''' </summary>
        Check
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.cyviniainc.com/")>  _
    Public Enum PaymentTypes
        ''' <summary>
        ''' Members number 0 through 11 in declaration order. RentalPayment is 0, LeasePayment is 1,
        ''' and Other, the twelfth, is 11. Inserting a member anywhere but after Other renumbers
        ''' every member below it.
        ''' </summary>
        RentalPayment
        LeasePayment
        ''' <summary>
        ''' The product is carried inside the payment type rather than in a second enum.
        ''' MelvaLorAVXPurchase is 2 and MelvaLorLitePurchase is 3.
        ''' </summary>
        MelvaLorAVXPurchase
        ''' <summary>
        ''' Keep the spelling Lite here, even though LITE appears two members below. The serializer
        ''' matches member names to the service's text case by case, so changing either spelling
        ''' stops that value from reading or writing as the service's text.
        ''' </summary>
        MelvaLorLitePurchase
        NewMelvaLorRental
        NewMelvaLorAVXLease
        NewMelvaLorLITELease
        ''' <summary>
        ''' The three members from here sit at 7, 8 and 9, between the lease members and
        ''' AnnualMaintenance at 10.
        ''' </summary>
        NewCheckGuardService
        CheckGuardServiceRenewal
        CheckGuardRetention
        AnnualMaintenance
        ''' <summary>
        ''' Other, at 11, is the last member. A number above 11 cast into this type is no member,
        ''' and the serializer fails when it comes to write it.
        ''' </summary>
        Other
    End Enum

    ''' <summary>
    ''' Serializable, plus an XmlType namespace shared with the enums above, ties this enum's name
    ''' to the schema the service describes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.cyviniainc.com/")>  _
    Public Enum RegisteredProducts
        ''' <summary>
        ''' AVX is 0 and LITE is 1, the same numbers MelvaLorVersions gives its members of the same
        ''' names. Converting one enum to the other by number therefore keeps the product:
        ''' CType(MelvaLorVersions.LITE, RegisteredProducts) gives 1, which is LITE.
        ''' </summary>
        AVX
        ''' <summary>
        ''' Only two members exist. A number other than 0 or 1 cast to this type has no name for the
        ''' serializer to write.
        ''' </summary>
        LITE
    End Enum

    ''' <summary>
    ''' This type is separate from RegisteredProducts, though its members have the same names and
    ''' numbers. A conversion between the two goes by number, so reordering either enum alone would
    ''' map AVX to LITE.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.cyviniainc.com/")>  _
    Public Enum MelvaLorVersions
        AVX
        ''' <summary>
        ''' A member added to only one of the two enums would have a number with no counterpart in
        ''' the other.
        ''' </summary>
        LITE
    End Enum

    ''' <summary>
    ''' From here on the enums sit in a second XML namespace, distinct from the one the first four
    ''' share. Each enum keeps its namespace so that it stays named as the schema names it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.belmevik.com/")>  _
    Public Enum ProcessorStatusCodes
        ''' <summary>
        ''' Approved, at 0, is the default of this type. A status field that was never filled
        ''' therefore reads as Approved, the same as a real approval.
        ''' </summary>
        Approved
        ''' <summary>
        ''' Declined is 1. Any other name read from a response has no member here and fails
        ''' deserialization.
        ''' </summary>
        Declined
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.belmevik.com/")>  _
    Public Enum RequestStatusCodes
        ''' <summary>
        ''' Success is 0, so an unset request status equals Success. The request status and the
        ''' processor status above are separate enums and are read independently of each other.
        ''' </summary>
        Success
        Failure
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.belmevik.com/")>  _
    Public Enum CurrentModes
        ''' <summary>
        ''' Live is the only member, so every defined value of this type is Live, and the default 0
        ''' is Live as well.
        ''' </summary>
        Live
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.belmevik.com/")>  _
    Public Enum CardTypes
        ''' <summary>
        ''' The card types number 0 to 3 in the order shown, and the first one is both 0 and the
        ''' default.
        ''' </summary>
        VISA
        MC
        DISC
        ''' <summary>
        ''' A card name read from the service that is not one of these four fails to deserialize.
        ''' </summary>
        AMEX
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.belmevik.com/")>  _
    Public Enum AccountTypes
        ''' <summary>
        ''' Checking, at 0, is the only member, so the default and the one defined value coincide.
        ''' </summary>
        Checking
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.belmevik.com/")>  _
    Public Enum CheckTypes
        ''' <summary>
        ''' CompanyCheck is likewise the only member and the default.
        ''' </summary>
        CompanyCheck
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://inhouse.belmevik.com/")>  _
    Public Enum EntryClasses
        ''' <summary>
        ''' CCD is the only member. A field of this type reads as CCD unless an undefined number is
        ''' cast into it.
        ''' </summary>
        CCD
    End Enum

    ''' <summary>
    ''' Carries the outcome of one asynchronous service call. The base class holds the error, the
    ''' cancelled flag and the caller's state; this class adds the returned values and hands out the
    ''' first one as a Double. Every args class that follows has this same shape and differs only in
    ''' name and in the type its Result returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorAVXLeasePriceWithNetworkModuleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the service's return values as an object array. Only index 0 is ever read, through
        ''' Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can build the args. results is
        ''' the array the call returned, and exception is its error, if any.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState, which the check in Result relies on.
            MyBase.New(exception, cancelled, userState)
            ' An array is a reference type, so this assignment keeps the caller's array itself;
            ' this object and whoever built it share the same array.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Read Error and Cancelled first: this getter throws instead of returning a value for a
        ''' failed or cancelled call.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                ' This throws before any element is read. A failed call raises a
                ' TargetInvocationException wrapping Error, and a cancelled call raises an
                ' InvalidOperationException. Only a call that completed without either reaches the
                ' cast.
                Me.RaiseExceptionIfNecessary
                ' CType on an Object goes through VB's runtime conversion. A boxed Double comes
                ' out as is, a numeric string such as "129.5" becomes 129.5 under the current
                ' culture, and Nothing becomes 0. A missing value therefore reads as zero rather
                ' than failing. An empty results array throws IndexOutOfRangeException here.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this class's members instead of into them,
    ''' and DesignerCategory("code") keeps it out of the designer. Neither attribute changes how
    ''' Result behaves.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorAVXLeasePaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result throws for a failed or cancelled call exactly as in the class above, so a handler
        ''' checks Error before reading it.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' A results array holding 0 boxed as Double gives 0.0, and so does one whose first
                ' entry is Nothing. The two cannot be told apart from Result alone.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Each read of Result repeats the error check and the cast. While results is unchanged,
    ''' repeated reads return the same value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorLITELeasePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorLITELeasePriceWithNetworkModuleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' No rounding or currency handling happens here. Whatever number sits at index 0 is passed
        ''' on as it is.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorLITELeasePaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Only index 0 is read. Any further entries the array carries go unused by this
                ' class.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorAVXPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' This Result and the one in the class below return a Double from the same index, yet the
        ''' two classes share no base type beyond AsyncCompletedEventArgs.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorLITEPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                ' A cancelled call throws here even if results holds a value, so a cancelled
                ' call's price is never returned.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNetworkModulePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' userState is the object the caller passed when it started the call. It comes back as
        ''' UserState so the handler can tell apart calls that run at the same time.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVellerelDOXRentalPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' A first entry that is text but not a number, such as "n/a", makes CType throw
                ' InvalidCastException here, after the error check has already passed.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVellerelDOXLeasePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' No value is cached between reads. Each read of Result casts results(0) again.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVellerelDOXLeasePaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' A number boxed as Integer or Decimal also converts here, widening to Double; 12
                ' boxed as Integer reads as 12.0.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVellerelDOXPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' exception is Nothing for a call that succeeded. The base class then reports no Error,
        ''' and the getter goes straight to the cast.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCheckGuardServicePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The contract matches the price classes above: check Error first, then read.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCheckGuardDefaultRetentionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' With one boxed 25.0 and no error, Result gives 25.0. With an error set instead, Result
        ''' throws and the 25.0 is never read.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOtherPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' A negative number at index 0 passes through unchanged, because this class enforces no
        ''' range.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOtherDescriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Here Result is a String. CType of Nothing gives Nothing, not an empty string, so any
        ''' code that displays it has to allow for Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A first entry that is not a string is turned into text by VB's conversion; a
                ' boxed 5.0 reads as "5".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOtherChargesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result here is a String array. The cast does not convert element by element, so
        ''' results(0) has to be a String() or Nothing already, and anything else throws
        ''' InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty String() comes back empty, and Nothing comes back as Nothing. A caller
                ' looping over the result sees zero items in the first case and a
                ' NullReferenceException in the second.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOtherChargePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' The price arrives with no record of which charge was asked for. The handler
                ' matches it to its request itself, for instance through UserState.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsLeasePaidOffCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result is a Boolean. CType of Nothing gives False, and text such as "True" or "false"
        ''' converts by VB rules, so a missing answer reads the same as False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Any nonzero number boxed here converts to True, and 0 converts to False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorSerialNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The text is returned as it is at index 0; it is not trimmed or checked here.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAnnualMaintenancePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' A missing amount reads as 0 here, the same as in the price classes.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCheckGuardPaymentDueCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' The due amount follows the same Double rules, so a zero due and a missing one
                ' cannot be told apart.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCheckGuardRetentionBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result after an error throws on every read; the base class never clears
                ' Error once it is set.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCheckGuardExpirationDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result is a Date. A boxed Date passes through, date text converts using the current
        ''' culture's format, and Nothing gives Date.MinValue, the earliest Date, which a caller can
        ''' mistake for a real date.
        ''' </summary>
        Public ReadOnly Property Result() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' The same date text can convert to different days on machines with different
                ' culture settings, because the conversion follows the current culture.
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRentalPaymentDueCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' The due amount is the Double at index 0, unrounded; nothing here relates it to a
                ' date or period.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMaintenanceExpirationDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The Date contract matches the expiration class above: check Error first, and treat
        ''' Date.MinValue as no date.
        ''' </summary>
        Public ReadOnly Property Result() As Date
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNextRentalPayDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing here strips the time part; the Date keeps whatever time the value
                ' carries.
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBalanceRemainingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing gives 0, so a zero balance and a missing one look alike.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRentalTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The rental type comes back as free text rather than an enum, so no check against
                ' a list of members happens here, unlike the lease type below.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLeaseTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result is the RegisteredProducts enum. A boxed member passes through, Nothing or 0 gives
        ''' AVX, and 1 gives LITE.
        ''' </summary>
        Public ReadOnly Property Result() As RegisteredProducts
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast does not reject a number outside 0 and 1; it yields an enum value that
                ' has no member name.
                Return CType(Me.results(0),RegisteredProducts)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getPaymentAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The string at index 0 is returned as it is, with no splitting or trimming.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Each delegate below sets the handler signature for one completion event: the sender, plus
    ''' the args type whose Result the handler reads.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ProcessPaymentCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessPaymentCompletedEventArgs)

    ''' <summary>
    ''' The card and check completions each have their own args type, so their handlers receive
    ''' different classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub PayFuseProcessCardCompletedEventHandler(ByVal sender As Object, ByVal e As PayFuseProcessCardCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub PayFuseProcessCheckCompletedEventHandler(ByVal sender As Object, ByVal e As PayFuseProcessCheckCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub RenewAnnualMaintenanceCompletedEventHandler(ByVal sender As Object, ByVal e As RenewAnnualMaintenanceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub RenewRentalCompletedEventHandler(ByVal sender As Object, ByVal e As RenewRentalCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub RenewLeaseCompletedEventHandler(ByVal sender As Object, ByVal e As RenewLeaseCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub RenewCheckGuardCompletedEventHandler(ByVal sender As Object, ByVal e As RenewCheckGuardCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub AddCheckGuardRetentionCompletedEventHandler(ByVal sender As Object, ByVal e As AddCheckGuardRetentionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorRentalPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorRentalPriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorAVXLeasePriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorAVXLeasePriceCompletedEventArgs)

    ''' <summary>
    ''' This handler receives the args class defined first above, whose Result is a Double.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorAVXLeasePriceWithNetworkModuleCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorAVXLeasePriceWithNetworkModuleCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorAVXLeasePaymentCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorAVXLeasePaymentCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorLITELeasePriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorLITELeasePriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorLITELeasePriceWithNetworkModuleCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorLITELeasePriceWithNetworkModuleCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorLITELeasePaymentCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorLITELeasePaymentCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorAVXPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorAVXPriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorLITEPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorLITEPriceCompletedEventArgs)

    ''' <summary>
    ''' The price handlers from here down to the default retention all read a Double Result, with 0
    ''' standing for a missing value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetNetworkModulePriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetNetworkModulePriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetVellerelDOXRentalPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetVellerelDOXRentalPriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetVellerelDOXLeasePriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetVellerelDOXLeasePriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetVellerelDOXLeasePaymentCompletedEventHandler(ByVal sender As Object, ByVal e As GetVellerelDOXLeasePaymentCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetVellerelDOXPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetVellerelDOXPriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCheckGuardServicePriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckGuardServicePriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCheckGuardDefaultRetentionCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckGuardDefaultRetentionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetOtherPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetOtherPriceCompletedEventArgs)

    ''' <summary>
    ''' This handler reads a String Result, and one next to it reads a String array; both can be
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetOtherDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As GetOtherDescriptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetOtherChargesCompletedEventHandler(ByVal sender As Object, ByVal e As GetOtherChargesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetOtherChargePriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetOtherChargePriceCompletedEventArgs)

    ''' <summary>
    ''' This handler receives the Boolean-returning args, where False also covers a missing answer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsLeasePaidOffCompletedEventHandler(ByVal sender As Object, ByVal e As IsLeasePaidOffCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMelvaLorSerialNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetMelvaLorSerialNumberCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetAnnualMaintenancePriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetAnnualMaintenancePriceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCheckGuardPaymentDueCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckGuardPaymentDueCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCheckGuardRetentionBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckGuardRetentionBalanceCompletedEventArgs)

    ''' <summary>
    ''' This handler and the two other date handlers below read a Date Result and need to allow for
    ''' Date.MinValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCheckGuardExpirationDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckGuardExpirationDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetRentalPaymentDueCompletedEventHandler(ByVal sender As Object, ByVal e As GetRentalPaymentDueCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMaintenanceExpirationDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetMaintenanceExpirationDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetNextRentalPayDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetNextRentalPayDateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetBalanceRemainingCompletedEventHandler(ByVal sender As Object, ByVal e As GetBalanceRemainingCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetRentalTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetRentalTypeCompletedEventArgs)

    ''' <summary>
    ''' The lease-type handler reads an enum, not text, unlike the rental-type handler above it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLeaseTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetLeaseTypeCompletedEventArgs)

    ''' <summary>
    ''' The lower-case g matches the args class name. VB names are case-insensitive, so
    ''' GetPaymentAddressCompletedEventHandler written elsewhere refers to this same delegate, and
    ''' no second type with that spelling can be declared in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub getPaymentAddressCompletedEventHandler(ByVal sender As Object, ByVal e As getPaymentAddressCompletedEventArgs)

End Namespace
