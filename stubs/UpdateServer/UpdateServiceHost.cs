// Stand-in for the update web service (an ASP.NET SOAP service on the maker's server, not in the
// repo) that ClientForm's UpdateReference proxy calls. It answers ShouldUpdate, GetUpdateInfo,
// HaveUserInfo and SaveUserInfo over HTTP on this machine through 001's XmlFileGetVersionInfo, and
// serves the published version folders under /files/.
using System;
using System.IO;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Xml;
using AutoUpdate.UpdateCommon;

namespace UpdateServer
{
    public class UpdateServiceHost : IDisposable
    {
        private const string SoapNs = "http://schemas.xmlsoap.org/soap/envelope/";
        private const string ServiceNs = "http://tempuri.org/";
        private readonly HttpListener listener = new HttpListener();
        private readonly IGetVersionInfo versions = new XmlFileGetVersionInfo();

        /// <summary>Folder of the <program>.xml histories (the application base, as 001 reads them).</summary>
        public static string InfoRoot
        {
            get { return AppDomain.CurrentDomain.SetupInformation.ApplicationBase; }
        }

        /// <summary>Folder of the published version folders (VirtualPath, as 001 publishes them).</summary>
        public static string FileRoot
        {
            get
            {
                string path = AppSetingKey.GetConfigValue("VirtualPath");
                return Path.GetFullPath(string.IsNullOrEmpty(path) ? InfoRoot : path);
            }
        }

        public UpdateServiceHost(int port)
        {
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            new Thread(Serve) { IsBackground = true }.Start();
        }

        public void Dispose()
        {
            listener.Close();
        }

        private void Serve()
        {
            while (listener.IsListening)
            {
                HttpListenerContext context;
                try
                {
                    context = listener.GetContext();
                }
                catch (Exception)
                {
                    return;
                }
                ThreadPool.QueueUserWorkItem(delegate { Answer(context); });
            }
        }

        private void Answer(HttpListenerContext context)
        {
            try
            {
                if (context.Request.HttpMethod == "GET" && context.Request.Url.AbsolutePath.StartsWith("/files/"))
                    SendFile(context);
                else if (context.Request.HttpMethod == "POST")
                    AnswerSoap(context);
                else
                    context.Response.StatusCode = 404;
            }
            catch (Exception exc)
            {
                Log.Write("升级服务出错。", exc);
                context.Response.StatusCode = 500;
            }
            finally
            {
                context.Response.Close();
            }
        }

        private void SendFile(HttpListenerContext context)
        {
            string relative = Uri.UnescapeDataString(context.Request.Url.AbsolutePath.Substring("/files/".Length));
            string root = FileRoot.TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
            string path = Path.GetFullPath(Path.Combine(root, relative.Replace('/', Path.DirectorySeparatorChar)));
            if (!path.StartsWith(root, StringComparison.OrdinalIgnoreCase) || !File.Exists(path))
            {
                context.Response.StatusCode = 404;
                return;
            }
            byte[] data = File.ReadAllBytes(path);
            context.Response.ContentType = "application/octet-stream";
            context.Response.ContentLength64 = data.Length;
            context.Response.OutputStream.Write(data, 0, data.Length);
        }

        private void AnswerSoap(HttpListenerContext context)
        {
            XmlDocument request = new XmlDocument();
            request.Load(context.Request.InputStream);
            XmlNamespaceManager ns = new XmlNamespaceManager(request.NameTable);
            ns.AddNamespace("soap", SoapNs);
            XmlElement call = request.SelectSingleNode("/soap:Envelope/soap:Body/*", ns) as XmlElement;
            string result;
            try
            {
                if (call == null)
                    throw new InvalidOperationException("请求中没有调用。");
                result = Call(call, context.Request.Url.GetLeftPart(UriPartial.Authority) + "/files/");
            }
            catch (Exception exc)
            {
                Log.Write("升级服务调用出错。", exc);
                WriteEnvelope(context.Response, 500, "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>"
                    + SecurityElementEscape(exc.Message) + "</faultstring></soap:Fault>");
                return;
            }
            WriteEnvelope(context.Response, 200, "<" + call.LocalName + "Response xmlns=\"" + ServiceNs + "\"><" + call.LocalName + "Result>"
                + SecurityElementEscape(result) + "</" + call.LocalName + "Result></" + call.LocalName + "Response>");
        }

        private string Call(XmlElement call, string fileUrl)
        {
            switch (call.LocalName)
            {
                case "ShouldUpdate":
                    return XmlConvert.ToString(versions.ShouldUpdate(Time(call), Arg(call, "xmlName")));
                case "GetUpdateInfo":
                    string program = Arg(call, "xmlName");
                    VersionInfo info = versions.GetUpdateInfo(Time(call), program);
                    // Files are served from the version folder that PublishVersion copied them to.
                    string publishBase = program.Contains("\\") ? program.Substring(0, program.LastIndexOf('\\')).Replace('\\', '/') + "/" : "";
                    foreach (VersionFileInfo file in info.UpdateFileList)
                        file.RealPath = fileUrl + Uri.EscapeUriString(publishBase + file.UploadTime.ToString(PathAndFolder.FolderFormat) + "/") + Uri.EscapeDataString(file.FileName);
                    return SerializableObject.SerializeToString(info);
                case "HaveUserInfo":
                    return XmlConvert.ToString(File.Exists(UserFile(Arg(call, "dogNum"))));
                case "SaveUserInfo":
                    XmlElement user = Child(call, "user");
                    Directory.CreateDirectory(Path.GetDirectoryName(UserFile(Arg(call, "dogNum"))));
                    File.WriteAllText(UserFile(Arg(call, "dogNum")), user.OuterXml, Encoding.UTF8);
                    return XmlConvert.ToString(true);
                default:
                    throw new InvalidOperationException("不支持的调用：" + call.LocalName);
            }
        }

        private static string UserFile(string dogNum)
        {
            if (dogNum == null || !Regex.IsMatch(dogNum, "^[0-9A-Za-z_-]{1,64}$"))
                throw new ArgumentException("加密狗号无效：" + dogNum);
            return Path.Combine(Path.Combine(InfoRoot, "UserInfo"), dogNum + ".xml");
        }

        private static XmlElement Child(XmlElement call, string name)
        {
            foreach (XmlNode node in call.ChildNodes)
                if (node is XmlElement && node.LocalName == name)
                    return (XmlElement)node;
            throw new ArgumentException("缺少参数：" + name);
        }

        private static string Arg(XmlElement call, string name)
        {
            return Child(call, name).InnerText;
        }

        private static DateTime Time(XmlElement call)
        {
            return XmlConvert.ToDateTime(Arg(call, "time"), XmlDateTimeSerializationMode.RoundtripKind);
        }

        private static string SecurityElementEscape(string text)
        {
            return System.Security.SecurityElement.Escape(text);
        }

        private static void WriteEnvelope(HttpListenerResponse response, int status, string body)
        {
            byte[] data = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\""
                + SoapNs + "\"><soap:Body>" + body + "</soap:Body></soap:Envelope>");
            response.StatusCode = status;
            response.ContentType = "text/xml; charset=utf-8";
            response.ContentLength64 = data.Length;
            response.OutputStream.Write(data, 0, data.Length);
        }
    }
}
