/*
 * Uploads a local file to the document server as a new document, into an inbox task, a fixed
 * folder or a folder picked in a tree that loads as it is expanded, with that order of precedence.
 * One instance is reused: Reset clears the previous run, SetFile sets the file and caption,
 * RefreshFiles builds the tree's root, and one of the Init…Mode methods chooses the target. Upload
 * first lets the host save the file and make a preview through the OfficeSave and GeneratePdf
 * callbacks, then creates and updates the server document and fills the result properties. Every
 * way of closing goes through Finish, which hides the form and raises UploadClose.
 */
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using SOLRIFEN.ClientAPI;

namespace SOLRIFEN.Interface
{
    /// <summary>
    /// Stores a document on the server as a new document: in the folder chosen in the tree, or in
    /// a locked folder, or on an inbox task. Modeless and reused; when it closes it raises
    /// UploadClose and clears IsOpened in the same handler.
    /// </summary>
    public class frmUpload : Form
    {
        SOLRIFENServer server;
        readonly string msType;
        readonly TreeView tvFolders = new TreeView { Name = "tvFolders", Dock = DockStyle.Fill, HideSelection = false };
        readonly TextBox txtName = new TextBox { Name = "txtName", Width = 380 };
        readonly Label lblTarget = new Label { Name = "lblTarget", AutoSize = true };
        readonly Button btnUpload = new Button { Name = "btnUpload", Text = "Upload", AutoSize = true };
        /// <summary>
        /// An empty string means unset for all three fields. ShowTarget and Upload choose the
        /// target by which of inboxTask and lockedFolder is non-empty, and inboxTask wins when both
        /// are set.
        /// </summary>
        string file = "";
        string lockedFolder = "";
        string inboxTask = "";

        public event Action<frmUpload, DialogResult> UploadClose;
        public bool IsOpened { get; set; }
        public SOLRIFENProperty solrifenProperty { get; set; } = new SOLRIFENProperty();
        public Func<string> GeneratePdf { get; set; }
        public Action OfficeSave { get; set; }

        // results
        public string NewFile { get; private set; } = "";
        public string FileID { get; set; } = "";
        public string EncryptedID { get; private set; } = "";
        public string versionId { get; private set; } = "";
        public string CheckoutDate { get; private set; } = "";

        public frmUpload(string msType, SOLRIFENServer server)
        {
            this.msType = msType;
            this.server = server;
            Text = "Upload to eSOLRIFEN";
            StartPosition = FormStartPosition.CenterScreen;
            Size = new Size(480, 460);
            var images = new ImageList();
            images.Images.Add("folder", new Bitmap(16, 16));
            tvFolders.ImageList = images;
            tvFolders.Tag = true;
            // Loads a folder node's children when it is expanded. It runs through Run so that a
            // server error is reported instead of escaping the event.
            tvFolders.AfterExpand += (s, e) => Run(() => { if (e.Node.Tag is RDFolder) Helper.expand_node(tvFolders, e.Node, this.server); });
            tvFolders.AfterSelect += (s, e) => ShowTarget();
            var cancel = new Button { Text = "Cancel", AutoSize = true };
            var top = new TableLayoutPanel { Dock = DockStyle.Top, AutoSize = true, ColumnCount = 2, Padding = new Padding(4) };
            top.Controls.Add(new Label { Text = "Name:", AutoSize = true, Anchor = AnchorStyles.Left });
            top.Controls.Add(txtName);
            top.Controls.Add(new Label { Text = "Into:", AutoSize = true, Anchor = AnchorStyles.Left });
            top.Controls.Add(lblTarget);
            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, AutoSize = true, FlowDirection = FlowDirection.RightToLeft };
            buttons.Controls.AddRange(new System.Windows.Forms.Control[] { cancel, btnUpload });
            // The Fill control is added first. WinForms docks in reverse order of adding, so the
            // Top and Bottom panels take their edges first and the tree fills what is left.
            Controls.Add(tvFolders);
            Controls.Add(top);
            Controls.Add(buttons);
            btnUpload.Click += (s, e) => Upload();
            cancel.Click += (s, e) => Finish(DialogResult.Cancel);
            FormClosing += (s, e) =>
            {
                // Only a close the user starts is turned into a hide through Finish, which keeps
                // the instance alive for reuse. Other close reasons, such as application exit, let
                // the form really close.
                if (e.CloseReason != CloseReason.UserClosing) return;
                e.Cancel = true;
                Finish(DialogResult.Cancel);
            };
        }

        public void SetServer(SOLRIFENServer server) => this.server = server;

        public void Reset()
        {
            // Clears only what one upload leaves behind. The server, the tree and its Enabled
            // state, the callbacks and the caption are kept, so the next Init…Mode call must set
            // the target again.
            file = lockedFolder = inboxTask = "";
            NewFile = FileID = EncryptedID = versionId = CheckoutDate = "";
            solrifenProperty = new SOLRIFENProperty();
            txtName.Text = "";
        }

        /// <summary>Shows the root folders again.</summary>
        public void RefreshFiles()
        {
            tvFolders.SelectedNode = null;
            tvFolders.Nodes.Clear();
            // Rebuilds the tree under a single "Folders" node from the server's root folder list.
            // InitNormalMode walks down from Nodes[0], so this must have run first.
            Helper.GetDirectories(server.Srv.RootFolderList, tvFolders.Nodes.Add("Folders"));
            foreach (TreeNode root in tvFolders.Nodes[0].Nodes)
                root.ImageKey = root.SelectedImageKey = "folder";
            tvFolders.Nodes[0].Expand();
        }

        /// <summary>
        /// The second argument is ignored. The title set here also steers Upload: the title "Save
        /// As" makes Upload check the new document out.
        /// </summary>
        public void SetFile(string path, string _, string title)
        {
            file = path;
            txtName.Text = Path.GetFileName(path);
            Text = title;
        }

        public void InitLockFolderMode(string folderId)
        {
            lockedFolder = folderId;
            // The tree is disabled so a selection cannot change the fixed target.
            tvFolders.Enabled = false;
            ShowTarget();
        }

        public void InitInboxMode(string taskId)
        {
            inboxTask = taskId;
            tvFolders.Enabled = false;
            ShowTarget();
        }

        /// <summary>Opens the tree at a folder, when one is given.</summary>
        public void InitNormalMode(long folderId)
        {
            tvFolders.Enabled = true;
            if (folderId > 0)
                Run(() =>
                {
                    // opens the tree down to the folder, loading each level on the way
                    var node = tvFolders.Nodes[0];
                    // Walks the folders in the order GetFolderFullPath gives them. Each Expand
                    // loads a level's children through AfterExpand, and then the child with the
                    // next id is taken. For folder B inside root folder A, the path A, B selects
                    // Folders → A → B. If a level lacks the id, the walk stops and nothing is
                    // selected.
                    foreach (RDFolder step in server.Srv.GetFolderById(folderId).GetFolderFullPath())
                    {
                        node.Expand();
                        node = node.Nodes.Cast<TreeNode>().FirstOrDefault(n => (n.Tag as RDFolder)?.Id == step.Id);
                        if (node == null) return;
                    }
                    tvFolders.SelectedNode = node;
                });
            // Runs even when folderId ≤ 0 or the walk stopped. The label and the Upload button
            // then reflect whatever node is currently selected.
            ShowTarget();
        }

        void ShowTarget()
        {
            lblTarget.Text = inboxTask != "" ? "the inbox task " + inboxTask
                : lockedFolder != "" ? Helper.GetFullPath(server, server.Srv.GetFolderById(Convert.ToInt64(lockedFolder)))
                : tvFolders.SelectedNode?.Tag is RDFolder folder ? Helper.GetFullPath(server, folder) : "(choose a folder)";
            // Upload is enabled only when some target exists, and this is what lets Upload cast
            // SelectedNode.Tag without a check.
            btnUpload.Enabled = inboxTask != "" || lockedFolder != "" || tvFolders.SelectedNode?.Tag is RDFolder;
        }

        void Upload()
        {
            try
            {
                Cursor = Cursors.WaitCursor;
                // Saving comes first so that the file on disk holds the latest content before its
                // path is given to the document.
                OfficeSave?.Invoke();
                // Empty when no generator is set or the generator returns null.
                string pdf = GeneratePdf?.Invoke() ?? "";
                string name = txtName.Text.Trim();
                RDDocument doc;
                // The task id is parsed as Int32 and a folder id as Int64. A non-numeric id
                // throws, and the catch reports it.
                if (inboxTask != "")
                    doc = server.Srv.GetInboxByTaskId(Convert.ToInt32(inboxTask)).AddNewAttachment(name);
                else
                {
                    var folder = lockedFolder != "" ? server.Srv.GetFolderById(Convert.ToInt64(lockedFolder)) : (RDFolder)tvFolders.SelectedNode.Tag;
                    doc = folder.AddNewDocument(name);
                }
                doc.FilePath = file;
                doc.PreviewFilePath = pdf;
                // The document number is written only when one is set.
                if (!string.IsNullOrEmpty(solrifenProperty?.DocNo))
                    doc.set_Properties(SOLRIFENServer.DocNoField, solrifenProperty.DocNo);
                // The results below are read only after Update, so a failure before this point
                // leaves them unchanged and the form open.
                doc.Update();
                // a document saved under a new name is edited further as a checked-out copy
                if (Text == "Save As")
                    server.Srv.DocumentsObj.CheckOut(Convert.ToInt64(doc.Id));
                FileID = doc.Id;
                EncryptedID = doc.Node.Attributes["encryptedId"]?.Value ?? "";
                versionId = doc.version;
                // This is the local time of the upload, in the format yyyy-MM-dd HH:mm:ss.
                CheckoutDate = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
                // NewFile is set only when the server's name differs from the local one. For
                // example, C:\tmp\Report.docx stored as Report(1).docx gives
                // C:\tmp\Report(1).docx; if the name is unchanged, NewFile stays empty.
                NewFile = doc.NameWithExtension != Path.GetFileName(file) ? Path.Combine(Path.GetDirectoryName(file), doc.NameWithExtension) : "";
                Helper.write_log($"Uploaded {file} as document {FileID}");
                Finish(DialogResult.OK);
            }
            catch (Exception ex)
            {
                Helper.ErrorOccur(ex);
            }
            finally
            {
                Cursor = Cursors.Default;
            }
        }

        void Finish(DialogResult result)
        {
            // Hide, not Close, keeps the instance for reuse. IsOpened is cleared before
            // UploadClose fires, so handlers already see the form as closed.
            DialogResult = result;
            Hide();
            IsOpened = false;
            UploadClose?.Invoke(this, result);
        }

        /// <summary>
        /// Runs tree work so that any exception is reported through Helper.ErrorOccur instead of
        /// leaving an event handler.
        /// </summary>
        static void Run(Action action)
        {
            try
            {
                action();
            }
            catch (Exception ex)
            {
                Helper.ErrorOccur(ex);
            }
        }
    }
}
