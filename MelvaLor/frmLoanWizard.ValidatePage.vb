' Decides whether the current page of the loan wizard may be left, by running the checks for that
' page alone, chosen by the page's Name. On the first failed check it shows a message, moves focus
' to the offending control and returns False, so each call reports at most one problem. Some
' failures are only warnings that the user can dismiss and continue past. The customer and
' co-applicant pages both write the shared OFACVerified field, so it holds whichever of those
' checks ran last. The references page adds any half-entered reference before leaving, and the
' summary page hands its decision to Validation.
Partial Public Class frmLoanWizard
    Inherits System.Windows.Forms.Form

#Region " Properties "

#End Region

#Region " Methods "

    ''' <summary>
    ''' Returns True when the page passes and False when it fails. The checks for each page run top
    ''' to bottom, so their order decides which message the user sees first.
    ''' </summary>
    Private Function ValidatePage(ByVal page As DevComponents.DotNetBar.WizardPage, _
                                  ByVal displayValidationError As Boolean) As Boolean
        Try
            ' The case strings must match the wizard pages' Name values exactly. A page whose name
            ' is not listed matches no case and falls through to Return True.
            Select Case page.Name
                ' The home page has no checks and always passes.
                Case "wpHome"

                Case "wpCustomer"
                    ' Trim makes a whitespace-only entry such as "   " count as empty.
                    If txtCustFirstName.Text.Trim = "" Then
                        MessageBox.Show(TranslateText("Customer must have a first name"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtCustFirstName.Focus()
                        Return False
                    End If

                    If txtCustLastName.Text.Trim = "" Then
                        MessageBox.Show(TranslateText("Customer must have a last name"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtCustLastName.Focus()
                        Return False
                    End If

                    ' The full name is checked as "First Last". When CheckDNCList returns True the
                    ' page fails with no message from this method, so any notice to the user has
                    ' to come from CheckDNCList.
                    If CheckDNCList(txtCustFirstName.Text.Trim & " " & txtCustLastName.Text.Trim, ZaldaLia.DNCList.Types.Customers) Then
                        Return False
                    End If

                    ' Date of birth is optional. It is checked only when IsValidDate accepts it,
                    ' and then any year before 1753 is rejected, so 1700 fails and 1753 passes.
                    If IsValidDate(txtCustDOB.Value) Then
                        If Year(txtCustDOB.Value) < 1753 Then
                            MessageBox.Show("You have specified an invalid date of birth.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            txtCustDOB.Focus()
                            Return False
                        End If
                    End If

                    ' The whole expiration check is skipped unless this system option is on. A
                    ' year before 1753 blocks the page, while a past date only warns.
                    If SystemOptions.WarnOnExpiredID Then
                        If IsValidDate(txtCustIDExpirationDate.Value) Then
                            If Year(txtCustIDExpirationDate.Value) < 1753 Then
                                MessageBox.Show("You have specified an invalid expiration date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                txtCustIDExpirationDate.Focus()
                                Return False
                            ElseIf Today > txtCustIDExpirationDate.Value Then
                                ' The test is strictly greater, so the warning appears only once
                                ' Today is later than the stored value. Answering Yes keeps the
                                ' user on the page to edit the date; any other answer lets
                                ' validation go on.
                                Dim Result As MsgBoxResult = MessageBox.Show("WARNING:" & vbNewLine & vbNewLine & "The customer's ID has expired. Would you like to update it now?", "Expired License", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If Result = MsgBoxResult.Yes Then
                                    txtCustIDExpirationDate.Focus()
                                    Return False
                                End If
                            End If
                        End If
                    End If
                    ' The OFAC lookup runs after all local checks, so it happens only once the
                    ' customer page is otherwise valid. Failed blocks the page. Error lets the
                    ' page pass but records OFACVerified as False. Any other result sets it True.
                    Select Case ValidateOFAC(Me, txtCustFirstName.Text, txtCustLastName.Text)
                        Case OFACResults.Failed
                            OFACVerified = False
                            Return False
                        ' There is no Return here, so an Error result reaches Return True.
                        Case OFACResults.Error
                            OFACVerified = False
                        Case Else
                            OFACVerified = True
                    End Select
                Case "wpCustomerEmployer"
                    If IsValidDate(txtCustEmpStartDate.Value) Then
                        If Year(txtCustEmpStartDate.Value) < 1753 Then
                            MessageBox.Show("You have specified an invalid start date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            txtCustEmpStartDate.Focus()
                            Return False
                        End If
                    End If
                Case "wpCoBuyer"

                    ' A co-applicant is optional, so both names blank is allowed, but exactly one
                    ' filled fails. For example, a blank first name with a last name of "Smith"
                    ' gives the first-name message.
                    If txtCoFirstName.Text.Trim = "" And txtCoLastName.Text.Trim <> "" Then
                        MessageBox.Show(TranslateText("Co-Applicant must have a first name"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtCoFirstName.Focus()
                        Return False
                    End If

                    If txtCoLastName.Text.Trim = "" And txtCoFirstName.Text.Trim <> "" Then
                        MessageBox.Show(TranslateText("Co-Applicant must have a last name"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtCoLastName.Focus()
                        Return False
                    End If

                    ' This check runs even when both names are blank, in which case the string
                    ' passed is a single space.
                    If CheckDNCList(txtCoFirstName.Text.Trim & " " & txtCoLastName.Text.Trim, ZaldaLia.DNCList.Types.Customers) Then
                        Return False
                    End If

                    If IsValidDate(txtCoDOB.Value) Then
                        If Year(txtCoDOB.Value) < 1753 Then
                            MessageBox.Show("You have specified an invalid date of birth.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            txtCoDOB.Focus()
                            Return False
                        End If
                    End If

                    ' The same option-controlled expiration logic as for the customer: an early
                    ' year blocks the page, while a past date warns and the user may continue.
                    If SystemOptions.WarnOnExpiredID Then
                        If IsValidDate(txtCoIDExpirationDate.Value) Then
                            If Year(txtCoIDExpirationDate.Value) < 1753 Then
                                MessageBox.Show("You have specified an invalid expiration date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                txtCoIDExpirationDate.Focus()
                                Return False
                            ElseIf Today > txtCoIDExpirationDate.Value Then
                                Dim Result As MsgBoxResult = MessageBox.Show("WARNING:" & vbNewLine & vbNewLine & "The Co-Applicant's ID has expired. Would you like to update it now?", "Expired License", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If Result = MsgBoxResult.Yes Then
                                    txtCoIDExpirationDate.Focus()
                                    Return False
                                End If
                            End If
                        End If
                    End If

                    ' OFAC is checked only when both co-applicant names are present. With no
                    ' co-applicant, OFACVerified keeps the value set on the customer page.
                    If txtCoFirstName.Text.Trim <> "" And txtCoLastName.Text.Trim <> "" Then
                        Select Case ValidateOFAC(Me, txtCoFirstName.Text, txtCoLastName.Text)
                            Case OFACResults.Failed
                                OFACVerified = False
                                Return False
                            Case OFACResults.Error
                                OFACVerified = False
                            Case Else
                                OFACVerified = True
                        End Select
                    End If
                Case "wpCoBuyerEmployment"
                    If IsValidDate(txtCoEmpStartDate.Value) Then
                        If Year(txtCoEmpStartDate.Value) < 1753 Then
                            MessageBox.Show("You have specified an invalid start date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            txtCoEmpStartDate.Focus()
                            Return False
                        End If
                    End If
                Case "wpReferences"
                    ' A reference whose names are typed but not yet added is added automatically
                    ' by clicking the add button, so it is not lost on leaving the page. The page
                    ' passes either way.
                    If txtRefFirstName.Text.Trim <> "" And txtRefLastName.Text.Trim <> "" Then btnAddReference.PerformClick()
                ' These pages have no checks and always pass.
                Case "wpCustomerPicture"
                Case "wpCustomerID"
                Case "wpFingerprint"
                Case "wpDocuments"
                Case "wpLoanDetails"
                    ' Unlike the dates on the customer pages, every loan detail here is required.
                    If txtLoanNumber.Text.Trim = "" Then
                        MessageBox.Show("You have specified an invalid loan number.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtLoanNumber.Focus()
                        Return False
                    End If

                    ' Having no loan type selected passes. Only a selected item whose text is
                    ' empty fails.
                    If Not IsNothing(txtLoanType.SelectedItem) Then
                        If txtLoanType.SelectedItem.ToString = "" Then
                            MessageBox.Show("You have specified an invalid loan type.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            txtLoanType.Focus()
                            Return False
                        End If
                    End If

                    ' The start date must be accepted by IsValidDate and have a year of 1753 or
                    ' later. An invalid value fails here, whereas the customer dates skip it.
                    If IsValidDate(txtLoanStartDate.Value) Then
                        If Year(txtLoanStartDate.Value) < 1753 Then
                            MessageBox.Show("You have specified an invalid start date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            txtLoanStartDate.Focus()
                            Return False
                        End If
                    Else
                        MessageBox.Show("You have specified an invalid start date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtLoanStartDate.Focus()
                        Return False
                    End If

                    If IsValidDate(txtLoanEndDate.Value) Then
                        If Year(txtLoanEndDate.Value) < 1753 Then
                            MessageBox.Show("You have specified an invalid end date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            txtLoanEndDate.Focus()
                            Return False
                        End If
                    Else
                        MessageBox.Show("You have specified an invalid end date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtLoanEndDate.Focus()
                        Return False
                    End If

                    ' The end date must fall strictly after the start date, so equal dates are
                    ' rejected.
                    If txtLoanEndDate.Value <= txtLoanStartDate.Value Then
                        MessageBox.Show("You have specified an invalid end date.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtLoanEndDate.Focus()
                        Return False
                    End If

                    ' The amount text goes through Unformat before the comparison. Zero or a
                    ' negative result is rejected.
                    If Unformat(txtLoanAmount.Text) <= 0 Then
                        MessageBox.Show("You have specified an invalid loan amount.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtLoanAmount.Focus()
                        Return False
                    End If

                    ' The term must be at least 1, so zero or a negative term is rejected.
                    If txtLoanTerm.Value <= 0 Then
                        MessageBox.Show("You have specified an invalid loan term.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtLoanTerm.Focus()
                        Return False
                    End If

                    ' Unlike loan type, a payment frequency must be selected.
                    If IsNothing(txtLoanFrequency.SelectedItem) Then
                        MessageBox.Show("You have specified an invalid payment frequency.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtLoanFrequency.Focus()
                        Return False
                    End If
                Case "wpVehicleDetails"
                    ' The VIN is only checked for being non-blank. Its length and content are not
                    ' checked here.
                    If txtVehicleVIN.Text.Trim = "" Then
                        MessageBox.Show("You have specified an invalid VIN number.", "Failed Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtVehicleVIN.Focus()
                        Return False
                    End If
                Case "wpBank"
                    ' The numeric test comes first and applies to every bank state. The "BS"
                    ' exemption below covers only the length and check-digit tests.
                    If Not IsNumeric(txtBankRoutingNo.Text) Then
                        MessageBox.Show(TranslateText("The bank routing number must be all numeric"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtBankRoutingNo.Focus()
                        Return False
                    End If

                    ' This compares the untrimmed text length, so fewer than 9 characters fails
                    ' unless the state is "BS". Longer values are not rejected here.
                    If txtBankRoutingNo.Text.Length < 9 And txtBankState.Text <> "BS" Then
                        MessageBox.Show(TranslateText("The bank routing number must be 9 digits"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtBankRoutingNo.Focus()
                        Return False
                    End If

                    If txtBankAccountNo.Text.Trim = "" Then
                        MessageBox.Show(TranslateText("This loan must have an account number"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtBankAccountNo.Focus()
                        Return False
                    End If

                    If txtBankName.Text.Trim = "" Then
                        MessageBox.Show(TranslateText("This bank must be given a name"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txtBankName.Focus()
                        Return False
                    End If

                    ' The bank name is checked against the Banks list. As with customers, a hit
                    ' fails the page without a message from this method.
                    If CheckDNCList(txtBankName.Text.Trim, ZaldaLia.DNCList.Types.Banks) Then
                        Return False
                    End If

                    Dim reader As New TCReader.TCReader
                    ' A check-digit failure is a soft stop: answering No returns focus to the
                    ' routing number, and any other answer lets the page pass. States of "BS" skip
                    ' this test.
                    If Not reader.CheckDigit(txtBankRoutingNo.Text) And txtBankState.Text <> "BS" Then
                        Dim result As MsgBoxResult = MessageBox.Show(TranslateText("The routing number's check digit failed validation") & vbNewLine & TranslateText("Continue Anyway?"), TranslateText("Failed Validation"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If result = MsgBoxResult.No Then
                            txtBankRoutingNo.Focus()
                            Return False
                        End If
                    End If


                Case "wpSummary"
                    ' The summary page's result comes entirely from Validation.
                    Return Validation()
            End Select

            ' Reached by any page whose checks all passed or whose warnings the user chose to
            ' continue past.
            Return True
        Catch ex As Exception
            ' The exception is logged with no message to the user. The function then ends without
            ' a Return, so Visual Basic yields the default False and the wizard stays on the page.
            LogError(ex)
        End Try
    End Function

#End Region

End Class
