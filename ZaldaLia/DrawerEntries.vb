' Models one cash-drawer ledger row in the DrawerEntries table and writes it through the data
' helper given to the constructor. Callers set the settable properties and then call AddNew, which
' makes a new GUID as UID and inserts the row. Remove deletes by that UID, so it only reaches a
' row after AddNew has run or after the instance came from GetDrawerEntries. RemoveAll deletes by
' DrawerID instead. GetDrawerEntries builds its instances from query rows, and each one shares
' this instance's data helper. DrawerID, TransactionID and Memo go through SqlQuote before they
' are placed in SQL.
Imports System.Data
Imports System.Data.SqlClient
Public Class DrawerEntries
    Private data As PeldaLin.PeldaLinHelper

#Region "Properties"
    ''' <summary>
    ''' Stays empty until AddNew or GetDrawerEntries fills it, and callers have no setter for it.
    ''' </summary>
    Private m_UID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return m_UID
        End Get
    End Property
    Private m_DrawerID As String = "0"
    Public Property DrawerID() As String
        Get
            Return m_DrawerID
        End Get
        Set(ByVal Value As String)
            m_DrawerID = Value
        End Set
    End Property
    ''' <summary>
    ''' The default is taken when the instance is created, not when AddNew runs, so an object kept
    ''' for a while gets an older date unless EntryDate is set.
    ''' </summary>
    Private m_EntryDate As Date = Now
    Public Property EntryDate() As Date
        Get
            Return m_EntryDate
        End Get
        Set(ByVal Value As Date)
            m_EntryDate = Value
        End Set
    End Property
    Private m_EntryAmount As Double = 0
    Public Property EntryAmount() As Double
        Get
            Return m_EntryAmount
        End Get
        Set(ByVal Value As Double)
            m_EntryAmount = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as an Integer so AddNew can append it as a bare number. The property casts to and from
    ''' eEntryType without a range check, so a stored 7 reads back as an eEntryType of value 7.
    ''' </summary>
    Private m_EntryType As Integer = 0
    Public Property EntryType() As eEntryType
        Get
            Return CType(m_EntryType, eEntryType)
        End Get
        Set(ByVal Value As eEntryType)
            m_EntryType = CInt(Value)
        End Set
    End Property
    Private m_TransactionID As String = ""
    Public Property TransactionID() As String
        Get
            Return m_TransactionID
        End Get
        Set(ByVal Value As String)
            m_TransactionID = Value
        End Set
    End Property
    Private m_Memo As String = ""
    Public Property Memo() As String
        Get
            Return m_Memo
        End Get
        Set(ByVal Value As String)
            m_Memo = Value
        End Set
    End Property
#End Region

#Region "Public methods"
    Public Sub AddNew()
        Dim s As String = ""
        ' A zero amount is rejected before a GUID is made, so a failed call leaves UID as it was.
        ' Negative amounts are accepted.
        If m_EntryAmount = 0 Then Throw New Exception("You must specify a valid entry amount")
        ' Each call makes a new GUID, so calling AddNew twice inserts two rows and UID keeps only
        ' the latest one.
        m_UID = Guid.NewGuid.ToString
        s = "INSERT INTO DrawerEntries (UID, DrawerID, EntryDate, EntryAmount, EntryType, TransactionID, Memo)"
        ' Values follow the column list in order. The amount and entry type are written unquoted
        ' as numbers, and the text values sit inside single quotes.
        s &= " VALUES('" & m_UID & "','" & SqlQuote(m_DrawerID) & "','" & m_EntryDate & "'," & m_EntryAmount & "," & m_EntryType & ",'" & SqlQuote(m_TransactionID) & "','" & SqlQuote(m_Memo) & "')"
        data.ExecuteNonQuery(data.GetConnectionString, s)
    End Sub

    Public Sub Remove()
        data.ExecuteNonQuery(data.GetConnectionString, "DELETE FROM DrawerEntries WHERE UID = '" & SqlQuote(m_UID) & "'")
    End Sub

    Public Sub RemoveAll()
        ' Deletes every entry that shares this instance's DrawerID, not only the entry this object
        ' holds.
        data.ExecuteNonQuery(data.GetConnectionString, "DELETE FROM DrawerEntries WHERE DrawerID = '" & SqlQuote(m_DrawerID) & "'")
    End Sub

    ''' <summary>
    ''' Uses only the data helper from this instance, so a blank instance works as a loader.
    ''' </summary>
    Public Function GetDrawerEntries(ByVal DrawerID As String) As DrawerEntries()
        Dim ds As DataSet
        Dim i As Integer
        ' Left as Nothing when no row matches, so callers get Nothing rather than an empty array.
        Dim DrawerEntries() As DrawerEntries = Nothing
        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM DrawerEntries WHERE DrawerID = '" & SqlQuote(DrawerID) & "'")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            ' Grows the array by one slot per row, so three rows give three resizes and a final
            ' length of 3.
            ReDim Preserve DrawerEntries(i)
            DrawerEntries(i) = New DrawerEntries(data)
            ' The private fields of the new instances can be set here because the code is in the
            ' same class. Each column object is converted to the field's type as it is assigned.
            DrawerEntries(i).m_UID = ds.Tables(0).Rows(i)("UID")
            DrawerEntries(i).m_DrawerID = ds.Tables(0).Rows(i)("DrawerID")
            DrawerEntries(i).m_EntryDate = ds.Tables(0).Rows(i)("EntryDate")
            DrawerEntries(i).m_EntryAmount = ds.Tables(0).Rows(i)("EntryAmount")
            DrawerEntries(i).m_EntryType = ds.Tables(0).Rows(i)("EntryType")
            DrawerEntries(i).m_TransactionID = ds.Tables(0).Rows(i)("TransactionID")
            DrawerEntries(i).m_Memo = ds.Tables(0).Rows(i)("Memo")
        Next
        Return DrawerEntries
    End Function

    ''' <summary>
    ''' Members start at 1, so the field's default of 0 matches no member.
    ''' </summary>
    Public Enum eEntryType
        OpeningBalance = 1
        NewTransaction = 2
        VoidedTransaction = 3
        Manual = 4
    End Enum
#End Region

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal; for example, it's
    ''' becomes it''s.
    ''' </summary>
    Private Shared Function SqlQuote(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

#Region "Constructors"
    Public Function Find() As DrawerEntries

    End Function
    ''' <summary>
    ''' Every method in the class sends its SQL through the helper stored here.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub
#End Region
End Class
