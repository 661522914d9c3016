/*
 * Drives the check-out, check-in, upload and prompt dialogs the way a user would: setting their
 * public fields, selecting tree nodes and grid rows, and clicking buttons against a server reached
 * through LoggedIn. Each test then checks both the dialog's resulting fields and the document
 * state on the server. Helpers expand a tree path level by level, select a grid row by its colName
 * cell, and build a check-out form whose OnCheckout callback records each opened file. Dispose
 * deletes every recorded file together with its .txt info file before the base cleanup runs. Tests
 * that reuse a dialog call Reset and an init method again before Show.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using SOLRIFEN.ClientAPI;
using SOLRIFEN.Interface;
using Xunit;

namespace CsParts.Tests
{
    /// <summary>The add-ins' dialogs, driven as the add-ins and a user drive them, against the stand-in.</summary>
    public class DialogTests : WithServer
    {
        /// <summary>
        /// Paths opened by check-out forms; each may have a sibling .txt info file, and both are
        /// removed in Dispose.
        /// </summary>
        readonly List<string> made = new List<string>();

        public override void Dispose()
        {
            // File.Delete does not throw for a file that does not exist, so an info file that was
            // never written does not break cleanup.
            foreach (var f in made.SelectMany(f => new[] { f, Path.ChangeExtension(f, ".txt") }))
                File.Delete(f);
            base.Dispose();
        }

        /// <summary>
        /// Walks from the root nodes and needs exactly one node per level with the given text,
        /// since Single throws on none or on duplicates. Each node is expanded so its children load
        /// before the next lookup, and the last one is selected; an empty path sets SelectedNode to
        /// null.
        /// </summary>
        static void Expand(TreeView tree, params string[] path)
        {
            var nodes = tree.Nodes;
            TreeNode node = null;
            foreach (var name in path)
            {
                node = nodes.Cast<TreeNode>().Single(n => n.Text == name);
                node.Expand();
                nodes = node.Nodes;
            }
            tree.SelectedNode = node;
        }

        /// <summary>
        /// Setting CurrentCell moves the selection to the matching row; Single fails the test if no
        /// row, or more than one row, has that name.
        /// </summary>
        static void Choose(DataGridView grid, string name)
        {
            var row = grid.Rows.Cast<DataGridViewRow>().Single(r => (string)r.Cells["colName"].Value == name);
            grid.CurrentCell = row.Cells["colName"];
        }

        /// <summary>
        /// Reset runs before the mode init so the form starts empty. The callback records
        /// FileToOpen for cleanup before it runs the test's own action, so a failing action still
        /// leaves the file to be deleted.
        /// </summary>
        frmCheckOut CheckOutForm(SOLRIFENServer server, bool template, Action<frmCheckOut> onCheckout)
        {
            var form = new frmCheckOut("Word", server);
            form.Reset();
            if (template) form.initTemplateMode(); else form.initNormalModel();
            form.OnCheckout = () => { made.Add(form.FileToOpen); onCheckout(form); };
            form.IsOpened = true;
            form.Show();
            return form;
        }

        [Fact]
        public void CheckOutDownloadsTheDocumentAndWritesItsInfoFile()
        {
            var server = LoggedIn();
            int opened = 0;
            var form = CheckOutForm(server, false, f => opened++);
            var tree = All<TreeView>(form).Single();
            var grid = All<DataGridView>(form).Single(g => g.Name == "dgvFiles");
            // Before any node is selected, the grid lists the folder row and the document side by
            // side.
            Assert.Equal(new[] { "Alpha", "Plan.docx" }, grid.Rows.Cast<DataGridViewRow>().Select(r => (string)r.Cells["colName"].Value));
            Assert.True(grid.Width > tree.Width, $"the file grid ({grid.Width} px) takes the room beside the tree ({tree.Width} px)");

            Expand(tree, "Folders", "Projects", "Alpha");
            Assert.Equal(new[] { "Plan.docx" }, grid.Rows.Cast<DataGridViewRow>().Select(r => (string)r.Cells["colName"].Value));
            Choose(grid, "Plan.docx");
            ButtonOf(form, "Open").PerformClick();

            Assert.Equal(1, opened);
            Assert.Equal(Path.Combine(Helper.WorkingFolder, "Plan.docx"), form.FileToOpen);
            Assert.Equal("Plan of project Alpha", File.ReadAllText(form.FileToOpen));
            // The info file written beside the download records the document id and version, and
            // isCheckOutEdit reads them back.
            Assert.True(Helper.isCheckOutEdit(form.FileToOpen, out var id, out var version), "info file");
            Assert.Equal((3L, "1.0"), (id, version));
            Assert.Equal(("3", "1.0", "URA000100"), (form.FileID, form.SOLRIFENVer, form.DocumentNo));
            Assert.True(server.Srv.GetDocumentById(3).isCheckedOut, "checked out");
            // After a successful Open the form marks itself closed again.
            Assert.False(form.IsOpened);

            // the same document again, while it is open, is not downloaded twice
            var path = form.FileToOpen;
            // Second pass: the form is reset and the path is placed in openedFile before init, so
            // Open sets reOpen instead of downloading again.
            form.Reset();
            form.openedFile.Add(path);
            form.initNormalModel();
            form.Show();
            Choose(grid, "Plan.docx");
            ButtonOf(form, "Open").PerformClick();
            Assert.True(form.reOpen, "opened again");
        }

        [Fact]
        public void ATemplateOpensAsANewDocumentForTheFolderOpenedLast()
        {
            var server = LoggedIn();
            var form = CheckOutForm(server, true, f => { });
            var tree = All<TreeView>(form).Single();
            var grid = All<DataGridView>(form).Single(g => g.Name == "dgvFiles");
            Expand(tree, "Folders", "Projects", "Beta");
            // Beta is expanded first and the template root is selected after it; Beta is the
            // folder opened last, and the new document is bound to it, as isCreateNew confirms
            // with folder 5.
            tree.SelectedNode = tree.Nodes["Document Template"];
            Assert.Equal(new[] { "Letter.docx" }, grid.Rows.Cast<DataGridViewRow>().Select(r => (string)r.Cells["colName"].Value));
            Choose(grid, "Letter.docx");
            ButtonOf(form, "Open").PerformClick();

            Assert.True(form.fromTemplateFolder);
            Assert.Equal("Dear reader,", File.ReadAllText(form.FileToOpen));
            Assert.True(Helper.isCreateNew(form.FileToOpen, out var folder));
            Assert.Equal(5, folder);
            // A document made from a template has no server id yet.
            Assert.Equal("", form.FileID);
        }

        [Fact]
        public void AProtectedFolderStaysClosedWithAWrongPassword()
        {
            var server = LoggedIn();
            var form = CheckOutForm(server, false, f => { });
            var tree = All<TreeView>(form).Single();
            var grid = All<DataGridView>(form).Single(g => g.Name == "dgvFiles");
            Expand(tree, "Folders", "Projects");
            var board = tree.Nodes["Folders"].Nodes[0].Nodes.Cast<TreeNode>().Single(n => n.Text == "Board");

            string password = "guess";
            // The test expects two dialogs here: the password input and one more, which is closed
            // without an answer.
            var answered = Answering(dialog =>
            {
                if (dialog is frmInput input)
                {
                    All<TextBox>(input).Single().Text = password;
                    ButtonOf(input, "OK").PerformClick();
                }
                else
                    dialog.Close();
                return true;
            }, () => board.Expand());
            Assert.Equal(2, answered.Count);
            // The protected folder gains no named children; only nodes with empty text may remain
            // under it.
            Assert.Empty(board.Nodes.Cast<TreeNode>().Where(n => n.Text != ""));
            Assert.False(((RDFolder)board.Tag).IsProtectedFolderUnlock());

            // the user opens the dialog again and gives the right password
            password = "secret";
            // After the reset and re-init, the Board node is looked up again rather than reused
            // from the first pass.
            form.Reset();
            form.initNormalModel();
            form.Show();
            Expand(tree, "Folders", "Projects");
            board = tree.Nodes["Folders"].Nodes[0].Nodes.Cast<TreeNode>().Single(n => n.Text == "Board");
            Answering(dialog => { if (dialog is frmInput input) { All<TextBox>(input).Single().Text = password; ButtonOf(input, "OK").PerformClick(); } return true; },
                () => board.Expand());
            Assert.True(((RDFolder)board.Tag).IsProtectedFolderUnlock());
            tree.SelectedNode = board;
            Assert.Equal(new[] { "Minutes.docx" }, grid.Rows.Cast<DataGridViewRow>().Select(r => (string)r.Cells["colName"].Value));
        }

        [Fact]
        public void CheckInAddsAVersionWithItsPreview()
        {
            var server = LoggedIn();
            var file = Path.Combine(Home, "Plan.docx");
            var pdf = Path.Combine(Home, "Plan.pdf");
            File.WriteAllText(file, "Plan, second version");
            File.WriteAllText(pdf, "preview");
            // FileId and SOLRIFENVer name the checked-out document, and GeneratePdf hands back an
            // existing file as the preview.
            using (var form = new frmCheckIn(server) { FileToUpload = file, GeneratePdf = () => pdf, FileId = "3", SOLRIFENVer = "1.0" })
            {
                form.Show();
                foreach (var button in All<Button>(form))
                    AssertClickable(button);
                ButtonOf(form, "Check In").PerformClick();
                // A successful check-in clears FileToUpload but keeps the PDF path it sent.
                Assert.Equal(DialogResult.OK, form.DialogResult);
                Assert.Equal("", form.FileToUpload);
                Assert.Equal(pdf, form.PDFFile);
            }
            var doc = server.Srv.GetDocumentById(3);
            Assert.Equal("2.0", doc.version);
            var back = Path.Combine(Home, "back.pdf");
            var version = doc.GetVersion();
            // The test treats an empty return as success; the preview is saved to a new file, and
            // its text must match what was written.
            Assert.Equal("", server.Srv.SavePreviewAs(ref version, 1, back, null));
            Assert.Equal("preview", File.ReadAllText(back));
        }

        [Fact]
        public void AnUploadCreatesTheDocumentInTheLockedFolderAndACancelChangesNothing()
        {
            var server = LoggedIn();
            var file = Path.Combine(Home, "Report.docx");
            File.WriteAllText(file, "A report");
            var form = new frmUpload("Word", server);
            // Each UploadClose event records the result and whether the form still counted itself
            // open at that moment.
            var closes = new List<(DialogResult result, bool opened)>();
            form.UploadClose += (upload, result) => closes.Add((result, upload.IsOpened));
            bool saved = false;

            // The same form object is reused after Cancel, so every showing repeats the whole
            // set-up. InitLockFolderMode fixes the target folder, so no tree choice is needed.
            void Show(string folder)
            {
                form.Reset();
                form.SetServer(server);
                form.RefreshFiles();
                form.solrifenProperty = new SOLRIFENProperty { DocNo = "URA000009" };
                form.OfficeSave = () => saved = true;
                form.SetFile(file, "", "Upload to eSOLRIFEN");
                form.InitLockFolderMode(folder);
                form.IsOpened = true;
                form.Show();
            }

            Show("5");
            ButtonOf(form, "Cancel").PerformClick();
            // Cancel raises exactly one close event, with IsOpened already false, and the folder
            // gains no document.
            Assert.Equal((DialogResult.Cancel, false), closes.Single());
            Assert.Null(server.Srv.GetFolderById(5).GetChildDocumentByName("Report.docx"));

            Show("5");
            ButtonOf(form, "Upload").PerformClick();
            // Upload calls OfficeSave, creates version 1.0 under folder 5, and stores the number
            // given in solrifenProperty for the new id.
            Assert.Equal((DialogResult.OK, false), closes.Last());
            Assert.True(saved);
            var doc = server.Srv.GetDocumentById(Convert.ToInt64(form.FileID));
            Assert.Equal("5", doc.ParentId);
            Assert.Equal("1.0", form.versionId);
            Assert.Equal("", form.NewFile);
            Assert.Equal("URA000009", server.GetDocNumberByFileId(Convert.ToInt64(form.FileID), false));
        }

        [Fact]
        public void ThePromptOffersWhatItsModeAllowsAndReturnsTheChoice()
        {
            using (var prompt = new frmPrompt("Please select which action for Plan.docx", "checkout"))
            {
                prompt.Show();
                // In checkout mode the prompt shows these five buttons, in this order.
                Assert.Equal(new[] { "Check In", "Save As", "Close", "Discard", "Cancel" }, All<Button>(prompt).Select(b => b.Text));
                foreach (var button in All<Button>(prompt))
                    AssertClickable(button);
                ButtonOf(prompt, "Discard").PerformClick();
                Assert.Equal("Discard", prompt.result);
            }
            // Create mode omits Check In, and result is already Cancel even though the prompt is
            // never shown or clicked.
            using (var prompt = new frmPrompt("Please select which action for New.docx", "create"))
            {
                Assert.DoesNotContain("Check In", All<Button>(prompt).Select(b => b.Text));
                Assert.Equal("Cancel", prompt.result);
            }
        }
    }
}
