' Tracks cash drawers in the Drawer table and their money movements in DrawerEntries. A drawer row
' holds number, opening time, user, location and open or closed status. The amount is not stored
' in that row; it is the sum of the drawer's entries, beginning with the opening-balance entry
' that CreateDrawer writes. Every lookup ends in GetDrawer(DrawerID), which builds a fresh Drawer
' and loads its entries. AddToDrawer and DeductFromDrawer write entries against this object's UID
' and TransactionID, so the object must be created or loaded first.
Imports PeldaLin

Public Class Drawer


    Private data As PeldaLinHelper

    ''' <summary>
    ''' Defaults for a new drawer: number 1, opened at construction time (date and time included),
    ''' status Opened. CurrentFunds must be set to a nonzero amount before CreateDrawer.
    ''' </summary>
    Private m_UID As String = "", _
    m_DrawerNo As Integer = 1, _
    m_DateOpened As Date = Now(), _
    m_UserID As String = "", _
    m_CurrentFunds As Double = 0, _
    m_DateClosed As Date, _
    m_LocationID As String = "", _
    m_DrawerStatus As Integer = eDrawerStatus.Opened

    ''' <summary>
    ''' Filled only by GetDrawer; stays Nothing on a drawer made with New or CreateDrawer.
    ''' </summary>
    Private m_DrawerEntries() As DrawerEntries = Nothing

    ''' <summary>
    ''' Copied onto every entry written by AddToDrawer or DeductFromDrawer; set it before each call
    ''' to tie the entry to a transaction.
    ''' </summary>
    Private m_TransactionID As String = ""

    ''' <summary>
    ''' Stored in the EntryType column of DrawerEntries; GetDrawerOpeningBalance relies on
    ''' OpeningBalance being 1. The extra names are aliases: Sale and SaleEntry both store 2.
    ''' </summary>
    Public Enum eEntryType As Integer
        OpeningBalance = 1
        NewTransaction = 2
        VoidedTransaction = 3
        Manual = 4
        Sale = NewTransaction
        SaleEntry = NewTransaction
        Void = VoidedTransaction
        VoidedSale = VoidedTransaction
        Adjustment = Manual
    End Enum

    ''' <summary>
    ''' Matches the CurrentStatus column: CloseDrawer writes 0, while OpenDrawer and GetUserDrawer
    ''' use 1.
    ''' </summary>
    Public Enum eDrawerStatus As Integer
        Closed = 0
        Opened = 1
        Open = Opened
    End Enum


    Public ReadOnly Property DrawerID() As String
        Get
            Return m_UID
        End Get
    End Property

    Public Property DrawerNumber() As Integer
        Get
            Return m_DrawerNo
        End Get
        Set(ByVal value As Integer)
            m_DrawerNo = value
        End Set
    End Property

    Public Property DateOpened() As Date
        Get
            Return m_DateOpened
        End Get
        Set(ByVal value As Date)
            m_DateOpened = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return m_UserID
        End Get
        Set(ByVal value As String)
            m_UserID = value
        End Set
    End Property

    ''' <summary>
    ''' Read only by CreateDrawer, as the opening amount. GetDrawer does not load it;
    ''' GetDrawerBalance gives the stored total.
    ''' </summary>
    Public Property CurrentFunds() As Double
        Get
            Return m_CurrentFunds
        End Get
        Set(ByVal value As Double)
            m_CurrentFunds = value
        End Set
    End Property

    Public Property DateClosed() As Date
        Get
            Return m_DateClosed
        End Get
        Set(ByVal value As Date)
            m_DateClosed = value
        End Set
    End Property

    Public Property LocationID() As String
        Get
            Return m_LocationID
        End Get
        Set(ByVal value As String)
            m_LocationID = value
        End Set
    End Property

    Public Property DrawerStatus() As eDrawerStatus
        Get
            Return m_DrawerStatus
        End Get
        Set(ByVal value As eDrawerStatus)
            m_DrawerStatus = value
        End Set
    End Property

    Public Property TransactionID() As String
        Get
            Return m_TransactionID
        End Get
        Set(ByVal value As String)
            m_TransactionID = value
        End Set
    End Property

    Public ReadOnly Property DrawerEntries() As DrawerEntries()
        Get
            Return m_DrawerEntries
        End Get
    End Property

    Public Function CreateDrawer() As String

        Dim strSQL As String = ""
        Dim ds As DataSet

        If m_LocationID = "" Or m_UserID = "" Or m_CurrentFunds = 0 Then
            Throw New Exception("You must specify at least a LocationID, a UserID and an amount to create this drawer with")
        End If

        ' The new GUID is taken before the duplicate check, so m_UID changes even when that check
        ' then throws.
        m_UID = Guid.NewGuid.ToString

        ' A duplicate is an existing row with the same DrawerNo and exactly the same DateOpened,
        ' time included.
        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Drawer WHERE DateOpened = '" & m_DateOpened & "' AND DrawerNo = " & m_DrawerNo)

        If ds.Tables(0).Rows.Count > 0 Then
            Throw New ApplicationException("This drawer already exists." & vbCrLf & "Try using the GetDrawer() method to access this drawer")
        End If

        strSQL = "INSERT INTO Drawer (UID, DrawerNo, DateOpened, UserID, CurrentStatus,LocationID)"
        ' The status column gets m_DrawerStatus, which is Opened unless changed; the amount is not
        ' a column here.
        strSQL &= " VALUES('" & m_UID & "'," & m_DrawerNo & ",'" & m_DateOpened & "','" & Replace(m_UserID, "'", "''") & "'," & m_DrawerStatus & ",'" & Replace(m_LocationID, "'", "''") & "')"
        data.ExecuteNonQuery(data.GetConnectionString, strSQL)
        ' Must follow the INSERT and the m_UID assignment. The opening entry is written against
        ' that UID with EntryType 1, which GetDrawerOpeningBalance later sums.
        AddToDrawer(m_CurrentFunds, eEntryType.OpeningBalance, "")

        Return m_UID

    End Function

    ''' <summary>
    ''' Finds the open drawer a user opened on a given day and returns the first if several match.
    ''' DateOpened should carry no time of day: a midnight Date converts to text as the date alone,
    ''' so appending the two times spans the whole day.
    ''' </summary>
    Public Function GetUserDrawer(ByVal DateOpened As Date, ByVal UserID As String) As Drawer

        Dim ds As DataSet

        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Drawer WHERE CurrentStatus = 1 AND DateOpened BETWEEN '" & DateOpened & " 12:00:00 AM' AND '" & DateOpened & " 11:59:59 PM' AND UserID = '" & Replace(UserID, "'", "''") & "'")

        If ds.Tables(0).Rows.Count > 0 Then
            Return GetDrawer(ds.Tables(0).Rows(0).Item("UID"))
        Else
            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' Matches DrawerNo and the exact DateOpened, time included; returns Nothing when no row
    ''' matches.
    ''' </summary>
    Public Function GetDrawer(ByVal DateOpened As Date, ByVal DrawerNumber As Integer) As Drawer

        Dim ds As DataSet
        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Drawer WHERE DateOpened = '" & DateOpened & "' AND DrawerNo = " & DrawerNumber)

        If ds.Tables(0).Rows.Count > 0 Then
            Return GetDrawer(ds.Tables(0).Rows(0).Item("UID"))
        Else
            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' The one method that builds a Drawer: it copies the row, then fetches the entries through a
    ''' separate DrawerEntries call. Returns Nothing for an unknown UID.
    ''' </summary>
    Public Function GetDrawer(ByVal DrawerID As String) As Drawer

        Dim ds As DataSet
        Dim drw As Drawer = Nothing
        Dim drwentries As DrawerEntries
        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Drawer WHERE UID = '" & Replace(DrawerID, "'", "''") & "'")

        If ds.Tables(0).Rows.Count > 0 Then
            drw = New Drawer(data)
            drw.m_UID = ds.Tables(0).Rows(0).Item("UID")
            drw.m_DrawerNo = ds.Tables(0).Rows(0).Item("DrawerNo")
            drw.m_DateOpened = ds.Tables(0).Rows(0).Item("DateOpened")
            drw.m_UserID = ds.Tables(0).Rows(0).Item("UserID")

            ' A null DateClosed, as OpenDrawer leaves it, keeps the field at its Date default.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("DateClosed")) Then drw.m_DateClosed = ds.Tables(0).Rows(0).Item("DateClosed")
            drw.m_LocationID = ds.Tables(0).Rows(0).Item("LocationID")
            drw.m_DrawerStatus = ds.Tables(0).Rows(0).Item("CurrentStatus")

            drwentries = New DrawerEntries(data)
            drw.m_DrawerEntries = drwentries.GetDrawerEntries(drw.m_UID)
        End If

        Return drw

    End Function

    ''' <summary>
    ''' Only the stored row changes, here and in CloseDrawer. This object's DrawerStatus and
    ''' DateClosed keep their old values until the drawer is reloaded through GetDrawer.
    ''' </summary>
    Public Sub OpenDrawer()

        data.ExecuteDataset(data.GetConnectionString, "UPDATE Drawer SET CurrentStatus = 1, DateClosed = NULL WHERE UID = '" & m_UID & "'")

    End Sub

    Public Sub CloseDrawer()

        ' Stamps DateClosed with the current local time.
        data.ExecuteDataset(data.GetConnectionString, "UPDATE Drawer SET CurrentStatus = 0, DateClosed = '" & Now() & "' WHERE UID = '" & m_UID & "'")

    End Sub

    ''' <summary>
    ''' Sets every drawer opened before today's midnight to closed, whoever owns it; DateClosed is
    ''' not touched.
    ''' </summary>
    Public Sub CloseAllDrawersBeforeToday()

        data.ExecuteDataset(data.GetConnectionString, "UPDATE Drawer SET CurrentStatus = 0 WHERE DateOpened < '" & Today & " 12:00:00 AM'")

    End Sub

    ''' <summary>
    ''' Writes one entry with the amount as given, so a negative amount lowers the balance just as
    ''' DeductFromDrawer does.
    ''' </summary>
    Public Sub AddToDrawer(ByVal amount As Double, ByVal EntryType As eEntryType, ByVal Memo As String)

        Dim entry As New DrawerEntries(data)

        entry.DrawerID = m_UID
        entry.EntryAmount = amount
        entry.EntryType = EntryType
        entry.TransactionID = m_TransactionID
        entry.Memo = Memo
        entry.AddNew()

    End Sub

    Public Sub DeductFromDrawer(ByVal amount As Double, ByVal EntryType As eEntryType, ByVal Memo As String)

        Dim entry As New DrawerEntries(data)

        entry.DrawerID = m_UID
        ' Negated here: deducting 20 stores -20, so the balance sum falls by 20.
        entry.EntryAmount = -amount
        entry.EntryType = EntryType
        entry.TransactionID = m_TransactionID
        entry.Memo = Memo
        entry.AddNew()

    End Sub

    ''' <summary>
    ''' Sums the OpeningBalance entries only. SUM returns NULL when there are none, which becomes
    ''' -1; a real total of -1 reads the same.
    ''' </summary>
    Public Function GetDrawerOpeningBalance() As Double

        Dim ds As DataSet

        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT SUM(EntryAmount) FROM DrawerEntries WHERE DrawerID = '" & m_UID & "' AND EntryType = 1")

        If ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
            Return ds.Tables(0).Rows(0).Item(0)
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Sums every entry: an opening of 100, a sale of 25 and a deduction of 10 give 115. Returns -1
    ''' when the drawer has no entries.
    ''' </summary>
    Public Function GetDrawerBalance() As Double

        Dim ds As DataSet

        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT SUM(EntryAmount) FROM DrawerEntries WHERE DrawerID = '" & m_UID & "'")

        If ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
            Return ds.Tables(0).Rows(0).Item(0)
        Else
            Return -1
        End If


    End Function

    Public Function GetAvailableDrawers() As Drawer()


    End Function

    ''' <summary>
    ''' Loads each drawer opened since today's midnight, open or closed, with one GetDrawer call per
    ''' row. Returns Nothing, not an empty array, when none match.
    ''' </summary>
    Public Function GetDrawersInUse() As Drawer()

        Dim ds As DataSet
        Dim cntr As Integer
        Dim drw() As Drawer = Nothing

        cntr = 0

        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Drawer WHERE DateOpened >= '" & Today & " 12:00:00 AM'")

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1

            ' The array grows by one element per row; cntr always equals i here.
            ReDim Preserve drw(cntr)

            drw(cntr) = GetDrawer(ds.Tables(0).Rows(cntr).Item("UID"))

            cntr += 1
        Next i

        Return drw

    End Function

    ''' <summary>
    ''' Uses the same match as GetDrawer(Date, Integer) but returns the UID text, or an empty string
    ''' when no row matches.
    ''' </summary>
    Private Function GetDrawerID(ByVal DateOpened As Date, ByVal DrawerNumber As Integer) As String

        Dim ds As DataSet
        ds = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Drawer WHERE DateOpened = '" & DateOpened & "' AND DrawerNo = " & DrawerNumber)

        If ds.Tables(0).Rows.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item("UID")
        Else
            Return ""
        End If


    End Function

    ''' <summary>
    ''' Every instance needs a helper, including ones created only to call the lookup methods.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLinHelper)

        data = DataObject

    End Sub

End Class
