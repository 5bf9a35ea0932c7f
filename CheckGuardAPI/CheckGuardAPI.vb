' Wraps a CheckGuard1 web service client for check and ID verification. Each call builds a new
' client, points it at the location's ServiceURL and converts the location with GetStoreInfo
' before calling the service, so calls share no state. VerifyCheck parses the returned XML string
' by wrapping its UTF-8 bytes in a memory stream and passing that to
' TCProcessorHelper.ReceiveResults. VerifyID shows service errors in a message box, otherwise
' shows the results in a modal frmResults dialog and reports whether the user accepted with OK.
Imports ZaldaLia
Imports TCProcessor.TCProcessorHelper
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Mail

Public Class CheckGuardAPI


    Public Sub AddBadCheck(ByVal StoreLocation As ZaldaLia.Location, ByVal CheckRecord As CheckRecord)

    End Sub


    Public Function VerifyCheck(ByVal StoreLocation As ZaldaLia.Location, ByVal CheckRecord As CheckRecord, ByVal FirstName As String, ByVal LastName As String) As TCProcessor.TCProcessorHelper.Results


        Dim bytes() As Byte

        Dim CheckGuard As CheckGuard1.CheckGuard
        Dim xmlresults As String
        Dim xmlresultsArray() As String

        Dim transresults As TCProcessor.TCProcessorHelper.Results
        Dim ms As IO.MemoryStream
        Dim CarolinaRecord As TCProcessor.TCProcessorHelper

        Try

            CheckGuard = New CheckGuard1.CheckGuard
            CheckGuard.Url = StoreLocation.ServiceURL
            CheckGuard.AllowAutoRedirect = True

            ' The service answers with a single XML string rather than a typed object, so the
            ' parsing below has to rebuild it into a stream.
            xmlresults = CheckGuard.VerifyCheck(GetStoreInfo(StoreLocation), GetCheckRecord(CheckRecord), FirstName, LastName)
            xmlresultsArray = xmlresults.Split(vbLf)

            ' ReceiveResults reads from a stream, so the string is encoded as UTF-8 into a
            ' MemoryStream positioned at its start.
            bytes = New System.Text.UTF8Encoding().GetBytes(xmlresults)
            ms = New IO.MemoryStream(bytes)

            CarolinaRecord = New TCProcessor.TCProcessorHelper

            transresults = CarolinaRecord.ReceiveResults(ms)

            ' Trim needs ErrorMessage to be set; a Nothing value raises NullReferenceException,
            ' which the Catch rethrows to the caller.
            transresults.ErrorMessage = transresults.ErrorMessage.Trim


            Return transresults


        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' StoreLocation is typed Object, so ServiceURL and the members read in GetStoreInfo are
    ''' resolved late-bound at run time.
    ''' </summary>
    Public Function VerifyID(ByVal StoreLocation As Object, ByVal IDInfo As CheckGuard1.IDInformation) As Boolean

        Dim CheckGuard As CheckGuard1.CheckGuard

        Dim frmResults As frmResults

        Dim results As DialogResult
        Dim verification As CheckGuard1.IDResults

        Try

            CheckGuard = New CheckGuard1.CheckGuard
            CheckGuard.Url = StoreLocation.ServiceURL
            CheckGuard.AllowAutoRedirect = True

            verification = CheckGuard.VerifyID(GetStoreInfo(StoreLocation), IDInfo)

            ' ErrorCode is compared as text, so any value other than "0", including an empty
            ' string, shows the message box and returns False without opening the dialog.
            If verification.ErrorCode <> "0" Then

                MessageBox.Show("An error occurred while verifying the ID" & vbCrLf & vbCrLf & "Error Message: " & verification.ErrorCode, "An Error Occurred", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return False

            End If

            frmResults = New frmResults

            frmResults.SetHTML(verification)

            ' ShowDialog blocks until the form closes; only an OK result returns True, while
            ' Cancel or closing the window falls through to False.
            results = frmResults.ShowDialog

            If results = Windows.Forms.DialogResult.OK Then

                Return True

            End If

            Return False

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Ignores both arguments and contacts no service; the dialog shows the content set by
    ''' SetHTMLTest and follows the same OK rule as VerifyID.
    ''' </summary>
    Public Function VerifyIDTest(ByVal StoreLocation As ZaldaLia.Location, ByVal IDInfo As CheckGuard1.IDInformation) As Boolean

        Dim frmResults As frmResults
        Dim results As DialogResult


        Try

            frmResults = New frmResults

            frmResults.SetHTMLTest()

            results = frmResults.ShowDialog

            If results = Windows.Forms.DialogResult.OK Then

                Return True

            End If

            Return False

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' StoreLocation is accessed late-bound, so any object with these members works, and a missing
    ''' member fails only at run time.
    ''' </summary>
    Public Function GetStoreInfo(ByVal StoreLocation As Object) As CheckGuard1.Location

        Dim Location As New CheckGuard1.Location

        Location.Address1 = StoreLocation.Address1
        Location.Address2 = StoreLocation.Address2
        Location.City = StoreLocation.City
        Location.CompanyName = StoreLocation.CompanyName
        Location.DrawerCount = StoreLocation.DrawerCount
        Location.Fax = StoreLocation.Fax
        Location.Owner1 = StoreLocation.Owner1
        Location.Owner2 = StoreLocation.Owner2

        Location.Phone = StoreLocation.Phone
        ' The service URL and credentials are copied into the request location, so each service
        ' call carries the store's login along with its address details.
        Location.ServiceURL = StoreLocation.ServiceURL
        Location.ServiceUserName = StoreLocation.ServiceUserName
        Location.ServicePassword = StoreLocation.ServicePassword
        Location.State = StoreLocation.State
        Location.StoreNumber = StoreLocation.StoreNumber
        Location.UID = StoreLocation.UID
        Location.ZipCode = StoreLocation.ZipCode
        Location.ComputerID = StoreLocation.ComputerID

        Return Location

    End Function

    Private Function GetCheckRecord(ByVal CheckRecord As ZaldaLia.CheckRecord) As CheckGuard1.CheckRecord

        Dim CheckGuardRecord As New CheckGuard1.CheckRecord

        Return CheckGuardRecord

    End Function

End Class
