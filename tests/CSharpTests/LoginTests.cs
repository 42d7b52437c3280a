/*
 * Tests cloud sign-in by starting a LoginServerHost on a free loopback port, then calling the
 * static CPrincipal methods and reading the resulting identity from ApplicationContext.User. The
 * server reads a one-account XML file from a per-test temporary folder. Because xUnit creates a
 * new instance for every test, each test gets its own folder, accounts file and server. Dispose
 * logs out before stopping the server, so the shared static sign-in state does not carry into the
 * next test. A further test writes an offline ticket with GarlaVik.LoginBiz, reads it back, and
 * then reads a damaged copy of it.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.ServiceModel;
using LoginServer;
using WCFNet;
using Xunit;
using ZalvaNo.Platform.Security;

namespace SGJS.CSharpTests
{
    /// <summary>Cloud sign-in (CPrincipal.Login) against the sign-in stand-in on a free loopback port.</summary>
    public class LoginTests : IDisposable
    {
        /// <summary>
        /// A new GUID in the folder name keeps folders from separate runs and tests apart; Dispose
        /// deletes the folder with everything in it.
        /// </summary>
        private readonly string _dir = Path.Combine(Path.GetTempPath(), "sgjs-login-" + Guid.NewGuid().ToString("N"));
        private readonly LoginServerHost _server;
        private readonly string _url;

        public LoginTests()
        {
            Directory.CreateDirectory(_dir);
            string accounts = Path.Combine(_dir, "accounts.xml");
            // The single account, zhang with password pw1, is flagged testAccount, which
            // ListedAccountSignsIn checks through identity.TestAccount.
            File.WriteAllText(accounts,
                "<accounts><account login=\"zhang\" password=\"pw1\" id=\"E1\" name=\"张三\" testAccount=\"true\" /></accounts>");
            int port = FreePort();
            _url = "127.0.0.1:" + port;
            _server = new LoginServerHost("http://127.0.0.1:" + port + "/", accounts, Path.Combine(_dir, "uploads"));
            _server.Start();
        }

        public void Dispose()
        {
            // Logout comes first because ApplicationContext.User is shared, so a test that ends
            // while signed in would otherwise leave the next test signed in.
            CPrincipal.Logout();
            _server.Dispose();
            Directory.Delete(_dir, true);
        }

        /// <summary>
        /// Binding to port 0 lets the system choose a free port, which is read back and released.
        /// Nothing listens there afterwards, so UnreachableServerIsCommunicationFailure uses a
        /// second call to get an address that refuses connections.
        /// </summary>
        private static int FreePort()
        {
            TcpListener l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int port = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return port;
        }

        [Fact]
        public void ListedAccountSignsIn()
        {
            Assert.True(CPrincipal.Login("zhang", "pw1", "00-11-22-33-44-55", 100, 22, _url));
            CIdentity identity = (CIdentity)ApplicationContext.User.Identity;
            Assert.True(identity.IsAuthenticated);
            Assert.Equal("张三", identity.Name);
            Assert.True(identity.TestAccount);

            CPrincipal.Logout();
            Assert.False(ApplicationContext.User.Identity.IsAuthenticated);
        }

        [Fact]
        public void WrongPasswordIsRefusedWithReason()
        {
            // The three-argument Login overload is used here, without the extra arguments that
            // ListedAccountSignsIn passes.
            Assert.False(CPrincipal.Login("zhang", "bad", _url));
            CIdentity identity = (CIdentity)ApplicationContext.User.Identity;
            Assert.False(identity.IsAuthenticated);
            Assert.Equal("登录名或密码错误", identity.UnAuthenticatedReson);

            Assert.False(CPrincipal.Login("nobody", "pw1", _url));
            Assert.Equal("不存在该用户!", ((CIdentity)ApplicationContext.User.Identity).UnAuthenticatedReson);
        }

        [Fact]
        public void NetworkKeyCheckRefuses()
        {
            // The key check goes to the server the login chose.
            Assert.True(CPrincipal.Login("zhang", "pw1", _url));
            Assert.False(CPrincipal.CheckNetworkDog(22, ""));
        }

        [Fact]
        public void OfflineTicketIsKeptEncrypted()
        {
            // The ticket that allows offline login after an online one.
            string file = Path.Combine(_dir, "Login.bin");
            GarlaVik.LoginBiz ticket = new GarlaVik.LoginBiz { LoginName = "zhang", PassWord = "pw1", CpuID = "CPU1", LoginTime = new SmartDate(new DateTime(2026, 1, 2)) };
            GarlaVik.LoginBiz.CreateLoginBizFile(ticket, file);
            Assert.DoesNotContain("zhang", File.ReadAllText(file, System.Text.Encoding.ASCII));

            GarlaVik.LoginBiz read = GarlaVik.LoginBiz.GetLoginBiz(file);
            Assert.Equal("pw1", read.PassWord);
            Assert.Equal("CPU1", read.CpuID);
            Assert.Equal(new DateTime(2026, 1, 2), read.LoginTime.Date);

            // A ticket that no longer reads leaves no decrypted copy beside it.
            byte[] damaged = File.ReadAllBytes(file);
            // Flipping every bit of the first byte makes the encrypted file unreadable while
            // keeping its length.
            damaged[0] ^= 0xFF;
            File.WriteAllBytes(file, damaged);
            Assert.ThrowsAny<Exception>(() => GarlaVik.LoginBiz.GetLoginBiz(file));
            Assert.False(File.Exists(file + ".dat"));
        }

        [Fact]
        public void UnreachableServerIsCommunicationFailure()
        {
            // The login dialogs fall back to offline login only on this exception.
            Assert.Throws<CommunicationException>(() => CPrincipal.Login("zhang", "pw1", "127.0.0.1:" + FreePort()));
        }
    }
}
