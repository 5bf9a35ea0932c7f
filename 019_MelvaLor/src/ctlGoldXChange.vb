Imports DalraZo.DalraZoHelper
Imports PeldaLin.PeldaLinHelper
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports TelvoMex.ScanHelper
Imports TCReader.ReaderHelper
Imports ZaldaLia.ZaldaLia
Imports TCUpdate.TCUpdateHelper
Imports TCPrint.PrintHelper
Imports TCFileGrabber.FileGrabberHelper
Imports TCProcessor.ProcessorHelper
Imports TCDebug.DebugHelper
Imports TCMasterCard.MasterCardHelper
Imports TCRFID.RFIDHelper

Public Class ctlGoldXChange

    Public Customer As GXAPI.Customer
    Dim bNameChanged As Boolean = True

    Public Sub ClearAllSales()

    End Sub

    ''' <summary>
    ''' One handler serves both name boxes, so tabbing from first to last name can search twice
    ''' while bNameChanged is still True.
    ''' </summary>
    Private Sub txtFirstName_Leave(sender As Object, e As EventArgs) Handles txtFirstName.Leave, txtLastName.Leave
        Try
            If bNameChanged Then
                GetCustomerList()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub GetCustomerList()
        Try
            GetCustomerList(1, SystemOptions.MaxRecordsPerPage)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub GetCustomerList(ByVal PageNumber As Integer, ByVal RecordsPerPage As Integer)
        Try

            ' With both names blank nothing is searched, no links are cleared and no prompt
            ' appears.
            If txtFirstName.Text.Trim = "" And txtLastName.Text.Trim = "" Then Exit Sub

            Dim cust As New ZaldaLia.Customer(DataObject)
            ' Only non-blank names become filters. The untrimmed text is passed.
            If txtFirstName.Text.Trim <> "" Then cust.FirstName = txtFirstName.Text
            If txtLastName.Text.Trim <> "" Then cust.LastName = txtLastName.Text
            Dim customers() As ZaldaLia.Customer
            ' Express editions get one unpaged result capped at SystemOptions.MaxSearch. Other
            ' editions page with PageNumber and RecordsPerPage.
            If DataObject.LoginInfo.DatabaseType = eDataBaseType.SqlServer2005Express Or DataObject.LoginInfo.DatabaseType = eDataBaseType.SqlServer2008Express Then
                customers = cust.FindNoImages("CustomerLast", ZaldaLia.Customer.Direction.Ascending, False, SystemOptions.MaxSearch)
            Else
                customers = cust.FindNoImagesWithPaging("CustomerLast", ZaldaLia.Customer.Direction.Ascending, False, PageNumber, RecordsPerPage)
            End If
            ' Old result and history links are removed before the count is checked, so an empty
            ' search also clears them.
            frmMelvaLor.RemoveLinks()
            frmMelvaLor.RemoveLinks(frmMelvaLor.navPanelHistory)

            If customers.Length > 0 Then
                Cursor = Cursors.AppStarting
                ' The "New" link always comes first whenever there are results.
                frmMelvaLor.AddNewLinkItem("New Customer", "New")
                For I As Integer = 0 To customers.Length - 1
                    ' A blank last name shows the first name alone. Otherwise the link reads
                    ' "Last, First".
                    If customers(I).LastName.Trim = "" Then
                        frmMelvaLor.AddNewLinkItem(customers(I).FirstName, customers(I).UID)

                    Else
                        frmMelvaLor.AddNewLinkItem(customers(I).LastName & ", " & customers(I).FirstName, customers(I).UID)
                    End If
                Next

                If DataObject.LoginInfo.DatabaseType = eDataBaseType.SqlServer2005Express Or DataObject.LoginInfo.DatabaseType = eDataBaseType.SqlServer2008Express Then
                    frmMelvaLor.btnPrevPage.Enabled = False
                    frmMelvaLor.btnNextPage.Enabled = False
                Else
                    ' Tags hold the page each button goes to. Next is enabled only when a full
                    ' page came back. For example, with 50 per page, page 2 returning 50 rows sets
                    ' Prev to 1 and Next to 3, while 30 rows disables Next.
                    If PageNumber = 1 Then
                        frmMelvaLor.btnPrevPage.Enabled = False
                        frmMelvaLor.btnPrevPage.Tag = PageNumber
                        If customers.Length >= RecordsPerPage Then
                            frmMelvaLor.btnNextPage.Enabled = True
                            frmMelvaLor.btnNextPage.Tag = PageNumber + 1
                        Else
                            frmMelvaLor.btnNextPage.Enabled = False
                        End If
                    Else
                        frmMelvaLor.btnPrevPage.Enabled = True
                        frmMelvaLor.btnPrevPage.Tag = PageNumber - 1
                        If customers.Length >= RecordsPerPage Then
                            frmMelvaLor.btnNextPage.Enabled = True
                            frmMelvaLor.btnNextPage.Tag = PageNumber + 1
                        Else
                            frmMelvaLor.btnNextPage.Enabled = False
                        End If
                    End If
                End If

                frmMelvaLor.btnResults.RaiseClick()
                Cursor = Cursors.Default
            Else
                frmMelvaLor.btnPrevPage.Enabled = False
                frmMelvaLor.btnNextPage.Enabled = False

                Dim sMessage As String
                Dim ret As Integer
                ' 7 is the No result of MsgBox. Users without access 512 get no offer and take the
                ' same path as answering No.
                If FCSecurity.CheckUserAccess(512) Then
                    sMessage = TranslateText("That customer does not exist") & vbNewLine & TranslateText("Would you like to add this as a new customer?")
                    ret = CInt(MsgBox(sMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.SystemModal, TranslateText("Add New Customer?")))
                Else
                    ret = 7
                    sMessage = TranslateText("That customer does not exist")
                    MsgBox(sMessage, MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, TranslateText("Customer does not exist"))
                End If


                If ret = 7 Then
                    btnClear_Click(Nothing, Nothing)
                    Exit Sub
                End If

                Dim custWizard As New frmGoldCustomer()
                If txtFirstName.Text <> "" Then custWizard.txtCustFirst.Text = txtFirstName.Text
                If txtLastName.Text <> "" Then custWizard.txtCustLast.Text = txtLastName.Text
                ' The boxes are emptied here and refilled from the chosen Customer in
                ' SetCustomerInfo.
                txtFirstName.Text = ""
                txtLastName.Text = ""
                If My.Settings.FormStyle.ToLower = "fixed" Then
                    custWizard.ShowDialog(Me)
                Else
                    custWizard.ShowDialog(Me)
                End If

                Customer = custWizard.Customer

                ' A cancelled wizard leaves Customer Nothing. Focus returns to the first name and
                ' the flag stays True.
                If IsNothing(Customer) Then
                    txtFirstName.Focus()
                    Exit Sub
                End If

                SetTransactionData()
            End If
            bNameChanged = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub SetTransactionData()
        SetCustomerInfo()
    End Sub

    ''' <summary>
    ''' Returns False when the Pre extension vetoes or when an exception is logged. It returns True
    ''' only after the Post extension runs.
    ''' </summary>
    Private Function SetCustomerInfo() As Boolean

        Try

            ' The same array is passed to the Pre and Post calls. It holds the Customer reference
            ' as it was at this point.
            Dim params2() As Object = {My.Settings, DataObject, MyTheme, StoreLocation, RS232, UserSecurity, Customer}
            If Not ExecuteCustomExtension(Nothing, Nothing, EventHandler.Custom, frmMelvaLor, params2, ConnectorPositions.Pre, "SetCustomerInfo") Then Return False


            If Not IsNothing(Customer) Then

                ' Only a DLExpireDate that parses as a date is checked. The comparison is strict,
                ' so an ID expiring today is not warned about.
                If SystemOptions.WarnOnExpiredID Then
                    If IsDate(Customer.DLExpireDate) Then
                        If Today() > CDate(Customer.DLExpireDate) Then
                            Dim dlg As MsgBoxResult
                            dlg = CType(MessageBox.Show(TranslateText("WARNING") & ":" & vbNewLine & vbNewLine & TranslateText("The customer's ID has expired. Would you like to update it now?"), TranslateText("Expired License"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning), MsgBoxResult)
                            If dlg = MsgBoxResult.Yes Then
                                Dim custWizard As New frmGoldCustomer
                                custWizard.SetCustomer(Customer)
                                ' In "fixed" style the wizard opens non-modally, so this method
                                ' carries on with the customer data as it was before any edit.
                                If My.Settings.FormStyle.ToLower = "fixed" Then
                                    custWizard.MdiParent = mdiMain
                                    custWizard.Show()
                                Else
                                    custWizard.ShowDialog(Me)
                                End If
                            End If
                        End If
                    End If
                End If

                SetPictureInfo()
                txtFirstName.Text = StrConv(Customer.First, VbStrConv.ProperCase)
                txtLastName.Text = StrConv(Customer.Last, VbStrConv.ProperCase)
                Dim s As String = "No"
                Dim hasImage As Boolean = False
                ' The fingerprint flag reflects AdditionalImage2 only.
                If Not IsNothing(Customer.AdditionalImage2) Then
                    s = "Yes"
                    hasImage = True
                Else
                    s = "No"
                End If
                frmMelvaLor.RemoveLinks(frmMelvaLor.navPanelCustomerDetails)
                frmMelvaLor.AddNewLinkItem(StrConv(Customer.First & " " & Customer.Last, VbStrConv.ProperCase), "lblAddress", frmMelvaLor.navPanelCustomerDetails, 0, False)
                frmMelvaLor.AddNewLinkItem(StrConv(Customer.Address1, VbStrConv.ProperCase), "lblAddress", frmMelvaLor.navPanelCustomerDetails, 175, False)
                frmMelvaLor.AddNewLinkItem(StrConv(Customer.City & ", " & Customer.State & " " & Customer.ZipCode, VbStrConv.ProperCase), "lblAddress2", frmMelvaLor.navPanelCustomerDetails, 0, False)
                frmMelvaLor.AddNewLinkItem(Customer.HomePhone, "lblPhone", frmMelvaLor.navPanelCustomerDetails, 0, False)
                If My.Settings.BioProvider <> "None" Then
                    frmMelvaLor.AddNewLinkItem("Fingerprint on file?: " & s, "lblFingerPrint", frmMelvaLor.navPanelCustomerDetails, 0, hasImage)
                End If
                Dim oCNotes As New ZaldaLia.CustomerNotes(DataObject)
                Dim oNotes() As ZaldaLia.CustomerNotes

                oNotes = oCNotes.GetCustomerNotes(Customer.UID)
                Dim i As Integer = 0
                ' Each note is shown modally, one after another. An empty array has upper bound -1
                ' and shows none.
                For i = 0 To oNotes.GetUpperBound(0)
                    Dim note As New frmNote
                    note.ShowNote(oNotes(i).UID, frmNote.WindowTypes.DismissWindow)
                    note.txtNote.BackColor = Color.Yellow
                    note.ShowDialog(Me)
                Next
            End If

            frmMelvaLor.RemoveLinks(frmMelvaLor.navPanelHistory)

            Dim ds As New DataSet
            ' Single quotes in the UID are doubled to keep it inside the literal. This takes the
            ' newest 20 transactions, excluding status 99.
            ds = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT TOP 20 CompanyName, TransDate FROM Transactions INNER JOIN Company ON Transactions.CompanyID = Company.CompanyID WHERE CustomerID = '" & CStr(Customer.UID).Replace("'", "''") & "' AND CurrentStatus <> 99 ORDER BY TransDate DESC")

            Dim i2 As Integer = 0
            For i2 = 0 To ds.Tables(0).Rows.Count - 1
                ' Column 0 is the company name and serves as both text and key. Column 1 is the
                ' date.
                frmMelvaLor.AddNewLinkItem(ds.Tables(0).Rows(i2)(0) & "  [" & CDate(ds.Tables(0).Rows(i2)(1)).ToShortDateString & "]", ds.Tables(0).Rows(i2)(0), frmMelvaLor.navPanelHistory, 0, False)
            Next
            frmMelvaLor.btnDetails.RaiseClick()

            ExecuteCustomExtension(Nothing, Nothing, EventHandler.Custom, frmMelvaLor, params2, ConnectorPositions.Post, "SetCustomerInfo")


            Return True
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' These record the picture box sizes at the moment an image was assigned.
    ''' </summary>
    Dim Oph As Integer = 0
    Dim Opw As Integer = 0
    Dim Oph2 As Integer = 0
    Dim Opw2 As Integer = 0

    Private Sub SetPictureInfo()
        Try

            Dim picLoaded As Image = Nothing
            Dim picLoaded2 As Image = Nothing

            ' With type 0, images come only from the Customer record. Otherwise a file path is
            ' used when its backup option is on and the file exists, falling back to the stored
            ' image.
            If CDbl(My.Settings.ImageStoringType) = 0 Then
                picLoaded = Customer.Picture
                picLoaded2 = Customer.AdditionalImage1
            Else
                If My.Settings.BackupFSIncludeCustomerPictures Then
                    If Customer.PicturePath = "" Then
                        picLoaded = Customer.Picture
                    Else
                        If System.IO.File.Exists(Customer.PicturePath) Then
                            ' Image.FromFile holds the file open until the image is disposed.
                            picLoaded = System.Drawing.Image.FromFile(Customer.PicturePath)
                        Else
                            picLoaded = Customer.Picture
                        End If
                    End If
                Else
                    picLoaded = Customer.Picture
                End If
                If My.Settings.BackupFSIncludeCustomerIDs Then
                    If Customer.AdditionalImage1Path = "" Then
                        picLoaded2 = Customer.AdditionalImage1
                    Else
                        If System.IO.File.Exists(Customer.AdditionalImage1Path) Then
                            picLoaded2 = System.Drawing.Image.FromFile(Customer.AdditionalImage1Path)
                        Else
                            picLoaded2 = Customer.AdditionalImage1
                        End If
                    End If
                Else
                    picLoaded2 = Customer.AdditionalImage1
                End If


            End If


            ' The photo needs system access 128, but the ID image is shown regardless. A Nothing
            ' image leaves the box's current image in place.
            If FCSecurity.CheckSystemAccess(128) Then
                If Not IsNothing(picLoaded) Then
                    frmMelvaLor.picPicture.Image = picLoaded
                    Oph = frmMelvaLor.picPicture.Height
                    Opw = frmMelvaLor.picPicture.Width
                End If
            End If

            If Not IsNothing(picLoaded2) Then
                frmMelvaLor.picID.Image = picLoaded2
                Oph2 = frmMelvaLor.picID.Height
                Opw2 = frmMelvaLor.picID.Width
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

    End Sub
End Class
