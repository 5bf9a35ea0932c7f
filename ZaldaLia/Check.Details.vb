Imports System.Data
Imports System.Drawing

Partial Public Class Check
    ''' <summary>The check's date: the day it was taken in.</summary>
    Public ReadOnly Property CheckDate() As Date
        Get
            Return TransDate
        End Get
    End Property

    ''' <summary>The kind of check the teller picked (payroll, personal, ...), as its text.</summary>
    Public Property CheckType As String = ""
    ''' <summary>Find's filter: the number of the transaction the check belongs to.</summary>
    Public Property TransactionNo As String = ""
    ''' <summary>The returned check's images, kept when it is flagged bad, or their files in the file store.</summary>
    Public Property BadCheckImageS1Path As String = ""
    Public Property BadCheckImageS2Path As String = ""
    Private binBadImage1() As Byte = New Byte() {}
    Private binBadImage2() As Byte = New Byte() {}

    Public Property BadCheckImageS1() As Image
        Get
            Return ToImage(binBadImage1)
        End Get
        Set(ByVal Value As Image)
            If Not IsNothing(Value) Then binBadImage1 = ImageBytes(Value)
        End Set
    End Property

    Public Property BadCheckImageS2() As Image
        Get
            Return ToImage(binBadImage2)
        End Get
        Set(ByVal Value As Image)
            If Not IsNothing(Value) Then binBadImage2 = ImageBytes(Value)
        End Set
    End Property

    Private Shared ReadOnly DetailColumns() As String = {"CheckType", "BadCheckImageS1Path", "BadCheckImageS2Path", "BadCheckImageS1", "BadCheckImageS2"}

    Private Sub SaveDetails()
        UpdateRow(data, "Checks", "CheckID", strUID, DetailColumns, New Object() {CheckType, BadCheckImageS1Path, BadCheckImageS2Path, binBadImage1, binBadImage2})
    End Sub

    Private Sub LoadDetails(ByVal row As DataRow)
        CheckType = Text(row, "CheckType")
        BadCheckImageS1Path = Text(row, "BadCheckImageS1Path")
        BadCheckImageS2Path = Text(row, "BadCheckImageS2Path")
        binBadImage1 = Bytes(row, "BadCheckImageS1")
        binBadImage2 = Bytes(row, "BadCheckImageS2")
    End Sub

    ''' <summary>
    ''' Moves the check's transaction to another customer.
    ''' </summary>
    Public Sub TransferCheckTo(ByVal CustomerUID As String)
        Run(data, "UPDATE Transactions SET CustomerID = @p0 WHERE CheckID = @p1", New Object() {CustomerUID, strUID})
    End Sub
End Class
