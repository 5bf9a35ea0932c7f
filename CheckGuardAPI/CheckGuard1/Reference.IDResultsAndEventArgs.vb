' Holds the response record and completion types for an asynchronous SOAP service client.
' IDResults is an XML-serializable record whose properties read and write private fields, and it
' is one of the values the completion events deliver. Each CompletedEventArgs class keeps the
' object array produced by one operation. It lets the base class rethrow any stored error or
' cancellation, then casts the array's first element to that operation's result type. The
' delegates give handlers the matching signature, and the two enums are serialized by member name
' in the same XML namespace as IDResults.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CheckGuard1
    
    ''' <summary>
    ''' XmlTypeAttribute puts the type in the service's XML namespace so XmlSerializer matches
    ''' incoming elements to it. XmlSerializer fills the record through the public read/write
    ''' properties, while SerializableAttribute lets binary serialization copy the private fields
    ''' directly. Neither path runs any validation, so each value arrives as the response carried
    ''' it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cyviniainc.com/CheckGuard")>  _
    Public Class IDResults
        
        ''' <summary>
        ''' These are the private backing fields, one per public property. XmlSerializer ignores
        ''' them because they are private, so renaming one leaves the XML unchanged. Renaming one
        ''' does change the member names that binary serialization writes.
        ''' </summary>
        Private dataReceivedField As String
        
        ''' <summary>
        ''' A string field stays Nothing when the response omits its element, but an empty element
        ''' yields an empty string. A caller testing whether a value came back should check for both
        ''' cases.
        ''' </summary>
        Private errorCodeField As String
        
        Private referenceNoField As String
        
        Private transactionIDField As String
        
        ''' <summary>
        ''' Scores are kept as strings rather than numbers, so any numeric comparison needs a parse
        ''' step by the caller. An absent element leaves Nothing here, not zero.
        ''' </summary>
        Private authScoreField As String
        
        Private checkPointScoreField As String
        
        ''' <summary>
        ''' From here on, most fields come in pairs: a ...Result string and a ...ResultMessage
        ''' string with the same prefix. Each is stored on its own, and nothing in the class keeps a
        ''' pair consistent when only one side is set.
        ''' </summary>
        Private primaryResultField As String
        
        Private primaryResultMessageField As String
        
        Private addressVerificationResultField As String
        
        Private addressVerificationResultMessageField As String
        
        Private addressUnitMismatchResultField As String
        
        Private addressUnitMismatchResultMessageField As String
        
        Private phoneVerificationResultField As String
        
        Private phoneVerificationResultMessageField As String
        
        Private phoneUnitMismatchResultField As String
        
        Private phoneUnitMismatchResultMessageField As String
        
        Private addressTypeResultField As String
        
        Private addressTypeResultMessageField As String
        
        Private addressHighRiskResultField As String
        
        Private addressHighRiskResultMessageField As String
        
        Private phoneHighRiskResultField As String
        
        Private phoneHighRiskResultMessageField As String
        
        Private socialSecurityNumberResultField As String
        
        Private socialSecurityNumberResultMessageField As String
        
        ''' <summary>
        ''' Integer fields start at 0 and stay 0 when the response omits the element. Callers
        ''' therefore cannot tell an absent count from a real count of zero.
        ''' </summary>
        Private addressVerificationResidentialMatchesField As Integer
        
        Private addressVerificationBusinessMatchesField As Integer
        
        Private phoneVerificationResidentialMatchesField As Integer
        
        Private phoneVerificationBusinessMatchesField As Integer
        
        ''' <summary>
        ''' This code string has no paired message field, unlike the ...Result strings above.
        ''' </summary>
        Private cOAResultCodeField As String
        
        ''' <summary>
        ''' The Num... counts are separate integers, and nothing here ties them to the length of any
        ''' array property. For example, NumSSNDetailRecords = 3 with an SSNDetails array of two
        ''' elements is accepted as is. A loop bounded by the count would then throw
        ''' IndexOutOfRangeException at index 2, so bound loops by the array's Length instead.
        ''' </summary>
        Private numResidentialAddressDetailRecordsField As Integer
        
        Private numBusinessAddressDetailRecordsField As Integer
        
        Private numAddressHighRiskDetailRecordsField As Integer
        
        Private numAddressHighRiskDescriptionRecordsField As Integer
        
        Private numResidentialPhoneDetailRecordsField As Integer
        
        Private numBusinessPhoneDetailRecordsField As Integer
        
        Private numPhoneHighRiskDetailRecordsField As Integer
        
        Private numPhoneHighRiskDescriptionRecordsField As Integer
        
        Private numSSNDetailRecordsField As Integer
        
        Private numCOARecordsField As Integer
        
        Private numCOADescriptionRecordsField As Integer
        
        ''' <summary>
        ''' The DL code and message follow the same code-plus-message pattern as the pairs above,
        ''' again with no link enforced between the two.
        ''' </summary>
        Private dLResultCodeField As String
        
        Private dLResultMessageField As String
        
        ''' <summary>
        ''' Level1ModelScore is an Integer while AuthScore and CheckPointScore are strings. The two
        ''' kinds of score therefore need different handling when compared or displayed.
        ''' </summary>
        Private level1ModelScoreField As Integer
        
        Private level1ModelIndicatorField As String
        
        ''' <summary>
        ''' An array field is Nothing when the response carries no such list. Callers should test
        ''' for Nothing and check Length before indexing any of these arrays.
        ''' </summary>
        Private previousAddressesField() As PreviousAddresses
        
        Private sSNDetailsField() As SSNDetail
        
        ''' <summary>
        ''' A single nested object stays Nothing when its element is absent. DLDetails,
        ''' SSNValidation and SSNIssue each need a Nothing check before their members are read.
        ''' </summary>
        Private dLDetailsField As DLDetail
        
        Private sSNValidationField As SSNValidation
        
        Private sSNIssueField As SSNIssue
        
        Private securityQuestionsField() As Questions
        
        ''' <summary>
        ''' Each property is a plain pass-through: Get returns the field and Set stores the value.
        ''' There is no validation, conversion or change notification, so code that must notice
        ''' edits has to compare values itself.
        ''' </summary>
        Public Property DataReceived() As String
            Get
                Return Me.dataReceivedField
            End Get
            Set
                Me.dataReceivedField = value
            End Set
        End Property
        
        Public Property ErrorCode() As String
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property
        
        Public Property ReferenceNo() As String
            Get
                Return Me.referenceNoField
            End Get
            Set
                Me.referenceNoField = value
            End Set
        End Property
        
        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        Public Property AuthScore() As String
            Get
                Return Me.authScoreField
            End Get
            Set
                Me.authScoreField = value
            End Set
        End Property
        
        Public Property CheckPointScore() As String
            Get
                Return Me.checkPointScoreField
            End Get
            Set
                Me.checkPointScoreField = value
            End Set
        End Property
        
        Public Property PrimaryResult() As String
            Get
                Return Me.primaryResultField
            End Get
            Set
                Me.primaryResultField = value
            End Set
        End Property
        
        Public Property PrimaryResultMessage() As String
            Get
                Return Me.primaryResultMessageField
            End Get
            Set
                Me.primaryResultMessageField = value
            End Set
        End Property
        
        Public Property AddressVerificationResult() As String
            Get
                Return Me.addressVerificationResultField
            End Get
            Set
                Me.addressVerificationResultField = value
            End Set
        End Property
        
        Public Property AddressVerificationResultMessage() As String
            Get
                Return Me.addressVerificationResultMessageField
            End Get
            Set
                Me.addressVerificationResultMessageField = value
            End Set
        End Property
        
        Public Property AddressUnitMismatchResult() As String
            Get
                Return Me.addressUnitMismatchResultField
            End Get
            Set
                Me.addressUnitMismatchResultField = value
            End Set
        End Property
        
        Public Property AddressUnitMismatchResultMessage() As String
            Get
                Return Me.addressUnitMismatchResultMessageField
            End Get
            Set
                Me.addressUnitMismatchResultMessageField = value
            End Set
        End Property
        
        Public Property PhoneVerificationResult() As String
            Get
                Return Me.phoneVerificationResultField
            End Get
            Set
                Me.phoneVerificationResultField = value
            End Set
        End Property
        
        Public Property PhoneVerificationResultMessage() As String
            Get
                Return Me.phoneVerificationResultMessageField
            End Get
            Set
                Me.phoneVerificationResultMessageField = value
            End Set
        End Property
        
        Public Property PhoneUnitMismatchResult() As String
            Get
                Return Me.phoneUnitMismatchResultField
            End Get
            Set
                Me.phoneUnitMismatchResultField = value
            End Set
        End Property
        
        Public Property PhoneUnitMismatchResultMessage() As String
            Get
                Return Me.phoneUnitMismatchResultMessageField
            End Get
            Set
                Me.phoneUnitMismatchResultMessageField = value
            End Set
        End Property
        
        Public Property AddressTypeResult() As String
            Get
                Return Me.addressTypeResultField
            End Get
            Set
                Me.addressTypeResultField = value
            End Set
        End Property
        
        Public Property AddressTypeResultMessage() As String
            Get
                Return Me.addressTypeResultMessageField
            End Get
            Set
                Me.addressTypeResultMessageField = value
            End Set
        End Property
        
        Public Property AddressHighRiskResult() As String
            Get
                Return Me.addressHighRiskResultField
            End Get
            Set
                Me.addressHighRiskResultField = value
            End Set
        End Property
        
        Public Property AddressHighRiskResultMessage() As String
            Get
                Return Me.addressHighRiskResultMessageField
            End Get
            Set
                Me.addressHighRiskResultMessageField = value
            End Set
        End Property
        
        Public Property PhoneHighRiskResult() As String
            Get
                Return Me.phoneHighRiskResultField
            End Get
            Set
                Me.phoneHighRiskResultField = value
            End Set
        End Property
        
        Public Property PhoneHighRiskResultMessage() As String
            Get
                Return Me.phoneHighRiskResultMessageField
            End Get
            Set
                Me.phoneHighRiskResultMessageField = value
            End Set
        End Property
        
        Public Property SocialSecurityNumberResult() As String
            Get
                Return Me.socialSecurityNumberResultField
            End Get
            Set
                Me.socialSecurityNumberResultField = value
            End Set
        End Property
        
        Public Property SocialSecurityNumberResultMessage() As String
            Get
                Return Me.socialSecurityNumberResultMessageField
            End Get
            Set
                Me.socialSecurityNumberResultMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The four match counts are independent integers. Nothing here requires the residential
        ''' and business figures to add up to any total or to agree with the Num... record counts.
        ''' </summary>
        Public Property AddressVerificationResidentialMatches() As Integer
            Get
                Return Me.addressVerificationResidentialMatchesField
            End Get
            Set
                Me.addressVerificationResidentialMatchesField = value
            End Set
        End Property
        
        Public Property AddressVerificationBusinessMatches() As Integer
            Get
                Return Me.addressVerificationBusinessMatchesField
            End Get
            Set
                Me.addressVerificationBusinessMatchesField = value
            End Set
        End Property
        
        Public Property PhoneVerificationResidentialMatches() As Integer
            Get
                Return Me.phoneVerificationResidentialMatchesField
            End Get
            Set
                Me.phoneVerificationResidentialMatchesField = value
            End Set
        End Property
        
        Public Property PhoneVerificationBusinessMatches() As Integer
            Get
                Return Me.phoneVerificationBusinessMatchesField
            End Get
            Set
                Me.phoneVerificationBusinessMatchesField = value
            End Set
        End Property
        
        Public Property COAResultCode() As String
            Get
                Return Me.cOAResultCodeField
            End Get
            Set
                Me.cOAResultCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each record count is readable and writable by any caller. Setting one here does not
        ''' resize or create the related array.
        ''' </summary>
        Public Property NumResidentialAddressDetailRecords() As Integer
            Get
                Return Me.numResidentialAddressDetailRecordsField
            End Get
            Set
                Me.numResidentialAddressDetailRecordsField = value
            End Set
        End Property
        
        Public Property NumBusinessAddressDetailRecords() As Integer
            Get
                Return Me.numBusinessAddressDetailRecordsField
            End Get
            Set
                Me.numBusinessAddressDetailRecordsField = value
            End Set
        End Property
        
        Public Property NumAddressHighRiskDetailRecords() As Integer
            Get
                Return Me.numAddressHighRiskDetailRecordsField
            End Get
            Set
                Me.numAddressHighRiskDetailRecordsField = value
            End Set
        End Property
        
        Public Property NumAddressHighRiskDescriptionRecords() As Integer
            Get
                Return Me.numAddressHighRiskDescriptionRecordsField
            End Get
            Set
                Me.numAddressHighRiskDescriptionRecordsField = value
            End Set
        End Property
        
        Public Property NumResidentialPhoneDetailRecords() As Integer
            Get
                Return Me.numResidentialPhoneDetailRecordsField
            End Get
            Set
                Me.numResidentialPhoneDetailRecordsField = value
            End Set
        End Property
        
        Public Property NumBusinessPhoneDetailRecords() As Integer
            Get
                Return Me.numBusinessPhoneDetailRecordsField
            End Get
            Set
                Me.numBusinessPhoneDetailRecordsField = value
            End Set
        End Property
        
        Public Property NumPhoneHighRiskDetailRecords() As Integer
            Get
                Return Me.numPhoneHighRiskDetailRecordsField
            End Get
            Set
                Me.numPhoneHighRiskDetailRecordsField = value
            End Set
        End Property
        
        Public Property NumPhoneHighRiskDescriptionRecords() As Integer
            Get
                Return Me.numPhoneHighRiskDescriptionRecordsField
            End Get
            Set
                Me.numPhoneHighRiskDescriptionRecordsField = value
            End Set
        End Property
        
        Public Property NumSSNDetailRecords() As Integer
            Get
                Return Me.numSSNDetailRecordsField
            End Get
            Set
                Me.numSSNDetailRecordsField = value
            End Set
        End Property
        
        Public Property NumCOARecords() As Integer
            Get
                Return Me.numCOARecordsField
            End Get
            Set
                Me.numCOARecordsField = value
            End Set
        End Property
        
        Public Property NumCOADescriptionRecords() As Integer
            Get
                Return Me.numCOADescriptionRecordsField
            End Get
            Set
                Me.numCOADescriptionRecordsField = value
            End Set
        End Property
        
        Public Property DLResultCode() As String
            Get
                Return Me.dLResultCodeField
            End Get
            Set
                Me.dLResultCodeField = value
            End Set
        End Property
        
        Public Property DLResultMessage() As String
            Get
                Return Me.dLResultMessageField
            End Get
            Set
                Me.dLResultMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An unset score reads as 0, which a caller cannot tell apart from a real score of 0.
        ''' </summary>
        Public Property Level1ModelScore() As Integer
            Get
                Return Me.level1ModelScoreField
            End Get
            Set
                Me.level1ModelScoreField = value
            End Set
        End Property
        
        Public Property Level1ModelIndicator() As String
            Get
                Return Me.level1ModelIndicatorField
            End Get
            Set
                Me.level1ModelIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands back the stored array reference, not a copy, so a caller who changes an
        ''' element of the returned array changes this record too. The setter likewise keeps the
        ''' caller's own array rather than copying it.
        ''' </summary>
        Public Property PreviousAddresses() As PreviousAddresses()
            Get
                Return Me.previousAddressesField
            End Get
            Set
                Me.previousAddressesField = value
            End Set
        End Property
        
        Public Property SSNDetails() As SSNDetail()
            Get
                Return Me.sSNDetailsField
            End Get
            Set
                Me.sSNDetailsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the arrays, the nested object is shared by reference. Edits made through the
        ''' returned DLDetails object are seen by every other holder of this record.
        ''' </summary>
        Public Property DLDetails() As DLDetail
            Get
                Return Me.dLDetailsField
            End Get
            Set
                Me.dLDetailsField = value
            End Set
        End Property
        
        Public Property SSNValidation() As SSNValidation
            Get
                Return Me.sSNValidationField
            End Get
            Set
                Me.sSNValidationField = value
            End Set
        End Property
        
        Public Property SSNIssue() As SSNIssue
            Get
                Return Me.sSNIssueField
            End Get
            Set
                Me.sSNIssueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SecurityQuestions shares its array the same way PreviousAddresses and SSNDetails do.
        ''' Replacing the array through Set does not affect copies a caller took earlier.
        ''' </summary>
        Public Property SecurityQuestions() As Questions()
            Get
                Return Me.securityQuestionsField
            End Get
            Set
                Me.securityQuestionsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This holds the completion data for the VerifySingle operation. The base class supplies
    ''' Error, Cancelled and UserState, and this class adds only the typed Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifySingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This keeps the array passed in by the caller by reference, without copying it. Only
        ''' element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The exception, cancellation flag and user
        ''' state go to the base constructor, which exposes them as Error, Cancelled and UserState.
        ''' results can be Nothing for a failed or cancelled call, because Result throws before it
        ''' reads the array in those cases.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary runs first. It throws a TargetInvocationException wrapping
        ''' Error when the call failed, or an InvalidOperationException when Cancelled is True.
        ''' Handlers should therefore test Error and Cancelled before touching Result.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String returns Nothing when element 0 is Nothing. A
                ' non-string element goes through Visual Basic's runtime conversion, so a boxed
                ' Integer 5 would come back as "5" rather than raising an error.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This has the same shape as the other completion classes, but its Result is the IDResults
    ''' record defined above rather than a primitive.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IDResults
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to a class performs a reference cast. An element of any other type raises
                ' InvalidCastException, and Nothing passes through as Nothing.
                Return CType(Me.results(0),IDResults)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This delivers its outcome as a single string, where VerifyIDCompletedEventArgs delivers the
    ''' full IDResults record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyIDSimpleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is read without a length check. An empty results array on a call that
                ' succeeded would fail here with IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result returns the same array object stored in results(0). Changes made by one handler are
    ''' therefore seen by any other handler that reads Result from the same event args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateChecksCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CheckRecord()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast needs element 0 to actually be a CheckRecord array. An Object() that
                ' merely holds CheckRecord items does not convert and raises InvalidCastException.
                Return CType(Me.results(0),CheckRecord())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This reports a single Boolean answer for the IsFraud operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsFraudCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to Boolean turns a Nothing element into False, so an absent value reads
                ' the same as a negative answer. A boxed Boolean is unboxed unchanged.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Register reports a string result, read through the same guarded element-0 cast as the other
    ''' string results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegisterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCurrentStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As sAccountStatus
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),sAccountStatus)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This delivers one CheckRecord, while UpdateChecksCompletedEventArgs delivers an array of
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyCheckGuardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CheckRecord
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CheckRecord)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This has the same Result type as GetInfoDataCompletedEventArgs, yet the two are distinct
    ''' classes with their own delegates. A handler whose parameter names one class cannot read the
    ''' other's Result without a cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCompanyInfoDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As sInfoData
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),sInfoData)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInfoDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As sInfoData
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),sInfoData)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The four OFAC completion classes differ only in Result. This one returns one sOFACData,
    ''' CheckOFACQuick returns a Boolean, CheckOFACNew returns an sOFACData array and
    ''' CheckOFACSimple returns a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckOFACCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As sOFACData
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),sOFACData)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckOFACQuickCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' As with IsFraud, a Nothing element reads as False here.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckOFACNewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As sOFACData()
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned array is the stored reference itself, so it is shared among all
                ' handlers of the same event.
                Return CType(Me.results(0),sOFACData())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckOFACSimpleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This delivers a whole System.Data.DataSet rather than a single value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSalesTaxInfoByZipCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Handlers receive the DataSet object held in element 0 itself, not a copy. Any
                ' other element type fails the cast with InvalidCastException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' AddCheck's handler takes the base AsyncCompletedEventArgs, which has no Result property. A
    ''' handler can only learn of success, failure or cancellation through Error, Cancelled and
    ''' UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub AddCheckCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Each delegate fixes the event args type its handler receives. A handler declared with that
    ''' specific type can read Result directly without casting e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CheckOFACCompletedEventHandler(ByVal sender As Object, ByVal e As CheckOFACCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CheckOFACNewCompletedEventHandler(ByVal sender As Object, ByVal e As CheckOFACNewCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CheckOFACQuickCompletedEventHandler(ByVal sender As Object, ByVal e As CheckOFACQuickCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CheckOFACSimpleCompletedEventHandler(ByVal sender As Object, ByVal e As CheckOFACSimpleCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetCompanyInfoDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompanyInfoDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetCurrentStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetInfoDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetInfoDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetSalesTaxInfoByZipCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetSalesTaxInfoByZipCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub IsFraudCompletedEventHandler(ByVal sender As Object, ByVal e As IsFraudCompletedEventArgs)
    
    ''' <summary>
    ''' XmlSerializer writes and reads these members by name, so the XML text for a status is its
    ''' member name. An incoming name not listed here makes deserialization throw an
    ''' InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cyviniainc.com/CheckGuard")>  _
    Public Enum StatusTypes
        
        ''' <summary>
        ''' Without explicit values, members are numbered from 0 in declaration order, Pending = 0
        ''' through Void = 9. Pending is therefore the value of any unset StatusTypes field, and
        ''' inserting a member shifts every later number that code may store or cast.
        ''' </summary>
        Pending
        
        Approved
        
        Submitted
        
        Hold
        
        Deleted
        
        BadCheck
        
        LateReturn
        
        Auth
        
        Cleared
        
        ''' <summary>
        ''' The brackets make this an escaped identifier. The member's name, and so its XML text, is
        ''' Void without brackets.
        ''' </summary>
        [Void]
    End Enum
    
    ''' <summary>
    ''' This enum is serialized by name in the same way as StatusTypes, so renaming a member changes
    ''' its XML text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cyviniainc.com/CheckGuard")>  _
    Public Enum MelvaLorVersions
        
        ''' <summary>
        ''' Full = 0 and Lite = 1, so an unset field of this type reads as Full.
        ''' </summary>
        Full
        
        Lite
    End Enum
    
    ''' <summary>
    ''' UpdateChecks handlers receive the CheckRecord array shared through the event args, so edits
    ''' made in one handler are visible to the next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub UpdateChecksCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateChecksCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VerifyCheckCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyCheckCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VerifyCheckGuardCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyCheckGuardCompletedEventArgs)
    
    ''' <summary>
    ''' VerifyID handlers receive the IDResults record through e.Result. Its arrays and nested
    ''' objects are shared references, so a handler that edits them changes what later handlers on
    ''' the same event see.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VerifyIDCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VerifyIDSimpleCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyIDSimpleCompletedEventArgs)
    
    ''' <summary>
    ''' VerifySingle handlers must check e.Error and e.Cancelled first, because reading e.Result
    ''' rethrows a stored failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VerifySingleCompletedEventHandler(ByVal sender As Object, ByVal e As VerifySingleCompletedEventArgs)
    
End Namespace
