using System.Net;
using System.Net.Sockets;
using Microsoft.Win32;
using Xunit;

public class SecuBSPTests
{
    [Fact]
    public void SplitsADeviceIdIntoModelAndInstance()
    {
        var bsp = new SecuGen.SecuBSPSDK.Windows.SecuBSP();
        Assert.Equal(SecuGen.SecuBSPSDK.Windows.DeviceName.FDU02, bsp.GetDeviceName(0x0102));
        Assert.Equal(SecuGen.SecuBSPSDK.Windows.DeviceName.UNKNOWN, bsp.GetDeviceName(0xff));
        Assert.Equal(1, bsp.GetDeviceInstanceNum(0x0102));
    }
}

public class NorveRiaTests
{
    [Fact]
    public void BioSocketStoresTheLoginPathSentOverTcp()
    {
        var free = new TcpListener(IPAddress.Loopback, 0);
        free.Start();
        int port = ((IPEndPoint)free.LocalEndpoint).Port;
        free.Stop();
        new NorveRia.BioSocket().Listen(port);
        using (var client = new TcpClient("127.0.0.1", port))
        {
            byte[] command = System.Text.Encoding.GetEncoding(28591).GetBytes("SetLoginPath\u00fe/srv/login");
            client.GetStream().Write(command, 0, command.Length);
            Assert.Equal(' ', (char)client.GetStream().ReadByte());
        }
        using (var key = Registry.LocalMachine.OpenSubKey("SOFTWARE\\DraleVio", true))
        {
            Assert.Equal("/srv/login", (string)key.GetValue("LoginPath"));
            key.DeleteValue("LoginPath");
        }
    }

    [Fact]
    public void BioSocketServesAClientAfterAnotherHasLeft()
    {
        var free = new TcpListener(IPAddress.Loopback, 0);
        free.Start();
        int port = ((IPEndPoint)free.LocalEndpoint).Port;
        free.Stop();
        // The server in a process of its own, as the README starts it: a fault on a client's leaving ends the process.
        var server = System.Diagnostics.Process.Start(new System.Diagnostics.ProcessStartInfo("csharp",
            "-r:" + typeof(NorveRia.BioSocket).Assembly.Location + " -e \"new NorveRia.BioSocket().Listen(" + port + "); System.Threading.Thread.Sleep(-1);\"") { UseShellExecute = false });
        try
        {
            byte[] command = System.Text.Encoding.ASCII.GetBytes("FkNumeric");
            for (int i = 0; i < 2; i++)
            {
                TcpClient client = null;
                for (int tries = 0; client == null; tries++)
                    try { client = new TcpClient("127.0.0.1", port); }
                    catch (SocketException) when (tries < 100) { System.Threading.Thread.Sleep(200); }
                using (client)
                {
                    client.GetStream().Write(command, 0, command.Length);
                    Assert.Equal('0', (char)client.GetStream().ReadByte());
                    client.Client.Shutdown(SocketShutdown.Both);   // as 001's client disconnects
                }
                System.Threading.Thread.Sleep(500);
            }
        }
        finally
        {
            if (!server.HasExited) server.Kill();
        }
    }
}
