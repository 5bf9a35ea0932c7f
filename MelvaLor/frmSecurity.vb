''' <summary>
''' The users of the program (the Security table): each one's name, type (User, Administrator or
''' Supervisor) and the reports hidden from them on the reports screen (ctlPrintReports).
''' </summary>
Public Class frmSecurity

    ''' <summary>
    ''' Order matters: the user types and report names must be listed before LoadUsers, because
    ''' clearing or showing a user sets the combo index and the report check marks.
    ''' </summary>
    Private Sub frmSecurity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetTheme(Me, CharacterCasing.Normal, False)
            ' The combo index is converted straight to and from the enum elsewhere in the form, so
            ' these items must stay in the enum's numeric order.
            cboUserType.Items.AddRange(New Object() {ZaldaLia.UserSecurity.UserTypes.User.ToString, ZaldaLia.UserSecurity.UserTypes.Administrator.ToString, ZaldaLia.UserSecurity.UserTypes.Supervisor.ToString})
            ' The report names as the reports screen lists them, from the same folders.
            Dim printHelper As New TCPrint.TCPrintHelper
            For Each folder As String In New String() {"\Reports", "\Reports\Sales", "\Charts", "\Reports\Gold", "\Reports\Loans"}
                For Each report As String In printHelper.EnumerateReports(ApplicationPath & folder)
                    ' Only the text after the last backslash is kept, in proper case, so
                    ' "...\Reports\DAILY SALES" gives "Daily Sales". A name found in several
                    ' folders is listed once.
                    Dim reportName As String = StrConv(report.Substring(report.LastIndexOf("\") + 1), VbStrConv.ProperCase)
                    If Not lstReports.Items.Contains(reportName) Then lstReports.Items.Add(reportName)
                Next
            Next
            LoadUsers("")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Lists the users, each with its record in Tag, and selects the one with this UID.</summary>
    Private Sub LoadUsers(ByVal SelectUID As String)
        ' Each row keeps its UserSecurity in Tag, which SelectedUser reads back. If no row ends up
        ' selected, the edit fields are cleared.
        lvUsers.Items.Clear()
        For Each u As ZaldaLia.UserSecurity In New ZaldaLia.UserSecurity(DataObject).GetUsers
            Dim itm As ListViewItem = lvUsers.Items.Add(u.UserName)
            itm.SubItems.Add(u.UserType.ToString)
            itm.Tag = u
            If u.UID = SelectUID Then itm.Selected = True
        Next
        If lvUsers.SelectedItems.Count = 0 Then ClearUser()
    End Sub

    Private Function SelectedUser() As ZaldaLia.UserSecurity
        ' Nothing here means no user is being edited, so btnSave adds a new one.
        If lvUsers.SelectedItems.Count = 0 Then Return Nothing
        Return CType(lvUsers.SelectedItems(0).Tag, ZaldaLia.UserSecurity)
    End Function

    Private Sub ClearUser()
        txtUserName.Text = ""
        ' A new user starts as the User type with no hidden reports.
        cboUserType.SelectedIndex = CInt(ZaldaLia.UserSecurity.UserTypes.User)
        For i As Integer = 0 To lstReports.Items.Count - 1
            lstReports.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub lvUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvUsers.SelectedIndexChanged
        Dim u As ZaldaLia.UserSecurity = SelectedUser()
        If IsNothing(u) Then Exit Sub
        txtUserName.Text = u.UserName
        cboUserType.SelectedIndex = CInt(u.UserType)
        For i As Integer = 0 To lstReports.Items.Count - 1
            ' Reports stores the hidden names wrapped in commas, such as ",Loans,Daily Sales,".
            ' Searching for ",Loans," therefore does not match a longer name like "Loans Summary".
            lstReports.SetItemChecked(i, u.Reports.Contains("," & lstReports.Items(i).ToString & ","))
        Next
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' With no row selected, SelectedUser returns Nothing, so the next save adds a new user.
        lvUsers.SelectedItems.Clear()
        ClearUser()
        txtUserName.Focus()
    End Sub

    ''' <summary>Saves the fields to the selected user, or adds them as a new one. A name is used once.</summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If txtUserName.Text.Trim = "" Then
                MessageBox.Show(TranslateText("Please enter the user name."), Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtUserName.Focus()
                Exit Sub
            End If
            Dim u As ZaldaLia.UserSecurity = SelectedUser()
            Dim search As New ZaldaLia.UserSecurity(DataObject)
            search.UserName = txtUserName.Text.Trim
            ' Any user found with this name is a duplicate, unless it is the user being edited.
            ' This lets a user be saved again without changing its name.
            For Each other As ZaldaLia.UserSecurity In search.Find
                If IsNothing(u) OrElse other.UID <> u.UID Then
                    MessageBox.Show(TranslateText("That user already exists."), Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtUserName.Focus()
                    Exit Sub
                End If
            Next
            ' For a new user, the search object itself is filled in and stored. It has no UID yet,
            ' so AddNew runs below.
            If IsNothing(u) Then u = search
            u.UserName = txtUserName.Text.Trim
            u.UserType = CType(cboUserType.SelectedIndex, ZaldaLia.UserSecurity.UserTypes)
            Dim hidden As New List(Of String)
            For Each report As Object In lstReports.CheckedItems
                hidden.Add(report.ToString)
            Next
            ' Two checked reports A and B give ",A,B,", and none gives "". This is the form the
            ' selection handler searches.
            u.Reports = If(hidden.Count = 0, "", "," & String.Join(",", hidden) & ",")
            If u.UID = "" Then u.AddNew() Else u.Update()
            ' When the signed-in user is edited, the global record is replaced so the new type and
            ' hidden reports take effect at once.
            If u.UID = UserSecurity.UID Then UserSecurity = u
            ' Reloading the list selects the saved user again.
            LoadUsers(u.UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Deletes the selected user; the signed-in user and the last administrator stay.</summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim u As ZaldaLia.UserSecurity = SelectedUser()
            If IsNothing(u) Then Exit Sub
            Dim admins As Integer = New ZaldaLia.UserSecurity(DataObject).GetUsers.Count(Function(x) x.UserType = ZaldaLia.UserSecurity.UserTypes.Administrator)
            ' An administrator is the last one when fewer than two administrators exist in total.
            If u.UID = UserSecurity.UID Or (u.UserType = ZaldaLia.UserSecurity.UserTypes.Administrator And admins < 2) Then
                MessageBox.Show(TranslateText("The signed-in user and the last administrator can't be deleted."), Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The default button is No, so pressing Enter does not delete.
            If MessageBox.Show(TranslateText("Delete the user") & " " & u.UserName & "?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            u.Delete()
            ' Nothing is selected after the reload, so the fields are cleared.
            LoadUsers("")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
