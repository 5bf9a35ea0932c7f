''' <summary>
''' A pick list of existing records that match a name. The List* methods fill lvSelect with one
''' row per match, the record's UID in its Tag; the caller shows the form when there are rows and
''' takes lvSelect.SelectedItems(0).Tag when it closes with OK.
''' </summary>
Public Class frmSelect

    Public Sub ListCustomers(ByVal FirstName As String, ByVal LastName As String)
        Try
            Me.Text = "Select Customer"
            SetColumns("Name", "Address", "City", "State", "Zip Code", "Phone")
            Dim cust As New ZaldaLia.Customer(DataObject)
            ' Only non-blank names become filters.
            If FirstName.Trim <> "" Then cust.FirstName = FirstName
            If LastName.Trim <> "" Then cust.LastName = LastName
            For Each c As ZaldaLia.Customer In cust.Find("CustomerLast", ZaldaLia.Customer.Direction.Ascending)
                AddRow(c.UID, c.FirstName & " " & c.LastName, c.Address1, c.City, c.State, c.ZipCode, c.HomePhone)
            Next
            SelectFirst()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists companies (check makers) whose name matches.
    ''' </summary>
    Public Sub ListCompaniesByName(ByVal CompanyName As String)
        ListCompanies(CompanyName, ZaldaLia.Company.CompanyTypes.Company, "Select Company")
    End Sub

    ''' <summary>
    ''' Lists officers whose name matches. Officers are companies of the Officer type.
    ''' </summary>
    Public Sub ListOfficersByName(ByVal OfficerName As String)
        ListCompanies(OfficerName, ZaldaLia.Company.CompanyTypes.Officer, "Select Officer")
    End Sub

    Public Sub ListBanksByName(ByVal BankName As String)
        Try
            Me.Text = "Select Bank"
            SetColumns("Bank Name", "Address", "City", "State", "Zip Code", "Phone", "Routing No")
            Dim objBank As New ZaldaLia.Bank(DataObject)
            objBank.BankName = BankName
            For Each b As ZaldaLia.Bank In objBank.Find(SystemOptions.MaxSearch)
                AddRow(b.UID, b.BankName, b.Address1, b.City, b.State, b.ZipCode, b.Phone, b.RoutingNo.ToString)
            Next
            SelectFirst()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub ListCompanies(ByVal CompanyName As String, ByVal CompanyType As ZaldaLia.Company.CompanyTypes, ByVal Title As String)
        Try
            Me.Text = Title
            SetColumns("Name", "Address", "City", "State", "Zip Code", "Phone")
            Dim objCompany As New ZaldaLia.Company(DataObject)
            objCompany.CompanyName = CompanyName
            objCompany.CompanyType = CompanyType
            For Each c As ZaldaLia.Company In objCompany.FindNoImages(SystemOptions.MaxSearch)
                AddRow(c.UID, c.CompanyName, c.Address1, c.City, c.State, c.ZipCode, c.Phone)
            Next
            SelectFirst()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub SetColumns(ByVal ParamArray Headers() As String)
        lvSelect.Items.Clear()
        lvSelect.Columns.Clear()
        For Each Header As String In Headers
            lvSelect.Columns.Add(Header, 100)
        Next
        lvSelect.Columns(0).Width = 160
    End Sub

    Private Sub AddRow(ByVal UID As String, ByVal ParamArray Values() As String)
        Dim lvItem As ListViewItem = lvSelect.Items.Add(Values(0))
        lvItem.Tag = UID
        For i As Integer = 1 To Values.GetUpperBound(0)
            lvItem.SubItems.Add(Values(i))
        Next
    End Sub

    Private Sub SelectFirst()
        If lvSelect.Items.Count > 0 Then lvSelect.Items(0).Selected = True
    End Sub

    Private Sub lvSelect_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSelect.DoubleClick
        If lvSelect.SelectedItems.Count > 0 Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
