// Stand-in for the maker's sign-in server: starts LoginServerHost on this machine.
// Usage: mono LoginServer.exe [port] [accounts.xml]   (defaults from LoginServer.exe.config)
using System;
using System.Configuration;
using System.IO;
using System.Threading;

namespace LoginServer
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            string baseDir = AppDomain.CurrentDomain.BaseDirectory;
            string port = args.Length > 0 ? args[0] : ConfigurationManager.AppSettings["Port"] ?? "18080";
            string accounts = args.Length > 1 ? args[1] : ConfigurationManager.AppSettings["AccountsFile"] ?? "accounts.xml";
            string uploads = ConfigurationManager.AppSettings["UploadFolder"] ?? "uploads";
            accounts = Path.Combine(baseDir, accounts);
            uploads = Path.Combine(baseDir, uploads);
            string prefix = string.Format("http://127.0.0.1:{0}/", int.Parse(port));
            using (LoginServerHost host = new LoginServerHost(prefix, accounts, uploads))
            {
                host.Start();
                Console.WriteLine("Sign-in stand-in listening at {0} (accounts: {1})", prefix, accounts);
                new ManualResetEvent(false).WaitOne();
            }
            return 0;
        }
    }
}
