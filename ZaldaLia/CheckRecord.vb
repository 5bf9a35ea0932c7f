Imports System.Data
Imports PeldaLin

''' <summary>
''' A check recorded for the check-verification service: a bad check or one to look up. Rows of
''' the CheckRecord table.
''' </summary>
<Serializable()> Public Class CheckRecord
    ''' <summary>
    ''' The helper is handed in through the constructor and passed to every InsertRow call; nothing
    ''' else in the class changes it.
    ''' </summary>
    Private data As PeldaLinHelper

    ''' <summary>
    ''' Empty until AddNew runs; AddNew then stores the string InsertRow returns for the new row.
    ''' </summary>
    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property CheckUID As String = ""
    Public Property LocationID As String = ""
    Public Property UserID As String = ""
    Public Property CheckNo As Long
    Public Property CheckDate As Date
    Public Property CheckAmount As Double
    Public Property CustomerName As String = ""
    Public Property CompanyName As String = ""
    Public Property AccountNo As String = ""
    Public Property BankName As String = ""
    Public Property RoutingNo As String = ""
    Public Property CurrentStatus As StatusTypes = StatusTypes.Pending
    Public Property Notes As String = ""
    Public Property Uploaded As Boolean
    Public Property DummyMode As Integer

    ''' <summary>
    ''' BadCheck is another name for Bad, so either one is saved as 5.
    ''' </summary>
    Public Enum StatusTypes As Integer
        Pending = 0
        Bad = 5
        BadCheck = Bad
    End Enum

    Public Sub AddNew()
        ' Column names and values pair up by position: the 15 names and 15 values must stay in the
        ' same order. CurrentStatus is saved as its number, so Bad is written as 5.
        strUID = InsertRow(data, "CheckRecord", "UID", _
            New String() {"CheckUID", "LocationID", "UserID", "CheckNo", "CheckDate", "CheckAmount", "CustomerName", "CompanyName", "AccountNo", "BankName", "RoutingNo", "CurrentStatus", "Notes", "Uploaded", "DummyMode"}, _
            New Object() {CheckUID, LocationID, UserID, CheckNo, CheckDate, CheckAmount, CustomerName, CompanyName, AccountNo, BankName, RoutingNo, CInt(CurrentStatus), Notes, Uploaded, DummyMode})
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
