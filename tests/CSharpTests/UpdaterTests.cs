/*
 * Exercises the client updater, AutoUpdateFile, against an UpdateServiceHost on a free loopback
 * port, through the UpdateService web-service proxy. The constructor builds app and new folders
 * under a temporary root and publishes a version at a fixed time that replaces a.txt and leaves
 * b.txt alike. It then points the proxy, and UpdateControl, at the host. Each test fetches the
 * file list through Fetch, downloads with Update and then calls Install. Dispose removes the host,
 * the published update info, the folder the service keeps for that version, and the root.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using AutoUpdate.UpdateCommon;
using ClientForm;
using ClientForm.UpdateReference;
using UpdateServer;
using Xunit;

// The sign-in and update tests each serve HTTP from the test process; run side by side under Mono,
// their blocking calls left the servers' request callbacks waiting and the calls timed out.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace SGJS.Tests
{
    /// <summary>
    /// The updater's engine and proxy against the update service stand-in on 127.0.0.1, with a
    /// version of two files (a.txt changed, b.txt unchanged) published through 001.
    /// </summary>
    public class UpdaterTests : IDisposable
    {
        private readonly string program = "Upd" + Guid.NewGuid().ToString("N");
        private readonly string root = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));
        /// <summary>
        /// This fixed time also names the version's folder under UpdateServiceHost.FileRoot, which
        /// Dispose deletes using PathAndFolder.FolderFormat.
        /// </summary>
        private readonly DateTime published = new DateTime(2031, 5, 6, 7, 8, 9);
        private readonly UpdateServiceHost host;
        private readonly UpdateService proxy = new UpdateService();

        public UpdaterTests()
        {
            Directory.CreateDirectory(Path.Combine(root, "app"));
            Directory.CreateDirectory(Path.Combine(root, "new"));
            File.WriteAllText(App("a.txt"), "old a");
            File.WriteAllText(App("b.txt"), "b");
            File.WriteAllText(Path.Combine(root, "new", "a.txt"), "new a");
            File.WriteAllText(Path.Combine(root, "new", "b.txt"), "b");
            var info = new VersionInfo { UpdateTime = published, Description = "a changed" };
            foreach (string name in new[] { "a.txt", "b.txt" })
                info.UpdateFileList.Add(new VersionFileInfo
                {
                    FileName = name, FileOperateType = OperateType.Update, FileSize = 5, RelativePath = "",
                    Description = name, RealPath = Path.Combine(root, "new", name)
                });
            new XmlFileGetVersionInfo().PublishVersion(info, program);

            // Port 0 makes the system choose a free port, which is read back and released before
            // the host binds it.
            var free = new TcpListener(IPAddress.Loopback, 0);
            free.Start();
            int port = ((IPEndPoint)free.LocalEndpoint).Port;
            free.Stop();
            host = new UpdateServiceHost(port);
            proxy.Url = "http://127.0.0.1:" + port + "/UpdateService.asmx";
            UpdateControl.InitWebServiceProxy(proxy);
        }

        public void Dispose()
        {
            host.Dispose();
            File.Delete(XmlFileGetVersionInfo.GetUpdateInfoFilePath(program));
            Directory.Delete(Path.Combine(UpdateServiceHost.FileRoot, published.ToString(PathAndFolder.FolderFormat)), true);
            Directory.Delete(root, true);
        }

        private string App(string name)
        {
            return Path.Combine(root, "app", name);
        }

        private VersionInfo Fetch(AutoUpdateFile engine)
        {
            // Asking from 2000-01-01, well before the published time, makes the service list every
            // file of the version. The callback turns the service's serialized answer back into a
            // VersionInfo.
            return engine.GetUpdateInfo(new DateTime(2000, 1, 1),
                time => (VersionInfo)SerializableObject.DeserializeToObject(proxy.GetUpdateInfo(time, program)));
        }

        [Fact]
        public void CheckAsksTheServiceAndListsTheFiles()
        {
            var engine = new AutoUpdateFile(App("Main.exe"));
            Assert.True(engine.CheckShouldUpdate(new DateTime(2000, 1, 1), program, proxy.ShouldUpdate));
            // From the published time itself there is nothing newer, so no update is due.
            Assert.False(engine.CheckShouldUpdate(published, program, proxy.ShouldUpdate));
            VersionInfo info = Fetch(engine);
            Assert.Equal(published, info.UpdateTime);
            Assert.Equal(new[] { "a.txt", "b.txt" }, info.UpdateFileList.Select(f => f.FileName));
        }

        [Fact]
        public void DownloadThenInstallReplacesTheProgramFiles()
        {
            var engine = new AutoUpdateFile(App("Main.exe"));
            var events = new List<string>();
            engine.FinishDownLoad += (s, e) => events.Add("downloaded " + e.UpdateSize);
            engine.FinishUpdate += (s, e) => events.Add("installed");
            VersionInfo info = Fetch(engine);
            engine.Update(info);
            Assert.True(engine.Install(info));
            Assert.Equal("new a", File.ReadAllText(App("a.txt")));
            Assert.Equal("b", File.ReadAllText(App("b.txt")));
            Assert.Equal(new[] { "downloaded 10", "installed" }, events);
            // A successful Install replaces a.txt, keeps b.txt, raises both events in order and
            // removes the UpdateTemp working folder beside the program.
            Assert.False(Directory.Exists(App("UpdateTemp")));
        }

        [Fact]
        public void InstallFailingPartWayRestoresTheReplacedFiles()
        {
            var engine = new AutoUpdateFile(App("Main.exe"));
            var rolledBack = new List<string>();
            engine.FinishRollBackFile += (s, e) => rolledBack.Add(e.UpdateFileName);
            VersionInfo info = Fetch(engine);
            engine.Update(info);
            // Deleting the downloaded b.txt makes Install fail on the second file, after a.txt has
            // already been replaced.
            File.Delete(Path.Combine(App("UpdateTemp"), "down", "b.txt")); // b.txt fails after a.txt is replaced
            Assert.False(engine.Install(info));
            Assert.Equal("old a", File.ReadAllText(App("a.txt")));
            Assert.Equal("b", File.ReadAllText(App("b.txt")));
            // Rollback runs in reverse order of replacement, b.txt first and then a.txt, and a.txt
            // gets its old content back.
            Assert.Equal(new[] { "b.txt", "a.txt" }, rolledBack);
        }

        [Fact]
        public void InstallRefusedWhileTheProgramRuns()
        {
            // The engine is pointed at sleep.exe so that the sleep process started below counts as
            // the running program.
            var engine = new AutoUpdateFile(App("sleep.exe"));
            VersionInfo info = Fetch(engine);
            engine.Update(info);
            using (Process running = Process.Start("sleep", "30"))
            {
                try
                {
                    Assert.False(engine.Install(info));
                }
                finally
                {
                    // Killing the process in finally means a failed assertion does not leave a
                    // 30-second sleep running.
                    running.Kill();
                }
            }
            // The refused install leaves the program files untouched.
            Assert.Equal("old a", File.ReadAllText(App("a.txt")));
        }
    }
}
