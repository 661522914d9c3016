/*
 * Static helpers that fill WinForms trees, grids and page pickers from SOLRIFEN server folders,
 * documents and inbox items, and manage a local working folder, per-day log files and file
 * deletion. Each init_* method resets the path label and page combo box, fetches items from the
 * server, filters documents through MSHelper.Include, and hands the list to display_filelist or
 * display_myinbox to build grid rows. For server folders, init_document_list and
 * combPage_SelectedIndexChanged share the current folder through combPage.Tag, and each page is
 * fetched through display_page, which reads the sort glyph on the grid headers. Tree nodes load
 * lazily: each gets an empty placeholder child that expand_node replaces, and TreeView.Tag acts as
 * a bool gate that SelectFile lowers while it walks the tree. Local files are recognised by a
 * sidecar .txt beside them in the working folder, and deletions are handed to SafeDelete.exe only
 * after location, drive-type and permission checks.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Microsoft.Win32;
using SOLRIFEN.ClientAPI;
using System.IO;
using System.Security;
using System.Net;
using System.Security.Principal;
using QRCoder;
using System.Windows.Forms;
using System.Security.AccessControl;
using System.Reflection;
using System.Diagnostics;
using static SOLRIFEN.ClientAPI.RDQuerys;

namespace SOLRIFEN.Interface
{
    public class Helper
    {
        /// <summary>
        /// These are public static fields rather than constants, so other code reads whatever value
        /// they hold at the time and can reassign them.
        /// </summary>
        public static string DocNoProperty = "URA Doc No";
        public static string FileIDProperty = "SOLRIFEN File ID";
        public static string EncryptedIDProperty = "SOLRIFEN File ID Encrypted";
        public static string SOLRIFENVer = "SOLRIFEN Ver";
        public static string Version = "Version 1.231";
        public static string DisableMessage = "Plugin need to disable";

        public static string WorkingFolder
        {
            // The trailing separator matters: GetFileInfo and isInSpecialFolder use StartsWith on
            // this value, so without it a sibling folder whose name begins the same way would also
            // match.
            get { return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working" + Path.DirectorySeparatorChar); }
            
        }

        /// <summary>
        /// When the subkey exists and already has a LoadBehavior value, that value is overwritten
        /// with 3 as a DWORD, whatever it was. A missing subkey or missing value leaves the
        /// registry untouched. If the value is not a DWORD, the int cast throws, and the exception
        /// is only logged.
        /// </summary>
        public static void HandleRegistry(string regkey)
        {
            try
            {
                using(RegistryKey key = Registry.CurrentUser.OpenSubKey(regkey, true))
                {
                    if(key != null)
                    {
                        object value = key.GetValue("LoadBehavior");
                        if(value != null)
                        {
                            int loadbehavior = (int)value;
                            Helper.write_log("Value != 3, try to write it");
                            key.SetValue("LoadBehavior", 3, RegistryValueKind.DWord);
                        }

                    }
                }
            }catch(Exception ex){
                Helper.write_log(ex.Message);
                Helper.write_log(ex.StackTrace);
            }
        }

        /// <summary>
        /// Builds a unique file name in the user's temp directory from a new GUID. Only the path is
        /// returned; no file is created. GetTempPath ends with a separator, so plain concatenation
        /// gives a valid path.
        /// </summary>
        public static string GetTempPDF()
        {
            return System.IO.Path.GetTempPath() + System.Guid.NewGuid().ToString()+".pdf";
        }



        /// <summary>
        /// The result is true when the owner SID of the current process token differs from the user
        /// SID, and false when they are equal.
        /// </summary>
        public static bool IsAdministrator()
        {
            WindowsIdentity user = WindowsIdentity.GetCurrent();
            return user.Owner != user.User;
        }

        /// <summary>
        /// Picks the unit from the base-1024 logarithm and rounds to one decimal place. Example:
        /// 1536 gives log 1.058, floored to place 1, so 1536/1024 = 1.5 and the result is "1.5KB".
        /// The sign is reapplied afterwards, so -2048 gives "-2KB". Zero is handled first because
        /// Math.Log(0) is negative infinity. Math.Abs throws OverflowException for long.MinValue.
        /// </summary>
        public static String BytesToString(long byteCount)
        {
            string[] suf = { "B", "KB", "MB", "GB", "TB", "PB", "EB" }; //Longs run out around EB
            if (byteCount == 0)
            {
                return "0" + suf[0];
            }
            long bytes = Math.Abs(byteCount);
            int place = Convert.ToInt32(Math.Floor(Math.Log(bytes, 1024)));
            double num = Math.Round(bytes / Math.Pow(1024, place), 1);
            return (Math.Sign(byteCount) * num).ToString() + suf[place];
        }

        public static bool IsFromTemp(string path)
        {
            // Both strings are upper-cased, so the match ignores case. Contains is used rather
            // than StartsWith, so the temp path may appear anywhere in the given path.
            if (path.ToUpper().Contains(Path.GetTempPath().ToUpper()))
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// Walks the tree one backslash-separated segment at a time, matching node Text exactly and
        /// case-sensitively, and selects each match. A segment that is not found sets the result to
        /// false, but the walk continues: the next segment is searched in the same collection. The
        /// selection therefore stays on the deepest node that matched.
        /// </summary>
        public static bool SelectNode(TreeView myTree, string nodeText)
        {
            string[] subFile = nodeText.Split('\\');
            TreeNodeCollection nodeColl = myTree.Nodes;

            bool success = true;
            foreach (string name in subFile)
            {
                bool founded = false;
                foreach (TreeNode tn in nodeColl)
                {
                    if (tn.Text == name)
                    {
                        myTree.SelectedNode = tn;
                        nodeColl = myTree.SelectedNode.Nodes;
                        founded = true;
                        break;
                    }
                }

                if (!founded)
                    success = false;
            }
            myTree.Focus();
            return success;
        }

        /// <summary>
        /// Only the directory part of the path is walked; the last segment is not selected in the
        /// tree.
        /// </summary>
        public static bool SelectFile(TreeView myTree, DataGridView dgv, string nodeText)
        {

            // expand_node returns at once while TreeView.Tag is false, so no children are loaded
            // from the server during this programmatic walk. Tag is set back to true before
            // returning. If the walk throws, it stays false.
            myTree.Tag = false;
            string[] subFile = Path.GetDirectoryName(nodeText).Split('\\');
            string file = Path.GetFileName(nodeText);
            TreeNodeCollection nodeColl = myTree.Nodes;
            bool success = true;
            foreach (string name in subFile)
            {
                bool founded = false;
                foreach (TreeNode tn in nodeColl)
                {
                    if (tn.Text == name)
                    {
                        myTree.SelectedNode = tn;
                        nodeColl = myTree.SelectedNode.Nodes;
                        founded = true;
                        break;
                    }
                }

                if (!founded)
                    success = false;
            }
            myTree.Focus();
            myTree.Tag = true;
            return success;
        }

        /// <summary>
        /// Only objects whose runtime type is exactly RDInbox are shown; other objects, including
        /// subclasses, are skipped. The row Tag keeps the original object so handlers can get back
        /// to the inbox item.
        /// </summary>
        public static void display_myinbox(ArrayList files, DataGridView dgvFiles, ImageList imagelist)
        {
            foreach (object o in files)
            {
                if (o.GetType() == typeof(RDInbox))
                {
                    RDInbox folder = (RDInbox)o;
                    int rowID = dgvFiles.Rows.Add();

                    string formSubject = "";
                    try
                    {
                        // A missing formSubject attribute throws a NullReferenceException here. It
                        // is swallowed, so the cell shows an empty string.
                        formSubject = folder.Node.Attributes["formSubject"].Value;
                    }
                    catch { }

                    dgvFiles.Rows[rowID].Cells[0].Value = imagelist.Images["blank"];
                    dgvFiles.Rows[rowID].Cells[1].Value = folder.ParentInstanceName;
                    dgvFiles.Rows[rowID].Cells[2].Value = folder.StartDate;
                    dgvFiles.Rows[rowID].Cells[3].Value = formSubject;
                    dgvFiles.Rows[rowID].Cells[4].Value = folder.Subject;
                    dgvFiles.Rows[rowID].Tag = o;
                }
            }
        }
        /// <summary>
        /// Folders and documents are matched by exact runtime type, and items marked for deletion
        /// are skipped, so row indexes need not line up with list indexes. The grid must have
        /// columns named colLock, colName, colFileSize, colVersion, colVersionDate and
        /// colVersionBy.
        /// </summary>
        public static void display_filelist(ArrayList files, DataGridView dgvFiles, ImageList imagelist, bool isTemplateFolder = false)
        {
            foreach (object o in files)
            {
                if (o.GetType() == typeof(RDFolder))
                {
                    RDFolder folder = (RDFolder)o;
                    if (folder.MarkDelete)
                    {
                        continue;
                    }

                    int rowID = dgvFiles.Rows.Add();
                    dgvFiles.Rows[rowID].Cells["colLock"].Value = imagelist.Images["folder"];
                    dgvFiles.Rows[rowID].Cells["colName"].Value = folder.Name;
                    dgvFiles.Rows[rowID].Cells["colName"].ToolTipText = folder.Name;
                    dgvFiles.Rows[rowID].Tag = folder;
                }
                else if (o.GetType() == typeof(RDDocument))
                {
                    RDDocument file = (RDDocument)o;
                    if (file.MarkDelete)
                    {
                        continue;
                    }
                    int rowID = dgvFiles.Rows.Add();


                    // The icon is chosen in priority order. Checked-out or jointly edited
                    // documents show "lock". Otherwise, missing View or Check_out rights show
                    // "not_allow". Otherwise, collaboration shows "Collaborate". Anything else
                    // shows "blank". Template folders check only the Check_out right.
                    if(!isTemplateFolder)
                    {
                        if (file.isCheckedOut || file.isJointEditing)
                            dgvFiles.Rows[rowID].Cells["colLock"].Value = imagelist.Images["lock"];
                        else if (!file.ActiveAccess.get_IsAccess(RDAccess.DocumentSecurity.View) || !file.ActiveAccess.get_IsAccess(RDAccess.DocumentSecurity.Check_out))
                            dgvFiles.Rows[rowID].Cells["colLock"].Value = imagelist.Images["not_allow"];
                        else if (file.isCollaborating)
                            dgvFiles.Rows[rowID].Cells["colLock"].Value = imagelist.Images["Collaborate"];
                        else
                            dgvFiles.Rows[rowID].Cells["colLock"].Value = imagelist.Images["blank"];
                    }
                    else
                    {
                        if (!file.ActiveAccess.get_IsAccess(RDAccess.DocumentSecurity.Check_out))
                            dgvFiles.Rows[rowID].Cells["colLock"].Value = imagelist.Images["not_allow"];
                        else
                            dgvFiles.Rows[rowID].Cells["colLock"].Value = imagelist.Images["blank"];
                    }

                    dgvFiles.Rows[rowID].Cells["colName"].Value = file.NameWithExtension;
                    dgvFiles.Rows[rowID].Cells["colName"].ToolTipText = file.NameWithExtension; 
                    dgvFiles.Rows[rowID].Cells["colFileSize"].Value = BytesToString(Convert.ToInt64(file.FileSize));
                    dgvFiles.Rows[rowID].Cells["colVersion"].Value = file.version;
                    dgvFiles.Rows[rowID].Cells["colVersionDate"].Value = file.VersionChangeDate;
                    // Unlike the inbox subject, this attribute is not guarded, so a document node
                    // without versionByDescOrName throws out of the whole fill loop.
                    dgvFiles.Rows[rowID].Cells["colVersionBy"].Value = file.Node.Attributes["versionByDescOrName"].Value;

                    if (file.isFinal)
                    {
                        // The cell Value is an object holding the version, so += concatenates it
                        // as a string. A version 3 becomes "3 (Final)".
                        dgvFiles.Rows[rowID].Cells["colVersion"].Value += " (Final)";
                    }

                    dgvFiles.Rows[rowID].Tag = file;
                }
            }

            // Clears the selection that adding rows can leave on the first row, so no document
            // appears chosen after a refresh.
            dgvFiles.ClearSelection();
        }
        /// <summary>
        /// Appends one time-stamped line to a per-day file named log.yyyyMMdd.txt in
        /// Config.configPath, creating the folder if needed. Every exception is swallowed, so
        /// logging never raises an error to the caller. This is why error handlers throughout this
        /// class can call it freely.
        /// </summary>
        public static void write_log(string message)
        {
            try
            {

                if (!Directory.Exists(Config.configPath))
                    Directory.CreateDirectory(Config.configPath);
                string path = Path.Combine(Config.configPath, @"log." + DateTime.Now.ToString("yyyyMMdd") + ".txt");

                using (StreamWriter file = (new StreamWriter(path, true)))
                {
                    file.WriteLine(String.Format("{0} - {1}", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff"), message));
                }

            }
            catch { }

        }
        /// <summary>
        /// Keeps at most seven log files. The yyyyMMdd names sort chronologically, so after sorting
        /// the oldest come first. Example: with 10 files, the three oldest are removed. Today's
        /// file is never deleted, but it is still dropped from the count. Afterwards,
        /// SafeDelete.exe is started with no arguments.
        /// </summary>
        public static void clear_log()
        {
            try
            {
                if (!Directory.Exists(Config.configPath))
                    Directory.CreateDirectory(Config.configPath);
                List<string> files = new List<string>(Directory.GetFiles(Config.configPath, "log.*.txt"));
                string todays = Path.Combine(Config.configPath, @"log." + DateTime.Now.ToString("yyyyMMdd") + ".txt");

                if (files.Count > 7)
                {
                    files.Sort();
                    while (files.Count > 7)
                    {
                        string file = files[0];
                        if (file != todays)
                        {
                            try
                            {
                                File.Delete(file);
                            }
                            catch { }
                        }
                        files.RemoveAt(0);
                    }
                }

                DeleteSOLRIFENFile();
            }
            catch { }

        }


        /// <summary>
        /// Returns a single child with empty text. It makes a collapsed node show an expand glyph
        /// before its real children are fetched, and expand_node recognises it by its empty Text.
        /// </summary>
        private static TreeNode[] EmptyNode()
        {
            TreeNode[] dummynode = new TreeNode[1];
            dummynode[0] = new TreeNode("");
            return dummynode;
        }


        /// <summary>
        /// Each folder node gets the placeholder child and keeps its RDFolder in Tag, which
        /// expand_node later casts back.
        /// </summary>
        public static void GetDirectories(ArrayList folders, TreeNode nodeToAddTo)
        {
            TreeNode aNode;

            foreach (RDFolder folder in folders)
            {
                aNode = new TreeNode(folder.Name, EmptyNode());
                aNode.ImageKey = aNode.SelectedImageKey = "folder";
                aNode.Tag = folder;
                nodeToAddTo.Nodes.Add(aNode);
            }
        }

        /// <summary>
        /// Same as the list overload, but it asks the server for the parent's child folders first.
        /// </summary>
        public static void GetDirectories(SOLRIFENServer server, RDFolder parent, TreeNode nodeToAddTo)
        {
            TreeNode aNode;
            ArrayList folders = server.GetChildFolders(parent, false);
                foreach (RDFolder folder in folders)
                {
                    aNode = new TreeNode(folder.Name, EmptyNode());
                    aNode.ImageKey = aNode.SelectedImageKey = "folder";
                    aNode.Tag = folder;
                    nodeToAddTo.Nodes.Add(aNode);
                }
        }

        public static string GetFullPath(TreeView tvTree, RDFolder folder)
        {
            return "";
        }

        /// <summary>
        /// TreeView.Tag must hold a bool, or the cast throws. Node.Tag must be an RDFolder. The
        /// placeholder is removed only when it is the sole child with empty text, so nodes already
        /// loaded keep their children.
        /// </summary>
        public static void expand_node(TreeView tvTree, TreeNode node, SOLRIFENServer server)
        {
            if (!(bool)tvTree.Tag)
                return;

            RDFolder folder = (RDFolder)node.Tag;

            if (node.Nodes.Count == 1 && node.Nodes[0].Text == "")
                node.Nodes.Clear();

            ArrayList folders;

            // Protected folders that are not yet unlocked prompt for a password through frmInput.
            // Cancelling, or a non-empty error string from VerifyFolderPassword, ends the method
            // without loading children.
            if (folder.IsPasswordProtected)
            {
                if (!folder.IsProtectedFolderUnlock())
                {
                    frmInput inputForm = new frmInput();
                    if (inputForm.ShowDialog() == DialogResult.Cancel)
                        return;

                    string error = folder.VerifyFolderPassword(inputForm.password);
                    if (error != "")
                    {
                        MessageBox.Show(error);
                        return;
                    }
                }
            }
            // Children are added only when the node is empty after the placeholder was removed. A
            // node that already has children is simply expanded again, so repeated expansion never
            // duplicates entries.
            folders = server.GetChildFolders(folder, false);
            if (folders.Count > 0 && node.Nodes.Count == 0)
            {
                GetDirectories(folders, node);

                node.Expand();
            }
            else if (node.Nodes.Count > 0)
                node.Expand();
        }


        /// <summary>
        /// Shows the user's favourites. Folders are kept unless they are marked for deletion.
        /// Documents are filtered by MSHelper.Include on file.Name, and the result is passed to
        /// display_filelist. The page combo is emptied because this view is not paged.
        /// </summary>
        public static void init_favourite_folder(SOLRIFENServer server, DataGridView dgvFiles, ComboBox combPage, Label lblPath, ImageList imagelist, string _MSType)
        {
            lblPath.Text = "My Favorites";
            lblPath.Tag = "MyFavorite";
            dgvFiles.Rows.Clear();
            combPage.Items.Clear();
            combPage.Text = "";
            combPage.Tag = null;
            //Important : When you call Sort,a SortedCollection<(Of <(T>)>) object that contains the column's cells is created internally. 
            // For an unbound DataGridView, this behavior can cause an image loss.
            for (int i = 1; i < dgvFiles.Columns.Count; i++)
                dgvFiles.Columns[i].SortMode = DataGridViewColumnSortMode.Automatic;

            Config config = Config.Load();
            ArrayList myfield = new ArrayList();
            List<object> myFavorDocs = server.GetMyFavor(0, 100, false);

            foreach (object o in myFavorDocs)
            {
                if (o.GetType() == typeof(RDFolder))
                {
                    RDFolder folder = (RDFolder)o;

                    if(!folder.MarkDelete)
                        myfield.Add(folder);
                }
                if (o.GetType() == typeof(RDDocument))
                {
                    RDDocument file = (RDDocument)o;
                    if (MSHelper.Include(_MSType, file.Name))
                    {
                        myfield.Add(file);
                    }
                }

            }

            // Display_page
            Helper.display_filelist(myfield, dgvFiles, imagelist);
        }

        /// <summary>
        /// Shows recently accessed documents that pass the MSHelper.Include filter on the name with
        /// extension. Like favourites, this view has no paging.
        /// </summary>
        public static void init_recent_file(SOLRIFENServer server, DataGridView dgvFiles, ComboBox combPage, Label lblPath, ImageList imagelist, string _MSType)
        {
            lblPath.Text = "Recent Documents";
            lblPath.Tag = "RecentAccessedDoc";
            dgvFiles.Rows.Clear();
            combPage.Items.Clear();
            combPage.Text = "";
            combPage.Tag = null;
            //Important : When you call Sort,a SortedCollection<(Of <(T>)>) object that contains the column's cells is created internally. 
            // For an unbound DataGridView, this behavior can cause an image loss.
            for (int i = 1; i < dgvFiles.Columns.Count; i++)
                dgvFiles.Columns[i].SortMode = DataGridViewColumnSortMode.Automatic;

            ArrayList myfield = new ArrayList();
            List<string> excludeList = new List<string>();
            List<RDDocument> recentDocs = server.GetRecentAccessDocument(false);

            foreach (RDDocument doc in recentDocs)
            {
                if (MSHelper.Include(_MSType, doc.NameWithExtension))
                {
                    myfield.Add(doc);
                }
            }

            // Display_page
            Helper.display_filelist(myfield, dgvFiles, imagelist);
        }

        /// <summary>
        /// init_document_list sets the label to the folder path and its Tag to the folder. The two
        /// lines after it overwrite both, so this order is needed for the label to read "Personal
        /// Folder" with Tag "personal".
        /// </summary>
        public static void init_personal_file(SOLRIFENServer server, DataGridView dgvFiles, ComboBox combPage, Label lblPath, ImageList imagelist, string _MSType, int currentPage = 1)
        {
            RDFolder folder = server.Srv.LoginUser.PersonalFolder;

            init_document_list(server, folder, dgvFiles, combPage, _MSType, lblPath, GetFullPath(server,folder), imagelist, currentPage);
            lblPath.Text = "Personal Folder";
            lblPath.Tag = "personal";
        }

        /// <summary>
        /// Template list sorting is done in code, so sort mode is Programmatic. The glyph on column
        /// 1 picks ascending or descending name order for both lists. All folders are listed before
        /// all files, and display_filelist is called in template mode, which checks only the
        /// Check_out right.
        /// </summary>
        public static void init_template_file(SOLRIFENServer server, DataGridView dgvFiles, ComboBox combPage, Label lblPath, ImageList imagelist, string _MSType)
        {
            lblPath.Text = "Document Template";
            lblPath.Tag = "DocTemplate";
            dgvFiles.Rows.Clear();
            combPage.Items.Clear();
            combPage.Text = "";
            combPage.Tag = null;
            //Important : When you call Sort,a SortedCollection<(Of <(T>)>) object that contains the column's cells is created internally. 
            // For an unbound DataGridView, this behavior can cause an image loss.
            for (int i = 1; i < dgvFiles.Columns.Count; i++)
                dgvFiles.Columns[i].SortMode = DataGridViewColumnSortMode.Programmatic;

            ArrayList myfield = new ArrayList();
            bool asc = true;
            if (dgvFiles.Columns[1].HeaderCell.SortGlyphDirection == SortOrder.Descending)
                asc = false;

            List<object> tempRD = server.GetDocumentTemplateList(0, 0, false);
            List<RDFolder> folderList = new List<RDFolder>();
            List<RDDocument> fileList = new List<RDDocument>();
            foreach (object o in tempRD)
            {
                if (o.GetType() == typeof(RDFolder))
                {
                    folderList.Add((RDFolder)o);
                }
                else if (o.GetType() == typeof(RDDocument))
                {
                    RDDocument doc = (RDDocument)o;
                    if (MSHelper.Include(_MSType, doc.NameWithExtension))
                        fileList.Add((RDDocument)o);
                }
            }

            if (asc)
            {
                folderList = folderList.OrderBy(p => p.Name).ToList();
                fileList = fileList.OrderBy(p => p.Name).ToList();
            }
            else
            {
                folderList = folderList.OrderByDescending(p => p.Name).ToList();
                fileList = fileList.OrderByDescending(p => p.Name).ToList();

            }

            foreach (RDFolder folder in folderList)
                myfield.Add(folder);
            foreach (RDDocument file in fileList)
                myfield.Add(file);

            // Display_page
            Helper.display_filelist(myfield, dgvFiles, imagelist, true);

        }

        /// <summary>
        /// When a specific inbox item is passed, only that item is shown and paging is skipped.
        /// Otherwise, the combo is filled with one entry per page of the inbox count. Setting
        /// SelectedIndex to 0 leaves row loading to combPage_SelectedIndexChanged, which recognises
        /// this view because the label text is "My Inbox".
        /// </summary>
        public static void init_inbox_file(RDServer _srv, DataGridView dgvFiles, ComboBox combPage, Label lblPath, ImageList imagelist, string _MSType, RDInbox inbox = null)
        {
            using(new TimeLogger("init_inbox_file"))
            {
                lblPath.Text = "My Inbox";
                lblPath.Tag = "MyInbox";
                combPage.Items.Clear();
                combPage.Text = "";
                combPage.Tag = null;

                ArrayList datalist = new ArrayList();
                if (inbox != null)
                {
                    datalist.Add(inbox);
                    display_myinbox(datalist, dgvFiles, imagelist);
                    return;
                }

                long total = _srv.GetInboxCount();
                int start = 1;
                int end = 0;
                int pageNo = 1;
                Config config = Config.Load();
                // An empty inbox still gets one "0 to 0 (Page 1)" entry, so SelectedIndex 0 below
                // is valid.
                if (total == 0)
                {
                    ComboboxItem item = new ComboboxItem();
                    item.Text = String.Format("{0} to {1} (Page {2})", 0, 0, 1);
                    item.Value = 0L;
                    combPage.Items.Add(item);
                }
                else
                {
                    // Each entry holds a 1-based start index. Example with DocPerPage 20 and a
                    // total of 45: "1 to 20 (Page 1)" with value 1, "21 to 40 (Page 2)" with value
                    // 21, and "41 to 45 (Page 3)" with value 41, where the last end is clamped to
                    // the total.
                    while (true)
                    {
                        end = start + config.DocPerPage - 1;
                        if (end >= total)
                            end = Convert.ToInt32(total);
                        ComboboxItem item = new ComboboxItem();
                        item.Text = String.Format("{0} to {1} (Page {2})", start, end, pageNo);
                        item.Value = start;
                        combPage.Items.Add(item);
                        if (end >= total)
                        {
                            break;
                        }
                        start = end + 1;
                        pageNo++;
                    }

                }
                combPage.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// Lists recently accessed folders without filtering and without paging.
        /// </summary>
        public static void init_recent_folder(SOLRIFENServer server, DataGridView dgvFiles, ComboBox combPage, Label lblPath, ImageList imagelist)
        {
            lblPath.Text = "Recent Folders";
            lblPath.Tag = "RecentAccessedFolder";
            dgvFiles.Rows.Clear();
            combPage.Items.Clear();
            combPage.Text = "";
            combPage.Tag = null;
            //Important : When you call Sort,a SortedCollection<(Of <(T>)>) object that contains the column's cells is created internally. 
            // For an unbound DataGridView, this behavior can cause an image loss.
            for (int i = 1; i < dgvFiles.Columns.Count; i++)
                dgvFiles.Columns[i].SortMode = DataGridViewColumnSortMode.Automatic;

            ArrayList myfield = new ArrayList();
            List<RDFolder> recentFolders = server.GetRecentAccessFolder(false);

            foreach (RDFolder folder in recentFolders)
            {
                myfield.Add(folder);
            }

            // Display_page
            Helper.display_filelist(myfield, dgvFiles, imagelist);
        }

        /// <summary>
        /// The sort field comes from the first column, checked from 1 to 5, whose header shows a
        /// glyph. With no glyph, it sorts by name ascending. The grid must therefore have at least
        /// six columns. The rows are cleared before the query, but this method does not fill them;
        /// the caller passes the result to display_filelist.
        /// </summary>
        public static QueryResult display_page(SOLRIFENServer server, RDFolder folder, DataGridView dgvFiles, string _MSType, int page, int pageSize)
        {
            string sortField = "S.objName";
            bool sortAsc = true;
            if (dgvFiles.Columns[1].HeaderCell.SortGlyphDirection == SortOrder.Ascending)
            {
                sortField = "S.objName";
                sortAsc = true;
            }
            else if (dgvFiles.Columns[1].HeaderCell.SortGlyphDirection == SortOrder.Descending)
            {
                sortField = "S.objName";
                sortAsc = false;
            }
            else if (dgvFiles.Columns[2].HeaderCell.SortGlyphDirection == SortOrder.Ascending)
            {
                sortField = "D.fileSize";
                sortAsc = true;
            }
            else if (dgvFiles.Columns[2].HeaderCell.SortGlyphDirection == SortOrder.Descending)
            {
                sortField = "D.fileSize";
                sortAsc = false;
            }
            else if (dgvFiles.Columns[3].HeaderCell.SortGlyphDirection == SortOrder.Ascending)
            {
                sortField = "D.versionLabel";
                sortAsc = true;
            }
            else if (dgvFiles.Columns[3].HeaderCell.SortGlyphDirection == SortOrder.Descending)
            {
                sortField = "D.versionLabel";
                sortAsc = false;
            }
            else if (dgvFiles.Columns[4].HeaderCell.SortGlyphDirection == SortOrder.Ascending)
            {
                sortField = "D.versionChangeDate";
                sortAsc = true;
            }
            else if (dgvFiles.Columns[4].HeaderCell.SortGlyphDirection == SortOrder.Descending)
            {
                sortField = "D.versionChangeDate";
                sortAsc = false;
            }
            else if (dgvFiles.Columns[5].HeaderCell.SortGlyphDirection == SortOrder.Ascending)
            {
                sortField = "lastModifiedBy.objDesc";
                sortAsc = true;
            }
            else if (dgvFiles.Columns[5].HeaderCell.SortGlyphDirection == SortOrder.Descending)
            {
                sortField = "lastModifiedBy.objDesc";
                sortAsc = false;
            }

            //Clear the table first
            dgvFiles.Rows.Clear();

            // page is 1-based, so the server offset is (page - 1) * pageSize. Page 3 with a size
            // of 20 starts at offset 40.
            QueryResult result = server.GetQueryObject(folder.Id, folder.IndexCardId, (page - 1) * pageSize, pageSize, false, false, sortField, sortAsc, MSHelper.GetFilter(_MSType, "", true), false);

            return result;
        }

        /// <summary>
        /// Fetches the requested page for a folder, rebuilds the page combo from ResultTotal, and
        /// then fills the grid. combPage.Tag stays null while the combo is rebuilt and is set to
        /// the folder only at the end. combPage_SelectedIndexChanged reads the folder from that
        /// Tag.
        /// </summary>
        public static void init_document_list(SOLRIFENServer server, RDFolder folder, DataGridView dgvFiles, ComboBox combPage, string _MSType, Label lblPath, string fullPath, ImageList imagelist, int currentPage = 1, bool isTemplateFolder = false)
        {
            using(new TimeLogger("init_document_list:(" + folder.Id + ")" + folder.Name))
            {
                if(lblPath != null)
                {
                    // Folder paths under "System\Document templates" are treated as template
                    // folders, whatever the caller passed, and are relabelled for display.
                    if (fullPath.StartsWith("System\\Document templates")) {
                        isTemplateFolder = true;
                        fullPath = fullPath.Replace("System\\Document templates", "Document Template");
                    }

                    string displayPath = Helper.FormatPath(fullPath);
                    lblPath.Text = displayPath;
                    lblPath.Tag = folder;
                }
                for (int i = 1; i < dgvFiles.Columns.Count; i++)
                    dgvFiles.Columns[i].SortMode = DataGridViewColumnSortMode.Programmatic;
                Config config = Config.Load();

                // display_page
                QueryResult result = display_page(server, folder, dgvFiles, _MSType, currentPage, config.DocPerPage);

                write_log(folder.Name + ", Returned Result count: " + result.Result.Count.ToString());

                combPage.Items.Clear();
                combPage.Tag = null;


                int start = 1;
                int end = 0;
                int pageNo = 1;
                if (result.ResultTotal == 0)
                {
                    ComboboxItem item = new ComboboxItem();
                    item.Text = String.Format("{0} to {1} (Page {2})", 0, 0, 1);
                    item.Value = 0L;
                    combPage.Items.Add(item);
                }
                else
                {
                    while (true)
                    {
                        end = start + config.DocPerPage - 1;
                        if (end >= result.ResultTotal)
                            end = Convert.ToInt32(result.ResultTotal);
                        ComboboxItem item = new ComboboxItem();
                        item.Text = String.Format("{0} to {1} (Page {2})", start, end, pageNo);
                        item.Value = start;
                        combPage.Items.Add(item);
                        if (end >= result.ResultTotal)
                        {
                            break;
                        }
                        start = end + 1;
                        pageNo++;
                    }

                }
                // currentPage must be between 1 and the number of page entries, or this assignment
                // throws ArgumentOutOfRangeException.
                combPage.SelectedIndex = currentPage - 1;



                // The rows are cleared again after the combo is rebuilt, so the grid shows only
                // this folder's page.
                dgvFiles.Rows.Clear();

                display_filelist(result.Result, dgvFiles, imagelist, isTemplateFolder);
                combPage.Tag = folder;
            }

        }

        /// <summary>
        /// Reloads the grid for the selected page. The label text "My Inbox" routes to the inbox
        /// grid and uses the entry's 1-based start value. Any other label uses the folder stored in
        /// combPage.Tag and the selected index as the page number.
        /// </summary>
        public static void combPage_SelectedIndexChanged(SOLRIFENServer server, ComboBox combPage, DataGridView dgvFiles, DataGridView dgvInbox, ImageList imagelist, string _MSType, string labelPath, bool isTemplateFolder = false)
        {
            if (combPage.SelectedIndex == -1)
                return;

            Config config = Config.Load();
            int start = Convert.ToInt32(((ComboboxItem)combPage.SelectedItem).Value);

            if (labelPath != "My Inbox")
            {
                dgvFiles.Rows.Clear();
                RDFolder folder = (RDFolder)combPage.Tag;

                QueryResult result = display_page(server, folder, dgvFiles, _MSType, combPage.SelectedIndex + 1, config.DocPerPage);
                Helper.display_filelist(result.Result, dgvFiles, imagelist, isTemplateFolder);
            }
            else
            {
                dgvInbox.Rows.Clear();
                ArrayList datalist = new ArrayList();
                // The entry value is a 1-based start, and the server call takes start - 1.
                List<RDInbox> inbox = server.GetInbox(start - 1, config.DocPerPage, false);
                foreach (RDInbox m in inbox)
                {
                    datalist.Add(m);
                }

                Helper.display_myinbox(datalist, dgvInbox, imagelist);
            }
        }
        /// <summary>
        /// Joins folder names with backslashes. Example: System then Document templates gives
        /// "System\Document templates". The trailing backslash is cut off by Substring, which
        /// throws ArgumentOutOfRangeException if the server returns no folders.
        /// </summary>
        public static string GetFullPath(SOLRIFENServer server, RDFolder folder)
        {
            ArrayList list = server.GetFolderFullPath(folder, false);
            String strPath = "";
            foreach (RDFolder o in list)
            {
                strPath = strPath + o.Name + @"\";
            }

            return strPath.Substring(0, strPath.Length - 1);
        }

        /// <summary>
        /// Paths shorter than 70 characters are returned unchanged. Otherwise, leading segments are
        /// kept while each one, plus the last segment and one extra character, fits in 70. Example:
        /// "Root\Sub\" followed by a 60-character segment and then "Final" (75 in all) keeps
        /// "Root\Sub\". At the long segment the check gives 9 + 60 + 5 + 1 = 75, which is over 70,
        /// so the result is "Root\Sub\...\Final".
        /// </summary>
        public static string FormatPath(string path)
        {
            if (path.Length < 70)
                return path;

            string newpath = "";
            string[] split = path.Split('\\');
            string lastpath = split.Last();
            for (int i = 0; i < split.Count() - 1; i++)
            {
                // 1.ToString() is the one-character string "1", which adds one character to the
                // length checked.
                if ((newpath + split[i] + lastpath + 1.ToString()).Length > 70)
                {
                    newpath += @"...\" + lastpath;
                    break;
                }
                else
                {
                    newpath += split[i] + @"\";
                }
            }

            return newpath;
        }
        public static bool isCreateNew(string file, out long folderID)
        {
            return isCreateNew(GetFileInfo(file), out folderID);
        }

        /// <summary>
        /// A file with no tracking info counts as new, with folderID 0. A tracked item counts as
        /// new only when its info marks it as a folder, and folderID then holds that folder's id.
        /// </summary>
        public static bool isCreateNew(LocalFileInfo info, out long folderID)
        {
            folderID = 0;
            if (info != null)
            {
                folderID = info.FolderId;
                if (info.IsFolder)
                    return true;
                else
                    return false;
            }
            else
                return true;


        }

        public static bool isInboxTask(string file, out long taskID)
        {
            return isInboxTask(GetFileInfo(file), out taskID);
        }
        /// <summary>
        /// True only for tracked files whose info marks them as a workflow item. taskID carries
        /// info.WorkflowId whenever info exists, even when the result is false.
        /// </summary>
        public static bool isInboxTask(LocalFileInfo info, out long taskID)
        {
            taskID = 0;
            if (info != null)
            {
                taskID = info.WorkflowId;
                if (info.IsWorkflow)
                    return true;
                else
                    return false;
            }
            else
                return false;
        }

        public static string getCheckOutPath(string fileID, string version)
        {
            string stfolder = GetSpecialFolder();
            return stfolder;
        }

        /// <summary>
        /// Builds the same path as WorkingFolder, including the trailing separator.
        /// </summary>
        public static string GetSpecialFolder()
        {
            return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working" + Path.DirectorySeparatorChar);
        }

        public static bool getIDVersion(string file, out string fileID, out string version)
        {
            string[] name;
            fileID = "";
            version = "";
            int id = 0;

            string extension = "";
            if (extension != "d")
                return false;

            LocalFileInfo info = GetFileInfo(file);
            if (info == null)
            {
                return false;
            }
            
            fileID = id.ToString();
            return true;
            
        }

        public static bool isCheckOutEdit(string file, out long fileId, out string version)
        {
            return isCheckOutEdit(GetFileInfo(file), out fileId, out version);
        }
        /// <summary>
        /// A checked-out edit needs tracking info that marks a document, a positive file id and a
        /// non-blank version. Only then are the details logged and true returned.
        /// </summary>
        public static bool isCheckOutEdit(LocalFileInfo info, out long fileId, out string version)
        {
            fileId = 0;
            version = "";
            if (info != null)
            {
                fileId = info.FileId;
                version = info.Version;
                if (info.IsDocument && fileId > 0 && !String.IsNullOrWhiteSpace(version))
                {
                    write_log("info:" + info.Filename);
                    write_log(String.Format("fileId:{0}", fileId));
                    write_log("version:" + info.Version);
                    return true;
                }
                else
                    return false;
            }
            else
                return false;
        }

        /// <summary>
        /// Copies the type, id and version from the sidecar info. It returns false, with empty
        /// defaults, when the file is outside the working folder or has no sidecar.
        /// </summary>
        public static bool getFileInfo(string file, out string fileType, out int fileId, out string version)
        {
            fileType = "";
            fileId = 0;
            version = "";
            LocalFileInfo info = GetFileInfo(file);

            if (info == null)
                return false;

            fileType = info.FileType;
            fileId = info.FileId;
            version = info.Version;

            return true;
        }

        /// <summary>
        /// Returns info only for files under the working folder, compared case-sensitively with
        /// StartsWith, that have a sidecar .txt with the same base name. Example: "Report.docx" in
        /// the working folder is read from "Report.txt" beside it. Any other file yields null,
        /// which the isCreateNew, isInboxTask and isCheckOutEdit overloads each handle.
        /// </summary>
        public static LocalFileInfo GetFileInfo(string file)
        {
            string withPath = WorkingFolder;
            if (!file.StartsWith(withPath))
                return null;

            string Path_config = Path.ChangeExtension(file, ".txt");
            if (!File.Exists(Path_config))
                return null;
                    LocalFileInfo info = new LocalFileInfo();
            info.Load(Path_config);

            return info;
        }

        /// <summary>
        /// A file counts as special when it is in the working folder, or under the OfficePlugin
        /// folder in temp but not under its New subfolder.
        /// </summary>
        public static bool isInSpecialFolder(string file)
        {
            string specialPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working" + Path.DirectorySeparatorChar);
            if (file.StartsWith(specialPath))
                return true;
            else if (file.StartsWith(Path.Combine(Path.GetTempPath(), "OfficePlugin")) && !file.StartsWith(Path.Combine(Path.GetTempPath(), "OfficePlugin", "New")))
                return true;
            else
                return false;
        }

        public static void ErrorOccur(string Message, string StackTrace)
        {
            write_log(Message);
            write_log(StackTrace);
            MessageBox.Show("Error Occurred! Please contact eSOLRIFEN support!", "eSOLRIFEN");
        }

        /// <summary>
        /// WebException gets a try-again message. A message starting with "Doc No duplicate." gets
        /// its own text. Everything else gets the generic support message. The details are always
        /// logged first.
        /// </summary>
        public static void ErrorOccur(Exception ex)
        {
            write_log(ex.Message);
            write_log(ex.StackTrace);
            if (ex is WebException)
                MessageBox.Show("Error Occurred, please try again later.", "eSOLRIFEN");
            else if (ex.Message.StartsWith("Doc No duplicate."))
                MessageBox.Show("Error Occurred, Doc No duplicate.", "eSOLRIFEN");
            else
                MessageBox.Show("Error Occurred! Please contact eSOLRIFEN support!", "eSOLRIFEN");
        }

        public static void ErrorOccur()
        {
            MessageBox.Show("Error Occurred! Please contact eSOLRIFEN support!", "eSOLRIFEN");
        }
        /// <summary>
        /// Adds a trailing slash if the base has none, appends the oecb.html page with eid set to
        /// docID, waits sleep milliseconds, then hands the address to Process.Start to open.
        /// </summary>
        public static void RefreshWeb(string url, string docID, int sleep = 1000)
        {
            if (!url.EndsWith("/"))
                url += "/";
            url += string.Format("oecb.html?eid={0}&res=1", docID);
            write_log("RefreshWeb:" + url);

            System.Threading.Thread.Sleep(sleep);
            System.Diagnostics.Process.Start(url);
        }

        /// <summary>
        /// Starts SafeDelete.exe from the folder this assembly was loaded from, hidden and without
        /// arguments. The method does not wait for it to finish, and any failure, such as a missing
        /// executable, is ignored.
        /// </summary>
        public static void DeleteSOLRIFENFile()
        {
            try
            {
                string codeBase = Assembly.GetExecutingAssembly().CodeBase;
                UriBuilder uri = new UriBuilder(codeBase);
                // CodeBase is a URI, so its path is unescaped to turn encoded characters such as
                // %20 back into a usable file path.
                string path = Path.GetDirectoryName(Uri.UnescapeDataString(uri.Path));
                ProcessStartInfo info = new ProcessStartInfo(Path.Combine(path, "SafeDelete.exe"));
                info.WindowStyle = ProcessWindowStyle.Hidden;
                Process cmd = Process.Start(info);
            }
            catch { }
        }

        /// <summary>
        /// Deletion is delegated to SafeDelete.exe only when the path lies in the working folder or
        /// the temp directory, or always is true, and CouldDelete also approves. The child process
        /// is not awaited, so the file may still exist when this method returns.
        /// </summary>
        public static void DeleteSOLRIFENFile(string path, bool always = false)
        {
            try
            {
                write_log("Should delete: " + path + " ?");

                bool SafeEnvironment = false;

                string specialPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working" + Path.DirectorySeparatorChar);
                if (path.StartsWith(specialPath))
                    SafeEnvironment = true;

                if (path.StartsWith(Path.GetTempPath()))
                    SafeEnvironment = true;

                if (always)
                    SafeEnvironment = true;

                if (SafeEnvironment && CouldDelete(path))
                {
                    write_log("Going to delete");
                    string codeBase = Assembly.GetExecutingAssembly().CodeBase;
                    UriBuilder uri = new UriBuilder(codeBase);
                    string deploy_path = Path.GetDirectoryName(Uri.UnescapeDataString(uri.Path));
                    string deletePath = Path.Combine(deploy_path, "SafeDelete.exe");
                    ProcessStartInfo info = new ProcessStartInfo(deletePath);
                    info.WindowStyle = ProcessWindowStyle.Hidden;
                    // The path is wrapped in quotes so that paths containing spaces arrive as one
                    // argument.
                    info.Arguments = "\"" + path + "\"";
                    // UseShellExecute must be false for CreateNoWindow to take effect.
                    info.UseShellExecute = false;
                    info.RedirectStandardInput = false;
                    info.RedirectStandardOutput = false;
                    info.RedirectStandardError = false;
                    info.CreateNoWindow = true;
                    write_log(deletePath + " " + info.Arguments);
                    Process cmd = Process.Start(info);
                }
                else
                {
                    write_log("can't delete");
                }

            }
            catch (Exception ex)
            {
                write_log(ex.Message);
                write_log(ex.StackTrace);
            }
        }

        /// <summary>
        /// Approves only existing files on fixed, removable, network or RAM drives for which
        /// CurrentUserSecurity.HasAccess reports the Delete right. Every other case, and any
        /// exception, is logged and gives false.
        /// </summary>
        public static bool CouldDelete(string file)
        {
            try
            {
                Alphaleonis.Win32.Filesystem.FileInfo info = new Alphaleonis.Win32.Filesystem.FileInfo(file);
                if (info.Exists)
                {
                    write_log("Delete " + file);
                    System.IO.DriveType driveType = System.IO.DriveType.Unknown;
                    // The drive type comes from the first character. A letter from 'A' to 'Z'
                    // after upper-casing means a drive root, queried only if it is ready. A
                    // leading backslash is taken as a network path. Any other start, or a drive
                    // that is not ready, leaves Unknown, which the switch refuses.
                    byte i = (byte)file.ToUpper()[0];
                    if (i >= 65 && i <= 90)
                    {   // Uppercase
                        if (new System.IO.DriveInfo(info.Directory.Root.FullName) is System.IO.DriveInfo drive && drive.IsReady)
                            driveType = drive.DriveType;
                    }
                    else if (i == 92)  // '\\'
                        driveType = System.IO.DriveType.Network;

                    switch (driveType)
                    {
                        case System.IO.DriveType.Fixed:
                        case System.IO.DriveType.Removable:
                        case System.IO.DriveType.Network:
                        case System.IO.DriveType.Ram:
                            {
                                CurrentUserSecurity security = new CurrentUserSecurity();
                                if (security.HasAccess(info, FileSystemRights.Delete))
                                    return true;
                                else
                                    write_log("Couldn`t delete file because did not have delete right.");
                            }
                            break;
                        default:
                            write_log(String.Format("Couldn`t delete file because it is on {0}.", driveType));
                            break;
                    }
                }
            }
            catch (Exception ex)
            {
                write_log(ex.Message);
                write_log(ex.StackTrace);
            }

            return false;
        }

        /// <summary>
        /// Returns the size in mebibytes by dividing by 1024 * 1024. Example: 5,242,880 bytes gives
        /// 5.0. A missing file throws FileNotFoundException from Length.
        /// </summary>
        public static double GetFileSize(string file)
        {
            long byteCount = (new System.IO.FileInfo(file)).Length;
            return byteCount / 1048576.0;
        }
    }

}
