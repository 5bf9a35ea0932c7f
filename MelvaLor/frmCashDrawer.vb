' Lets a user pick a cash drawer and enter its opening amount, then records that drawer as open.
' Load fills the drawer list, one label per drawer number up to the location's count, marking
' drawers opened today at this location with their user's name or as closed. On touch screens it
' adds a numeric keypad. Typing in the note or coin boxes recomputes the total. Open validates,
' checks the chosen drawer again, stores the shared drawer values, creates the drawer record and
' returns OK.
Imports DevComponents.DotNetBar.Keyboard

Public Class frmCashDrawer

  Private virtualNumPad As KeyboardControl
  Public Sub New()
    Me.InitializeComponent()
  End Sub
#Region " Form Functions "

  ''' <summary>
  ''' Returns False at the first failed check and moves focus to that control. The total is read
  ''' through Unformat, so "$0.00" fails the amount check.
  ''' </summary>
  Private Function Validation() As Boolean
    'Verify data
    If cboDrawer.Text = "" Then
      MessageBox.Show(TranslateText("You must select a valid drawer"), "Invalid Drawer", MessageBoxButtons.OK, MessageBoxIcon.Error)
      cboDrawer.Focus()
      Return False
    End If
    If Unformat(txtTotal.Text) <= 0 Then
      MessageBox.Show(TranslateText("You must select a valid drawer amount greater than zero dollars"), "Invalid Drawer Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txtTotal.Focus()
      Return False
    End If
    Return True
  End Function

  ''' <summary>
  ''' Note boxes hold counts multiplied by face value, while coin boxes hold dollar amounts. For
  ''' example, 3 in txt20 adds 60, and $0.75 in txt25c adds 0.75. A fractional note count such as
  ''' 2.5 passes IsNumeric but makes Convert.ToInt32 throw, so the total is set to zero.
  ''' </summary>
  Private Sub Calculate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt100.TextChanged, txt50.TextChanged, txt20.TextChanged, txt10.TextChanged, txt5.TextChanged, txt1.TextChanged, txt50c.TextChanged, txt25c.TextChanged, txt10c.TextChanged, txt5c.TextChanged, txt1c.TextChanged
    Try
      Dim dblTotal As Double = 0
      If IsNumeric(txt100.Text) Then
        dblTotal += (Convert.ToInt32(txt100.Text) * 100)
      End If
      If IsNumeric(txt50.Text) Then
        dblTotal += (Convert.ToInt32(txt50.Text) * 50)
      End If
      If IsNumeric(txt20.Text) Then
        dblTotal += (Convert.ToInt32(txt20.Text) * 20)
      End If
      If IsNumeric(txt10.Text) Then
        dblTotal += (Convert.ToInt32(txt10.Text) * 10)
      End If
      If IsNumeric(txt5.Text) Then
        dblTotal += (Convert.ToInt32(txt5.Text) * 5)
      End If
      If IsNumeric(txt1.Text) Then
        dblTotal += (Convert.ToInt32(txt1.Text) * 1)
      End If
      ' Coin boxes are reformatted as currency when they lose focus, so they are read with
      ' Unformat instead of being converted to integers.
      If True Then
        If IsNumeric(txt50c.Text) Then
          dblTotal += Unformat(txt50c.Text)
        End If
        If IsNumeric(txt25c.Text) Then
          dblTotal += Unformat(txt25c.Text)
        End If
        If IsNumeric(txt10c.Text) Then
          dblTotal += Unformat(txt10c.Text)
        End If
        If IsNumeric(txt5c.Text) Then
          dblTotal += Unformat(txt5c.Text)
        End If
        If IsNumeric(txt1c.Text) Then
          dblTotal += Unformat(txt1c.Text)
        End If
      End If
      ' For example, 3 twenties plus $0.75 in quarters shows as $60.75 in the current culture's
      ' currency format.
      txtTotal.Text = dblTotal.ToString("C2")
    Catch ex As Exception
      txtTotal.Text = CDbl(0).ToString("C2")
      LogError(ex)
    End Try
  End Sub

#End Region

#Region " Controls "

  Private Sub frmCashDrawer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Try
      Dim blnAvailable As Boolean = True
      For n As Integer = 1 To StoreLocation.DrawerCount
        blnAvailable = True
        Dim objDrawers As New ZaldaLia.Drawer(DataObject)
        Dim drawers As ZaldaLia.Drawer() = objDrawers.GetDrawersInUse
        Dim i As Integer = 0
        If Not IsNothing(drawers) Then
          For i = 0 To drawers.GetUpperBound(0)
            ' Only drawers at this location whose DateOpened falls on or after midnight of
            ' GetToday count as taken.
            If drawers(i).LocationID = StoreLocation.UID And drawers(i).DateOpened >= CDate(GetToday & " 12:00:00 AM") And drawers(i).DrawerNumber = n Then
              blnAvailable = False
              Select Case drawers(i).DrawerStatus
                Case ZaldaLia.Drawer.eDrawerStatus.Open
                  cboDrawer.Items.Add("Drawer " & n & " (" & UserSecurity.GetUser(drawers(i).UserID).UserName & ")")
                Case ZaldaLia.Drawer.eDrawerStatus.Closed
                  cboDrawer.Items.Add("Drawer " & n & " (" & "CLOSED" & ")")
              End Select
              Exit For
            End If
          Next
          ' The plain label is added only when no record matched this drawer number.
          If blnAvailable = True Then cboDrawer.Items.Add("Drawer " & n)
        Else
          cboDrawer.Items.Add("Drawer " & n)
        End If

        ' The Nothing check keeps the keypad from being built again on later passes of the drawer
        ' loop.
        If My.Settings.TouchScreen AndAlso virtualNumPad Is Nothing Then
          ' Centres the enlarged form on the primary screen's working area. For example, a width
          ' of 1920 gives Left = 960 - 270 = 690.
          Me.Size = New Point(540, 345)
          Me.Left = ((Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2))
          Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2))
          virtualNumPad = New KeyboardControl
          virtualNumPad.Height = 225
          virtualNumPad.Left = 280
          virtualNumPad.Width = 230
          virtualNumPad.Height = 260
          virtualNumPad.Top = 8
          virtualNumPad.Visible = False
          virtualNumPad.Text = "Touch Keyboard"
          virtualNumPad.Keyboard = CreateNumericKeyboard()
          Controls.Add(virtualNumPad)
          virtualNumPad.BringToFront()
          ' Only text boxes placed directly in the form's Controls collection get the keypad
          ' attached.
          For Each ctrl As Control In Controls
            If TypeOf (ctrl) Is TextBox Then
              virtualNumPad.AttachTo(ctrl)
            End If
          Next
        End If

      Next

    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
    Try
      If Not Validation() Then
        ' Setting None keeps the dialog open so the user can correct the input.
        DialogResult = Windows.Forms.DialogResult.None
        Exit Sub
      End If

      Dim objDrawers As New ZaldaLia.Drawer(DataObject)
      Dim drawers As ZaldaLia.Drawer() = objDrawers.GetDrawersInUse
      If Not IsNothing(drawers) Then
        For i As Integer = 0 To drawers.GetUpperBound(0)
          ' Repeats the load-time check against freshly fetched drawers. SelectedIndex + 1 is
          ' taken as the drawer number, matching the order in which Load added the items.
          If drawers(i).LocationID = StoreLocation.UID And drawers(i).DateOpened >= CDate(GetToday & " 12:00:00 AM") And drawers(i).DrawerNumber = (cboDrawer.SelectedIndex + 1) Then
            Select Case drawers(i).DrawerStatus
              Case ZaldaLia.Drawer.eDrawerStatus.Open
                MessageBox.Show("This drawer is currently in use by " & UserSecurity.GetUser(drawers(i).UserID).UserName, "Drawer Locked", MessageBoxButtons.OK, MessageBoxIcon.Error)
              Case ZaldaLia.Drawer.eDrawerStatus.Closed
                MessageBox.Show("This drawer has already been closed for today by " & UserSecurity.GetUser(drawers(i).UserID).UserName, "Drawer Closed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
            ' Leaves without setting DialogResult, so the dialog stays open after the message.
            Exit Sub
          End If
        Next
      End If

      DrawerID = Guid.NewGuid.ToString
      ' These values are kept for code outside the form after the dialog closes. DrawerID is
      ' replaced at the next step by the ID that CreateDrawer returns.
      DrawerNumber = cboDrawer.SelectedIndex + 1
      DrawerTotal = Unformat(txtTotal.Text)

      objDrawers.DrawerNumber = cboDrawer.SelectedIndex + 1
      objDrawers.UserID = UserSecurity.UID
      objDrawers.CurrentFunds = Unformat(txtTotal.Text)
      objDrawers.LocationID = StoreLocation.UID
      objDrawers.DrawerStatus = ZaldaLia.Drawer.eDrawerStatus.Open
      DrawerID = objDrawers.CreateDrawer()
      DialogResult = Windows.Forms.DialogResult.OK

    Catch ex As Exception
      LogError(ex)
      ' After a logged error the dialog stays open instead of reporting success.
      DialogResult = Windows.Forms.DialogResult.None
    End Try
  End Sub

  Private Sub txtTotal_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal.Enter
    ' Removing the symbol on entry leaves only the number to edit. The Leave handler adds the
    ' currency format back.
    txtTotal.Text = txtTotal.Text.Replace(CurrencySymbol, "")
  End Sub

  ''' <summary>
  ''' Only the total and coin boxes are reformatted. For example, "0.5" becomes "$0.50", while note
  ''' boxes keep their plain counts.
  ''' </summary>
  Private Sub txtTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal.Leave, txt50c.Leave, txt25c.Leave, txt10c.Leave, txt5c.Leave, txt1c.Leave
    Try
      CType(sender, TextBox).Text = Unformat(CType(sender, TextBox).Text).ToString("C2")
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub

  ''' <summary>
  ''' txtTotal's Enter event also runs txtTotal_Enter.
  ''' </summary>
  Private Sub SelectAll(ByVal sender As Object, ByVal e As EventArgs) Handles txtTotal.Enter, txt1.Enter, txt1c.Enter, txt5.Enter, txt5c.Enter, txt10.Enter, txt10c.Enter, txt20.Enter, txt25c.Enter, txt50.Enter, txt50c.Enter, txt100.Enter
    ' SelectAll is called late-bound on the Object sender, so every control wired to this handler
    ' has to be a TextBox.
    sender.selectall()
  End Sub

#End Region
End Class
