// The document server stand-in's SOAP methods: log-in and session, folders, documents and
// queries, versions, and uploads. Parameter names are the element names the client's proxies send.
using System;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace DocServer
{
    public partial class Store
    {
        void Register()
        {
            // ---- log-in and session ----
            methods["LoginWithNewPassword"] = (s, a) => Login(s, a.S("username"), a.S("password"), a.L("domain"));
            methods["LoginWithDetail"] = (s, a) => new[] { new XElement("Msg", Login(s, a.S("username"), a.S("password"), a.L("domain"))), new XElement("NotificationMsg", "") };
            methods["GetAllDomains"] = (s, a) =>
            {
                // A domain with no address of its own signs in at this server, under its id.
                var r = List("Domains", seed.Element("Domains").Elements());
                foreach (var d in r.Elements().Where(d => (string)d.Attribute("ouPath") == "")) Set(d, "ouPath", url + "domain" + (string)d.Attribute("id") + "/");
                return r;
            };
            methods["LoginSSO"] = (s, a) => LogIn(s, seed.Element("Users").Elements().FirstOrDefault(u => (string)u.Attribute("sso") == "true"), "No single sign-on user.");
            methods["GetSSOInfo"] = (s, a) => (string)seed.Element("Users").Elements().FirstOrDefault(u => (string)u.Attribute("sso") == "true")?.Attribute("objName") ?? "";
            methods["GetSessionPasscode"] = (s, a) => Passcode(s.User);
            methods["RestoreSession"] = (s, a) => Redeem(s, a.S("passcode"));
            methods["LoginWithOneTimePasscode"] = (s, a) => Redeem(s, a.S("token"));
            methods["Logined"] = (s, a) => s.User != null;
            methods["Logoff"] = (s, a) => { s.User = null; s.Unlocked.Clear(); return ""; };
            methods["GetUserEnviornmentSetting"] = (s, a) => new XElement("Environment",
                new XAttribute("DateFormat", (string)seed.Attribute("DateFormat")), new XAttribute("DateTimeFormat", (string)seed.Attribute("DateTimeFormat")),
                new XAttribute("inbox", seed.Elements("Inbox").Count(t => (string)t.Attribute("uId") == (string)s.User.Attribute("uId"))),
                Public(s.User), new XElement(seed.Element("RDOrganization")),
                new XElement("RootFolder", Area("RootFolder")), new XElement("WorkflowFolder", Area("WorkflowFolder")), new XElement("SystemFolder", Area("SystemFolder")));

            // ---- folders ----
            methods["GetFolderById"] = (s, a) => Obj(a.L("fId")) is XElement f && f.Name == "RDFolder" ? Copy(f) : Error("Folder not found.");
            methods["GetSecuObjectById"] = (s, a) => Obj(a.L("sId")) is XElement o ? Copy(o) : Error("Object not found.");
            methods["GetFolderByPath"] = (s, a) =>
            {
                var f = Obj(a.L("rootFolderId"));
                foreach (var name in a.S("path").Split(new[] { '\\', '/' }, StringSplitOptions.RemoveEmptyEntries))
                    f = f == null ? null : Children(Id(f)).FirstOrDefault(c => c.Name == "RDFolder" && string.Equals((string)c.Attribute("objName"), name, StringComparison.OrdinalIgnoreCase));
                return f == null ? Error("Folder not found.") : Copy(f);
            };
            methods["CreateFolder"] = (s, a) =>
            {
                if (!(Obj(a.L("fId")) is XElement parent) || parent.Name != "RDFolder") return Error("Folder not found.");
                if (Children(Id(parent)).Any(c => c.Name == "RDFolder" && (string)c.Attribute("objName") == a.S("name"))) return Error("A folder of that name already exists.");
                var f = NewObject("RDFolder", Id(parent), a.S("name"), a.S("desc"));
                Set(f, "indexCardId", a.L("iId"));
                Set(f, "enableMinorVersion", a.B("enableMinorVersion"));
                return Copy(f);
            };
            methods["DeleteFolder"] = (s, a) => Delete(a.L("fId"));
            methods["GetFolders"] = (s, a) => Locked(s, a.L("fId")) ? Error("The folder is password protected.")
                : List("Folders", Page(Children(a.L("fId")).Where(c => c.Name == "RDFolder"), a.L("offset"), a.L("count"), "objName", true));
            methods["GetFolderFullPath"] = (s, a) =>
            {
                var path = new XElement("Path");
                for (var f = Obj(a.L("fId")); f != null; f = Obj(Parent(f))) path.AddFirst(Copy(f));
                return path;
            };
            methods["MoveFolder"] = (s, a) => Move(a.L("fId"), a.L("newParentId")) ?? Copy(Obj(a.L("fId")));
            methods["CopyFolder"] = (s, a) => Obj(a.L("fId")) == null || Obj(a.L("newParentId")) == null ? Error("Folder not found.") : Copy(CopyTree(Obj(a.L("fId")), a.L("newParentId")));
            methods["SetFolderPassword"] = (s, a) =>
            {
                long fId = a.L("fId");
                if (folderPasswords.TryGetValue(fId, out var old) && old != a.S("oldPassword")) return "The old password is incorrect.";
                if (a.S("newPassword") != a.S("newPasswordConfirm")) return "The passwords do not match.";
                if (a.S("newPassword") == "") folderPasswords.Remove(fId); else folderPasswords[fId] = a.S("newPassword");
                Set(Obj(fId), "isPasswordProtected", folderPasswords.ContainsKey(fId) ? "true" : "false");
                return "";
            };
            methods["VerifyFolderPassword"] = (s, a) =>
            {
                if (!folderPasswords.TryGetValue(a.L("fId"), out var pwd) || pwd != a.S("password")) return "Incorrect password.";
                s.Unlocked.Add(a.L("fId"));
                return "";
            };
            methods["IsProtectedFolderUnlock"] = (s, a) => !Locked(s, a.L("fId"));
            methods["GetRecentAccessFolder"] = (s, a) => Recent(s, "RDFolder");

            // ---- documents and queries ----
            methods["GetDocumentById"] = (s, a) =>
            {
                if (!(Obj(a.L("dId")) is XElement d) || d.Name != "RDDocument") return Error("Document not found.");
                Touch(s, d);
                if (Obj(Parent(d)) is XElement f) Touch(s, f);
                return Copy(d);
            };
            methods["GetQueryObject"] = (s, a) => Query(s, a.L("fId"), a.B("includeSubFolder"), a.X("expression"), a.L("start"), a.L("count"), a.S("sortBy"), a.B("sortAsc"));
            methods["GetQueryObjectCount"] = (s, a) => Query(s, a.L("fId"), a.B("includeSubFolder"), a.X("expression"), 0, 0, "", true) is XElement r && r.Name == "Result" ? r.Attribute("TotalResult").Value : "0";
            methods["GetChildObject"] = (s, a) => Query(s, a.L("fId"), false, null, a.L("start"), a.L("count"), a.S("sortBy"), a.B("sortAsc"));
            methods["GetChildObjectCount"] = (s, a) => Children(a.L("fId")).Count().ToString();
            methods["GetMyFolder"] = (s, a) => List("Result", Page(Children(PersonalFolder(s.User)).Where(o => o.Name == "RDDocument"), a.L("start"), a.L("count"), a.S("sortBy"), a.B("sortAsc")));
            methods["GetPersonalFolderByUId"] = (s, a) => Obj(PersonalFolder(FindUserById(a.L("uId")))) is XElement f ? Copy(f) : Error("No personal folder.");
            methods["GetMyFavor"] = (s, a) => List("Result", Page(((string)s.User.Attribute("favorites") ?? "").Split(',').Where(x => x != "").Select(x => Obj(long.Parse(x))).Where(o => o != null), a.L("start"), a.L("count"), a.S("sortBy"), a.B("sortAsc")));
            methods["GetRecentAccessDocument"] = (s, a) => Recent(s, "RDDocument");
            methods["GetDocumentTemplateListV2"] = (s, a) => Templates(a.L("templateFolderId"));
            methods["GetDocumentTemplateList"] = (s, a) => Templates(0);
            methods["MoveDocument"] = (s, a) => (object)Move(a.L("dId"), a.L("newFolderId"))?.Value ?? "";
            methods["MoveDocumentWithProps"] = (s, a) =>
            {
                var err = Move(a.L("dId"), a.L("newFolderId"));
                if (err != null) return err.Value;
                var props = new XElement("Props");
                foreach (var kv in a.S("propsText").Split(new[] { ";#;" }, StringSplitOptions.RemoveEmptyEntries).Select(p => p.Split(new[] { ':' }, 2)))
                    if (kv[0] == "FieldHashTag") Set(Obj(a.L("dId")), "hashTag", kv[1]); else props.Add(new XElement("Field" + kv[0], kv[1]));
                SetProps(Obj(a.L("dId")), props);
                return "";
            };
            methods["CopyDocument"] = (s, a) =>
            {
                if (Obj(a.L("dId")) == null || Obj(a.L("newFolderId")) == null) return "Object not found.";
                CopyTree(Obj(a.L("dId")), a.L("newFolderId"));
                return "";
            };
            methods["Delete"] = (s, a) => Delete(a.L("dId") != 0 ? a.L("dId") : a.L("sId"));
            methods["GetRuleNextValue"] = (s, a) =>
            {
                var rule = seed.Elements("Rule").FirstOrDefault(r => (long)r.Attribute("id") == a.L("ruleId"));
                if (rule == null) return Error("Rule not found.");
                long next = (long)rule.Attribute("next");
                rule.SetAttributeValue("next", next + 1);
                return new XElement("Rule", new XElement("Value", string.Format((string)rule.Attribute("format"), next)));
            };

            methods["CheckOut"] = (s, a) =>
            {
                if (!(Obj(a.L("dId")) is XElement d) || d.Name != "RDDocument") return Error("Document not found.");
                if ((string)d.Attribute("isCheckedOut") == "true" && (string)d.Attribute("checkOutById") != (string)s.User.Attribute("uId"))
                    return Error("The document is checked out by " + (string)d.Attribute("checkOutBy") + ".");
                Set(d, "isCheckedOut", "true");
                Set(d, "checkOutBy", (string)s.User.Attribute("objName"));
                Set(d, "checkOutById", (string)s.User.Attribute("uId"));
                Log(16, d, Parent(d), Parent(d));
                return Copy(d);
            };
            methods["Discard"] = (s, a) =>
            {
                if (!(Obj(a.L("dId")) is XElement d) || d.Name != "RDDocument") return Error("Document not found.");
                if ((string)d.Attribute("isCheckedOut") != "true") return Error("The document is not checked out.");
                if ((string)d.Attribute("checkOutById") != (string)s.User.Attribute("uId")) return Error("The document is checked out by " + (string)d.Attribute("checkOutBy") + ".");
                Set(d, "isCheckedOut", "false");
                Set(d, "checkOutBy", "");
                Set(d, "checkOutById", 0);
                Log(19, d, Parent(d), Parent(d));
                return Copy(d);
            };

            // ---- versions ----
            methods["GetVersionHistory"] = (s, a) => List("Versions", Versions.Values.Where(v => Parent(v) == a.L("dId")).OrderByDescending(Id));
            methods["GetVersion"] = (s, a) => Obj(a.L("dId")) is XElement d && CurrentVersion(d) is XElement v ? Copy(v) : Error("Document not found.");
            methods["GetVersionById"] = (s, a) => Versions.TryGetValue(a.L("vId"), out var v) ? Copy(v) : Error("Version not found.");
            methods["RestoreVersion"] = (s, a) =>
            {
                if (!Versions.TryGetValue(a.L("vId"), out var v) || Parent(v) != a.L("sId") || Obj(a.L("sId")) == null) return "Version not found.";
                AddVersion(Obj(a.L("sId")), File.ReadAllBytes(ContentPath(a.L("vId"))), null);
                return "";
            };
            methods["RemoveVersion"] = (s, a) =>
            {
                if (!Versions.TryGetValue(a.L("vId"), out var v) || Parent(v) != a.L("sId")) return "Version not found.";
                if (CurrentVersion(Obj(a.L("sId"))) == v) return "The current version cannot be removed.";
                Versions.Remove(a.L("vId"));
                File.Delete(ContentPath(a.L("vId")));
                return "";
            };

            // ---- uploads: in one call, in chunks, through the temp folder ----
            methods["CreateDocument"] = (s, a) => NewDocument(a.L("parentFid"), a.S("name"), a.S("desc"), a.X("props"), a.Bytes("content"), null);
            methods["CreateDocumentWithOutLink"] = methods["CreateDocument"];
            methods["CreateDocumentWithPreview"] = (s, a) => NewDocument(a.L("parentFid"), a.S("name"), a.S("desc"), a.X("props"), a.Bytes("content"), a.Bytes("previewContent"));
            methods["UpdateDocument"] = (s, a) => NewVersion(a.L("dId"), a.X("props"), a.Bytes("contents"), null);
            methods["UpdateDocumentWithPreview"] = (s, a) => NewVersion(a.L("dId"), a.X("props"), a.Bytes("contents"), a.Bytes("previewContent"));
            methods["UploadChunk"] = (s, a) =>
            {
                var id = a.S("identifier");
                if (id == "") uploads[id = Guid.NewGuid().ToString("N")] = new MemoryStream();
                if (!uploads.TryGetValue(id, out var ms)) return "Error: unknown upload " + id;
                var chunk = a.Bytes("data");
                if (ms.Length + chunk.Length > (long)seed.Attribute("uploadLimit")) return "Error: the file is larger than the upload limit.";
                ms.Write(chunk, 0, chunk.Length);
                return id;
            };
            methods["CancelUpload"] = (s, a) => uploads.Remove(a.S("identifier")) ? "" : "Unknown upload.";
            methods["CompleteUploadClient"] = (s, a) => Complete(a, null);
            methods["CompleteUploadClientWithPreview"] = (s, a) => Complete(a, a.Bytes("previewContent"));
            methods["CompleteUploadToNewVersion"] = (s, a) => Take(a.S("identifier")) is byte[] b ? NewVersion(a.L("dId"), null, b, null) : Error("Unknown upload.");
            methods["AddPreview"] = (s, a) =>
            {
                if (!Versions.ContainsKey(a.L("vId"))) return "Version not found.";
                File.WriteAllBytes(PreviewPath(a.L("vId"), a.L("page")), a.Bytes("data"));
                return "";
            };
        }

        object Login(Session s, string name, string password, long domain)
        {
            var user = FindUser(name);
            if (user == null || (string)user.Attribute("password") != password || ((long?)user.Attribute("domain") ?? 0) != domain)
                return "Invalid user name or password.";
            return LogIn(s, user, "");
        }

        string LogIn(Session s, XElement user, string error)
        {
            if (user == null) return error;
            s.User = user;
            s.Unlocked.Clear();
            return "";
        }

        string Redeem(Session s, string code)
        {
            if (!passcodes.TryGetValue(code, out var user)) return "Invalid passcode.";
            passcodes.Remove(code);
            return LogIn(s, user, "");
        }

        XElement FindUserById(long uId) => seed.Element("Users").Elements().FirstOrDefault(u => (long)u.Attribute("uId") == uId);

        long PersonalFolder(XElement user) => (long?)seed.Element("PersonalFolders")?.Elements().FirstOrDefault(f => (string)f.Attribute("uId") == (string)user?.Attribute("uId"))?.Attribute("sId") ?? 0;

        XElement[] Area(string name) => seed.Element(name).Elements().Select(f => Copy(Objects[Id(f)])).ToArray();

        XElement Recent(Session s, string kind) =>
            List("Recent", (recent.TryGetValue((string)s.User.Attribute("uId"), out var l) ? l : new System.Collections.Generic.List<long>()).Select(Obj).Where(o => o != null && o.Name == kind).Take(10));

        XElement Templates(long folder)
        {
            if (folder == 0) folder = (long?)Objects.Values.FirstOrDefault(o => (string)o.Attribute("template") == "true")?.Attribute("sId") ?? 0;
            return List("Templates", Children(folder));
        }

        string Delete(long id)
        {
            var o = Obj(id);
            if (o == null) return "Object not found.";
            Set(o, "markDelete", "true");
            Log(o.Name == "RDFolder" ? 11 : 15, o, Parent(o), Parent(o));
            return "";
        }

        /// <summary>Moves an object under a folder; returns an Error element, or null when it moved.</summary>
        XElement Move(long id, long newParent)
        {
            var o = Obj(id);
            var target = Obj(newParent);
            if (o == null || target == null || target.Name != "RDFolder") return Error("Object not found.");
            if (Id(o) == newParent || Descendants(id).Any(d => Id(d) == newParent)) return Error("A folder cannot be moved into itself.");
            Log(o.Name == "RDFolder" ? 10 : 14, o, Parent(o), newParent);
            Set(o, "parentId", newParent);
            Set(o, "rootId", (string)target.Attribute("rootId"));
            return null;
        }

        XElement CopyTree(XElement o, long newParent)
        {
            var c = NewObject(o.Name.LocalName, newParent, (string)o.Attribute("objName"), (string)o.Attribute("objDesc"));
            foreach (var a in o.Attributes().Where(a => c.Attribute(a.Name) == null)) c.SetAttributeValue(a.Name, a.Value);
            c.Add(o.Elements("RDProperties").Select(p => new XElement(p)));
            if (o.Name == "RDDocument") AddVersion(c, File.ReadAllBytes(ContentPath(Id(CurrentVersion(o)))), null);
            foreach (var child in Children(Id(o)).ToList()) CopyTree(child, Id(c));
            return c;
        }

        byte[] Take(string identifier)
        {
            if (!uploads.TryGetValue(identifier, out var ms)) return null;
            uploads.Remove(identifier);
            return ms.ToArray();
        }

        /// <summary>
        /// Completes a chunked upload: addtionalParameter is the folder of a new document, the
        /// document that gets a new version, or "docId#$IS_NEW_ATTACHMENT" for a new attachment.
        /// </summary>
        object Complete(Args a, byte[] preview)
        {
            var content = Take(a.S("identifier"));
            if (content == null) return Error("Unknown upload.");
            var target = a.S("addtionalParameter");
            bool attachment = target.EndsWith("#$IS_NEW_ATTACHMENT");
            long id = long.TryParse(target.Replace("#$IS_NEW_ATTACHMENT", ""), out var v) ? v : 0;
            var props = a.S("uploadScriptResult") == "" ? null : XElement.Parse(a.S("uploadScriptResult"));
            var o = Obj(id);
            if (o != null && o.Name == "RDDocument" && !attachment) return NewVersion(id, props, content, preview);
            return NewDocument(id, a.S("filename"), a.S("filedesc"), props, content, preview);
        }
    }
}
