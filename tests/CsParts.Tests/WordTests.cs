/*
 * Runs the Word add-in inside a Word session shared by all tests, against the fresh server
 * WithServer starts for each test. A test clicks ribbon buttons by label, fills the dialogs
 * through Shown, Pick and Answering, then checks the document's text, its custom properties, the
 * ribbon's enabled states, and the server state seen through a newly connected SOLRIFENServer.
 * Because the session is shared, CloseAll closes every document left open before the test's files
 * and server are removed. CheckOutPlan, FromTemplate and Local give the three starting points: a
 * checked-out file, a new document from a template, and a plain local file.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Microsoft.Office.StandIn;
using Microsoft.Office.StandIn.Word;
using SOLRIFEN.Interface;
using Xunit;

namespace CsParts.Tests
{
    /// <summary>
    /// The Word add-in's jobs, run in the host's stand-in Word against the server stand-in: ribbon
    /// clicks and document events, with the dialogs answered as a user would.
    /// </summary>
    public class WordTests : OfficeTests
    {
        // VSTO starts an add-in once per process; the tests share it.
        static readonly Lazy<OfficeHost.Session> session = new Lazy<OfficeHost.Session>(() => new OfficeHost.Session("word"));
        /// <summary>
        /// Every test uses the same Word instance from the shared session.
        /// </summary>
        static WordApplication Word => session.Value.Word;
        public WordTests()
        {
            // Touching Value starts the session on the first test, after the base constructors
            // have logged in.
            _ = session.Value;
        }

        protected override void CloseAll()
        {
            // Docs is copied first, because closing a document changes that collection.
            foreach (var doc in Word.Docs.ToList())
                CloseKeeping(() => doc.Close());
        }

        static void Click(string label) => session.Value.Button(label).PerformClick();
        /// <summary>
        /// The flags come in this fixed order: Create from Template, Check Out, Check In, Save As,
        /// Upload, Doc. No.
        /// </summary>
        static bool[] States() => new[] { "Create from Template", "Check Out", "Check In", "Save As", "Upload to eSOLRIFEN", "Doc. No." }.Select(l => session.Value.Button(l).Enabled).ToArray();
        static WordDocument Active => (WordDocument)Word.ActiveDocument;
        /// <summary>
        /// Null when the property is absent or its value is not a string.
        /// </summary>
        static string Property(WordDocument doc, string name) => doc.Properties.Cast<Property>().FirstOrDefault(p => p.Name == name)?.Value as string;

        WordDocument CheckOutPlan()
        {
            Click("Check Out");
            // Plan.docx in Folders/Projects/Alpha is file 3 in the seed data.
            Pick(Shown<frmCheckOut>(), new[] { "Folders", "Projects", "Alpha" }, "Plan.docx");
            return Active;
        }

        WordDocument FromTemplate()
        {
            Click("Create from Template");
            var form = Shown<frmCheckOut>();
            var tree = All<TreeView>(form).Single();
            var nodes = tree.Nodes;
            // Opening Beta first picks the folder the new document is for; Pick with no folders
            // then selects the Document Template node.
            foreach (var name in new[] { "Folders", "Projects", "Beta" })
            {
                var node = nodes.Cast<TreeNode>().Single(n => n.Text == name);
                node.Expand();
                tree.SelectedNode = node;
                nodes = node.Nodes;
            }
            Pick(form, null, "Letter.docx");
            return Active;
        }

        WordDocument Local(string name, string text)
        {
            // Under Home, outside the working folder, so the add-in sees a plain local document.
            var path = Path.Combine(Home, name);
            File.WriteAllText(path, text);
            return (WordDocument)Word.Documents.Open(path);
        }

        [Fact]
        public void TheRibbonLoadsAndItsButtonsFollowTheDocument()
        {
            // With no document only creating and checking out are on; a local document turns on
            // Upload and Doc. No.; a checked-out one turns on Check In, Save As and Doc. No.
            Assert.Equal(new[] { true, true, false, false, false, false }, States());
            Local("Memo.docx", "A memo");
            Assert.Equal(new[] { true, true, false, false, true, true }, States());
            CheckOutPlan();
            Assert.Equal(new[] { false, false, true, true, false, true }, States());
        }

        [Fact]
        public void CreateFromTemplateOpensANewDocumentForTheChosenFolder()
        {
            var doc = FromTemplate();
            Assert.Equal("Dear reader,", doc.Text);
            // The new document has an empty file id, and its info file marks it as new for folder
            // 5, the Beta folder.
            Assert.Equal("", Property(doc, Helper.FileIDProperty));
            Assert.True(Helper.isCreateNew(doc.FullName, out var folder));
            Assert.Equal(5, folder);
            Assert.Equal(new[] { false, false, false, false, true, true }, States());
        }

        [Fact]
        public void CheckOutOpensTheDocumentWithItsNumber()
        {
            var doc = CheckOutPlan();
            Assert.Equal("Plan of project Alpha", doc.Text);
            Assert.Equal("3", Property(doc, Helper.FileIDProperty));
            Assert.Equal("URA000100", Property(doc, Helper.DocNoProperty));
            Assert.Equal("1.0", Property(doc, Helper.SOLRIFENVer));
            // A new instance is used, so the check-out is confirmed on the server, not only in
            // this session.
            var server = new SOLRIFENServer();
            Assert.True(server.Connect(false));
            Assert.True(server.Srv.GetDocumentById(3).isCheckedOut);
        }

        [Fact]
        public void CheckInStoresANewVersionAndClosesTheWorkingCopy()
        {
            var doc = CheckOutPlan();
            doc.Text = "Plan of project Alpha, revised";
            // The dialog's own Check In button confirms; afterwards no document is open.
            Answering(f => { ButtonOf(f, "Check In").PerformClick(); return true; }, () => Click("Check In"));
            Assert.Empty(Word.Docs);
            var server = new SOLRIFENServer();
            server.Connect(false);
            var plan = server.Srv.GetDocumentById(3);
            // The check-in raised the version from 1.0 to 2.0 and released the lock.
            Assert.Equal("2.0", plan.version);
            Assert.False(plan.isCheckedOut);
            var back = Path.Combine(Home, "back.docx");
            plan.SaveFileAs(back);
            // The stored file is read back to show the edited text reached the server.
            Assert.Equal("Plan of project Alpha, revised", new WordDocument(Word, back).Text);
        }

        [Fact]
        public void SaveAsStoresANewDocumentWithANewNumber()
        {
            var doc = CheckOutPlan();
            Click("Save As");
            // SaveAsCopy names the copy, uploads it and cancels the close prompt, so the copy
            // stays open under its working-folder path.
            SaveAsCopy("Plan copy.docx", () => doc.Close());
            Assert.Equal(Working("Plan copy.docx"), doc.FullName);
            var id = Property(doc, Helper.FileIDProperty);
            Assert.NotEqual("3", id);
            // The first number a fresh server gives; the copy lands in folder 2, the same folder
            // as file 3.
            Assert.Equal("URA000001", Property(doc, Helper.DocNoProperty));
            var server = new SOLRIFENServer();
            server.Connect(false);
            Assert.Equal(2, server.GetDocFolder(Convert.ToInt64(id)));
            Assert.Equal("URA000001", server.GetDocNumberByFileId(Convert.ToInt64(id), false));
            Assert.Contains(doc, Word.Docs);
        }

        [Fact]
        public void UploadStoresTheNewDocumentInItsFolderAndClosesIt()
        {
            var doc = FromTemplate();
            // The server's placeholder [DOCNO] is replaced by the new number in the stored file.
            doc.Text = "Dear reader, [DOCNO]";
            Click("Upload to eSOLRIFEN");
            var upload = Shown<frmUpload>();
            ButtonOf(upload, "Upload").PerformClick();
            Assert.Empty(Word.Docs);
            var server = new SOLRIFENServer();
            server.Connect(false);
            // The document is stored in folder 5 under the template's file name.
            var stored = server.Srv.GetFolderById(5).GetChildDocumentByName("Letter.docx");
            var back = Path.Combine(Home, "back.docx");
            stored.SaveFileAs(back);
            Assert.Equal("Dear reader, URA000001", new WordDocument(Word, back).Text);
            Assert.Equal("URA000001", server.GetDocNumberByFileId(Convert.ToInt64(stored.Id), false));
        }

        [Fact]
        public void DocNoTypesTheNumberAndDrawsOneQrCode()
        {
            var doc = Local("Memo.docx", "A memo");
            Click("Doc. No.");
            // The number is typed at the start of the text and kept as a property.
            Assert.Equal("URA000001A memo", doc.Text);
            Assert.Equal("URA000001", Property(doc, Helper.DocNoProperty));
            var qr = doc.Pictures.Single();
            Assert.Matches(new Regex("^PRIDEVEX_PLUGIN[0-9]{15}$"), qr.Name);
            // The width is the server's QR size of 55, and the top is 5 cm converted to points.
            Assert.Equal(55f, qr.Width);
            Assert.Equal(Word.CentimetersToPoints(5), qr.Top);
            Assert.True(File.Exists(qr.FileName));

            // A second click leaves still one picture.
            Click("Doc. No.");
            Assert.Single(doc.Pictures);
        }

        [Fact]
        public void SetupLogsIn()
        {
            // Without a session, clicking Setup must open the log-in dialog.
            LoginClassReset();
            Answering(f =>
            {
                // Other modal forms return false, so they stay unseen and are offered again on the
                // next tick.
                if (!(f is frmSetting)) return false;
                var boxes = All<TextBox>(f);
                boxes[0].Text = Server.Url;
                boxes[1].Text = "alice";
                boxes[2].Text = "wonderland";
                ButtonOf(f, "Log in").PerformClick();
                return true;
            }, () => Click("Setup"));
            var server = new SOLRIFENServer();
            Assert.True(server.Connect(false));
            Assert.Equal("alice", server.Srv.LoginUser.Name);
        }

        /// <summary>Logs out through Setup, so that only a new log-in opens a session.</summary>
        void LoginClassReset()
        {
            // A new SOLRIFENServer is enough, since the session is kept beyond any one instance.
            using (var setting = new frmSetting(new SOLRIFENServer()))
            {
                setting.Show();
                ButtonOf(setting, "Log out").PerformClick();
            }
        }

        [Fact]
        public void ADocumentFromTheWorkingFolderGetsItsPropertiesWhenItComesUp()
        {
            var path = Working("Plan by hand.docx");
            File.WriteAllText(path, "Plan of project Alpha");
            // A hand-written info file of kind "d" for file 3 is enough for opening to set the
            // properties and ribbon as for a check-out.
            new LocalFileInfo { FileType = "d", Id = 3, Version = "1.0", CheckoutTime = DateTime.Now, ModifyTime = DateTime.Now }.Save(Path.ChangeExtension(path, ".txt"));
            var doc = (WordDocument)Word.Documents.Open(path);
            Assert.Equal("3", Property(doc, Helper.FileIDProperty));
            Assert.Equal("URA000100", Property(doc, Helper.DocNoProperty));
            Assert.Equal("1.0", Property(doc, Helper.SOLRIFENVer));
            Assert.Equal(new[] { false, false, true, true, false, true }, States());

            // a switch within a second of a close skips the format check, so the user takes a moment
            System.Threading.Thread.Sleep(1100);
            var old = Working("Old.doc");
            File.WriteAllText(old, "An old document");
            // The & of a mnemonic is stripped before comparing with Yes; a form with no Yes button
            // returns false and is tried again.
            Answering(f => { var yes = All<Button>(f).FirstOrDefault(b => b.Text.Replace("&", "") == "Yes"); yes?.PerformClick(); return yes != null; },
                () => Word.Documents.Open(old));
            // The .doc is converted: the active document is the .docx of the same name, with the
            // same text.
            Assert.Equal(Path.ChangeExtension(old, ".docx"), Active.FullName);
            Assert.Equal("An old document", Active.Text);
            Assert.False(File.Exists(old) && Word.Docs.Any(d => d.FullName == old));
        }

        [Fact]
        public void TheClosePromptCancelsOrDiscards()
        {
            var doc = CheckOutPlan();
            // Each call answers only the close prompt with the given button; the returned list is
            // joined but not used.
            string Answer(string action) => string.Join(",", Answering(f => { if (!(f is frmPrompt)) return false; ButtonOf(f, action).PerformClick(); return true; }, () => doc.Close()));
            Answer("Cancel");
            Assert.Contains(doc, Word.Docs);
            // Discard closes the document and releases its lock on the server.
            Answer("Discard");
            Assert.DoesNotContain(doc, Word.Docs);
            var server = new SOLRIFENServer();
            server.Connect(false);
            Assert.False(server.Srv.GetDocumentById(3).isCheckedOut);

            // Upload refuses a final document, so it stays open
            var letter = FromTemplate();
            letter.Final = true;
            // The Upload answer is refused for the final letter, so it stays open and CloseAll
            // closes it later.
            Answering(f => { if (f is frmPrompt) ButtonOf(f, "Upload").PerformClick(); else f.Close(); return true; }, () => letter.Close());
            Assert.Contains(letter, Word.Docs);
        }

        [Fact]
        public void UnsupportedAndReadOnlyDocumentsAreRefusedWithTheirMessage()
        {
            var messages = new List<string>();
            bool Note(Form f)
            {
                // the text of a message box (Mono's draws it from this field)
                messages.Add(f.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance)?.GetValue(f) as string);
                f.Close();
                return true;
            }
            // A .txt document is not a supported format, so Check In is refused with a message.
            Local("Notes.txt", "plain");
            Answering(Note, () => Click("Check In"));
            Assert.Contains(messages, m => m.Contains("This file format cannot be supported"));

            var path = Path.Combine(Home, "Locked.docx");
            File.WriteAllText(path, "locked");
            // For the read-only file, Doc. No. is refused with a Read Only message and the text
            // stays unchanged.
            File.SetAttributes(path, FileAttributes.ReadOnly);
            Word.Documents.Open(path);
            Answering(Note, () => Click("Doc. No."));
            Assert.Contains(messages, m => m.Contains("Read Only"));
            Assert.Equal("locked", Active.Text);
            // The attribute is set back before the base Dispose deletes Home.
            File.SetAttributes(path, FileAttributes.Normal);
        }
    }
}
