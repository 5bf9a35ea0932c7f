' Defines the shared types for extensions: an attribute that describes an extension, a helper that
' finds Windows Forms controls by name or text, and plain data holders for banks, checks,
' customers, companies, fees, transactions and locations. It also defines the enums and the result
' structure that go with them. Only ObjectCollection has any behaviour; every other class is a set
' of public fields with no validation. Transaction groups one Customer, Company, Bank,
' CustomerBanks and Check. ActionCodes values are sums of the private flag constants below, so
' each code combines one continue or cancel bit, one show or suppress bit and, optionally, a
' perform-action bit.
Imports System.Drawing
Imports System.Windows.Forms

<AttributeUsage(AttributeTargets.Assembly)> _
Public MustInherit Class Classes
    ''' <summary>
    ''' These constants are distinct powers of two (4, 8, 16, 32, 64), so their sums in ActionCodes
    ''' never collide and each flag can be tested with And.
    ''' </summary>
    Private Const cContinueEvent As Integer = 4
    Private Const cCancelEvent As Integer = 8
    Private Const cDisplayMessage As Integer = 16
    Private Const cSuppressMessage As Integer = 32
    Private Const cPerformAction As Integer = 64

#Region "Extension Classes"
    ''' <summary>
    ''' Every string field defaults to "&lt;Not Specified&gt;", so a reader gets a placeholder when
    ''' a named argument is left out. Signature and Version have no default and stay Nothing, while
    ''' Cycle and ConnectorPosition fall back to their first members, Alpha and Pre.
    ''' </summary>
    Public Class ExtensionAttributes
        Inherits Attribute
        Public Signature As String
        Public Name As String = "<Not Specified>"
        Public ID As String = "<Not Specified>"
        Public Version As Version
        Public Description As String = "<Not Specified>"
        Public Cycle As Cycles
        Public Connector As String = "<Not Specified>"
        Public ConnectorPosition As ConnectorPositions
        Public Company As String = "<Not Specified>"
        Public ContactPhone As String = "<Not Specified>"
        Public ContactURL As String = "<Not Specified>"
        Public ContactEmail As String = "<Not Specified>"
    End Class

    Public Class ObjectCollection
        ''' <summary>
        ''' Bound -1 declares an empty array, so until a caller assigns controls, every lookup below
        ''' loops zero times and returns Nothing.
        ''' </summary>
        Public Controls(-1) As Control

        ''' <summary>
        ''' Performs a linear scan in array order and returns the first control whose Name matches,
        ''' of any control type, or Nothing when none matches. Text comparison follows the project's
        ''' Option Compare setting.
        ''' </summary>
        Public Function GetControlByName(ByVal ControlName As String) As Control
            Dim Control As Control
            For Each Control In Controls
                If Control.Name = ControlName Then
                    Return Control
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The TypeOf test runs before the name test, so a control of another type with the same
        ''' name is skipped. The narrowing conversion from Control to TextBox on return succeeds
        ''' because the type has already been checked.
        ''' </summary>
        Public Function GetTextBoxByName(ByVal TextBoxName As String) As TextBox
            Dim Control As Control
            For Each Control In Controls
                If TypeOf Control Is TextBox Then
                    If Control.Name = TextBoxName Then
                        Return Control
                    End If
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Matches on current Text rather than Name. When several text boxes hold the same text,
        ''' the first in the array wins.
        ''' </summary>
        Public Function GetTextBoxByValue(ByVal TextBoxValue As String) As TextBox
            Dim Control As Control
            For Each Control In Controls
                If TypeOf Control Is TextBox Then
                    If Control.Text = TextBoxValue Then
                        Return Control
                    End If
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' LinkLabel derives from Label, so this method can also return a LinkLabel whose name
        ''' matches.
        ''' </summary>
        Public Function GetLabelByName(ByVal LabelName As String) As Label
            Dim Control As Control
            For Each Control In Controls
                If TypeOf Control Is Label Then
                    If Control.Name = LabelName Then
                        Return Control
                    End If
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Like the name lookup, this accepts LinkLabels as Labels and returns the first control
        ''' whose Text equals LabelValue.
        ''' </summary>
        Public Function GetLabelByValue(ByVal LabelValue As String) As Label
            Dim Control As Control
            For Each Control In Controls
                If TypeOf Control Is Label Then
                    If Control.Text = LabelValue Then
                        Return Control
                    End If
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Matches only LinkLabel instances, so a plain Label with the same name is passed over.
        ''' </summary>
        Public Function GetLinkLabelByName(ByVal LinkLabelName As String) As LinkLabel
            Dim Control As Control
            For Each Control In Controls
                If TypeOf Control Is LinkLabel Then
                    If Control.Name = LinkLabelName Then
                        Return Control
                    End If
                End If
            Next
            Return Nothing
        End Function

        Public Function GetLinkLabelByValue(ByVal LinkLabelValue As String) As LinkLabel
            Dim Control As Control
            For Each Control In Controls
                If TypeOf Control Is LinkLabel Then
                    If Control.Text = LinkLabelValue Then
                        Return Control
                    End If
                End If
            Next
            Return Nothing
        End Function

        Public Function GetComboBoxByName(ByVal ComboBoxName As String) As ComboBox
            Dim Control As Control
            For Each Control In Controls
                If TypeOf Control Is ComboBox Then
                    If Control.Name = ComboBoxName Then
                        Return Control
                    End If
                End If
            Next
            Return Nothing
        End Function

        Public Function GetCheckBoxByName(ByVal CheckBoxName As String) As CheckBox
            Dim Control As Control
            For Each Control In Controls
                If TypeOf Control Is CheckBox Then
                    If Control.Name = CheckBoxName Then
                        Return Control
                    End If
                End If
            Next
            Return Nothing
        End Function
    End Class
#End Region

#Region "Van Classes"
    ''' <summary>
    ''' NSFCharge is a Double amount. Every other field is free text.
    ''' </summary>
    Public Class Bank
        Public UID As String
        Public BankName As String
        Public RoutingNo As String
        Public AcctNo As String
        Public NSFCharge As Double
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public ZipCode As String
        Public Phone As String
        Public Fax As String
        Public Memo As String
    End Class

    ''' <summary>
    ''' Each image is held twice, as an Image and as a byte array. Nothing here keeps the two in
    ''' step, and TotalAmount is not derived from TransAmount and TransFee, so whoever fills the
    ''' object must set every field.
    ''' </summary>
    Public Class Check
        Public UID As String
        Public CheckNo As Long
        Public TransDate As Date
        Public TransAmount As Double
        Public TransFee As Double
        Public TotalAmount As Double
        Public Memo As String
        Public RawMICR As String
        Public Picture As Image
        Public Picture2 As Image
        Public PicArray() As Byte
        Public PicArray2() As Byte
    End Class

    Public Class CheckRecord
        Public UID As String
        Public LocationID As String
        Public UserID As String
        Public CheckNo As Long
        Public CheckDate As Date
        Public CheckAmount As Double
        Public CustomerName As String
        Public CompanyName As String
        Public AccountNo As String
        Public BankName As String
        Public RoutingNo As String
        ''' <summary>
        ''' This is a plain Integer rather than Transaction.StatusTypes, so any number is accepted.
        ''' </summary>
        Public CurrentStatus As Integer
        Public Notes As String
        Public Uploaded As Boolean
        Public CheckUID As String
    End Class

    Public Class Company
        Public UID As String
        Public CompanyName As String
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public ZipCode As String
        Public Phone As String
        Public Fax As String
        Public FeeTable As String
    End Class

    ''' <summary>
    ''' DOB is stored as a string, not a Date. Picture and Image1 each have a byte-array twin that
    ''' must be filled separately.
    ''' </summary>
    Public Class Customer
        Public UID As String
        Public BankID As String
        Public CompanyID As String
        Public FirstName As String
        Public MiddleInit As String
        Public LastName As String
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public ZipCode As String
        Public HomePhone As String
        Public WorkPhone As String
        Public SSN As String
        Public IDNo As String
        Public IDType As String
        Public DOB As String
        Public Active As Boolean
        Public CustomerType As Integer
        Public Picture As Image
        Public PicArray() As Byte
        Public Image1 As Image
        Public ImgArray1() As Byte
    End Class

    Public Class CustomerBanks
        Public UID As String
        Public CustomerID As String
        Public CompanyID As String
        Public BankID As String
        Public AcctNo As String
        Public BankType As Integer
    End Class

    ''' <summary>
    ''' StartAmount and EndAmount are Doubles, while FeeAmount is a String, so callers must convert
    ''' FeeAmount before doing arithmetic with it.
    ''' </summary>
    Public Class Fee
        Public Amount As Double
        Public FeeTable As String
        Public StartAmount As Double
        Public EndAmount As Double
        Public FeeAmount As String
        Public UID As String
        Public Restricted As Integer
        Public Round As Integer
    End Class

    ''' <summary>
    ''' The reference fields Customer, Company, Bank, CustomerBanks and Check start as Nothing, so
    ''' callers must check or assign them before use.
    ''' </summary>
    Public Class Transaction
        Public UserName As String

        ''' <summary>
        ''' Today gives the current date with a midnight time of day, evaluated when each
        ''' Transaction is constructed. This is separate from the [Date] field, which has no
        ''' initializer.
        ''' </summary>
        Public TransDate As Date = Today
        Public CurrentStatus As StatusTypes = StatusTypes.Pending
        Public Printed As PrintedStatus = PrintedStatus.Any

        Public Customer As Customer
        Public Company As Company
        Public Bank As Bank
        Public CustomerBanks As CustomerBanks
        Public Check As Check

        Public UID As String
        Public [Date] As Date
        Public Note As String
        Public DrawerID As String
        Public Check21ID As String

        ''' <summary>
        ''' Values 0 to 7 are consecutive, but AllNormal (50) and Void (99) sit outside that range,
        ''' so a range test such as 0 to 7 excludes them.
        ''' </summary>
        Public Enum StatusTypes
            Pending = 0
            Approved = 1
            Submitted = 2
            Hold = 3
            Deleted = 4
            BadCheck = 5
            LateReturn = 6
            Auth = 7
            AllNormal = 50
            [Void] = 99
        End Enum

        ''' <summary>
        ''' Any is 0, which is also the default for an uninitialized field of this enum.
        ''' </summary>
        Public Enum PrintedStatus
            Any = 0
            NotPrinted = 1
            Printed = 2
        End Enum
    End Class

    Public Class Location
        Public StoreNumber As String
        Public CompanyName As String
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public ZipCode As String
        Public Phone As String
        Public Fax As String
        Public Owner1 As String
        Public Owner2 As String
        Public Email As String
        Public ServiceURL As String
        Public ServiceUserName As String
        Public strServicePassword As String
        Public DrawerCount As Integer
        Public ComputerID As String
        Public BumpCode As Long
        Public RegistrationCode As String
        Public EIN As String
        Public DBA As String
        Public BankRoutingNo As String
        Public BankAcctNo As String
        Public Check21URL As String
        Public Check21UserName As String
        Public Check21Password As String
        Public CurrentVersion As String
        Public DaysLeft As Long
    End Class
#End Region

#Region "Constants"
    ''' <summary>
    ''' Ordinals are 0, 1 and 2, so an unset Cycles value reads as Alpha.
    ''' </summary>
    Public Enum Cycles
        Alpha
        Beta
        Release
    End Enum

    ''' <summary>
    ''' Success is 0, so a new FinalizeResults starts with Status equal to Success.
    ''' </summary>
    Public Enum StatusCodes
        Success = 0
        Failure = -1
    End Enum

    ''' <summary>
    ''' The members are powers of two stored as Long, so they combine with Or. For example, Customer
    ''' Or Check gives 1 + 16 = 17, and testing (value And 16) &lt;&gt; 0 finds Check.
    ''' </summary>
    Public Enum RequiredObjects As Long
        Customer = 1
        Transaction = 2
        Bank = 4
        CustomerBank = 8
        Check = 16
    End Enum

    ''' <summary>
    ''' Worked values: Continue_Event_Show_Message = 4 + 16 = 20, and
    ''' Cancel_Event_No_Message_PerformAction = 8 + 32 + 64 = 104. Testing (code And 64) &lt;&gt; 0
    ''' detects the perform-action bit, and (code And 8) &lt;&gt; 0 detects cancel.
    ''' </summary>
    Public Enum ActionCodes
        Continue_Event_Show_Message = cContinueEvent + cDisplayMessage
        Continue_Event_No_Message = cContinueEvent + cSuppressMessage
        Cancel_Event_Show_Message = cCancelEvent + cDisplayMessage
        Cancel_Event_No_Message = cCancelEvent + cSuppressMessage

        Continue_Event_Show_Message_PerformAction = cContinueEvent + cDisplayMessage + cPerformAction
        Continue_Event_No_Message_PerformAction = cContinueEvent + cSuppressMessage + cPerformAction
        Cancel_Event_Show_Message_PerformAction = cCancelEvent + cDisplayMessage + cPerformAction
        Cancel_Event_No_Message_PerformAction = cCancelEvent + cSuppressMessage + cPerformAction
        ''' <summary>
        ''' Skip (36), InfoAndSkip (20), Cancel (40) and InfoAndCancel (24) are aliases that share
        ''' values with earlier members, so ToString on such a value may return either name.
        ''' </summary>
        Skip = Continue_Event_No_Message
        InfoAndSkip = Continue_Event_Show_Message
        Cancel = Cancel_Event_No_Message
        InfoAndCancel = Cancel_Event_Show_Message
    End Enum

    ''' <summary>
    ''' As a structure, this is copied on assignment. Its defaults are Status Success, LogFailures
    ''' False, and SuccessAction and FailureAction 0, which matches no named ActionCodes member.
    ''' </summary>
    Public Structure FinalizeResults
        Dim Status As StatusCodes
        Dim Message As String
        Dim [Exception] As Exception
        Dim SuccessAction As ActionCodes
        Dim FailureAction As ActionCodes
        Dim LogFailures As Boolean
        Dim EventAction As String
    End Structure

    ''' <summary>
    ''' Pre is 0, so an unset position reads as Pre.
    ''' </summary>
    Public Enum ConnectorPositions
        Pre
        Post
    End Enum
#End Region
End Class
