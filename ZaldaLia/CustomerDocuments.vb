Imports System.Data
Imports System.Drawing
Imports PeldaLin

''' <summary>
''' A scanned document kept with a customer. Rows of the CustomerDocuments table.
''' </summary>
<Serializable()> Public Class CustomerDocuments
    ''' <summary>
    ''' Reads and writes scanned customer documents through a shared PeldaLinHelper, with one
    ''' instance acting both as the record being edited and as the finder whose Get methods build
    ''' fresh instances from rows. Load copies a row into a new object that shares this instance's
    ''' helper, and GetDocuments and GetDocument feed it the rows of their queries. AddNew and
    ''' Update send the Columns names with Values() in matching order. The image travels as raw
    ''' bytes that the Image property converts on each get and set.
    ''' </summary>
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property CustomerUID As String = ""
    Public Property DocumentName As String = ""
    Public Property DocumentDescription As String = ""
    Public Property DateAdded As Date = Today
    ''' <summary>
    ''' Holds the image as stored bytes and starts as an empty array rather than Nothing.
    ''' </summary>
    Private binImage() As Byte = New Byte() {}
    Public Property Image() As Image
        Get
            Return ToImage(binImage)
        End Get
        Set(ByVal Value As Image)
            ' Assigning Nothing is ignored, so the previous bytes stay and the image cannot be
            ' cleared through this property.
            If Not IsNothing(Value) Then binImage = ImageBytes(Value)
        End Set
    End Property

    ''' <summary>
    ''' Each name is paired by position with Values(), so a new column needs its value at the same
    ''' index in both lists.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"CustomerUID", "DocumentName", "DocumentDescription", "DateAdded", "Image"}
    Private Function Values() As Object()
        Return New Object() {CustomerUID, DocumentName, DocumentDescription, DateAdded, binImage}
    End Function

    ''' <summary>
    ''' Builds a separate object instead of filling this one, so the caller's own fields stay as
    ''' they were.
    ''' </summary>
    Private Function Load(ByVal row As DataRow) As CustomerDocuments
        Dim d As New CustomerDocuments(data)
        d.strUID = Text(row, "UID")
        d.CustomerUID = Text(row, "CustomerUID")
        d.DocumentName = Text(row, "DocumentName")
        d.DocumentDescription = Text(row, "DocumentDescription")
        d.DateAdded = CDate(row("DateAdded"))
        d.binImage = Bytes(row, "Image")
        Return d
    End Function

    Public Function GetDocuments(ByVal CustomerUID As String) As CustomerDocuments()
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM CustomerDocuments WHERE CustomerUID = @p0 ORDER BY DateAdded", New Object() {CustomerUID})
        ' With no rows the upper bound is -1, which gives an empty array rather than Nothing, so
        ' callers can loop without a null check.
        Dim docs(found.Count - 1) As CustomerDocuments
        For i As Integer = 0 To found.Count - 1
            docs(i) = Load(found(i))
        Next
        Return docs
    End Function

    ''' <summary>Nothing when no document has this UID.</summary>
    Public Function GetDocument(ByVal UID As String) As CustomerDocuments
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM CustomerDocuments WHERE UID = @p0", New Object() {UID})
        If found.Count = 0 Then Return Nothing
        Return Load(found(0))
    End Function

    Public Sub AddNew()
        ' The UID returned by InsertRow becomes this record's key, so Update and the UID property
        ' refer to the row only after AddNew has run.
        strUID = InsertRow(data, "CustomerDocuments", "UID", Columns, Values())
    End Sub

    Public Sub Update()
        UpdateRow(data, "CustomerDocuments", "UID", strUID, Columns, Values())
    End Sub

    ''' <summary>
    ''' Deletes the row of the document passed in, not of this instance; True is the flag that
    ''' Employer.Delete forwards as MakePermanent.
    ''' </summary>
    Public Sub Delete(ByVal Document As CustomerDocuments)
        DeleteRow(data, "CustomerDocuments", "UID", Document.UID, True)
    End Sub

    ''' <summary>False when the documents could not be deleted.</summary>
    Public Function DeleteAll(ByVal CustomerUID As String) As Boolean
        Return data.ExecuteNonQuery(data.GetConnectionString, "DELETE FROM CustomerDocuments WHERE CustomerUID = @p0", New Object() {CustomerUID})
    End Function

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
