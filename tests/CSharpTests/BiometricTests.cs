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
        // 0x0102 is expected to give the FDU02 model and instance 1, while 0xff gives no known
        // model.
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
        int port = FreePort();
        // Listen returns here, so the server keeps serving in this process while the test connects
        // on the same port.
        new NorveRia.BioSocket().Listen(port);
        using (var client = new TcpClient("127.0.0.1", port))
        {
            byte[] command = System.Text.Encoding.GetEncoding(28591).GetBytes("SetLoginPath\u00fe/srv/login");
            client.GetStream().Write(command, 0, command.Length);
            // Waiting for the one-byte reply makes sure the server has handled the command before
            // the registry is read.
            Assert.Equal(' ', (char)client.GetStream().ReadByte());
        }
        using (var key = Registry.LocalMachine.OpenSubKey("SOFTWARE\\DraleVio", true))
        {
            Assert.Equal("/srv/login", (string)key.GetValue("LoginPath"));
            // Removing the value keeps later runs from seeing a stale path.
            key.DeleteValue("LoginPath");
        }
    }

    [Fact]
    public void BioSocketServesAClientAfterAnotherHasLeft()
    {
        int port = FreePort();
        var server = StartServer(port);
        try
        {
            byte[] command = System.Text.Encoding.ASCII.GetBytes("FkNumeric");
            // The second client can only be served if the server process survived the first
            // client's disconnect.
            for (int i = 0; i < 2; i++)
            {
                using (var client = Connect(port))
                {
                    client.GetStream().Write(command, 0, command.Length);
                    Assert.Equal('0', (char)client.GetStream().ReadByte());
                    client.Client.Shutdown(SocketShutdown.Both);   // as DraleVio's client disconnects
                }
                // The pause gives the server time to react to the disconnect before the next
                // client connects.
                System.Threading.Thread.Sleep(500);
            }
        }
        finally
        {
            if (!server.HasExited) server.Kill();
        }
    }

    [Fact]
    public void AServerGivenAWholeConnectionStringAnswersARemovalByKeyAsItsFirstRequest()
    {
        // Connection details come from the environment variable when it is set, otherwise from the
        // fixed default, and are then split into DSN, UID and PWD.
        var login = new System.Data.Common.DbConnectionStringBuilder { ConnectionString = System.Environment.GetEnvironmentVariable("MELVALOR_TEST_DSN") ?? "DSN=MelvaLor;UID=melvalor;PWD=melvalor" };
        string config = System.IO.Path.GetTempFileName();
        // The server finds this one-line config file through the DBPath registry value set next.
        System.IO.File.WriteAllText(config, "connstring=Data Source=" + login["DSN"] + ";User ID=" + login["UID"] + ";Password=" + login["PWD"] + "\n");
        using (var key = Registry.LocalMachine.CreateSubKey("SOFTWARE\\DraleVio"))
            key.SetValue("DBPath", config);
        int port = FreePort();
        var server = StartServer(port);
        try
        {
            using (var client = Connect(port))
            {
                byte[] command = System.Text.Encoding.GetEncoding(28591).GetBytes("RemoveKeyAlpha\u00feno-such-customer");
                client.GetStream().Write(command, 0, command.Length);
                byte[] reply = new byte[64];
                // A single Read is expected to return the whole reply.
                Assert.Equal("10702", System.Text.Encoding.ASCII.GetString(reply, 0, client.GetStream().Read(reply, 0, reply.Length)));
            }
        }
        finally
        {
            // Cleanup runs even when an assertion fails, removing the registry value and the
            // temporary file.
            if (!server.HasExited) server.Kill();
            using (var key = Registry.LocalMachine.OpenSubKey("SOFTWARE\\DraleVio", true))
                key.DeleteValue("DBPath");
            System.IO.File.Delete(config);
        }
    }

    private static int FreePort()
    {
        // Port 0 lets the system choose an unused port, and stopping the listener frees it for the
        // server.
        var free = new TcpListener(IPAddress.Loopback, 0);
        free.Start();
        int port = ((IPEndPoint)free.LocalEndpoint).Port;
        free.Stop();
        return port;
    }

    // The server in a process of its own, as the README starts it: a fault on a client's leaving ends the process.
    private static System.Diagnostics.Process StartServer(int port)
    {
        return System.Diagnostics.Process.Start(new System.Diagnostics.ProcessStartInfo("csharp",
            "-r:" + typeof(NorveRia.BioSocket).Assembly.Location + " -e \"new NorveRia.BioSocket().Listen(" + port + "); System.Threading.Thread.Sleep(-1);\"") { UseShellExecute = false });
    }

    private static TcpClient Connect(int port)
    {
        // Retries every 200 ms while the child process starts, and after 100 failures the filter
        // no longer matches, so the SocketException propagates.
        for (int tries = 0; ; tries++)
            try { return new TcpClient("127.0.0.1", port); }
            catch (SocketException) when (tries < 100) { System.Threading.Thread.Sleep(200); }
    }
}
