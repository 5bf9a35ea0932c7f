' Hosts a search window that swaps between collapsible panels, one per search category, over a
' shared results list. Each SearchX method hides every panel, brings one to the front, records the
' category in xObj, sets the header style and usually shows the form and focuses the panel's first
' field. The Load handler reads xObj, so it must be set before the form first loads. Several
' categories share the customer or company panel and differ only in xObj and header.
Partial Public Class frmSearch
  Inherits System.Windows.Forms.Form

  Public Sub New()
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Hides all seven panels without touching xObj, the header or the buttons.
  ''' </summary>
  Public Sub HideAll()
    xMain.Visible = False
    xCustomers.Visible = False
    xCompany.Visible = False
    xBanks.Visible = False
    xChecks.Visible = False
    xVehicle.Visible = False
    xLoans.Visible = False
  End Sub

  ''' <summary>
  ''' Shows the main panel with no header and hides btnSearch; it does not call Show, so the caller
  ''' must display the form.
  ''' </summary>
  Public Sub SearchAll()
    HideScreens()
    ShowXObject(xMain)
    xObj = XObjects.xObjMain
    SetupHeaderStyle(HeaderStyle.hdrNone)
    btnSearch.Visible = False
  End Sub

  Public Sub SearchCustomers()
    ' Hiding first leaves only the panel shown next visible.
    HideScreens()
    ShowXObject(xCustomers)
    xObj = XObjects.xObjCustomer
    SetupHeaderStyle(HeaderStyle.hdrCustomer)
    btnSearch.Visible = True
    Me.Show()
    txtCustomerFirst.Focus()
  End Sub

  Public Sub SearchCompanies()
    HideScreens()
    ShowXObject(xCompany)
    xObj = XObjects.xObjCompany
    SetupHeaderStyle(HeaderStyle.hdrCompany)
    btnSearch.Visible = True
    Me.Show()
    txtCompanyName.Focus()
  End Sub

  ''' <summary>
  ''' Reuses the company panel; only xObj and the header tell officers apart from companies.
  ''' </summary>
  Public Sub SearchOfficers()
    HideScreens()
    ShowXObject(xCompany)
    xObj = XObjects.xObjOfficer
    SetupHeaderStyle(HeaderStyle.hdrOfficer)
    btnSearch.Visible = True
    Me.Show()
    txtCompanyName.Focus()
  End Sub

  Public Sub SearchMakers()
    HideScreens()
    ShowXObject(xCompany)
    xObj = XObjects.xObjMaker
    SetupHeaderStyle(HeaderStyle.hdrMaker)
    btnSearch.Visible = True
    Me.Show()
    txtCompanyName.Focus()
  End Sub

  Public Sub SearchBanks()
    HideScreens()
    ShowXObject(xBanks)
    xObj = XObjects.xObjBank
    SetupHeaderStyle(HeaderStyle.hdrBank)
    btnSearch.Visible = True
    Me.Show()
    txtBankName.Focus()
  End Sub

  ''' <summary>
  ''' Does not call Show or set focus; if the form then loads, Load's xObjCheck case focuses
  ''' txtCheckNo.
  ''' </summary>
  Public Sub SearchChecks()
    HideScreens()
    ShowXObject(xChecks)
    xObj = XObjects.xObjCheck
    SetupHeaderStyle(HeaderStyle.hdrCheck)
    btnSearch.Visible = True
  End Sub

  ''' <summary>
  ''' Co-applicants reuse the customer panel and fields.
  ''' </summary>
  Public Sub SearchCoApplicants()
    HideScreens()
    ShowXObject(xCustomers)
    xObj = XObjects.xObjCoApplicant
    SetupHeaderStyle(HeaderStyle.hdrCoApplicant)
    btnSearch.Visible = True
    Me.Show()
    txtCustomerFirst.Focus()
  End Sub

  Public Sub SearchEmployers()
    HideScreens()
    ShowXObject(xCompany)
    xObj = XObjects.xObjEmployer
    SetupHeaderStyle(HeaderStyle.hdrEmployer)
    btnSearch.Visible = True
    Me.Show()
    txtCompanyName.Focus()
  End Sub

  Public Sub SearchReferences()
    HideScreens()
    ShowXObject(xCustomers)
    xObj = XObjects.xObjReference
    SetupHeaderStyle(HeaderStyle.hdrReference)
    btnSearch.Visible = True
    Me.Show()
    txtCustomerFirst.Focus()
  End Sub

  Public Sub SearchVehicles()
    HideScreens()
    ShowXObject(xVehicle)
    xObj = XObjects.xObjVehicle
    SetupHeaderStyle(HeaderStyle.hdrVehicle)
    btnSearch.Visible = True
    Me.Show()
    txtVIN.Focus()
  End Sub

  Public Sub SearchLoans()
    HideScreens()
    ShowXObject(xLoans)
    xObj = XObjects.xObjLoans
    SetupHeaderStyle(HeaderStyle.hdrLoans)
    btnSearch.Visible = True
    Me.Show()
    txtLoanNumber.Focus()
  End Sub

  Private Sub frmSearch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' Saves the theme when the form closes.
    SaveTheme(Me)
  End Sub

  Private Sub frmSearch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
    ' Mono's ShowDialog disables the forms already open, this one too when a SearchX call showed it first.
    If Modal Then Enabled = True
  End Sub

  Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' Pressing Enter triggers btnSearch.
    Me.AcceptButton = btnSearch
    ' Only four categories get focus here; the others are focused by their SearchX method after
    ' Show.
    Select Case xObj
      Case XObjects.xObjCustomer
        txtCustomerFirst.Focus()
      Case XObjects.xObjCompany
        txtCompanyName.Focus()
      Case XObjects.xObjBank
        txtBankName.Focus()
      Case XObjects.xObjCheck
        txtCheckNo.Focus()
    End Select

    ' Applies the theme with upper-case character casing.
    SetTheme(Me, CharacterCasing.Upper, False)

  End Sub

  Private Sub HideScreens()
    xMain.Visible = False
    xCustomers.Visible = False
    xCompany.Visible = False
    xBanks.Visible = False
    xChecks.Visible = False
    xVehicle.Visible = False
    xLoans.Visible = False
  End Sub

  ''' <summary>
  ''' Bringing the buttons to the front keeps them drawn above a panel that ShowXObject has just
  ''' raised.
  ''' </summary>
  Private Sub ShowButtons()
    btnBack.Visible = True
    btnSearch.Visible = True
    btnBack.BringToFront()
    btnSearch.BringToFront()
  End Sub

  Private Sub HideButtons()
    ' Only the back button is hidden; btnSearch keeps its state.
    btnBack.Visible = False
  End Sub

  Private Sub ShowXObject(ByVal XObject As XPanderControl.XPander)
    ' Raises the panel in z-order before showing it, so it appears above any other panel.
    XObject.BringToFront()
    XObject.Visible = True
  End Sub

  Private Sub ClearListItems()
    lvResults.Items.Clear()
    ' Also resets multi-select and drops any context menu left by an earlier search.
    lvResults.MultiSelect = False
    lvResults.ContextMenuStrip = Nothing
  End Sub

  Private Sub RemoveHeaders()
    Try
      Dim intIndex As Integer
      ' Removes from the last index down, so each removal leaves the lower indexes unchanged: with
      ' three columns, indexes 2, 1, then 0.
      For intIndex = lvResults.Columns.Count - 1 To 0 Step -1
        lvResults.Columns.Remove(lvResults.Columns(intIndex))
      Next
    Catch ex As Exception
      ' An error is logged and any columns not yet removed stay.
      LogError(ex)
    End Try
  End Sub

End Class
