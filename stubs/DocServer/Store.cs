// The document server stand-in's state and the SOAP methods the client library calls, each reply
// computed from that state. Folders and documents are kept as the elements the client reads
// (RDFolder, RDDocument, RDVersion); passwords, contents and sessions are kept beside them.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace DocServer
{
    public class Session
    {
        public XElement User;
        public readonly HashSet<long> Unlocked = new HashSet<long>();
    }

    public partial class Store
    {
        const string FullAccess = "8388607";
        readonly XElement seed;
        readonly string data;
        readonly string url;
        public readonly Dictionary<long, XElement> Objects = new Dictionary<long, XElement>();
        public readonly Dictionary<long, XElement> Versions = new Dictionary<long, XElement>();
        readonly Dictionary<long, string> folderPasswords = new Dictionary<long, string>();
        readonly Dictionary<string, Session> sessions = new Dictionary<string, Session>();
        readonly Dictionary<string, XElement> passcodes = new Dictionary<string, XElement>();
        readonly Dictionary<string, MemoryStream> uploads = new Dictionary<string, MemoryStream>();
        readonly Dictionary<string, List<long>> recent = new Dictionary<string, List<long>>();
        long nextId;
        public int PendingUploads => uploads.Count;
        Session current;
        delegate object Method(Session s, Args a);
        readonly Dictionary<string, Method> methods = new Dictionary<string, Method>();

        public Store(XElement seed, string dataFolder, string url)
        {
            this.seed = seed;
            this.url = url;
            data = dataFolder;
            Directory.CreateDirectory(data);
            nextId = seed.Descendants().Attributes().Where(a => a.Name.LocalName.EndsWith("Id") || a.Name.LocalName == "id")
                .Select(a => long.TryParse(a.Value, out var v) ? v : 0).Max() + 1;
            foreach (var area in new[] { "RootFolder", "WorkflowFolder", "SystemFolder", "PersonalFolders" })
                foreach (var f in seed.Element(area)?.Elements() ?? Enumerable.Empty<XElement>())
                    Load(f, 0, 0);
            Register();
            RegisterData();
            RegisterMore();
        }

        void Load(XElement e, long parentId, long rootId)
        {
            var id = (long)e.Attribute("sId");
            var o = new XElement(e.Name, e.Attributes().Where(a => a.Name != "password" && a.Name != "content"), e.Elements("RDProperties"));
            Set(o, "parentId", parentId);
            Set(o, "rootId", rootId == 0 ? id : rootId);
            if (e.Attribute("password") != null) folderPasswords[id] = (string)e.Attribute("password");
            Defaults(o);
            Objects[id] = o;
            if (e.Name == "RDDocument") AddVersion(o, Encoding.UTF8.GetBytes((string)e.Attribute("content") ?? ""), null);
            foreach (var c in e.Elements().Where(c => c.Name == "RDFolder" || c.Name == "RDDocument" || c.Name == "RDWFInstance"))
                Load(c, id, rootId == 0 ? id : rootId);
        }

        void Defaults(XElement o)
        {
            bool doc = o.Name == "RDDocument";
            var now = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
            foreach (var kv in new Dictionary<string, object> {
                { "type", doc ? 1 : 0 }, { "objDesc", "" }, { "createDate", now }, { "modifyDate", now }, { "ownerId", 1 },
                { "ownerObjName", "1,admin" }, { "objIndexCardId", 0 }, { "ActiveAccessCode", FullAccess }, { "isInherit", "true" },
                { "markDelete", "false" } })
                if (o.Attribute(kv.Key) == null) Set(o, kv.Key, kv.Value);
            if (doc)
            {
                if (o.Attribute("isCheckedOut") == null) { Set(o, "isCheckedOut", "false"); Set(o, "checkOutBy", ""); Set(o, "checkOutById", 0); }
                foreach (var flag in new[] { "isFinal", "isCollaborating" })
                    if (o.Attribute(flag) == null) Set(o, flag, "false");
                if (o.Attribute("documentExtension") == null) Set(o, "documentExtension", Path.GetExtension((string)o.Attribute("objName")));
                if (o.Attribute("encryptedId") == null) Set(o, "encryptedId", Guid.NewGuid().ToString("N"));
            }
            else
            {
                if (o.Attribute("indexCardId") == null) Set(o, "indexCardId", 0);
                Set(o, "isPasswordProtected", folderPasswords.ContainsKey(Id(o)) ? "true" : "false");
            }
        }

        static void Set(XElement o, string name, object value) => o.SetAttributeValue(name, value);
        static long Id(XElement o) => (long?)o.Attribute("sId") ?? 0;
        static long Parent(XElement o) => (long?)o.Attribute("parentId") ?? 0;
        static XElement Error(string msg) => new XElement("Error", msg);

        public Session Session(string id)
        {
            if (!sessions.TryGetValue(id, out var s)) sessions[id] = s = new Session();
            return s;
        }

        public object Invoke(Session s, string method, Args a)
        {
            if (!methods.TryGetValue(method, out var m)) throw new Exception("Server did not recognize the method " + method);
            if (s.User == null && !Anonymous.Contains(method)) return Error("Session expired, please log in again.");
            current = s;
            return m(s, a);
        }

        static readonly HashSet<string> Anonymous = new HashSet<string> {
            "LoginWithNewPassword", "LoginWithDetail", "GetAllDomains", "LoginSSO", "RestoreSession",
            "LoginWithOneTimePasscode", "Logined", "Logoff", "GetSSOInfo" };

        // ---- objects ----

        XElement Obj(long id) => Objects.TryGetValue(id, out var o) && (string)o.Attribute("markDelete") != "true" ? o : null;

        IEnumerable<XElement> Children(long id) => Objects.Values.Where(o => Parent(o) == id && (string)o.Attribute("markDelete") != "true");

        /// <summary>Everything below a folder; with a session, nothing inside the folders it has not unlocked.</summary>
        IEnumerable<XElement> Descendants(long id, Session s = null) =>
            Children(id).SelectMany(c => new[] { c }.Concat(c.Name == "RDFolder" && (s == null || !Locked(s, Id(c))) ? Descendants(Id(c), s) : Enumerable.Empty<XElement>()));

        XElement Copy(XElement o)
        {
            var c = new XElement(o);
            if (o.Name == "RDFolder" || o.Name == "RDDocument") Set(c, "ActiveAccessCode", ActiveAccess(o));
            return c;
        }

        XElement List(string name, IEnumerable<XElement> items) => new XElement(name, items.Select(Copy));

        bool Locked(Session s, long fId) => folderPasswords.ContainsKey(fId) && !s.Unlocked.Contains(fId);

        void Touch(Session s, XElement o)
        {
            var key = (string)s.User.Attribute("uId");
            if (!recent.TryGetValue(key, out var l)) recent[key] = l = new List<long>();
            l.Remove(Id(o));
            l.Insert(0, Id(o));
        }

        XElement NewObject(string kind, long parentId, string name, string desc)
        {
            var parent = Obj(parentId);
            var o = new XElement(kind, new XAttribute("sId", nextId++), new XAttribute("objName", name), new XAttribute("objDesc", desc ?? ""),
                new XAttribute("parentId", parentId), new XAttribute("rootId", (long?)parent?.Attribute("rootId") ?? 0));
            if (current?.User is XElement user)
            {
                Set(o, "ownerId", (string)user.Attribute("uId"));
                Set(o, "ownerObjName", (string)user.Attribute("uId") + "," + (string)user.Attribute("objName"));
            }
            Defaults(o);
            Objects[Id(o)] = o;
            Log(kind == "RDFolder" ? 8 : 12, o, parentId, parentId);
            return o;
        }

        static IEnumerable<XElement> Page(IEnumerable<XElement> items, long start, long count, string sortBy, bool asc)
        {
            if (!string.IsNullOrEmpty(sortBy))
            {
                // folders before documents; "lastModifiedBy.objDesc" is who made the current version
                var attr = sortBy == "lastModifiedBy.objDesc" ? "versionByDescOrName" : sortBy.Split('.').Last();
                Func<XElement, string> key = o => (string)o.Attribute(attr) ?? "";
                var cmp = Comparer<string>.Create((x, y) => decimal.TryParse(x, out var a) && decimal.TryParse(y, out var b) ? a.CompareTo(b) : string.Compare(x, y, StringComparison.OrdinalIgnoreCase));
                var folderFirst = items.OrderBy(o => o.Name == "RDFolder" ? 0 : 1);
                items = asc ? folderFirst.ThenBy(key, cmp) : folderFirst.ThenByDescending(key, cmp);
            }
            items = items.Skip((int)start);
            return count > 0 ? items.Take((int)count) : items;
        }

        // ---- queries: <Expression><Criteria><Name/><Type/><Operator/><Value/></Criteria><Condition>And|Or</Condition>...</Expression> ----

        static bool Matches(XElement o, XElement expression)
        {
            if (expression == null) return true;
            bool? result = null;
            string condition = "and";
            foreach (var e in expression.Elements())
            {
                if (e.Name == "Condition") { condition = e.Value.Trim().ToLowerInvariant(); continue; }
                bool m = e.Name == "Expression" ? Matches(o, e) : Criteria(o, e);
                result = result == null ? m : condition == "or" ? result.Value || m : result.Value && m;
            }
            return result ?? true;
        }

        static bool Criteria(XElement o, XElement c)
        {
            var name = ((string)c.Element("Name") ?? "").Split('.').Last();
            var actual = (string)o.Attribute(name) ?? o.Elements("RDProperties").Select(p => (string)p.Attribute(name)).FirstOrDefault(v => v != null) ?? "";
            var value = (string)c.Element("Value") ?? "";
            switch (((string)c.Element("Operator") ?? "=").Trim().ToLowerInvariant())
            {
                case "like":
                    // % and * stand for any text, _ for one character; with none, the value may stand anywhere
                    var pattern = "^" + Regex.Escape(value).Replace("%", ".*").Replace("\\*", ".*").Replace("_", ".") + "$";
                    return Regex.IsMatch(actual, value.IndexOfAny(new[] { '%', '*' }) >= 0 ? pattern : Regex.Escape(value), RegexOptions.IgnoreCase);
                case "<>": return Compare(actual, value) != 0;
                case ">": return Compare(actual, value) > 0;
                case ">=": return Compare(actual, value) >= 0;
                case "<": return Compare(actual, value) < 0;
                case "<=": return Compare(actual, value) <= 0;
                default: return Compare(actual, value) == 0;
            }
        }

        static int Compare(string x, string y) =>
            decimal.TryParse(x, NumberStyles.Any, CultureInfo.InvariantCulture, out var a) && decimal.TryParse(y, NumberStyles.Any, CultureInfo.InvariantCulture, out var b)
                ? a.CompareTo(b) : string.Compare(x, y, StringComparison.OrdinalIgnoreCase);

        object Query(Session s, long fId, bool includeSub, XElement expression, long start, long count, string sortBy, bool asc)
        {
            if (Obj(fId) == null) return Error("Folder not found.");
            if (Locked(s, fId)) return Error("The folder is password protected.");
            var found = (includeSub ? Descendants(fId, s) : Children(fId)).Where(o => Matches(o, expression)).ToList();
            var r = List("Result", Page(found, start, count, sortBy, asc));
            r.SetAttributeValue("TotalResult", found.Count);
            return r;
        }

        // ---- versions and contents ----

        string ContentPath(long vId) => Path.Combine(data, vId + ".bin");
        string PreviewPath(long vId, long page) => Path.Combine(data, vId + ".p" + page);

        XElement AddVersion(XElement doc, byte[] content, byte[] preview)
        {
            var old = CurrentVersion(doc);
            long major = old == null ? 1 : (long)old.Attribute("majorVersion") + 1;
            var v = new XElement("RDVersion", new XAttribute("sId", nextId++), new XAttribute("parentId", Id(doc)), new XAttribute("objName", (string)doc.Attribute("objName")),
                new XAttribute("majorVersion", major), new XAttribute("minorVersion", 0), new XAttribute("fileSize", content.Length),
                new XAttribute("extension", (string)doc.Attribute("documentExtension") ?? ""), new XAttribute("markDelete", "false"),
                new XAttribute("createDate", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")), new XAttribute("type", 2), new XAttribute("tiffPageCount", 0));
            Versions[Id(v)] = v;
            if (old != null) Log(13, doc, Parent(doc), Parent(doc), (string)doc.Attribute("versionLabel"), major + ".0");
            File.WriteAllBytes(ContentPath(Id(v)), content);
            if (preview != null) File.WriteAllBytes(PreviewPath(Id(v), 1), preview);
            Set(doc, "versionLabel", major + ".0");
            Set(doc, "majorVersion", major);
            Set(doc, "minorVersion", 0);
            Set(doc, "fileSize", content.Length);
            Set(doc, "versionChangeDate", v.Attribute("createDate").Value);
            Set(doc, "modifyDate", v.Attribute("createDate").Value);
            Set(doc, "vId", Id(v));
            Set(doc, "versionByDescOrName", (string)current?.User?.Attribute("objName") ?? ((string)doc.Attribute("ownerObjName")).Split(',').Last());
            Set(doc, "isCheckedOut", "false");
            Set(doc, "checkOutBy", "");
            Set(doc, "checkOutById", 0);
            return v;
        }

        XElement CurrentVersion(XElement doc) => Versions.Values.Where(v => Parent(v) == Id(doc)).OrderBy(Id).LastOrDefault();

        XElement NewDocument(long parentId, string name, string desc, XElement props, byte[] content, byte[] preview)
        {
            var parent = Obj(parentId);
            if (parent == null) return Error("Folder not found.");
            var doc = NewObject("RDDocument", parentId, name, desc);
            if (Path.GetExtension(name) != "") Set(doc, "documentExtension", Path.GetExtension(name));
            SetProps(doc, props);
            AddVersion(doc, content ?? new byte[0], preview);
            return Copy(doc);
        }

        XElement NewVersion(long dId, XElement props, byte[] content, byte[] preview)
        {
            var doc = Obj(dId);
            if (doc == null || doc.Name != "RDDocument") return Error("Document not found.");
            SetProps(doc, props);
            AddVersion(doc, content ?? new byte[0], preview);
            return Copy(doc);
        }

        /// <summary>Index values arrive as &lt;Props&gt;&lt;Field12&gt;v&lt;/Field12&gt;...&lt;/Props&gt; and are kept on the RDProperties child.</summary>
        static void SetProps(XElement o, XElement props)
        {
            if (props == null || !props.HasElements) return;
            var p = o.Element("RDProperties");
            if (p == null) o.Add(p = new XElement("RDProperties"));
            foreach (var f in props.Elements())
                p.SetAttributeValue(f.Name.LocalName, f.Value);
        }

        // ---- pages: downloads, previews, jwt log-in, update text and banners ----

        public byte[] Page(Session s, string path, NameValueCollection query, NameValueCollection form)
        {
            string Fail(string why) => "Error getting the file: " + why;
            string file = null, error = null;
            if (path.EndsWith("jwtlogin.aspx"))
                return Encoding.UTF8.GetBytes(JwtLogin(form["jwt"] ?? "", long.TryParse(Regex.Match(path, @"domain(\d+)/").Groups[1].Value, out var domain) ? domain : 0));
            if (path.EndsWith("antelopedesktop/Update.txt"))
                return Encoding.UTF8.GetBytes((string)seed.Element("UpdateText") ?? "");
            if (path.Contains("antelopedesktop/banner/"))
            {
                var banner = seed.Elements("Banner").FirstOrDefault(b => (string)b.Attribute("name") == Path.GetFileName(path));
                return Encoding.UTF8.GetBytes(banner == null ? Fail("no such banner") : banner.Value);
            }
            if (s.User == null) error = "not logged in";
            else if (path.EndsWith("docsave.aspx"))
            {
                XElement v = null;
                if (query["vId"] != null) Versions.TryGetValue(long.Parse(query["vId"]), out v);
                else if (Obj(long.Parse(query["sId"] ?? "0")) is XElement doc && doc.Name == "RDDocument") { v = CurrentVersion(doc); Touch(s, doc); }
                if (v == null) error = "no such document"; else file = ContentPath(Id(v));
            }
            else if (path.EndsWith("getpreview.aspx"))
            {
                file = PreviewPath(long.Parse(query["vId"] ?? "0"), long.Parse(query["page"] ?? "1"));
                if (!File.Exists(file)) error = "no preview";
            }
            else return null;
            return error != null ? Encoding.UTF8.GetBytes(Fail(error)) : File.ReadAllBytes(file);
        }

        /// <summary>A token's user, if the user belongs to the domain it was sent to, gets a one-time passcode.</summary>
        string JwtLogin(string jwt, long domain)
        {
            var parts = jwt.Split('.');
            if (parts.Length < 2) return "Error: invalid token";
            var payload = parts[1].Replace('-', '+').Replace('_', '/');
            payload = Encoding.UTF8.GetString(Convert.FromBase64String(payload.PadRight(payload.Length + (4 - payload.Length % 4) % 4, '=')));
            var sub = Regex.Match(payload, "\"sub\"\\s*:\\s*\"([^\"]*)\"").Groups[1].Value;
            var user = FindUser(sub);
            return user == null || ((long?)user.Attribute("domain") ?? 0) != domain ? "Error: unknown user" : Passcode(user);
        }

        string Passcode(XElement user)
        {
            var code = Guid.NewGuid().ToString("N");
            passcodes[code] = user;
            return code;
        }

        XElement FindUser(string name) => seed.Element("Users").Elements().FirstOrDefault(u => string.Equals((string)u.Attribute("objName"), name, StringComparison.OrdinalIgnoreCase));

        XElement Public(XElement user) => new XElement(user.Name, user.Attributes().Where(a => a.Name != "password" && a.Name != "sso"));
    }
}
