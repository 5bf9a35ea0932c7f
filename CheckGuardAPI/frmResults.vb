''' <summary>
''' Turns an identity-verification result into an HTML page and shows it in the form's browser
''' control wb1. SetHTML reads a template from a shared application-data folder and passes it to
''' ReplaceVars, which swaps each %Name% placeholder for an HTML-encoded value from the results.
''' SetHTML then writes the filled page to a fixed result file in that folder and navigates wb1 to
''' it. SetHTMLTest only reopens that result file, so it relies on an earlier SetHTML. The print
''' button prints whatever page wb1 currently holds.
''' </summary>
Public Class frmResults

    ''' <summary>
    ''' The folder sits under the all-users application data location and holds both the template
    ''' and the generated page. The template must already exist here, or SetHTML fails when it opens
    ''' the file.
    ''' </summary>
    Private CommonDataPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CyviNia", "CheckGuard")

    ''' <summary>
    ''' The template is filled in memory, saved to disk, and only then shown. Because the browser
    ''' loads the page by file path, relative references in the template resolve against
    ''' CommonDataPath.
    ''' </summary>
    Public Sub SetHTML(ByVal results As CheckGuard1.IDResults)
        Try

            Dim str As String
            ' The Using block closes the template reader before the result file in the same folder
            ' is written.
            Using file As New IO.StreamReader(IO.Path.Combine(CommonDataPath, "idverifytemplate.htm"))
                str = file.ReadToEnd()
            End Using

            str = ReplaceVars(str, results)

            Dim path As String = IO.Path.Combine(CommonDataPath, "idverifyresult.htm")
            ' WriteAllText overwrites the previous result on every call, so all callers share one
            ' output file and only the latest result survives.
            IO.File.WriteAllText(path, str)

            wb1.Navigate(path)
        Catch ex As Exception
            ' Any failure while reading, writing or navigating propagates to the caller.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Shows the last page SetHTML wrote without touching the template or any result data.
    ''' </summary>
    Public Sub SetHTMLTest()
        Try

            Dim path As String = IO.Path.Combine(CommonDataPath, "idverifyresult.htm")
            wb1.Navigate(path)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' String.Replace is ordinal and case-sensitive and replaces every occurrence. A placeholder
    ''' absent from the template costs nothing, and one the code never handles stays in the page as
    ''' literal text. The closing percent sign keeps names that share a prefix apart, so
    ''' %PrimaryResult% cannot match inside %PrimaryResultMessage%.
    ''' </summary>
    Private Function ReplaceVars(ByVal str As String, ByVal results As CheckGuard1.IDResults) As String
        Try
            str = str.Replace("%ErrorCode%", HtmlText(results.ErrorCode))
            str = str.Replace("%ReferenceNo%", HtmlText(results.ReferenceNo))
            str = str.Replace("%TransactionID%", HtmlText(results.TransactionID))

            str = str.Replace("%AuthScore%", HtmlText(results.AuthScore))
            str = str.Replace("%CheckPointScore%", HtmlText(results.CheckPointScore))
            str = str.Replace("%PrimaryResult%", HtmlText(results.PrimaryResult))
            str = str.Replace("%PrimaryResultMessage%", HtmlText(results.PrimaryResultMessage))

            str = str.Replace("%AddressVerificationResult%", HtmlText(results.AddressVerificationResult))
            str = str.Replace("%AddressVerificationResultMessage%", HtmlText(results.AddressVerificationResultMessage))

            str = str.Replace("%AddressUnitMismatchResult%", HtmlText(results.AddressUnitMismatchResult))
            str = str.Replace("%AddressUnitMismatchResultMessage%", HtmlText(results.AddressUnitMismatchResultMessage))

            str = str.Replace("%PhoneVerificationResult%", HtmlText(results.PhoneVerificationResult))
            str = str.Replace("%PhoneVerificationResultMessage%", HtmlText(results.PhoneVerificationResultMessage))

            str = str.Replace("%PhoneUnitMismatchResult%", HtmlText(results.PhoneUnitMismatchResult))
            str = str.Replace("%PhoneUnitMismatchResultMessage%", HtmlText(results.PhoneUnitMismatchResultMessage))

            str = str.Replace("%AddressTypeResult%", HtmlText(results.AddressTypeResult))
            str = str.Replace("%AddressTypeResultMessage%", HtmlText(results.AddressTypeResultMessage))

            str = str.Replace("%AddressHighRiskResult%", HtmlText(results.AddressHighRiskResult))
            str = str.Replace("%AddressHighRiskResultMessage%", HtmlText(results.AddressHighRiskResultMessage))

            str = str.Replace("%PhoneHighRiskResult%", HtmlText(results.PhoneHighRiskResult))
            str = str.Replace("%PhoneHighRiskResultMessage%", HtmlText(results.PhoneHighRiskResultMessage))

            str = str.Replace("%SocialSecurityNumberResult%", HtmlText(results.SocialSecurityNumberResult))
            str = str.Replace("%SocialSecurityNumberResultMessage%", HtmlText(results.SocialSecurityNumberResultMessage))

            str = str.Replace("%AddressVerificationResidentialMatches%", HtmlText(results.AddressVerificationResidentialMatches))
            str = str.Replace("%AddressVerificationBusinessMatches%", HtmlText(results.AddressVerificationBusinessMatches))

            str = str.Replace("%PhoneVerificationResidentialMatches%", HtmlText(results.PhoneVerificationResidentialMatches))
            str = str.Replace("%PhoneVerificationBusinessMatches%", HtmlText(results.PhoneVerificationBusinessMatches))

            str = str.Replace("%COAResultCode%", HtmlText(results.COAResultCode))
            str = str.Replace("%NumResidentialAddressDetailRecords%", HtmlText(results.NumResidentialAddressDetailRecords))
            str = str.Replace("%NumBusinessAddressDetailRecords%", HtmlText(results.NumBusinessAddressDetailRecords))
            str = str.Replace("%NumAddressHighRiskDetailRecords%", HtmlText(results.NumAddressHighRiskDetailRecords))
            str = str.Replace("%NumAddressHighRiskDescriptionRecords%", HtmlText(results.NumAddressHighRiskDescriptionRecords))
            str = str.Replace("%NumResidentialPhoneDetailRecords%", HtmlText(results.NumResidentialPhoneDetailRecords))
            str = str.Replace("%NumBusinessPhoneDetailRecords%", HtmlText(results.NumBusinessPhoneDetailRecords))
            str = str.Replace("%NumPhoneHighRiskDetailRecords%", HtmlText(results.NumPhoneHighRiskDetailRecords))
            str = str.Replace("%NumPhoneHighRiskDescriptionRecords%", HtmlText(results.NumPhoneHighRiskDescriptionRecords))
            str = str.Replace("%NumSSNDetailRecords%", HtmlText(results.NumSSNDetailRecords))

            str = str.Replace("%NumCOARecords%", HtmlText(results.NumCOARecords))
            str = str.Replace("%NumCOADescriptionRecords%", HtmlText(results.NumCOADescriptionRecords))

            str = str.Replace("%DLResultCode%", HtmlText(results.DLResultCode))
            str = str.Replace("%DLResultMessage%", HtmlText(results.DLResultMessage))

            str = str.Replace("%Level1ModelScore%", HtmlText(results.Level1ModelScore))
            str = str.Replace("%Level1ModelIndicator%", HtmlText(results.Level1ModelIndicator))

            ' n starts at 0, so when there are no SSN records the else branch clears only the
            ' index-0 placeholders.
            Dim n As Integer = 0
            Dim reported_date As String = ""
            Dim lasttouched_date As String = ""
            ' Each record i fills placeholders ending in i, so the third record fills
            ' %SSN_Surname2%. The trailing percent sign stops %SSN_Surname1% from matching
            ' %SSN_Surname10%. Placeholders for indexes at or beyond Count are left untouched in
            ' the output.
            If results.SSNDetails.Count > 0 Then
                For n = 0 To results.SSNDetails.Count - 1
                    str = str.Replace("%SSN_Surname" & n & "%", HtmlText(results.SSNDetails(n).LastName))
                    str = str.Replace("%SSN_First_Name" & n & "%", HtmlText(results.SSNDetails(n).FirstName))
                    str = str.Replace("%SSN_Initial" & n & "%", HtmlText(results.SSNDetails(n).Initial))
                    str = str.Replace("%SSN_Address" & n & "%", HtmlText(results.SSNDetails(n).Address))
                    str = str.Replace("%SSN_City" & n & "%", HtmlText(results.SSNDetails(n).City))
                    str = str.Replace("%SSN_State" & n & "%", HtmlText(results.SSNDetails(n).State))
                    str = str.Replace("%SSN_ZipCode" & n & "%", HtmlText(results.SSNDetails(n).ZipCode))
                    str = str.Replace("%SSN_ZipPlus4" & n & "%", HtmlText(results.SSNDetails(n).ZipPlus4))


                    ' A non-empty reported date must be exactly eight digits in yyyyMMdd form.
                    ' Anything else makes ParseExact throw, which aborts the whole render. The
                    ' escaped slash forces a literal "/" whatever date separator the current
                    ' culture uses. The result holds only digits and slashes, so it is inserted
                    ' without HtmlText.
                    If results.SSNDetails(n).ReportedDate <> "" Then
                        Dim rd As DateTime = DateTime.ParseExact(results.SSNDetails(n).ReportedDate, "yyyyMMdd", Nothing)
                        reported_date = rd.ToString("MM\/dd\/yyyy")
                    Else
                        ' The value is reset on each pass so a date from an earlier record never
                        ' carries over to a record with a blank date.
                        reported_date = ""
                    End If


                    ' Uses the same eight-digit parse and month/day/year output as the reported
                    ' date, with the same abort on malformed input.
                    If results.SSNDetails(n).ModifiedDate <> "" Then
                        Dim ltd As DateTime = DateTime.ParseExact(results.SSNDetails(n).ModifiedDate, "yyyyMMdd", Nothing)
                        lasttouched_date = ltd.ToString("MM\/dd\/yyyy")
                    Else
                        lasttouched_date = ""
                    End If

                    str = str.Replace("%SSN_ReportedDate" & n & "%", reported_date)
                    str = str.Replace("%SSN_LastTouchedDate" & n & "%", lasttouched_date)

                    str = str.Replace("%SSN_Area_Code" & n & "%", HtmlText(results.SSNDetails(n).AreaCode))
                    str = str.Replace("%SSN_Phone_Number" & n & "%", HtmlText(results.SSNDetails(n).Phone))

                    str = str.Replace("%SSN_MonthOfBirth" & n & "%", HtmlText(results.SSNDetails(n).BirthMonth))
                    str = str.Replace("%SSN_DayOfBirth" & n & "%", HtmlText(results.SSNDetails(n).BirthDay))
                    str = str.Replace("%SSN_YearOfBirth" & n & "%", HtmlText(results.SSNDetails(n).BirthYear))
                    str = str.Replace("%SSN_DateOfBirthMatch" & n & "%", HtmlText(results.SSNDetails(n).DOBMatch))

                Next n
            Else
                ' With an empty list these index-0 slots are blanked so a template built for at
                ' least one record does not show raw placeholder names. Higher indexes are not
                ' cleared.
                str = str.Replace("%SSN_Surname" & n & "%", "")
                str = str.Replace("%SSN_First_Name" & n & "%", "")
                str = str.Replace("%SSN_Initial" & n & "%", "")
                str = str.Replace("%SSN_Address" & n & "%", "")
                str = str.Replace("%SSN_City" & n & "%", "")
                str = str.Replace("%SSN_State" & n & "%", "")
                str = str.Replace("%SSN_ZipCode" & n & "%", "")
                str = str.Replace("%SSN_ZipPlus4" & n & "%", "")

                str = str.Replace("%SSN_ReportedDate" & n & "%", "")
                str = str.Replace("%SSN_LastTouchedDate" & n & "%", "")

                str = str.Replace("%SSN_Area_Code" & n & "%", "")
                str = str.Replace("%SSN_Phone_Number" & n & "%", "")

                str = str.Replace("%SSN_MonthOfBirth" & n & "%", "")
                str = str.Replace("%SSN_DayOfBirth" & n & "%", "")
                str = str.Replace("%SSN_YearOfBirth" & n & "%", "")
                str = str.Replace("%SSN_DateOfBirthMatch" & n & "%", "")
            End If

            ' Unlike SSNDetails, which may be empty, DLDetails is read without any check, so
            ' results must carry a DLDetails object.
            str = str.Replace("%DLSurname%", HtmlText(results.DLDetails.LastName))
            str = str.Replace("%DLFirstName%", HtmlText(results.DLDetails.FirstName))
            str = str.Replace("%DLMiddleInitial%", HtmlText(results.DLDetails.Initial))
            str = str.Replace("%DLAddress%", HtmlText(results.DLDetails.Address))
            str = str.Replace("%DLCity%", HtmlText(results.DLDetails.City))
            str = str.Replace("%DLState%", HtmlText(results.DLDetails.State))
            str = str.Replace("%DLZipCode%", HtmlText(results.DLDetails.ZipCode))
            str = str.Replace("%DLZip4%", HtmlText(results.DLDetails.ZipPlus4))

            Return str
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Convert.ToString turns Nothing into an empty string and numbers into their current-culture
    ''' text. HtmlEncode then escapes characters such as &lt;, &amp; and quotes so a value cannot
    ''' change the page markup.
    ''' </summary>
    Private Function HtmlText(ByVal value As Object) As String
        Return Global.System.Net.WebUtility.HtmlEncode(Global.System.Convert.ToString(value))
    End Function


    Private Sub frmResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Opens the browser's own print dialog for the page currently loaded in wb1, normally the
        ' result written by SetHTML.
        wb1.ShowPrintDialog()
    End Sub
End Class
