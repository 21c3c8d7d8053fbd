using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Xunit;

namespace ProjTool.Tests
{
    /// <summary>All tests touching ProjTool.Program's shared clients run in this one collection, one at a time.</summary>
    [CollectionDefinition("Program")]
    public class ProgramCollection : ICollectionFixture<ServerFixture> { }

    /// <summary>
    /// Runs the built Project Server stand-in (ProjectServer.exe under mono) on a free port with a fresh
    /// copy of its data, points ProjTool at it and signs in as anna.
    /// </summary>
    public class ServerFixture : IDisposable
    {
        Process server;
        string data;
        public int Port { get; private set; }

        public ServerFixture()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            Port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            Fresh();
        }

        /// <summary>(Re)starts the server with the data file as shipped.</summary>
        public void Fresh()
        {
            Dispose();
            string exe = new Uri(typeof(ProjectServer.Server).Assembly.CodeBase).LocalPath; // not the shadow copy
            data = Path.GetTempFileName();
            File.Copy(Path.Combine(Path.GetDirectoryName(exe), "ProjectServerData.xml"), data, true);
            server = Process.Start(new ProcessStartInfo("mono", "\"" + exe + "\" --port " + Port + " --data \"" + data + "\"") { UseShellExecute = false });
            for (int i = 0; ; i++)
            {
                try { new WebClient().DownloadString("http://localhost:" + Port + "/"); break; }
                catch (WebException) { if (i == 100) throw; Thread.Sleep(100); }
            }
            SignIn();
        }

        /// <summary>Points ProjTool at the server and signs in by forms as anna.</summary>
        public void SignIn()
        {
            Program.ProjectServerUrl = "http://localhost:" + Port + "/pwa/";
            Program.IsWindowsAuth = false;
            Program.UserName = "anna";
            Program.Password = "secret";
            Program.ClearImpersonation();
            Assert.True(Program.P12Login());
        }

        public void Dispose()
        {
            if (server == null) return;
            server.Kill();
            server.WaitForExit();
            server = null;
            File.Delete(data);
        }
    }
}
