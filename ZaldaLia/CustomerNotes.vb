Imports System.Data
Imports PeldaLin

''' <summary>
''' A dated note on a customer. Rows of the CustomerNotes table.
''' </summary>
<Serializable()> Public Class CustomerNotes
    ''' <summary>
    ''' Keeps dated notes on a customer, with each instance serving as both an editable note and the
    ''' finder that loads others through the shared helper. Load copies a row into a new note on the
    ''' same helper, setting the private date field directly because NoteDate has no setter. AddNew
    ''' stamps the date and stores the UID it gets back; Update then rewrites only the note text.
    ''' </summary>
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property CustomerUID As String = ""
    Public Property Note As String = ""
    ''' <summary>
    ''' Starts at construction time but is overwritten by AddNew or Load, so this first value only
    ''' matters for a note that is never saved.
    ''' </summary>
    Private dtNoteDate As Date = Now
    ''' <summary>Set when the note is added.</summary>
    Public ReadOnly Property NoteDate() As Date
        Get
            Return dtNoteDate
        End Get
    End Property

    Private Function Load(ByVal row As DataRow) As CustomerNotes
        Dim n As New CustomerNotes(data)
        n.strUID = Text(row, "UID")
        n.CustomerUID = Text(row, "CustomerUID")
        n.Note = Text(row, "Note")
        n.dtNoteDate = CDate(row("NoteDate"))
        Return n
    End Function

    ''' <summary>The customer's notes, oldest first.</summary>
    Public Function GetCustomerNotes(ByVal CustomerUID As String) As CustomerNotes()
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM CustomerNotes WHERE CustomerUID = @p0 ORDER BY NoteDate", New Object() {CustomerUID})
        ' With no rows the upper bound is -1, which gives an empty array rather than Nothing.
        Dim notes(found.Count - 1) As CustomerNotes
        For i As Integer = 0 To found.Count - 1
            notes(i) = Load(found(i))
        Next
        Return notes
    End Function

    ''' <summary>Throws ApplicationException when no note has this UID.</summary>
    Public Function GetCustomerNote(ByVal UID As String) As CustomerNotes
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM CustomerNotes WHERE UID = @p0", New Object() {UID})
        If found.Count = 0 Then Throw New ApplicationException("Note does not exist!")
        Return Load(found(0))
    End Function

    Public Sub AddNew()
        ' Restamps the date at insert time, so a note built earlier and saved later carries the
        ' moment it was saved.
        dtNoteDate = Now
        strUID = InsertRow(data, "CustomerNotes", "UID", New String() {"CustomerUID", "Note", "NoteDate"}, New Object() {CustomerUID, Note, dtNoteDate})
    End Sub

    Public Sub Update()
        ' Only Note is written, so a changed CustomerUID is not saved and NoteDate stays as first
        ' inserted.
        UpdateRow(data, "CustomerNotes", "UID", strUID, New String() {"Note"}, New Object() {Note})
    End Sub

    Public Sub Delete(ByVal Note As CustomerNotes)
        DeleteRow(data, "CustomerNotes", "UID", Note.UID, True)
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
