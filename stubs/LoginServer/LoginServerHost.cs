// Stand-in for the maker's sign-in (licence platform) server, which is not part of this program.
// It answers, over HTTP on this machine, the calls CPrincipal/CIdentity make under
// <address>/<BizWCFServiceName>/: Login, Logout, FindPassword, CheckNetworkDog; and Upload under
// <address>/<BizFileWCFName>/. It accepts the accounts listed in an XML file and refuses others.
// It holds no licence key: CheckNetworkDog always refuses.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.IO;
using System.Net;
using System.Text;
using System.Web;
using System.Xml;

namespace LoginServer
{
    public sealed class LoginServerHost : IDisposable
    {
        private readonly HttpListener _listener = new HttpListener();
        private readonly string _accountsFile;
        private readonly string _uploadFolder;
        private readonly HashSet<string> _signedIn = new HashSet<string>();

        /// <param name="prefix">Address to listen at, e.g. http://127.0.0.1:18080/</param>
        /// <param name="accountsFile">The XML file of the accepted accounts.</param>
        /// <param name="uploadFolder">Where uploaded schemes are written.</param>
        public LoginServerHost(string prefix, string accountsFile, string uploadFolder)
        {
            _accountsFile = accountsFile;
            _uploadFolder = uploadFolder;
            _listener.Prefixes.Add(prefix);
        }

        public void Start()
        {
            _listener.Start();
            _listener.BeginGetContext(OnRequest, null);
        }

        public void Dispose()
        {
            if (_listener.IsListening) _listener.Stop();
            _listener.Close();
        }

        private void OnRequest(IAsyncResult ar)
        {
            HttpListenerContext ctx;
            try
            {
                ctx = _listener.EndGetContext(ar);
            }
            catch (Exception)
            {
                return; // stopped
            }
            _listener.BeginGetContext(OnRequest, null);
            try
            {
                Handle(ctx);
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine(ex);
                ctx.Response.StatusCode = 500;
            }
            finally
            {
                ctx.Response.Close();
            }
        }

        private void Handle(HttpListenerContext ctx)
        {
            string body;
            using (StreamReader r = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                body = r.ReadToEnd();
            NameValueCollection form = HttpUtility.ParseQueryString(body, Encoding.UTF8);
            string path = ctx.Request.Url.AbsolutePath.TrimEnd('/');
            string operation = path.Substring(path.LastIndexOf('/') + 1);
            XmlDocument answer = new XmlDocument();
            XmlElement root;
            switch (operation)
            {
                case "Login": root = Login(answer, form); break;
                case "Logout":
                    lock (_signedIn) _signedIn.Remove(form["LoginId"] ?? string.Empty);
                    root = answer.CreateElement("Logout");
                    break;
                case "FindPassword":
                    // The stand-in sends no passwords back.
                    root = answer.CreateElement("FindPassword");
                    root.SetAttribute("Password", string.Empty);
                    break;
                case "CheckNetworkDog":
                    // No licence key is held here, so the key check is always refused.
                    root = answer.CreateElement("CheckNetworkDog");
                    root.SetAttribute("Granted", "false");
                    break;
                case "Upload":
                    root = Upload(answer, form);
                    if (root == null) { ctx.Response.StatusCode = 403; return; }
                    break;
                default:
                    ctx.Response.StatusCode = 404;
                    return;
            }
            answer.AppendChild(root);
            Console.WriteLine("{0:HH:mm:ss} {1} {2} {3}", DateTime.Now, operation, form["LoginId"], root.GetAttribute("IsAuthenticated"));
            byte[] bytes = Encoding.UTF8.GetBytes(answer.OuterXml);
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
        }

        /// <summary>
        /// Accepts a listed account with its password. Refuses an unlisted login with
        /// "不存在该用户!", a wrong password with "登录名或密码错误", and a locked account with
        /// its lockReason.
        /// </summary>
        private XmlElement Login(XmlDocument doc, NameValueCollection form)
        {
            XmlElement root = doc.CreateElement("Identity");
            string login = form["LoginId"] ?? string.Empty;
            XmlElement account = FindAccount(login);
            string reason = null;
            if (account == null)
                reason = "不存在该用户!";
            else if (account.GetAttribute("password") != (form["Password"] ?? string.Empty))
                reason = "登录名或密码错误";
            else if (account.GetAttribute("locked") == "true")
                reason = account.GetAttribute("lockReason");
            if (reason != null)
            {
                root.SetAttribute("IsAuthenticated", "false");
                root.SetAttribute("Reason", reason);
                return root;
            }
            lock (_signedIn) _signedIn.Add(login);
            root.SetAttribute("IsAuthenticated", "true");
            root.SetAttribute("Id", account.GetAttribute("id"));
            root.SetAttribute("Name", account.GetAttribute("name"));
            root.SetAttribute("TestAccount", account.GetAttribute("testAccount") == "true" ? "true" : "false");
            root.SetAttribute("SoftwareList", account.GetAttribute("softwareList"));
            root.SetAttribute("CheckTime", XmlConvert.ToString(DateTime.Now, XmlDateTimeSerializationMode.Local));
            root.SetAttribute("AccountLeftSecond", "0");
            root.SetAttribute("AccountLeftConnect", "0");
            return root;
        }

        private XmlElement FindAccount(string login)
        {
            XmlDocument accounts = new XmlDocument();
            accounts.Load(_accountsFile);
            foreach (XmlElement a in accounts.SelectNodes("/accounts/account"))
                if (a.GetAttribute("login") == login) return a;
            return null;
        }

        /// <summary>Keeps a scheme a signed-in user sends as uploads/&lt;login&gt;/&lt;name&gt;.xml.</summary>
        private XmlElement Upload(XmlDocument doc, NameValueCollection form)
        {
            string login = form["LoginId"] ?? string.Empty;
            lock (_signedIn)
                if (!_signedIn.Contains(login)) return null;
            string name = form["Name"] ?? "scheme";
            foreach (char c in Path.GetInvalidFileNameChars()) name = name.Replace(c, '_');
            string folder = Path.Combine(_uploadFolder, login);
            Directory.CreateDirectory(folder);
            File.WriteAllText(Path.Combine(folder, name + ".xml"), form["Xml"] ?? string.Empty, Encoding.UTF8);
            XmlElement root = doc.CreateElement("Upload");
            root.SetAttribute("Saved", "true");
            return root;
        }
    }
}
