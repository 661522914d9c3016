using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using SOLRIFEN.Interface;
using Xunit;

namespace CsParts.Tests
{
    /// <summary>
    /// An add-in's jobs in the host: the user logged in, and what the add-in leaves in the working
    /// folder taken away afterwards, once the documents still open are closed as a user does.
    /// </summary>
    public abstract class OfficeTests : WithServer
    {
        readonly string[] before;

        protected OfficeTests()
        {
            Directory.CreateDirectory(Helper.WorkingFolder);
            before = Directory.GetFiles(Helper.WorkingFolder);
            LoggedIn();
        }

        /// <summary>Closes what is left open, keeping each document.</summary>
        protected abstract void CloseAll();

        /// <summary>Closes one document, answering the close prompt with Close.</summary>
        protected static void CloseKeeping(Action close) =>
            Answering(f => { if (f is frmPrompt) ButtonOf(f, "Close").PerformClick(); else f.Close(); return true; }, close);

        public override void Dispose()
        {
            CloseAll();
            foreach (var f in Directory.GetFiles(Helper.WorkingFolder).Except(before))
                File.Delete(f);
            base.Dispose();
        }

        /// <summary>A file in the working folder, named as the user's file dialog names it.</summary>
        protected static string Working(string name) => Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working", name);

        /// <summary>Saves under a new name in the Save As dialog; then closing the copy, as a working document, brings the close prompt (answered Cancel).</summary>
        protected static void SaveAsCopy(string name, Action close)
        {
            var upload = Shown<frmUpload>();
            All<TextBox>(upload).Single(t => t.Name == "txtName").Text = name;
            ButtonOf(upload, "Upload").PerformClick();
            bool prompted = false;
            Answering(f => { prompted |= f is frmPrompt; ButtonOf(f, "Cancel").PerformClick(); return true; }, close);
            Assert.True(prompted, "closing the copy asks what to do with it");
        }

        protected static T Shown<T>() where T : Form => Application.OpenForms.OfType<T>().Last(f => f.Visible);

        /// <summary>In the check-out dialog: opens the folders (none: the templates) and opens the document.</summary>
        protected static void Pick(frmCheckOut form, string[] folders, string document)
        {
            var tree = All<TreeView>(form).Single();
            if (folders != null)
            {
                var nodes = tree.Nodes;
                foreach (var name in folders)
                {
                    var node = nodes.Cast<TreeNode>().Single(n => n.Text == name);
                    node.Expand();
                    tree.SelectedNode = node;
                    nodes = node.Nodes;
                }
            }
            else
                tree.SelectedNode = tree.Nodes["Document Template"];
            var grid = All<DataGridView>(form).Single(g => g.Name == "dgvFiles");
            grid.CurrentCell = grid.Rows.Cast<DataGridViewRow>().Single(r => (string)r.Cells["colName"].Value == document).Cells["colName"];
            ButtonOf(form, "Open").PerformClick();
        }
    }
}
