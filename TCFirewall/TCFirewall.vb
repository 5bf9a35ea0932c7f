Imports NetFwTypeLib

''' <summary>
''' Opens ports and authorizes programs in the machine's firewall, and tells whether a port is open.
''' </summary>
Public Class TCFirewall
    ''' <summary>
    ''' One firewall manager per instance, used by all three methods; GloballyOpenPort and
    ''' AuthorizeProgram read LocalPolicy.CurrentProfile on each call, so entries go to the profile
    ''' that is current at that moment.
    ''' </summary>
    Private ReadOnly Manager As INetFwMgr = New NetFwMgr

    Public Function VerifyOpenPort(ByVal ImageFileName As String, ByVal IpVersion As NET_FW_IP_VERSION_, ByVal PortNumber As Integer, ByVal LocalAddress As String, ByVal Protocol As NET_FW_IP_PROTOCOL_) As Boolean
        Dim allowed As Object = Nothing, restricted As Object = Nothing
        ' IsPortAllowed fills allowed and restricted as output arguments; only allowed decides the
        ' result, and restricted is read by nothing.
        Manager.IsPortAllowed(ImageFileName, IpVersion, PortNumber, LocalAddress, Protocol, allowed, restricted)
        Return CBool(allowed)
    End Function

    Public Sub GloballyOpenPort(ByVal Name As String, ByVal PortNumber As Integer, ByVal Scope As NET_FW_SCOPE_, ByVal Protocol As NET_FW_IP_PROTOCOL_, ByVal IpVersion As NET_FW_IP_VERSION_)
        Dim port As INetFwOpenPort = New NetFwOpenPort
        port.Name = Name
        port.Port = PortNumber
        port.Scope = Scope
        port.Protocol = Protocol
        port.IpVersion = IpVersion
        ' Enabled is set before Add, so the port is open as soon as it is in the profile.
        port.Enabled = True
        Manager.LocalPolicy.CurrentProfile.GloballyOpenPorts.Add(port)
    End Sub

    Public Sub AuthorizeProgram(ByVal Name As String, ByVal ImageFileName As String, ByVal Scope As NET_FW_SCOPE_, ByVal IpVersion As NET_FW_IP_VERSION_)
        Dim app As INetFwAuthorizedApplication = New NetFwAuthorizedApplication
        app.Name = Name
        app.ProcessImageFileName = ImageFileName
        app.Scope = Scope
        app.IpVersion = IpVersion
        ' Enabled is set before Add, so the program is authorized as soon as it is in the profile.
        app.Enabled = True
        Manager.LocalPolicy.CurrentProfile.AuthorizedApplications.Add(app)
    End Sub
End Class
