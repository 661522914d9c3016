// Stand-in for the document server that the client library (004) talks to. It can't be had here,
// so this small program answers the same SOAP services (services/*.asmx, cloud/clouds.asmx), the
// download pages (docsave.aspx, getpreview.aspx), jwtlogin.aspx and the plain files the client
// fetches. It listens on 127.0.0.1 only. Its state lives in memory, starts from seed.xml, and keeps
// file contents in a data folder; every reply is computed from that state (see Store.cs).
//
//   DocServer.exe <port> [dataFolder]
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace DocServer
{
    public class Server
    {
        readonly HttpListener listener = new HttpListener();
        public Store Store { get; }
        public string Url { get; }

        public Server(int port, string seedFile, string dataFolder)
        {
            Url = $"http://127.0.0.1:{port}/";
            listener.Prefixes.Add(Url);
            Store = new Store(XDocument.Load(seedFile).Root, dataFolder, Url);
        }

        public static int FreePort()
        {
            var l = new System.Net.Sockets.TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int port = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return port;
        }

        public void Start()
        {
            listener.Start();
            new Thread(() =>
            {
                while (listener.IsListening)
                {
                    HttpListenerContext ctx;
                    try { ctx = listener.GetContext(); } catch { return; }
                    ThreadPool.QueueUserWorkItem(_ => Serve(ctx));
                }
            }) { IsBackground = true }.Start();
        }

        public void Stop() => listener.Close();

        static void Main(string[] args)
        {
            var here = AppDomain.CurrentDomain.BaseDirectory;
            var data = args.Length > 1 ? args[1] : Path.Combine(here, "data");
            var server = new Server(int.Parse(args[0]), Path.Combine(here, "seed.xml"), data);
            server.Start();
            Console.WriteLine("DocServer listening on " + server.Url);
            Thread.Sleep(Timeout.Infinite);
        }

        void Serve(HttpListenerContext ctx)
        {
            var req = ctx.Request;
            var resp = ctx.Response;
            try
            {
                var sid = req.Cookies["ASP.NET_SessionId"]?.Value;
                if (string.IsNullOrEmpty(sid))
                {
                    sid = Guid.NewGuid().ToString("N");
                    resp.AppendCookie(new Cookie("ASP.NET_SessionId", sid, "/"));
                }
                byte[] body;
                string path = req.Url.AbsolutePath;
                lock (Store)
                {
                    var session = Store.Session(sid);
                    if (path.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase))
                    {
                        body = Soap(session, req);
                        resp.ContentType = "text/xml; charset=utf-8";
                    }
                    else
                        body = Store.Page(session, path, req.QueryString, Form(req));
                }
                if (body == null)
                {
                    resp.StatusCode = 404;
                    body = new byte[0];
                }
                resp.ContentLength64 = body.Length;
                resp.OutputStream.Write(body, 0, body.Length);
            }
            catch (Exception e)
            {
                Console.Error.WriteLine(e);
                resp.StatusCode = 500;
            }
            finally
            {
                resp.Close();
            }
        }

        static System.Collections.Specialized.NameValueCollection Form(HttpListenerRequest req)
        {
            if (!req.HasEntityBody) return new System.Collections.Specialized.NameValueCollection();
            using (var r = new StreamReader(req.InputStream, Encoding.UTF8))
                return System.Web.HttpUtility.ParseQueryString(r.ReadToEnd());
        }

        // SOAP 1.1 document/literal wrapped: the body's first element names the method; the reply
        // is <MethodResponse><MethodResult>..</MethodResult></MethodResponse> in the same namespace.
        byte[] Soap(Session session, HttpListenerRequest req)
        {
            XNamespace soap = "http://schemas.xmlsoap.org/soap/envelope/";
            var call = XDocument.Load(req.InputStream).Root.Element(soap + "Body").Elements().First();
            XNamespace ns = call.Name.Namespace;
            string method = call.Name.LocalName;
            object result;
            XElement fault = null;
            try
            {
                result = Store.Invoke(session, method, new Args(call));
            }
            catch (Exception e)
            {
                result = null;
                // Serve sends this fault with HttpListener's default status of 200, because it
                // sets a status only for a null body (404) or an exception (500); SOAP 1.1 over
                // HTTP instead answers a fault with status 500.
                fault = new XElement(soap + "Fault", new XElement("faultcode", "soap:Server"), new XElement("faultstring", e.Message));
            }
            var content = fault ?? new XElement(ns + (method + "Response"), ResultElement(ns + (method + "Result"), result));
            var env = new XElement(soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", soap.NamespaceName), new XElement(soap + "Body", content));
            return Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?>" + env.ToString(SaveOptions.DisableFormatting));
        }

        static XElement ResultElement(XName name, object result)
        {
            switch (result)
            {
                case null: return new XElement(name);
                case bool b: return new XElement(name, b ? "true" : "false");
                case byte[] bytes: return new XElement(name, Convert.ToBase64String(bytes));
                case XElement x: return new XElement(name, x);
                case XElement[] fields: return new XElement(name, fields.Select(f => new XElement(name.Namespace + f.Name.LocalName, f.Value)));
                default: return new XElement(name, result.ToString());
            }
        }
    }

    /// <summary>The parameters of one SOAP call, read by element name.</summary>
    public class Args
    {
        readonly XElement call;
        public Args(XElement call) { this.call = call; }
        XElement E(string name) => call.Elements().FirstOrDefault(e => e.Name.LocalName == name);
        public string S(string name) => E(name)?.Value ?? "";
        public long L(string name) => long.TryParse(S(name), out var v) ? v : 0;
        public bool B(string name) => S(name) == "true" || S(name) == "1";
        public byte[] Bytes(string name) => Convert.FromBase64String(S(name));
        /// <summary>An XmlNode parameter: the element it carries, with namespaces dropped.</summary>
        public XElement X(string name)
        {
            var x = E(name)?.Elements().FirstOrDefault();
            if (x == null) return null;
            x = new XElement(x);
            foreach (var e in x.DescendantsAndSelf())
            {
                e.Name = e.Name.LocalName;
                e.Attributes().Where(a => a.IsNamespaceDeclaration).Remove();
            }
            return x;
        }
    }
}
