// The document server stand-in's SOAP methods for sharing, the account and quota, the audit log,
// mail capture and extraction, and the server's settings, messages and log.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace DocServer
{
    public partial class Store
    {
        readonly List<XElement> shares = new List<XElement>();
        readonly List<XElement> auditLog = new List<XElement>();
        public readonly List<string> SubmittedLogs = new List<string>();

        void Log(int type, XElement o, long oFid, long nFid, string original = "", string value = "")
        {
            auditLog.Add(new XElement("RDAuditLog", new XAttribute("sId", Id(o)), o.Attribute("objName"), new XAttribute("logType", type), new XAttribute("logIp", "127.0.0.1"),
                new XAttribute("originalValue", original), new XAttribute("newValue", value), new XAttribute("targetPath", PathOf(o)),
                new XAttribute("authorizedBy", (string)current?.User?.Attribute("uId") ?? "0"), new XAttribute("oFid", oFid), new XAttribute("nFid", nFid),
                new XAttribute("rootId", (string)o.Attribute("rootId") ?? "0"), new XAttribute("createDate", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))));
        }

        void RegisterMore()
        {
            // ---- sharing ----
            methods["CreateFolderShare"] = (s, a) =>
            {
                if (!(Obj(a.L("fId")) is XElement f) || f.Name != "RDFolder") return "Folder not found.";
                var emails = a.S("emails").Split(new[] { ',', ';' }, StringSplitOptions.RemoveEmptyEntries).Select(e => e.Trim()).ToList();
                if (emails.Count == 0) return "No recipient.";
                foreach (var email in emails)
                    shares.Add(Share(s, f, 0, email, a.B("linkLimit"), a.S("validFrom"), a.S("validTo"), "", a.B("read"), a.B("edit"), a.B("export"), a.S("subject"), a.S("message")));
                return "";
            };
            methods["GetShareObjects"] = (s, a) => List("Shares", shares.Where(x => (long)x.Attribute("sId") == a.L("sId") && (string)x.Attribute("type") == "0"));
            methods["UpdateShareObject"] = (s, a) => shares.FirstOrDefault(x => (long)x.Attribute("shId") == a.L("shId")) is XElement sh
                ? UpdateShare(sh, a.B("linkLimit"), a.S("validFrom"), a.S("validTo"), a.S("password"), a.B("read"), a.B("write"), a.B("export"), a.B("isDelete"))
                : Error("Share not found.");
            methods["RemoveShare"] = (s, a) => shares.RemoveAll(x => (long)x.Attribute("shId") == a.L("shId") && (long)x.Attribute("sId") == a.L("sId")) > 0 ? "" : "Share not found.";
            methods["GetDocumentShareLinkObject"] = (s, a) =>
            {
                if (!(Obj(a.L("dId")) is XElement d) || d.Name != "RDDocument") return Error("Document not found.");
                var link = shares.FirstOrDefault(x => (long)x.Attribute("sId") == a.L("dId") && (string)x.Attribute("type") == "1");
                if (link == null) shares.Add(link = Share(s, d, 1, "", false, "", "", "", true, false, false, "", ""));
                return new XElement(link);
            };
            methods["UpdateDocumentShareLink"] = (s, a) =>
            {
                if (!(shares.FirstOrDefault(x => (long)x.Attribute("shId") == a.L("shId")) is XElement sh)) return Error("Share not found.");
                Set(sh, "targetUser", a.S("email"));
                Set(sh, "subject", a.S("subject"));
                Set(sh, "message", a.S("message"));
                return UpdateShare(sh, a.B("linkLimit"), a.S("validFrom"), a.S("validTo"), a.B("isPwdProtect") ? a.S("password") : "", a.B("read"), a.B("write"), a.B("export"), a.B("isDelete"));
            };
            methods["GetUserShareFolder"] = (s, a) => List("Folders", SharedTo(s).Where(x => (string)x.Attribute("type") == "0").Select(x => Obj((long)x.Attribute("sId"))).Where(o => o != null).Distinct());
            methods["GetUserShareObject"] = (s, a) => List("Shares", SharedTo(s));
            methods["GetReadyShareObjects"] = (s, a) => List("Shares", SharedTo(s).Where(x => (string)x.Attribute("unlimit") == "True"
                || DateTime.TryParse((string)x.Attribute("validFrom"), out var from) && DateTime.TryParse((string)x.Attribute("validTo"), out var to) && from <= DateTime.Now && DateTime.Now <= to));
            methods["BlockUser"] = (s, a) =>
            {
                foreach (var x in SharedTo(s).Where(x => (long)x.Attribute("ownerId") == a.L("uId")).ToList()) Block(s, x);
                return List("Shares", SharedTo(s));
            };
            methods["BlockShare"] = (s, a) =>
            {
                var x = SharedTo(s).FirstOrDefault(sh => (long)sh.Attribute("shId") == a.L("shId"));
                if (x == null) return "Share not found.";
                Block(s, x);
                return "";
            };

            // ---- account and quota ----
            methods["GetAccount"] = (s, a) => new XElement(seed.Element("RDAccount"));
            methods["GetSchemaOfAccount"] = (s, a) => (long)seed.Element("RDAccount").Attribute("id") == a.L("aId") ? new XElement(seed.Element("RDAccountSchema")) : Error("Account not found.");
            methods["GetQuotaSchemaById"] = (s, a) => Seeded("QuotaSchemas", "qsId", a.L("qsId")) is XElement q ? new XElement(q) : Error("Quota schema not found.");

            // ---- audit log ----
            methods["GetChangeLogOfFolder"] = (s, a) => new XElement("AuditLogs", auditLog.Where(l =>
                ((long)l.Attribute("oFid") == a.L("fId") || (long)l.Attribute("nFid") == a.L("fId")) && DateTime.Parse((string)l.Attribute("createDate")) >= DateTime.Parse(a.S("since"))).Select(l => new XElement(l)));

            // ---- mail capture and extraction ----
            methods["CreateEmailV2"] = (s, a) => NewMail(s, a, "");
            methods["CreateEmailDelegate"] = (s, a) => NewMail(s, a, "delegate");
            methods["UpdateMail"] = (s, a) =>
            {
                var r = NewVersion(a.L("dId"), a.X("props"), a.Bytes("contents"), null);
                if (r.Name != "Error") MailProps(Obj(a.L("dId")), a.X("mailProp"));
                return r.Name == "Error" ? r : Copy(Obj(a.L("dId")));
            };
            methods["GetMailIDs"] = (s, a) => new XElement("Mails", Mails().Where(m => Visible(s, m) && DateTime.Parse((string)m.Attribute("createDate")) >= DateTime.Parse(a.S("dateAfter")))
                .Select(m => new XElement("Mail", new XAttribute("Id", (string)m.Attribute("mailCode")), new XAttribute("conversationId", (string)m.Attribute("conversationId") ?? ""),
                    new XAttribute("IsUnderPersonal", UnderPersonal(s, m) ? "true" : "false"), new XAttribute("DelegateStatus", (string)m.Attribute("delegateStatus") ?? ""))));
            methods["CheckMailIsExists"] = (s, a) => new XElement("Result", MailInfo(s, a.S("mailId")));
            methods["CheckMailIsExistsV2"] = (s, a) => new XElement("Results", (a.X("props")?.Elements("Data") ?? Enumerable.Empty<XElement>())
                .Select(d => new XElement("Mail", MailInfo(s, (string)d.Attribute("MailID")), new XElement("MailID", (string)d.Attribute("MailID")))));
            methods["CheckMailDuplicate"] = (s, a) =>
            {
                var same = Mails().FirstOrDefault(m => (string)m.Attribute("mailCode") == a.S("mailCode") && Parent(m).ToString() == a.S("targetFid"));
                var elsewhere = Mails().FirstOrDefault(m => (string)m.Attribute("mailCode") == a.S("mailCode"));
                var found = same ?? elsewhere;
                return new XElement("Duplicate", new XAttribute("result", same != null ? "2" : elsewhere != null ? "1" : "0"),
                    new XAttribute("display", found == null ? "" : PathOf(found)), new XAttribute("folderId", found == null ? "" : Parent(found).ToString()));
            };
            methods["GetMyMailCaptureProfile"] = (s, a) => new XElement(seed.Element("RDMailCaptureProfile"));
            methods["GetOutlookPluginSetting"] = (s, a) => new XElement(seed.Element("OutlookPluginSetting"));
            methods["GetQrCodeSetting"] = (s, a) => new XElement(seed.Element("QrCodeSetting"));
            methods["ExtractDataFromDocument"] = (s, a) => Obj(a.L("dId")) is XElement d && CurrentVersion(d) is XElement v
                ? Extract(s, d, Encoding.UTF8.GetString(System.IO.File.ReadAllBytes(ContentPath(Id(v))))) : Error("Document not found.");
            methods["ExtractDataFromTempFolder"] = (s, a) => Take(a.S("identifier")) is byte[] b && Obj(a.L("fId")) is XElement f
                ? Extract(s, f, Encoding.UTF8.GetString(b)) : Error("Unknown upload.");

            // ---- logs, viewer message, preview token ----
            methods["SubmitLog"] = (s, a) => { SubmittedLogs.Add(a.S("identify") + ": " + a.S("msg")); return ""; };
            methods["GetViewerMessage"] = (s, a) => Obj(a.L("sId")) is XElement d && (string)d.Attribute("isCheckedOut") == "true" ? "Checked out by " + (string)d.Attribute("checkOutBy") : "";
            methods["GetVersionPreviewToken"] = (s, a) => Versions.ContainsKey(a.L("vId")) ? Guid.NewGuid().ToString("N") : "";
        }

        XElement Share(Session s, XElement o, int type, string target, bool linkLimit, string from, string to, string password, bool read, bool write, bool export, string subject, string message)
        {
            var id = nextId++;
            var sh = new XElement("RDShareObject", new XAttribute("shId", id), new XAttribute("sId", Id(o)), new XAttribute("type", type), new XAttribute("targetUser", target),
                new XAttribute("ownerId", (string)s.User.Attribute("uId")), new XAttribute("subject", subject), new XAttribute("message", message),
                new XElement("URL", url + "share.aspx?id=" + id));
            UpdateShare(sh, linkLimit, from, to, password, read, write, export, false);
            return sh;
        }

        XElement UpdateShare(XElement sh, bool linkLimit, string from, string to, string password, bool read, bool write, bool export, bool delete)
        {
            if (delete) shares.Remove(sh);
            Set(sh, "unlimit", linkLimit ? "False" : "True");
            Set(sh, "validFrom", from);
            Set(sh, "validTo", to);
            Set(sh, "password", password);
            Set(sh, "accessCode", (read ? 1 : 0) | (write ? 2 : 0) | (export ? 16 : 0));
            return new XElement(sh);
        }

        IEnumerable<XElement> SharedTo(Session s) => shares.Where(x => string.Equals((string)x.Attribute("targetUser"), (string)s.User.Attribute("email"), StringComparison.OrdinalIgnoreCase)
            && !((string)x.Attribute("blockedBy") ?? "").Split(',').Contains((string)s.User.Attribute("uId")));

        static void Block(Session s, XElement share) => Set(share, "blockedBy", ((string)share.Attribute("blockedBy") + "," + (string)s.User.Attribute("uId")).Trim(','));

        IEnumerable<XElement> Mails() => Objects.Values.Where(o => o.Name == "RDDocument" && (string)o.Attribute("mailCode") != null && (string)o.Attribute("markDelete") != "true");

        /// <summary>What the session's user may see: nothing inside another user's personal folder.</summary>
        bool Visible(Session s, XElement o) => !Ancestors(o).Any(p => p.Attribute("uId") != null && (string)p.Attribute("uId") != (string)s.User.Attribute("uId"));

        bool UnderPersonal(Session s, XElement o) => Ancestors(o).Any(p => Id(p) == PersonalFolder(s.User));

        object NewMail(Session s, Args a, string delegateStatus)
        {
            var r = NewDocument(a.L("parentFid"), a.S("name"), a.S("desc"), a.X("props"), a.Bytes("content"), null);
            if (r.Name == "Error") return r;
            var doc = Obj(Id(r));
            MailProps(doc, a.X("mailProp"));
            Set(doc, "delegateStatus", delegateStatus);
            return Copy(doc);
        }

        static void MailProps(XElement doc, XElement mailProp)
        {
            foreach (var p in mailProp?.Elements() ?? Enumerable.Empty<XElement>()) Set(doc, p.Name.LocalName, p.Value);
        }

        /// <summary>Where a mail is filed: &lt;Info&gt; with its id, its folders, whether one is personal and its owner; empty when it is not filed.</summary>
        XElement MailInfo(Session s, string mailId)
        {
            var found = Mails().Where(m => (string)m.Attribute("mailCode") == mailId).ToList();
            if (found.Count == 0) return new XElement("Info");
            return new XElement("Info", new XElement("MailID", mailId), new XElement("Folders", List("List", found.Select(m => Obj(Parent(m))).Where(f => f != null))),
                new XElement("IsUnderPersonal", found.Any(m => UnderPersonal(s, m)) ? "true" : "false"),
                new XElement("OwnerName", ((string)found[0].Attribute("ownerObjName")).Split(',').Last()));
        }

        /// <summary>
        /// The seven values the capture dialog shows, in order: project code, subject, received
        /// date, sender, the user's name, recipients and department. Mail headers (Subject:, From:,
        /// To:, Date:) come from the text; the project code is the first code of the Projects
        /// lookup that the subject or the folder's path names.
        /// </summary>
        XElement Extract(Session s, XElement o, string text)
        {
            string Header(string name) => Regex.Match(text, "^" + name + ":\\s*(.*)$", RegexOptions.Multiline | RegexOptions.IgnoreCase).Groups[1].Value.Trim();
            var subject = Header("Subject");
            var where = subject + " " + PathOf(o) + "\\" + (string)o.Attribute("objName");
            var code = seed.Element("Lookups").Elements().Where(l => (string)l.Attribute("name") == "Projects").Elements("RDLookupItem")
                .FirstOrDefault(i => where.IndexOf((string)i.Attribute("Field62"), StringComparison.OrdinalIgnoreCase) >= 0 || where.Contains((string)i.Attribute("Field61")));
            return new XElement("Data", new XElement("ProjectCode", (string)code?.Attribute("Field61") ?? ""), new XElement("Subject", subject), new XElement("ReceiveDate", Header("Date")),
                new XElement("Sender", Header("From")), new XElement("PersonalName", (string)s.User.Attribute("objName")), new XElement("To", Header("To")),
                new XElement("Department", (string)s.User.Attribute("department") ?? ""));
        }
    }
}
