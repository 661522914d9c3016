/*
 * Shows a tree of fixed views and server folders beside a file grid and an inbox grid, and turns
 * the user's pick into a local file in the working folder. Selecting a node goes through ShowView
 * to a Helper loader, which fills the visible grid, the page list and the path label; lblPath's
 * text then decides whether templates are shown. Pick dispatches on the selected row's Tag: it
 * opens a subfolder, checks out a document, copies a template or downloads an inbox task's
 * document. The last three write a .txt info file beside the download and end in Opened, which
 * publishes FileToOpen and calls OnCheckout.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using SOLRIFEN.ClientAPI;

namespace SOLRIFEN.Interface
{
    /// <summary>
    /// Browses the server (folders, favourites, recent documents and folders, the personal folder,
    /// templates, the inbox) and opens what the user picks: a document is checked out and
    /// downloaded into the working folder, a template is copied there as a new document for the
    /// folder opened last, an inbox task's document is downloaded for that task. Each gets its info
    /// file, then OnCheckout is called. Modeless and reused.
    /// </summary>
    public class frmCheckOut : Form
    {
        /// <summary>
        /// This is passed to the Helper loaders and to MSHelper.Include, which uses it to choose a
        /// task's attachment by file name.
        /// </summary>
        readonly string msType;
        readonly SOLRIFENServer server;
        readonly ImageList images = new ImageList();
        readonly TreeView tvFolders = new TreeView { Name = "tvFolders", Dock = DockStyle.Fill, HideSelection = false };
        readonly DataGridView dgvFiles = Grid("dgvFiles");
        readonly DataGridView dgvInbox = Grid("dgvInbox");
        readonly ComboBox combPage = new ComboBox { Name = "combPage", DropDownStyle = ComboBoxStyle.DropDownList, Width = 200 };
        readonly Label lblPath = new Label { Name = "lblPath", AutoSize = true };
        /// <summary>
        /// Set by initTemplateMode. While it is true, any picked document is copied as a template,
        /// whichever view it came from.
        /// </summary>
        bool templateMode;

        /// <summary>
        /// CheckOut looks its target path up here. A match means the file is already open, so it
        /// sets reOpen and skips the check-out and download.
        /// </summary>
        public List<string> openedFile = new List<string>();
        /// <summary>
        /// Called last in Opened, after the form is hidden and every result is set, so the handler
        /// can read them.
        /// </summary>
        public Action OnCheckout { get; set; }
        /// <summary>
        /// Reset to false each time the form becomes hidden.
        /// </summary>
        public bool IsOpened { get; set; }

        // results
        public string FileToOpen { get; private set; } = "";
        /// <summary>
        /// True when the path was found in openedFile; in that case nothing was checked out or
        /// downloaded.
        /// </summary>
        public bool reOpen { get; private set; }
        /// <summary>
        /// True for both a template copy and an inbox task's document, the two cases that clear
        /// FileID and DocumentNo.
        /// </summary>
        public bool fromTemplateFolder { get; private set; }
        public string DocumentNo { get; private set; } = "";
        public string FileID { get; private set; } = "";
        public string EncryptedID { get; private set; } = "";
        public string SOLRIFENVer { get; private set; } = "";

        /// <summary>
        /// Builds the read-only, single-row-select grid that both the file list and the inbox list
        /// use.
        /// </summary>
        static DataGridView Grid(string name) => new DataGridView
        {
            Name = name, Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
            SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = false, RowHeadersVisible = false,
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        };

        public frmCheckOut(string msType, SOLRIFENServer server)
        {
            this.msType = msType;
            this.server = server;
            Text = "eSOLRIFEN";
            StartPosition = FormStartPosition.CenterScreen;
            Size = new Size(900, 560);
            // Adds an empty 16x16 image for each key, so lookups in the list by these keys find an
            // entry.
            foreach (var key in new[] { "folder", "lock", "not_allow", "Collaborate", "blank" })
                images.Images.Add(key, new Bitmap(16, 16));
            tvFolders.ImageList = images;
            tvFolders.Tag = true;

            // Column 0 holds the icon; Sort ignores it because it rejects column indexes below 1.
            dgvFiles.Columns.Add(new DataGridViewImageColumn { Name = "colLock", HeaderText = "", FillWeight = 10 });
            foreach (var (name, header) in new[] { ("colName", "Name"), ("colFileSize", "Size"), ("colVersion", "Version"), ("colVersionDate", "Modified"), ("colVersionBy", "Modified by") })
                dgvFiles.Columns.Add(name, header);
            dgvInbox.Columns.Add(new DataGridViewImageColumn { Name = "colInboxIcon", HeaderText = "", FillWeight = 10 });
            foreach (var (name, header) in new[] { ("colInstance", "Workflow"), ("colStartDate", "Started"), ("colFormSubject", "Form"), ("colSubject", "Subject") })
                dgvInbox.Columns.Add(name, header);
            // Both grids fill the same panel, and ShowView keeps exactly one of them visible.
            dgvInbox.Visible = false;

            var open = new Button { Name = "btnOpen", Text = "Open", AutoSize = true };
            var close = new Button { Name = "btnClose", Text = "Close", AutoSize = true };
            var bottom = new FlowLayoutPanel { Dock = DockStyle.Bottom, AutoSize = true };
            bottom.Controls.AddRange(new System.Windows.Forms.Control[] { new Label { Text = "Page:", AutoSize = true }, combPage, open, close });
            var right = new Panel { Dock = DockStyle.Fill };
            right.Controls.Add(dgvFiles);
            right.Controls.Add(dgvInbox);
            right.Controls.Add(lblPath);
            // The label is added after the grids, so its top docking is laid out first and the
            // fill-docked grids take the space below it.
            lblPath.Dock = DockStyle.Top;
            var split = new SplitContainer { Dock = DockStyle.Fill };
            split.Panel1.Controls.Add(tvFolders);
            split.Panel2.Controls.Add(right);
            Controls.Add(split);
            Controls.Add(bottom);
            split.SplitterDistance = 260;

            // Only folder nodes load children on expand. The view nodes and the Folders node carry
            // no RDFolder tag.
            tvFolders.AfterExpand += (s, e) => Run(() => { if (e.Node.Tag is RDFolder) Helper.expand_node(tvFolders, e.Node, this.server); });
            tvFolders.AfterSelect += (s, e) => Run(() => ShowView(e.Node));
            combPage.SelectedIndexChanged += (s, e) =>
            {
                // Page changes are ignored while combPage has no Tag, except in the inbox view,
                // which still pages.
                if (combPage.Tag == null && lblPath.Text != "My Inbox") return;
                Run(() => Helper.combPage_SelectedIndexChanged(this.server, combPage, dgvFiles, dgvInbox, images, msType, lblPath.Text, IsTemplateView));
            };
            dgvFiles.ColumnHeaderMouseClick += (s, e) => Run(() => Sort(e.ColumnIndex));
            dgvFiles.CellDoubleClick += (s, e) => Run(Pick);
            dgvInbox.CellDoubleClick += (s, e) => Run(Pick);
            open.Click += (s, e) => Run(Pick);
            close.Click += (s, e) => Hide();
            VisibleChanged += (s, e) => { if (!Visible) IsOpened = false; };
            // A user's close only hides the form, so the tree and results survive for reuse.
            // Closes for any other reason go ahead.
            FormClosing += (s, e) =>
            {
                if (e.CloseReason != CloseReason.UserClosing) return;
                e.Cancel = true;
                Hide();
            };
        }

        /// <summary>Templates are shown: the template view, or a folder under the templates folder (Helper names both "Document Template").</summary>
        bool IsTemplateView => lblPath.Text.StartsWith("Document Template");

        /// <summary>Clears the results and reloads the tree.</summary>
        public void Reset()
        {
            FileToOpen = DocumentNo = FileID = EncryptedID = SOLRIFENVer = "";
            reOpen = fromTemplateFolder = false;
            tvFolders.Nodes.Clear();
            foreach (var view in new[] { "My Favorites", "Recent Documents", "Recent Folders", "Personal Folder", "Document Template", "My Inbox" })
                tvFolders.Nodes.Add(view, view);
            // The root folders go under a Folders node. Expanding it fires AfterExpand, but that
            // node has no RDFolder tag, so it only reveals what GetDirectories added.
            Helper.GetDirectories(server.Srv.RootFolderList, tvFolders.Nodes.Add("Folders", "Folders"));
            tvFolders.Nodes["Folders"].Expand();
        }

        /// <summary>New document from a template: opens on the templates; the folder selected last is where it will go.</summary>
        public void initTemplateMode()
        {
            templateMode = true;
            Text = "Create from Template";
            // Selecting the node raises AfterSelect, so ShowView loads the templates. If the node
            // is already selected, no event fires and the grid keeps its rows.
            tvFolders.SelectedNode = tvFolders.Nodes["Document Template"];
        }

        public void initNormalModel()
        {
            templateMode = false;
            Text = "Check Out";
            // Same as for templates: this loads the favourites only when the selection actually
            // changes.
            tvFolders.SelectedNode = tvFolders.Nodes["My Favorites"];
        }

        void ShowView(TreeNode node)
        {
            // Only the inbox view shows the inbox grid; every other node shows the file grid.
            dgvInbox.Visible = node.Text == "My Inbox";
            dgvFiles.Visible = !dgvInbox.Visible;
            dgvFiles.Rows.Clear();
            dgvInbox.Rows.Clear();
            // Every folder node maps to the empty case, so a folder named like a view still opens
            // as a folder.
            switch (node.Tag is RDFolder ? "" : node.Text)
            {
                case "My Favorites": Helper.init_favourite_folder(server, dgvFiles, combPage, lblPath, images, msType); break;
                case "Recent Documents": Helper.init_recent_file(server, dgvFiles, combPage, lblPath, images, msType); break;
                case "Recent Folders": Helper.init_recent_folder(server, dgvFiles, combPage, lblPath, images); break;
                case "Personal Folder": Helper.init_personal_file(server, dgvFiles, combPage, lblPath, images, msType); break;
                case "Document Template": Helper.init_template_file(server, dgvFiles, combPage, lblPath, images, msType); break;
                case "My Inbox": Helper.init_inbox_file(server.Srv, dgvInbox, combPage, lblPath, images, msType); break;
                case "": OpenFolder((RDFolder)node.Tag); break;
            }
        }

        void OpenFolder(RDFolder folder)
        {
            // A protected folder that is not unlocked opens nothing, and lastFolder keeps its old
            // value.
            if (folder.IsPasswordProtected && !folder.IsProtectedFolderUnlock())
                return;
            Helper.init_document_list(server, folder, dgvFiles, combPage, msType, lblPath, Helper.GetFullPath(server, folder), images);
            // Folders opened inside the template view don't become the destination, so a template
            // picked there goes to the last ordinary folder.
            if (!IsTemplateView)
                lastFolder = Convert.ToInt64(folder.Id);
        }

        /// <summary>A click on a column header sorts the folder's pages on the server by that column.</summary>
        void Sort(int column)
        {
            // Sorting needs a data column the loader marked for programmatic sorting and a folder
            // being paged, which combPage.Tag holds.
            if (column < 1 || dgvFiles.Columns[column].SortMode != DataGridViewColumnSortMode.Programmatic || !(combPage.Tag is RDFolder folder))
                return;
            // Flips the direction of the clicked column: Ascending becomes Descending, and None or
            // Descending becomes Ascending. All other glyphs are then cleared.
            var glyph = dgvFiles.Columns[column].HeaderCell.SortGlyphDirection == SortOrder.Ascending ? SortOrder.Descending : SortOrder.Ascending;
            foreach (DataGridViewColumn c in dgvFiles.Columns)
                c.HeaderCell.SortGlyphDirection = SortOrder.None;
            dgvFiles.Columns[column].HeaderCell.SortGlyphDirection = glyph;
            // Reloads the current page; SelectedIndex 0 is page 1. The page size is read fresh
            // from the settings.
            var result = Helper.display_page(server, folder, dgvFiles, msType, combPage.SelectedIndex + 1, Config.Load().DocPerPage);
            Helper.display_filelist(result.Result, dgvFiles, images, IsTemplateView);
        }

        /// <summary>The folder a new document from a template goes to: the folder opened last, 0 before any.</summary>
        long lastFolder;

        void Pick()
        {
            // Only the inbox view shows this grid. A row whose Tag is not an RDInbox, or no
            // current row, does nothing.
            if (dgvInbox.Visible)
            {
                if (dgvInbox.CurrentRow?.Tag is RDInbox task)
                    OpenTask(task);
                return;
            }
            // Matched on the row's Tag. A null row or an unknown tag does nothing.
            switch (dgvFiles.CurrentRow?.Tag)
            {
                case RDFolder folder:
                    OpenFolder(folder);
                    break;
                // This case must come before the plain document case, or template-mode picks would
                // be checked out instead of copied.
                case RDDocument doc when templateMode || IsTemplateView:
                    FromTemplate(doc);
                    break;
                case RDDocument doc:
                    CheckOut(doc);
                    break;
            }
        }

        void CheckOut(RDDocument doc)
        {
            // The working copy takes the document's own name, so the same document always lands on
            // the same path; that is what lets openedFile detect a re-open.
            var path = Path.Combine(Helper.WorkingFolder, doc.NameWithExtension);
            reOpen = openedFile.Contains(path);
            fromTemplateFolder = false;
            if (!reOpen)
            {
                // The user's right is checked before asking the server, so a refusal ends with a
                // plain message that Run shows.
                if (!doc.ActiveAccess.get_IsAccess(RDAccess.DocumentSecurity.Check_out))
                    throw new Exception("You may not check out " + doc.NameWithExtension + ".");
                var reply = server.Srv.DocumentsObj.CheckOut(Convert.ToInt64(doc.Id));
                server.Srv.HandleResult(ref reply);
                // Reloaded after the check-out, so the saved file and the version recorded below
                // come from the document as it now stands.
                doc = server.Srv.GetDocumentById(Convert.ToInt64(doc.Id));
                Directory.CreateDirectory(Helper.WorkingFolder);
                doc.SaveFileAs(path);
                // The "d" info file sits beside the copy under the same name with .txt and keeps
                // the id and version. An id beyond the int range makes Convert.ToInt32 throw.
                new LocalFileInfo { FileType = "d", Id = Convert.ToInt32(doc.Id), Version = doc.version, CheckoutTime = DateTime.Now, ModifyTime = DateTime.Now }.Save(Path.ChangeExtension(path, ".txt"));
            }
            // On a re-open these come from the row's document as listed, since it was not
            // reloaded.
            FileID = doc.Id;
            EncryptedID = doc.Node.Attributes["encryptedId"]?.Value ?? "";
            SOLRIFENVer = doc.version;
            DocumentNo = server.GetDocNumberByFileId(Convert.ToInt64(doc.Id), false);
            Opened(path);
        }

        void FromTemplate(RDDocument template)
        {
            // A free name is used so a second copy of the same template doesn't overwrite the
            // first.
            var path = FreePath(template.NameWithExtension);
            template.SaveFileAs(path);
            // The "f" info file carries the destination folder id instead of a document id. Before
            // any folder is opened, that id is 0.
            new LocalFileInfo { FileType = "f", Id = Convert.ToInt32(lastFolder), Version = "", CheckoutTime = DateTime.Now, ModifyTime = DateTime.Now }.Save(Path.ChangeExtension(path, ".txt"));
            reOpen = false;
            fromTemplateFolder = true;
            FileID = EncryptedID = SOLRIFENVer = DocumentNo = "";
            Opened(path);
        }

        void OpenTask(RDInbox task)
        {
            // Only the first attachment of this application's kind is taken. If there is none, the
            // throw is reported by Run.
            var doc = server.Srv.GetAttachments(task.WiId).Cast<RDDocument>().FirstOrDefault(d => MSHelper.Include(msType, d.NameWithExtension))
                ?? throw new Exception("The task has no " + msType + " document.");
            var path = FreePath(doc.NameWithExtension);
            doc.SaveFileAs(path);
            // The "i" info file carries the task id.
            new LocalFileInfo { FileType = "i", Id = Convert.ToInt32(task.TaskId), Version = "", CheckoutTime = DateTime.Now, ModifyTime = DateTime.Now }.Save(Path.ChangeExtension(path, ".txt"));
            reOpen = false;
            // Flagged like a template copy, with no stored document id or number carried.
            fromTemplateFolder = true;
            FileID = EncryptedID = SOLRIFENVer = DocumentNo = "";
            Opened(path);
        }

        /// <summary>A path in the working folder that no file has yet: "Letter.docx", else "Letter (2).docx" and so on.</summary>
        static string FreePath(string name)
        {
            Directory.CreateDirectory(Helper.WorkingFolder);
            var path = Path.Combine(Helper.WorkingFolder, name);
            // If Letter.docx exists, Letter (2).docx is tried, then Letter (3).docx, and so on
            // until a name is free. Counting starts at 2.
            for (int n = 2; File.Exists(path); n++)
                path = Path.Combine(Helper.WorkingFolder, $"{Path.GetFileNameWithoutExtension(name)} ({n}){Path.GetExtension(name)}");
            return path;
        }

        void Opened(string path)
        {
            FileToOpen = path;
            DialogResult = DialogResult.OK;
            // Hide, not Close, keeps the form for reuse. OnCheckout runs only after the form is
            // out of sight.
            Hide();
            OnCheckout?.Invoke();
        }

        /// <summary>
        /// Wraps the handlers that reach the server or the disk, so their exceptions are reported
        /// instead of escaping the event.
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
