Imports System.Data
Imports PeldaLin

''' <summary>
''' A bank that checks are drawn on, by its routing number. Rows of the Banks table.
''' </summary>
<Serializable()> Public Class Bank
    ''' <summary>
    ''' The PeldaLinHelper given to the constructor; every query runs through it and every Bank that
    ''' Load builds shares it.
    ''' </summary>
    Private data As PeldaLinHelper

    ''' <summary>
    ''' Set only by Load and AddNew; Update keys on it, so a Bank that was neither loaded nor added
    ''' has UID "".
    ''' </summary>
    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property RoutingNo As String = ""
    Public Property BankName As String = ""
    Public Property Address1 As String = ""
    Public Property Address2 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property Phone As String = ""
    Public Property Fax As String = ""
    Public Property NSFCharge As Double
    Public Property Memo As String = ""
    ''' <summary>ACH (0) is every bank; Find filters only on another type.</summary>
    Public Property BankType As BankTypes = BankTypes.ACH
    Public Property IsTreasuryBank As Boolean
    ''' <summary>
    ''' Stored and read back as a number with the other columns; nothing else in Bank reads it.
    ''' </summary>
    Public Property DummyMode As Integer

    Public Enum BankTypes As Integer
        ACH = 0
    End Enum

    ''' <summary>
    ''' Columns and Values must list the same fields in the same order, since InsertRow and
    ''' UpdateRow receive them as two parallel arrays; BankType goes in as its integer.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"RoutingNo", "BankName", "Address1", "Address2", "City", "State", "ZipCode", "Phone", "Fax", "NSFCharge", "Memo", "BankType", "IsTreasuryBank", "DummyMode"}
    Private Function Values() As Object()
        Return New Object() {RoutingNo, BankName, Address1, Address2, City, State, ZipCode, Phone, Fax, NSFCharge, Memo, CInt(BankType), IsTreasuryBank, DummyMode}
    End Function

    ''' <summary>
    ''' Builds a new Bank sharing this one's data object, so the instance that searches keeps its
    ''' own field values; NSFCharge, BankType, IsTreasuryBank and DummyMode are converted directly,
    ''' so a DBNull in them makes the conversion throw.
    ''' </summary>
    Private Function Load(ByVal row As DataRow) As Bank
        Dim b As New Bank(data)
        b.strUID = Text(row, "BankID")
        b.RoutingNo = Text(row, "RoutingNo")
        b.BankName = Text(row, "BankName")
        b.Address1 = Text(row, "Address1")
        b.Address2 = Text(row, "Address2")
        b.City = Text(row, "City")
        b.State = Text(row, "State")
        b.ZipCode = Text(row, "ZipCode")
        b.Phone = Text(row, "Phone")
        b.Fax = Text(row, "Fax")
        b.NSFCharge = CDbl(row("NSFCharge"))
        b.Memo = Text(row, "Memo")
        b.BankType = CInt(row("BankType"))
        b.IsTreasuryBank = CBool(row("IsTreasuryBank"))
        b.DummyMode = CInt(row("DummyMode"))
        Return b
    End Function

    ''' <summary>Nothing when no bank has this UID.</summary>
    Public Function GetBank(ByVal UID As String) As Bank
        ' The UID goes in as parameter @p0, not spliced into the SQL text.
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Banks WHERE BankID = @p0", New Object() {UID})
        If found.Count = 0 Then Return Nothing
        Return Load(found(0))
    End Function

    Public Function Find() As Bank()
        ' Passes 0 as MaxRecords on to FindRows.
        Return Find(0)
    End Function

    ''' <summary>
    ''' Banks whose set fields start with the given text; an exact routing number when one is set.
    ''' </summary>
    Public Function Find(ByVal MaxRecords As Integer) As Bank()
        Dim extra As String = ""
        ' The ACH default adds no condition; any other type adds an exact BankType match.
        If BankType <> BankTypes.ACH Then extra = "BankType = " & CInt(BankType)
        ' Field names and values are paired by position; results are ordered by BankName.
        Dim found As DataRowCollection = FindRows(data, "Banks", _
            New String() {"RoutingNo", "BankName", "Address1", "City", "State", "ZipCode", "Phone", "Fax", "Memo"}, _
            New String() {RoutingNo, BankName, Address1, City, State, ZipCode, Phone, Fax, Memo}, extra, "BankName", MaxRecords)
        ' With no matches found.Count - 1 is -1, which declares an empty array, so Find returns a
        ' zero-length array rather than Nothing.
        Dim banks(found.Count - 1) As Bank
        For i As Integer = 0 To found.Count - 1
            banks(i) = Load(found(i))
        Next
        Return banks
    End Function

    Public Sub AddNew()
        ' The new row's key comes back from InsertRow, so after AddNew this instance refers to
        ' that row for Update.
        strUID = InsertRow(data, "Banks", "BankID", Columns, Values())
    End Sub

    Public Sub Update()
        UpdateRow(data, "Banks", "BankID", strUID, Columns, Values())
    End Sub

    Public Sub Delete(ByVal Bank As Bank)
        ' Same as Delete with MakePermanent False.
        Delete(Bank, False)
    End Sub

    Public Sub Delete(ByVal Bank As Bank, ByVal MakePermanent As Boolean)
        ' Keys on the argument's UID, not on this instance's.
        DeleteRow(data, "Banks", "BankID", Bank.UID, MakePermanent)
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
