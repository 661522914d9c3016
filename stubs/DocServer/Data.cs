// The document server stand-in's SOAP methods for index cards, properties and lookups; workflows
// and the inbox; users, roles and organisation; permissions; comments and relations.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Xml.Linq;

namespace DocServer
{
    public partial class Store
    {
        readonly Dictionary<long, List<XElement>> acls = new Dictionary<long, List<XElement>>();
        readonly List<XElement> comments = new List<XElement>();
        readonly List<(long from, long to)> relations = new List<(long, long)>();

        XElement Seeded(string area, string key, long id) => seed.Element(area)?.Elements().FirstOrDefault(e => (long?)e.Attribute(key) == id);

        void RegisterData()
        {
            // ---- index cards, properties and lookups ----
            methods["GetIndexCardById"] = (s, a) => Seeded("IndexCards", "iId", a.L("iId")) is XElement c ? new XElement(c) : Error("Index card not found.");
            methods["GetAllIndexCards"] = (s, a) => List("IndexCards", seed.Element("IndexCards").Elements());
            methods["UpdateProps"] = (s, a) =>
            {
                if (!(Obj(a.L("sId")) is XElement o)) return Error("Object not found.");
                if (a.S("name") != "") Set(o, "objName", a.S("name"));
                if (a.S("desc") != "") Set(o, "objDesc", a.S("desc"));
                var props = a.X("props") ?? new XElement("Props");
                var card = Seeded("IndexCards", "iId", (long?)o.Attribute("objIndexCardId") ?? 0);
                foreach (var f in props.Elements().ToList())
                {
                    // a value given by field name goes to that field of the object's index card
                    var field = card?.Elements().FirstOrDefault(x => System.Xml.XmlConvert.DecodeName(f.Name.LocalName) == (string)x.Attribute("objName"));
                    if (field != null) f.Name = "Field" + (string)field.Attribute("fiId");
                }
                SetProps(o, props);
                return new XElement(o.Element("RDProperties") ?? new XElement("RDProperties"));
            };
            methods["GetLookupById"] = (s, a) => Seeded("Lookups", "lId", a.L("id")) is XElement l ? Lookup(l) : Error("Lookup not found.");
            methods["GetLookupByName"] = (s, a) => seed.Element("Lookups").Elements().FirstOrDefault(l => (string)l.Attribute("name") == a.S("name")) is XElement l ? Lookup(l) : Error("Lookup not found.");
            methods["GetLookupItems"] = (s, a) =>
            {
                if (!(Seeded("Lookups", "lId", a.L("lId")) is XElement l)) return Error("Lookup not found.");
                var exp = a.S("expStr") == "" ? null : XElement.Parse(a.S("expStr"));
                return List("Items", Page(l.Elements("RDLookupItem").Where(i => Matches(i, exp)), a.L("offset"), a.L("count"), a.S("sortField"), a.B("sortAsc")));
            };
            methods["GetLookupItemsWithFilter"] = (s, a) => Seeded("Lookups", "lId", a.L("lId")) is XElement l
                ? List("Items", l.Elements("RDLookupItem").Where(i => ((string)i.Attribute(a.S("filterFieldName")) ?? "").IndexOf(a.S("filterText"), StringComparison.OrdinalIgnoreCase) >= 0))
                : Error("Lookup not found.");
            methods["GetLookupOptionsWithFilter"] = (s, a) => Seeded("Lookups", "lId", a.L("lId")) is XElement l
                ? string.Join(";", l.Elements("RDLookupItem").Where(i => Matches(i, a.S("expstr") == "" ? null : XElement.Parse(a.S("expstr")))).Select(i => (string)i.Attribute(a.S("optionFieldName"))))
                : "Lookup not found.";
            methods["CheckLookupModifiedAfter"] = (s, a) => Seeded("Lookups", "lId", a.L("lId")) is XElement l && DateTime.Parse((string)l.Attribute("modifyDate")) > DateTime.Parse(a.S("theDate"));
            methods["AddLookupItem"] = (s, a) =>
            {
                if (!(Seeded("Lookups", "lId", a.L("lId")) is XElement l)) return Error("Lookup not found.");
                var item = new XElement("RDLookupItem", new XAttribute("id", l.Elements("RDLookupItem").Select(i => (long)i.Attribute("id")).DefaultIfEmpty(0).Max() + 1));
                l.Add(item);
                return LookupItem(l, item, a.S("para"));
            };
            methods["UpdateLookupItem"] = (s, a) => Seeded("Lookups", "lId", a.L("lId")) is XElement l && l.Elements("RDLookupItem").FirstOrDefault(i => (long)i.Attribute("id") == a.L("id")) is XElement item
                ? LookupItem(l, item, a.S("para")) : Error("Lookup item not found.");
            methods["DeleteLookupItem"] = (s, a) =>
            {
                var item = Seeded("Lookups", "lId", a.L("lId"))?.Elements("RDLookupItem").FirstOrDefault(i => (long)i.Attribute("id") == a.L("id"));
                if (item == null) return "Lookup item not found.";
                Set(item.Parent, "modifyDate", DateTime.Now.ToString("s"));
                item.Remove();
                return "";
            };
            methods["ImportLookupItem"] = (s, a) =>
            {
                // a text file, one option a line, becomes a simple lookup of that name
                if (!(Take(a.S("identifier")) is byte[] b)) return "Unknown upload.";
                var l = seed.Element("Lookups").Elements().FirstOrDefault(x => (string)x.Attribute("name") == a.S("name"));
                if (l == null) seed.Element("Lookups").Add(l = new XElement("RDLookup", new XAttribute("lId", seed.Element("Lookups").Elements().Max(x => (long)x.Attribute("lId")) + 1), new XAttribute("name", a.S("name")), new XAttribute("lookupType", 0)));
                l.Elements("Option").Remove();
                l.Add(Encoding.UTF8.GetString(b).Split('\n').Select(x => x.Trim()).Where(x => x != "").Select(x => new XElement("Option", x)));
                Set(l, "modifyDate", DateTime.Now.ToString("s"));
                return "";
            };

            // ---- workflows and inbox ----
            methods["GetInbox"] = (s, a) => List("Inbox", Page(Tasks(s), a.L("offset"), a.L("length"), a.S("sortField"), a.B("sortAsc")));
            methods["GetInboxCount"] = (s, a) => Tasks(s).Count().ToString();
            methods["GetInboxByTaskId"] = (s, a) => Tasks(s).FirstOrDefault(t => (long)t.Attribute("taskId") == a.L("taskId")) is XElement t ? new XElement(t) : Error("Task not found.");
            methods["GetWorkflowInstanceById"] = (s, a) => Obj(a.L("wiId")) is XElement w && w.Name == "RDWFInstance" ? Copy(w) : Error("Workflow instance not found.");
            methods["GetTemplateListScript"] = (s, a) => List("Templates", seed.Element("WorkflowTemplates").Elements().Where(t => Matches(t, XElement.Parse(a.S("expression")))));
            methods["StartNewInstanceWithData"] = (s, a) =>
            {
                if (!(Seeded("WorkflowTemplates", "sId", a.L("tId")) is XElement t)) return Error("Template not found.");
                var wi = NewObject("RDWFInstance", (long)seed.Element("WorkflowFolder").Element("RDFolder").Attribute("sId"), (string)t.Attribute("objName"), "");
                foreach (var kv in new Dictionary<string, object> { { "type", 4 }, { "templateId", Id(t) }, { "status", 1 }, { "statusMsg", "Running" }, { "comments", "" }, { "result", "" }, { "completeDate", "" }, { "priority", a.L("priority") } })
                    Set(wi, kv.Key, kv.Value);
                SetProps(wi, Paras(a.X("dataNode")));
                var task = new XElement("RDInbox", new XAttribute("sId", nextId), new XAttribute("taskId", nextId++), new XAttribute("wiId", Id(wi)),
                    new XAttribute("uId", (string)s.User.Attribute("uId")), new XAttribute("subject", (string)t.Attribute("objName")), new XAttribute("parentInstanceName", (string)wi.Attribute("objName")), new XAttribute("status", 1),
                    new XAttribute("startDate", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")), new XAttribute("token", Guid.NewGuid().ToString("N")), new XAttribute("priority", a.L("priority")),
                    new XElement("Recipient", new XAttribute("witrId", nextId++), new XAttribute("userId", (string)s.User.Attribute("uId"))));
                seed.Add(task);
                return Copy(wi);
            };
            methods["ResumeProcess"] = (s, a) =>
            {
                var task = seed.Elements("RDInbox").FirstOrDefault(t => (string)t.Attribute("token") == a.S("token") && (string)t.Attribute("status") != "2");
                if (task == null) return "Invalid token.";
                var wi = Obj((long)task.Attribute("wiId"));
                Set(task, "status", 2);
                Set(task, "completeDate", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"));
                Set(wi, "result", a.S("result"));
                Set(wi, "comments", ((string)wi.Attribute("comments") + "\n" + a.S("comment")).Trim());
                Set(wi, "status", 2);
                Set(wi, "statusMsg", "Completed");
                Set(wi, "completeDate", task.Attribute("completeDate").Value);
                SetProps(wi, Paras(a.X("dataNode")));
                foreach (var f in a.X("fileIdentifiers")?.Elements("File") ?? Enumerable.Empty<XElement>())
                    if (Take((string)f.Attribute("path")) is byte[] b) NewDocument(Id(wi), (string)f.Attribute("name"), "", null, b, null);
                return "";
            };
            methods["GetNextDCIPConnectObject"] = (s, a) => new XElement("DCIP", Tasks(s).Select(t => new XElement("DCIPConnect", t.Attribute("wiId"), t.Attribute("token"))));
            methods["CreateTaskAttachment"] = (s, a) => NewDocument(a.L("wfiId"), a.S("name"), a.S("desc"), a.X("props"), a.Bytes("content"), null);
            methods["CreateTaskAttachmentWithPreview"] = (s, a) => NewDocument(a.L("wfiId"), a.S("name"), a.S("desc"), a.X("props"), a.Bytes("content"), a.Bytes("previewContent"));
            methods["CreateTaskAttachmentScript"] = (s, a) => Take(a.S("identifier")) is byte[] b
                ? NewDocument(a.L("wfiId"), a.S("name"), a.S("desc"), a.S("propsText") == "" ? null : XElement.Parse(a.S("propsText")), b, null) : Error("Unknown upload.");

            // ---- users, roles and organisation ----
            methods["GetUsers"] = (s, a) => List("Users", Page(seed.Element("Users").Elements().Select(Public), a.L("start"), a.L("count"), "objName", true));
            methods["GetUserById"] = (s, a) => FindUserById(a.L("uId")) is XElement u ? Public(u) : Error("User not found.");
            methods["SearchUsersByName"] = (s, a) => FindUser(a.S("name")) is XElement u ? Public(u) : Error("User not found.");
            methods["UpdateUserInformation"] = (s, a) =>
            {
                if (a.S("password") != "")
                {
                    if (a.S("originalPassword") != (string)s.User.Attribute("password")) return Error("The original password is incorrect.");
                    if (a.S("password") != a.S("cpassword")) return Error("The passwords do not match.");
                    Set(s.User, "password", a.S("password"));
                }
                foreach (var n in new[] { "acting", "actingFrom", "actingTo", "signImage" }) if (a.S(n) != "") Set(s.User, n, a.S(n));
                return Public(s.User);
            };
            methods["GetOrganizationById"] = (s, a) => (long)seed.Element("RDOrganization").Attribute("oId") == a.L("oId") ? new XElement(seed.Element("RDOrganization")) : Error("Organisation not found.");
            methods["GetMyFavoriteList"] = (s, a) => new XElement("Favorites", Page(Favorites(s.User), a.L("offset"), a.L("length"), "", true).Select(o =>
                new XElement("RDMyFavorite", new XAttribute("sId", Id(o)), s.User.Attribute("uId"), o.Attribute("objName"), o.Attribute("versionLabel"), o.Attribute("documentExtension"),
                    new XAttribute("objectPath", PathOf(o)))));
            methods["GetAllRoles"] = (s, a) => List("Roles", seed.Element("Roles").Elements());
            methods["GetRoleLists"] = (s, a) => List("Roles", seed.Element("Roles").Elements().Where(r => Members(r).Contains(a.L("uId"))));
            methods["CreateRole"] = (s, a) =>
            {
                var r = new XElement("RDRole", new XAttribute("rId", nextId++), new XAttribute("oid", a.L("oid")), new XAttribute("objName", a.S("name")), new XAttribute("objDesc", a.S("description")), new XAttribute("members", ""));
                foreach (var (attr, param) in new[] { ("AdminAccess", "adminAccess"), ("AuditLogAccess", "auditLogAccess"), ("RootFolderAccess", "rootFolderAccess"), ("UserRoleAccess", "userRoleAccess"), ("TrashCanAccess", "trashCanAccess"), ("IndexCardAccess", "indexCardAccess"), ("FolderAccess", "folderAccess") })
                    Set(r, attr, a.B(param));
                seed.Element("Roles").Add(r);
                return new XElement(r);
            };
            methods["GetFunctionalLevels"] = (s, a) => List("FunctionalLevels", Page(seed.Element("FunctionalLevels").Elements().Where(f => Matches(f, a.S("expression") == "" ? null : XElement.Parse(a.S("expression")))), a.L("start"), a.L("count"), a.S("sortField"), a.B("sortAsc")));
            methods["AddFunctionalLevel"] = (s, a) =>
            {
                var p = XElement.Parse(a.S("propsText"));
                var f = new XElement("RDRoleFunctionalLevel", new XAttribute("rflId", nextId), new XAttribute("suId", "15#" + nextId++), new XAttribute("oid", (string)p.Element("ouName")),
                    new XAttribute("ouName", (string)seed.Element("RDOrganization").Attribute("objName")), new XAttribute("objName", (string)p.Element("objName")), new XAttribute("objDesc", (string)p.Element("objDesc")),
                    new XAttribute("markDelete", "false"), new XAttribute("editable", "true"), new XAttribute("members", ""));
                seed.Element("FunctionalLevels").Add(f);
                return new XElement(f);
            };
            methods["AddMemberToRoleFunction"] = (s, a) =>
            {
                var f = Seeded("FunctionalLevels", "rflId", a.L("id"));
                if (f == null) return "Functional level not found.";
                var ids = a.S("uIds").Split(',').Where(x => x != "").Select(long.Parse).ToList();
                if (ids.Any(u => FindUserById(u) == null)) return "User not found.";
                Set(f, "members", string.Join(",", Members(f).Union(ids)));
                return "";
            };

            // ---- permissions and the trash ----
            methods["GetAllPermissionLevel"] = (s, a) => List("PermissionLevels", seed.Element("PermissionLevels").Elements());
            methods["GetAllACL"] = (s, a) => Obj(a.L("sId")) == null ? Error("Object not found.") : new XElement("ACL", Acl(a.L("sId")).Select(e => new XElement(e)));
            methods["AddACLV2"] = (s, a) =>
            {
                if (Obj(a.L("sId")) == null) return Error("Object not found.");
                if (!(Seeded("PermissionLevels", "plId", a.L("plId")) is XElement pl)) return Error("Permission level not found.");
                var su = a.S("suId").Split('#');
                var who = su[0] == "1" ? FindUserById(long.Parse(su[1])) : su[0] == "2" ? Seeded("Roles", "rId", long.Parse(su[1])) : Seeded("FunctionalLevels", "rflId", long.Parse(su[1]));
                if (who == null) return Error("No such user, role or functional level.");
                var list = OwnAcl(a.L("sId"));
                ulong code = ulong.Parse((string)pl.Attribute("accessCode"));
                var e = new XElement("RDACL", new XAttribute("aid", nextId++), new XAttribute("sId", a.L("sId")), new XAttribute("type", su[0]),
                    new XAttribute("uId", su[0] == "1" ? su[1] : "0"), new XAttribute("rId", su[0] == "2" ? su[1] : "0"), new XAttribute("rflId", a.L("rflId") != 0 ? a.L("rflId").ToString() : su[0] == "15" ? su[1] : "0"),
                    new XAttribute("plId", a.L("plId")), pl.Attribute("accessCode"), pl.Attribute("denyCode"), new XAttribute("uIdName", (string)who.Attribute("objName")),
                    new XAttribute("name", (string)pl.Attribute("objName")), new XAttribute("index", list.Count));
                foreach (var (attr, bit) in new[] { ("ReadAccess", 0), ("WriteAccess", 1), ("DeleteAccess", 2), ("PrintAccess", 3), ("ExportAccess", 4), ("ManageAccess", 5), ("FolderWriteAccess", 6), ("FolderDeleteAccess", 7), ("IndexAccess", 8), ("CreateDocumentAccess", 9) })
                    Set(e, attr, (code >> bit) & 1);
                list.Add(e);
                Set(Obj(a.L("sId")), "isInherit", "false");
                return new XElement(e);
            };
            methods["RemoveACL"] = (s, a) =>
            {
                var list = OwnAcl(a.L("sId"));
                if (list.RemoveAll(e => (long)e.Attribute("aid") == a.L("aid")) == 0) return Error("Access entry not found.");
                return new XElement("ACL", list.Select(e => new XElement(e)));
            };
            methods["CopyACL"] = (s, a) =>
            {
                if (!(Obj(a.L("sId")) is XElement o)) return Error("Object not found.");
                acls[Id(o)] = Acl(Parent(o)).Select(e => { var c = new XElement(e); Set(c, "aid", nextId++); Set(c, "sId", Id(o)); return c; }).ToList();
                Set(o, "isInherit", "false");
                return Copy(o);
            };
            methods["Purge"] = (s, a) =>
            {
                if (Trashed(a.L("sId")) == null) return "The object is not in the trash.";
                var gone = new List<long> { a.L("sId") };
                for (int i = 0; i < gone.Count; i++) gone.AddRange(Objects.Values.Where(o => Parent(o) == gone[i]).Select(Id));
                gone.ForEach(id => Objects.Remove(id));
                return "";
            };
            methods["Restore"] = (s, a) =>
            {
                if (!(Trashed(a.L("sId")) is XElement o)) return "The object is not in the trash.";
                Set(o, "markDelete", "false");
                return "";
            };

            // ---- comments, relations and attachments ----
            methods["GetComments"] = (s, a) => new XElement("Comments", comments.Where(c => (long)c.Attribute("parentId") == a.L("sId")).Select(c => new XElement(c)));
            methods["GetDeltaComments"] = (s, a) => new XElement("Comments", comments.Where(c => (long)c.Attribute("parentId") == a.L("sId") && (long)c.Attribute("comId") > a.L("comId")).Select(c => new XElement(c)));
            methods["AddComment"] = (s, a) =>
            {
                if (Obj(a.L("sId")) == null) return Error("Object not found.");
                var c = new XElement("RDComment", new XAttribute("comId", nextId++), new XAttribute("comment", a.S("comment")), new XAttribute("parentId", a.L("sId")),
                    new XAttribute("relateId", a.L("relateId")), s.User.Attribute("uId"), new XAttribute("createDate", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")),
                    new XAttribute("ownerObjName", (string)s.User.Attribute("objName")), new XAttribute("ownerObjDesc", (string)s.User.Attribute("email") ?? ""));
                comments.Add(c);
                return new XElement(c);
            };
            methods["DeleteComment"] = (s, a) => comments.RemoveAll(c => (long)c.Attribute("comId") == a.L("comId") && (long)c.Attribute("parentId") == a.L("sId")) > 0 ? "" : "Comment not found.";
            methods["AddRelation"] = (s, a) =>
            {
                if (Obj(a.L("sId")) == null) return "Object not found.";
                var ids = a.S("ids").Split(',').Where(x => x != "").Select(long.Parse).ToList();
                if (ids.Any(i => Obj(i) == null)) return "Object not found.";
                relations.AddRange(ids.Select(i => (a.L("sId"), i)));
                return "";
            };
            methods["GetRelations"] = (s, a) => List("Relations", relations.Where(r => r.from == a.L("sId")).Select(r => Obj(r.to)).Where(o => o != null)
                .Concat(Children(a.L("sId")).Where(c => c.Name == "RDDocument")));
        }

        XElement Lookup(XElement l) => new XElement(l.Name, l.Attributes(), l.Elements("Option"));

        XElement LookupItem(XElement lookup, XElement item, string para)
        {
            foreach (var f in XElement.Parse(para).Elements()) item.SetAttributeValue(f.Name.LocalName, f.Value);
            Set(lookup, "modifyDate", DateTime.Now.ToString("s"));
            return new XElement(item);
        }

        IEnumerable<XElement> Tasks(Session s) => seed.Elements("RDInbox").Where(t => (string)t.Attribute("uId") == (string)s.User.Attribute("uId") && (string)t.Attribute("status") != "2");

        /// <summary>&lt;Paras&gt;&lt;Para name value/&gt;&lt;/Paras&gt; as the Props of an object.</summary>
        static XElement Paras(XElement paras) => paras == null ? null
            : new XElement("Props", paras.Elements("Para").Select(p => new XElement(System.Xml.XmlConvert.EncodeLocalName((string)p.Attribute("name")), (string)p.Attribute("value"))));

        static IEnumerable<long> Members(XElement e) => ((string)e.Attribute("members") ?? "").Split(',').Where(x => x != "").Select(long.Parse);

        IEnumerable<XElement> Favorites(XElement user) => ((string)user.Attribute("favorites") ?? "").Split(',').Where(x => x != "").Select(x => Obj(long.Parse(x))).Where(o => o != null);

        string PathOf(XElement o) => string.Join("\\", Ancestors(o).Reverse().Select(p => (string)p.Attribute("objName")));

        /// <summary>The folders above an object, its own folder first.</summary>
        IEnumerable<XElement> Ancestors(XElement o)
        {
            for (var p = Obj(Parent(o)); p != null; p = Obj(Parent(p))) yield return p;
        }

        /// <summary>An object in the trash; null for any other id.</summary>
        XElement Trashed(long id) => Objects.TryGetValue(id, out var o) && (string)o.Attribute("markDelete") == "true" ? o : null;

        /// <summary>The access entries that hold for an object: its own; one that has none inherits its folder's.</summary>
        List<XElement> Acl(long id)
        {
            if (acls.TryGetValue(id, out var l)) return l;
            var o = Obj(id);
            return o == null || Parent(o) == 0 ? new List<XElement>() : Acl(Parent(o));
        }

        /// <summary>The object's own access entries, where an entry added to it goes.</summary>
        List<XElement> OwnAcl(long id) => acls.TryGetValue(id, out var l) ? l : acls[id] = new List<XElement>();

        /// <summary>The rights the session's user has on an object: its access entries for the user, or all rights where none names the user.</summary>
        string ActiveAccess(XElement o)
        {
            if (current?.User == null) return FullAccess;
            var uId = (long)current.User.Attribute("uId");
            var mine = Acl(Id(o)).Where(e => (long)e.Attribute("uId") == uId
                || Seeded("Roles", "rId", (long)e.Attribute("rId")) is XElement r && Members(r).Contains(uId)
                || Seeded("FunctionalLevels", "rflId", (long)e.Attribute("rflId")) is XElement f && Members(f).Contains(uId)).ToList();
            if (mine.Count == 0) return FullAccess;
            ulong allow = mine.Aggregate(0UL, (c, e) => c | ulong.Parse((string)e.Attribute("accessCode")));
            ulong deny = mine.Aggregate(0UL, (c, e) => c | ulong.Parse((string)e.Attribute("denyCode")));
            return (allow & ~deny).ToString();
        }
    }
}
