Option Explicit On

Imports System.Security.Cryptography
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Net.Sockets
Imports System.Net
Imports SecuBSPNet

''' <summary>
''' Exception raised for DraleVio error codes and exposed to COM with a dual interface. The message
''' is the enum member's name, and ErrorNumber keeps the code.
''' </summary>
<Guid("F5CC0C21-67EB-46c0-ABE7-8135FD2216A4")> _
<ClassInterface(ClassInterfaceType.AutoDual)> _
Public Class DraleVioException
    Inherits System.ApplicationException

    ''' <summary>
    ''' Each FPS code equals DraleVioERROR_BASE_FPS plus the matching SecuSearchAPI.SecuSearchError
    ''' value. For example, 10000 + 101 gives ERROR_MEM_OVERFLOW = 10101, and 10000 + 202 gives
    ''' ERROR_IDENTIFICATION_FAIL = 10202.
    ''' </summary>
    Public Enum eDraleVio_Error
        'General Error Codes
        ERROR_NONE = 0
        INVALID_HANDLE = 16
        INVALID_POINTER = 32
        INVALID_TYPE = 48
        FUNCTION_FAIL = 64
        STRUCTTYPE_NOT_MATCHED = 80
        ALREADY_PROCESSED = 96
        EXTRACTION_OPEN_FAIL = 112
        VERIFICATION_OPEN_FAIL = 128
        DATA_PROCESS_FAIL = 144
        MUST_BE_PROCESSED_DATA = 160
        INTERNAL_CHECKSUM_FAIL = 176
        ENCRYPTED_DATA_ERROR = 192

        'Device Error Codes
        DEVICE_OPEN_FAIL = 257
        MAXFINGER = 256
        SAMPLESPERFINGER = 272
        ENROLLQUALITY = 288
        VERIFYQUALITY = 304
        IDENTIFYQUALITY = 320
        SECURITYLEVEL = 336
        'Device Error Codes
        INVALID_DEVICE_ID = 4112
        ''' <summary>
        ''' From INVALID_DEVICE_ID onward the device codes rise in steps of 16 above &amp;H1000. For
        ''' example, 4128 is &amp;H1000 + &amp;H20.
        ''' </summary>
        WRONG_DEVICE_ID = 4128
        DEVICE_ALREADY_OPENED = 4144
        DEVICE_NOT_OPENED = 4160
        DEVICE_BRIGHTNESS = 4176
        DEVICE_CONTRAST = 4192
        DEVICE_GAIN = 4208

        'UI
        USER_CANCEL = 513
        CAPTURE_TIMEOUT = 515

        'FPS Error Numbers
        ERROR_NOT_INIT = 10001
        ERROR_MEM_OVERFLOW = 10101
        ERROR_SAVE_DB = 10102
        ERROR_LOAD_DB = 10103
        ERROR_INVALD_TEMPLATE = 10104
        ERROR_OVER_LIMIT = 10201
        ERROR_IDENTIFICATION_FAIL = 10202
        ERROR_LICENSE_LOAD = 10501
        ERROR_LICENSE_KEY = 10502
        ERROR_LICENSE_EXPIRED = 10503
        ERROR_SECUSEARCH_DLL_UNLOADED = 10601
        ERROR_SECUSEARCHAPI_DLL_UNLOADED = 10602
        ERROR_ALREADY_IN_DB = 10701
        ERROR_NOT_IN_DB = 10702
        ERROR_NO_VALUE_SENT = 702
        ERROR_SERVER_TIMEOUT = 10703
        ERROR_SERVER_NOT_CONNECTED = 10704
        ERROR_NB_USERS_OVER_LIMIT = 10705

        ''' <summary>
        ''' These members are computed from a constant declared further down the class, which VB
        ''' permits for constants. They evaluate to 15001, 15002 and 15003.
        ''' </summary>
        ERROR_ADMIN_VALIDATION = DraleVioERROR_BASE_SPECIAL + 1
        ERROR_IS_TOPADMIN = DraleVioERROR_BASE_SPECIAL + 2
        ERROR_DRALEVIO_NO_DATA = DraleVioERROR_BASE_SPECIAL + 3

    End Enum

    ''' <summary>
    ''' In this class only DraleVioERROR_BASE_SPECIAL feeds enum values directly. The FPS base of
    ''' 10000 matches the offset written into the FPS group by hand.
    ''' </summary>
    Private Const DraleVioERROR_BASE_GENERAL As Integer = &H0
    Private Const DraleVioERROR_BASE_DEVICE As Integer = &H1000
    Private Const DraleVioERROR_BASE_UI As Integer = &H2000
    Private Const DraleVioERROR_BASE_FPS As Integer = 10000
    Private Const DraleVioERROR_BASE_SPECIAL As Integer = 15000

    ''' <summary>
    ''' Stays ERROR_NONE until the constructor assigns the code passed in.
    ''' </summary>
    Private pErrorNumber As eDraleVio_Error = eDraleVio_Error.ERROR_NONE
    Public ReadOnly Property ErrorNumber() As eDraleVio_Error
        Get
            ErrorNumber = pErrorNumber
        End Get
    End Property

    ''' <summary>
    ''' Enum.GetName returns Nothing for a number with no member, and the base class then supplies
    ''' its default message. CType does not check membership, so ErrorNumber still holds the raw
    ''' integer.
    ''' </summary>
    Public Sub New(ByVal intErrorNumber As Integer)

        MyBase.New(System.Enum.GetName(GetType(eDraleVio_Error), intErrorNumber))

        pErrorNumber = CType(intErrorNumber, eDraleVio_Error)

    End Sub
End Class
''' <summary>
''' Client for a remote fingerprint server over one TCP socket. Connect must run first. Each command
''' is its name and arguments joined by Chr(254), sent through SendToServer. The result is the
''' server's error code, and on success the record fields are left in DraleVioAPI's shared fields.
''' </summary>
<ClassInterface(ClassInterfaceType.AutoDual)> _
Public Class NorveRia

    ''' <summary>
    ''' Replaced on every Connect. SendToServer closes it on any failure, so Connect must be called
    ''' again afterwards.
    ''' </summary>
    Private tcpS As Socket

    ''' <summary>
    ''' The role goes as its integer value and the flag as -1 or 0. With numeric 42, alpha "AB",
    ''' role 1 and the flag True, the message is EnrollFIR, FIR, 42, AB, 1, -1 joined by Chr(254).
    ''' SendToServer returns the code as text, and Val with CInt turns it back into an integer.
    ''' </summary>
    Public Function EnrollFIR(ByVal strFIR As String, ByVal intNumeric As Long, ByVal strAlpha As String, ByVal oRole As DraleVioAPI.eRole, ByVal bMyEnable As Boolean) As Integer

        Try

            EnrollFIR = CInt(Val(Me.SendToServer("EnrollFIR" & Chr(254) & strFIR & Chr(254) & intNumeric & Chr(254) & strAlpha & Chr(254) & CInt(oRole) & Chr(254) & IIf(bMyEnable, -1, 0))))

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' A zero return means SendToServer has already stored the matched record in DraleVioAPI.pID,
    ''' pFIR, pAlpha, pNumeric and pRole.
    ''' </summary>
    Public Function IdentifyFIR(ByVal strFIR As String) As Integer

        Try
            IdentifyFIR = CInt(Val(Me.SendToServer("IdentifyFIR" & Chr(254) & strFIR)))

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Same reply handling as the other commands: the server's code comes back as an integer.
    ''' </summary>
    Public Function svrRemoveFIR(ByVal strFIR As String) As Integer

        Try

            svrRemoveFIR = CInt(Val(Me.SendToServer("RemoveFIR" & Chr(254) & strFIR)))

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' The key is sent as typed. An empty key still yields a non-empty message because of the
    ''' command prefix.
    ''' </summary>
    Public Function svrRemoveKeyAlpha(ByVal strKey As String) As Integer

        Try

            svrRemoveKeyAlpha = CInt(Val(Me.SendToServer("RemoveKeyAlpha" & Chr(254) & strKey)))

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' The Long key is written as its decimal text.
    ''' </summary>
    Public Function svrRemoveKeyNumeric(ByVal lngKey As Long) As Integer

        Try

            svrRemoveKeyNumeric = CInt(Val(Me.SendToServer("RemoveKeyNumeric" & Chr(254) & lngKey)))

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Reads the target from DraleVioAPI.pRemoteHost and pRemotePort, so those must be set before
    ''' the call. Any exception is rethrown to the caller.
    ''' </summary>
    Public Sub Connect()

        Try

            tcpS = New Socket(AddressFamily.InterNetwork, _
                              SocketType.Stream, _
                              ProtocolType.Tcp)

            If Not (tcpS.Connected) Then

                Dim IPs As IPAddress
                Dim IPHE As IPHostEntry

                ' A host whose first character is a digit is parsed as a literal address; anything
                ' else goes through DNS and uses the first address returned. An empty host makes
                ' Substring throw ArgumentOutOfRangeException.
                If Not IsNumeric(DraleVioAPI.pRemoteHost.Substring(0, 1)) Then
                    IPHE = Dns.GetHostEntry(DraleVioAPI.pRemoteHost)
                    IPs = IPHE.AddressList(0)
                Else
                    IPs = IPAddress.Parse(DraleVioAPI.pRemoteHost)
                End If

                Dim ipep As New IPEndPoint(IPs, DraleVioAPI.pRemotePort)

                tcpS.Connect(ipep)
            Else
                Throw New Exception("Already Connected")
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Shuts down both directions without closing the socket. A later Connect builds a new socket
    ''' rather than reusing this one.
    ''' </summary>
    Public Sub Disconnect()
        Try
            tcpS.Shutdown(SocketShutdown.Both)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Sends one command and waits with no timeout for a reply, then keeps reading while more data
    ''' arrives within 100 microseconds. A reply of "0" triggers follow-up requests for each record
    ''' field. Returns the resulting error code as decimal text, for example "10702".
    ''' </summary>
    Private Function SendToServer(ByVal strValue As String) As String


        ' Holds 8197 bytes (indices 0 to 8196). Each Receive asks only for what Available reports
        ' at that moment.
        Dim bytesRec(8196) As Byte
        Dim bytesToSend() As Byte
        Dim strRecv As String = ""
        Dim i As Integer

        Try


            If tcpS.Connected Then

                bytesToSend = ConvertStringToByteArray(strValue)
                tcpS.Send(bytesToSend, bytesToSend.Length, SocketFlags.None)
                ' The reply is awaited: with nothing received yet the reads below would take an empty reply.
                tcpS.Poll(-1, SelectMode.SelectRead)
                ' Reads the first chunk that the blocking Poll reported.
                i = tcpS.Receive(bytesRec, 0, tcpS.Available, SocketFlags.None)


                ' Each pass decodes the previous chunk before reading the next one, so the chunk
                ' from the final Receive is decoded only after the loop.
                While tcpS.Poll(100, SelectMode.SelectRead)
                    strRecv = System.Text.Encoding.ASCII.GetString(bytesRec, 0, i)
                    i = tcpS.Receive(bytesRec, 0, tcpS.Available, SocketFlags.None)
                End While
                'Cant make out why this is needed
                strRecv &= System.Text.Encoding.ASCII.GetString(bytesRec, 0, i)

                ' FIR is separated into 3 parts  as it could be above 8196 bytes
                ' And so could be received in 3 different chunks
                ' ID"[Separator]
                ' "FIR"[Separator]
                ' "fkAlpha"[Separator]
                ' "fkNumeric"[Separator]
                ' "Role"[Separator]
                ' DraleVio_Error"[Separator]
                If strRecv = "0" Then

                    ' The fields are requested one at a time in a fixed order, each as its own
                    ' round trip through GetValue. Val turns non-numeric ID text into 0, but CInt
                    ' on FkNumeric throws, which sends control to the Catch that closes the
                    ' socket.
                    DraleVioAPI.pID = CInt(Val(Me.GetValue(tcpS, "ID" & Chr(254))))
                    DraleVioAPI.pFIR = Me.GetValue(tcpS, "FIR" & Chr(254))
                    DraleVioAPI.pAlpha = Me.GetValue(tcpS, "FkAlpha" & Chr(254))
                    DraleVioAPI.pNumeric = CInt(Me.GetValue(tcpS, "FkNumeric" & Chr(254)))

                    ' strRecv is "0" here, so the stored code is ERROR_NONE-equivalent zero.
                    DraleVioAPI.pDraleVio_Error = CType(CInt(strRecv), DraleVioAPI.eDraleVio_Error)
                    Try
                        ' Role text that CInt cannot parse falls back to ROLE_USER instead of
                        ' failing the whole call.
                        DraleVioAPI.pRole = CType(CInt(Me.GetValue(tcpS, "Role" & Chr(254))), DraleVioAPI.eRole)
                    Catch
                        DraleVioAPI.pRole = DraleVioAPI.eRole.ROLE_USER
                    End Try

                ElseIf strRecv = "" Then
                    ' No reply text is treated as a failed identification.
                    DraleVioAPI.pDraleVio_Error = DraleVioAPI.eDraleVio_Error.DraleVioERROR_IDENTIFICATION_FAIL
                Else
                    ' Any other reply must be integer text. Non-numeric text makes CInt throw, and
                    ' the socket is then closed.
                    DraleVioAPI.pDraleVio_Error = CType(CInt(strRecv), DraleVioAPI.eDraleVio_Error)
                End If

                ' The code makes a round trip through text because every public command parses
                ' this string back with Val and CInt.
                Return CStr(CInt(DraleVioAPI.pDraleVio_Error))
            Else
                Throw New ApplicationException("Not Connected")
            End If

        Catch ex As Exception

            ' Runs for every failure, including the "Not Connected" case, so each error leaves the
            ' client needing a fresh Connect.
            tcpS.Close()

            Throw ex

        End Try

    End Function
    ''' <summary>
    ''' Sends a field key and returns the server's raw reply text, with every chunk read before a
    ''' 100-microsecond quiet gap appended in order. Returns an empty string when tcpConn is not
    ''' connected.
    ''' </summary>
    Private Function GetValue(ByVal tcpConn As Socket, ByVal strToSend As String) As String

        Dim bytesToSend() As Byte
        Dim bytesRec(8196) As Byte
        Dim strRecv As String = ""
        Dim i As Integer

        Try

            If tcpConn.Connected Then

                bytesToSend = ConvertStringToByteArray(strToSend)
                tcpS.Send(bytesToSend, 0, bytesToSend.Length, SocketFlags.None)
                tcpS.Poll(-1, SelectMode.SelectRead)
                i = tcpS.Receive(bytesRec, 0, tcpS.Available, SocketFlags.None)

                While tcpS.Poll(100, SelectMode.SelectRead)
                    ' Unlike SendToServer, chunks are appended here, so the text of multi-chunk
                    ' replies is kept whole.
                    strRecv &= System.Text.Encoding.ASCII.GetString(bytesRec, 0, i)
                    i = tcpS.Receive(bytesRec, 0, tcpS.Available, SocketFlags.None)
                End While
                strRecv &= System.Text.Encoding.ASCII.GetString(bytesRec, 0, i)

                Return strRecv
            Else
                Return ""
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Produces one byte per character by growing the array one slot at a time. For example, "Ab"
    ''' becomes {65, 98}. Convert.ToByte throws OverflowException for characters above 255, and an
    ''' empty string fails at Chars(0), so callers must pass at least one character.
    ''' </summary>
    Public Function ConvertStringToByteArray(ByVal stringToConvert As String) As Byte()
        Dim a As Long

        Try
            Dim theBytes(0) As Byte
            theBytes(theBytes.GetUpperBound(0)) = Convert.ToByte(stringToConvert.Chars(0))

            For a = 1 To stringToConvert.Length - 1

                ReDim Preserve theBytes(theBytes.GetUpperBound(0) + 1)
                theBytes(theBytes.GetUpperBound(0)) = Convert.ToByte(stringToConvert.Chars(CInt(a)))

            Next
            Return theBytes

        Catch ex As Exception
            Throw ex
        End Try

    End Function
End Class
''' <summary>
''' Thin wrappers over SecuSearchAPI.dll entry points. Each returns the native SecuSearchError code
''' unchanged, without the 10000 offset used by DraleVioException.
''' </summary>
Public Class SecuSearchAPI
    Public Enum SecuSearchError
        FPS_ERROR_NONE = 0
        FPS_ERROR_NOT_INIT = 1
        FPS_ERROR_MEM_OVERFLOW = 101
        FPS_ERROR_SAVE_DB = 102
        FPS_ERROR_LOAD_DB = 103
        FPS_ERROR_INVALD_TEMPLATE = 104
        FPS_ERROR_OVER_LIMIT = 201
        FPS_ERROR_IDENTIFICATION_FAIL = 202
        FPS_ERROR_LICENSE_LOAD = 501
        FPS_ERROR_LICENSE_KEY = 502
        FPS_ERROR_LICENSE_EXPIRED = 503
        FPS_ERROR_SECUSEARCH_DLL_UNLOADED = 601
        FPS_ERROR_SECUSEARCHAPI_DLL_UNLOADED = 602
        FPS_ERROR_ALREADY_IN_DB = 701
        FPS_ERROR_NOT_IN_DB = 702
        FPS_ERROR_IS_TOPADMIN = 801
    End Enum
    ''' <summary>
    ''' Zero is unknown, 1 to 5 are right-hand fingers from thumb to little finger, and 6 to 10 are
    ''' the left hand in the same order.
    ''' </summary>
    Public Enum FingerNumber
        FIN_NUM_UNKNOWN = 0
        FIN_NUM_RIGHT_THUMB = 1
        FIN_NUM_RIGHT_INDEX = 2
        FIN_NUM_RIGHT_MIDDLE = 3
        FIN_NUM_RIGHT_THIRD = 4
        FIN_NUM_RIGHT_LITTLE = 5
        FIN_NUM_LEFT_THUMB = 6
        FIN_NUM_LEFT_INDEX = 7
        FIN_NUM_LEFT_MIDDLE = 8
        FIN_NUM_LEFT_THIRD = 9
        FIN_NUM_LEFT_LITTLE = 10
    End Enum
    ''' <summary>
    ''' Passed to the identify calls as a Byte. All nine levels fit in that range.
    ''' </summary>
    Public Enum SecurityLevel
        CONF_LEVEL_LOWEST = 1
        CONF_LEVEL_LOWER = 2
        CONF_LEVEL_LOW = 3
        CONF_LEVEL_BELOW_NORMAL = 4
        CONF_LEVEL_NORMAL = 5
        CONF_LEVEL_ABOVE_NORMAL = 6
        CONF_LEVEL_HIGH = 7
        CONF_LEVEL_HIGHER = 8
        CONF_LEVEL_HIGHEST = 9
    End Enum



    ''' <summary>
    ''' Passed ByRef to the native initializer. VB structures use sequential layout by default, so
    ''' the fields keep the declared order of eight Integers.
    ''' </summary>
    Public Structure EngineParam
        Dim CandidateNumber As Integer
        Dim Researved0 As Integer
        Dim Researved1 As Integer
        Dim Researved2 As Integer
        Dim Researved3 As Integer
        Dim Researved4 As Integer
        Dim Researved5 As Integer
        Dim Researved6 As Integer
    End Structure
    ''' <summary>
    ''' FingerCount gives the number of entries the native side reports. Each entry is a finger and
    ''' sample pair.
    ''' </summary>
    Public Structure FIR_Info
        Dim FingerCount As Byte
        Dim FingerPrintInfo() As FP_Info
    End Structure
    Public Structure FP_Info
        Dim FingerNumber As Byte
        Dim SampleNumber As Byte
    End Structure
    Public Structure IDUserInfo
        Dim ID As Integer
        Dim FingerNumber As Byte
        Dim SampleNumber As Byte
    End Structure
    ''' <summary>
    ''' One match candidate: the enrolled ID, finger and sample, plus the confidence of the match.
    ''' </summary>
    Public Structure CandList
        Dim ID As Integer
        Dim FingerNumber As Byte
        Dim SampleNumber As Byte
        Dim ConfidenceLevel As Byte
    End Structure

    ''' <summary>
    ''' Adding this base to a SecuSearchError value gives the corresponding DraleVioException code.
    ''' For example, 10000 + 701 gives ERROR_ALREADY_IN_DB = 10701.
    ''' </summary>
    Public Const SecuBSPERROR_BASE_FPS As Integer = 10000

    ''' <summary>
    ''' These Declare statements have no charset modifier, so String arguments are marshalled as
    ''' ANSI.
    ''' </summary>
    Private Declare Function dll_SecuSrchAPI_InitializeEngine Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_InitializeEngine" (ByRef EngineInfoParam As EngineParam) As Integer
    Private Declare Function dll_SecuSrchAPI_TerminateEngine Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_TerminateEngine" () As Integer
    ''' <summary>
    ''' lpBuffer is passed by reference: the native side receives a pointer to the Integer that
    ''' holds the buffer address.
    ''' </summary>
    Private Declare Function dll_SecuSrchAPI_RegisterFP Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_RegisterFP" (ByRef lpBuffer As Integer, ByRef IDInfo As IDUserInfo) As Integer
    Private Declare Function dll_SecuSrchAPI_RemoveFP Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_RemoveFP" (ByRef IDInfo As IDUserInfo) As Integer
    Private Declare Function dll_SecuSrchAPI_RegisterFPEx Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_RegisterFPEx" (ByRef szFIR As String, ByRef IDInfo As IDUserInfo) As Integer
    Private Declare Function dll_SecuSrchAPI_GetFIRInfo Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_GetFIRInfo" (ByRef szFIR As String, ByRef IDInfo As FIR_Info) As Integer
    Private Declare Function dll_SecuSrchAPI_IdentifyFP Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_IdentifyFP" (ByRef lpBuffer As Integer, ByVal lngSecuLevel As Byte, ByRef IDInfo As IDUserInfo) As Integer
    Private Declare Function dll_SecuSrchAPI_IdentifyFPEx Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_IdentifyFPEx" (ByRef szFIR As String, ByVal lngSecuLevel As Byte, ByRef IDInfo As IDUserInfo) As Integer
    Private Declare Function dll_SecuSrchAPI_SearchFPEx Lib "SecuSearchAPI.dll" Alias "SecuSrchAPI_SearchFPEx" (ByRef szFIR As String, ByRef Candidate As CandList, ByVal mode As Object) As Integer
    Public Declare Function SecuSrchAPI_SaveFPDB Lib "SecuSearchAPI.dll" (ByRef filename As String) As Integer
    Public Declare Function SecuSrchAPI_LoadFPDB Lib "SecuSearchAPI.dll" (ByRef filename As String) As Integer
    Public Declare Function SecuSrchAPI_ClearFPDB Lib "SecuSearchAPI.dll" () As Integer

    ''' <summary>
    ''' Passes the caller's EngineParam by reference, so any values written by the native side are
    ''' visible to the caller.
    ''' </summary>
    Public Function InitializeEngine(ByRef EngineInfoParam As EngineParam) As Integer

        Return dll_SecuSrchAPI_InitializeEngine(EngineInfoParam)
    End Function
    Public Function TerminateEngine() As Integer

        Return dll_SecuSrchAPI_TerminateEngine()
    End Function
    ''' <summary>
    ''' Pins the byte array so the collector cannot move it while the native call reads from its
    ''' address. That address is handed over as an Int32.
    ''' </summary>
    Public Function RegisterFP(ByRef bytBuffer As Byte(), ByRef IDInfo As IDUserInfo) As Integer

        Dim intBuffer As Integer
        ' The buffer itself stays pinned until the call returns.
        Dim gch As GCHandle = GCHandle.Alloc(bytBuffer, GCHandleType.Pinned)

        Try
            intBuffer = gch.AddrOfPinnedObject.ToInt32()
            Return dll_SecuSrchAPI_RegisterFP(intBuffer, IDInfo)
        Finally
            ' Runs even if the native call throws, so the pin is always released.
            gch.Free()
        End Try

    End Function
    Public Function RegisterFPEx(ByVal szFIR As String, ByRef IDInfo As IDUserInfo) As Integer

        Return dll_SecuSrchAPI_RegisterFPEx(szFIR, IDInfo)

    End Function
    Public Function RemoveFP(ByRef IDInfo As IDUserInfo) As Integer

        Return dll_SecuSrchAPI_RemoveFP(IDInfo)
    End Function
    ''' <summary>
    ''' The return value and FIRInfo both come straight from the native call on the caller's
    ''' structure.
    ''' </summary>
    Public Function GetFIRInfo(ByVal szFIR As String, ByRef FIRInfo As FIR_Info) As Integer
        Dim FingerPrintInfo(20) As FP_Info

        Dim pGetFIRInfo As New FIR_Info


        pGetFIRInfo.FingerPrintInfo = FingerPrintInfo


        Return dll_SecuSrchAPI_GetFIRInfo(szFIR, FIRInfo)
    End Function
    ''' <summary>
    ''' Uses the same pinning as RegisterFP. CByte throws OverflowException for levels outside 0 to
    ''' 255, and the SecurityLevel values 1 to 9 fit.
    ''' </summary>
    Public Function IdentifyFP(ByRef bytBuffer As Byte(), ByVal lngSecuLevel As Integer, ByRef IDInfo As IDUserInfo) As Integer

        Dim intBuffer As Integer
        Dim gch As GCHandle = GCHandle.Alloc(bytBuffer, GCHandleType.Pinned)

        Try
            intBuffer = gch.AddrOfPinnedObject.ToInt32()
            Return dll_SecuSrchAPI_IdentifyFP(intBuffer, CByte(lngSecuLevel), IDInfo)
        Finally
            gch.Free()
        End Try

    End Function
    ''' <summary>
    ''' Identifies from FIR text rather than a raw buffer, so no pinning is needed.
    ''' </summary>
    Public Function IdentifyFPEx(ByVal szFIR As String, ByVal lngSecuLevel As Integer, ByRef IDInfo As IDUserInfo) As Integer

        Return dll_SecuSrchAPI_IdentifyFPEx(szFIR, CByte(lngSecuLevel), IDInfo)

    End Function
    ''' <summary>
    ''' The mode argument is passed through as an Object, leaving its marshalling to the runtime.
    ''' </summary>
    Public Function SearchFPEx(ByVal szFIR As String, ByRef Candidate As CandList, ByVal mode As Object) As Integer

        Return dll_SecuSrchAPI_SearchFPEx(szFIR, Candidate, mode)
    End Function
    ''' <summary>
    ''' The handle is freed before returning, so the value is only the object's address at the
    ''' moment of the call. Pinning throws ArgumentException for objects that cannot be pinned.
    ''' </summary>
    Public Function VarPtr(ByVal o As Object) As Integer

        Dim gch As GCHandle = GCHandle.Alloc(o, GCHandleType.Pinned)
        Dim pointer As Integer = gch.AddrOfPinnedObject.ToInt32()

        gch.Free()

        Return pointer
    End Function



End Class
