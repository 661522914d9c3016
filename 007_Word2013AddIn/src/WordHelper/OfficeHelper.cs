/*
 * Connects open Word documents to a SOLRIFEN document server. It lets users check files out,
 * upload them as new documents, check in new versions, and stamp document numbers with QR codes.
 * Identity travels with each document as custom document properties (file ID, encrypted ID,
 * version, document number), read and written through ReadDocumentProperty and
 * WriteDocumentProperty. For files under the "eSOLRIFEN Working" folder, a .txt sidecar records
 * the same identity, read through Helper.GetFileInfo and written by SaveFileInfo. The check-out
 * and upload forms are modeless, so their results come back through the OnCheckout callback and
 * Handle_UploadClose, with the shared currentUpload object carrying state between the two halves
 * of an upload. The Opening, Closing and Converting flags and the two open-file lists let the
 * close, save and open handlers tell the add-in's own actions from the user's. handleButton
 * recomputes the ribbon button states after every action.
 */
using SOLRIFEN.Interface;
using Microsoft.Office.Core;
using Microsoft.Office.Interop.Word;
using PluginResources;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using Application = Microsoft.Office.Interop.Word.Application;
using Shape = Microsoft.Office.Interop.Word.Shape;

namespace WordHelper
{
    public partial class OfficeHelper
    {
        // 自己是这个 Office 链接，但是它可能不和现在活动的Wodrd是同一个任何进程
        public Application application = null;

        /// <summary>
        /// Single server connection shared by every form and server call in this class; it is
        /// passed into each dialog.
        /// </summary>
        private SOLRIFENServer server = new SOLRIFENServer();

        /// <summary>
        /// Set while the check-out callback opens a document; HandleSave returns at once while it
        /// is true.
        /// </summary>
        public bool Opening = false;
        /// <summary>
        /// Set around each programmatic doc.Close so that HandleCloseFile, reached from that close,
        /// returns false without prompting.
        /// </summary>
        public bool Closing = false;
        /// <summary>
        /// Guards HandleOfficeVersion against starting a second .doc-to-.docx conversion while one
        /// is in progress.
        /// </summary>
        public bool Converting = false;

        /// <summary>
        /// Created on first use in btnOpen_Click and then reused; each use calls Reset and clears
        /// its opened-file list.
        /// </summary>
        private frmCheckOut promptCheckOut = null;

        /// <summary>
        /// Created once; Handle_UploadClose is subscribed only at creation, so reusing the form
        /// does not attach the handler twice.
        /// </summary>
        private frmUpload promptUpload = null;
        /// <summary>
        /// Written back as the file ID property when the upload form closes without OK.
        /// </summary>
        private String uploadCancelFileID = String.Empty;

        /// <summary>
        /// State handed from btnUpload_Click to Handle_UploadClose. HandleCloseFile compares its
        /// reference before and after an upload to tell whether a new upload started.
        /// </summary>
        private UploadObject currentUpload = null;

        /// <summary>
        /// Full names of documents opened through the check-out dialog. Lookups use StartsWith, so
        /// a query that is a prefix of a stored name also matches.
        /// </summary>
        public List<string> pluginOpenList = new List<string>();
        /// <summary>
        /// Document names checked before refreshing the web view after check-in, upload or discard.
        /// This class only reads the list.
        /// </summary>
        public List<string> webdmsOpenList = new List<string>();

        #region BtnClick

        /// <summary>
        /// Shows the settings dialog modally with the shared server. Nothing follows when the
        /// session changes.
        /// </summary>
        public void btnSetting_Click()
        {
            frmSetting prompt = new frmSetting(server);
            prompt.ShowDialog();
            if (prompt.SessionChanged)
            {
            }
        }

        /// <summary>
        /// Picks the active document when at least one is open, otherwise null. Any exception from
        /// the Word object model also falls back to null, which gives the "no document" button
        /// state.
        /// </summary>
        public void handleButton()
        {
            try
            {
                if (application.Documents.Count > 0)
                    handleButton(application.ActiveDocument);
                else
                    handleButton(null);
            }
            catch
            {
                handleButton(null);
            }
        }

        /// <summary>
        /// Sets the enabled state of the six ribbon buttons from the document's role. With no
        /// document, only Open and Check Out are enabled. A new-document or inbox sidecar enables
        /// Upload and DocNo. A check-out sidecar enables Check In, Save As and DocNo. Otherwise the
        /// file ID property decides. Example: no sidecar, FileID property "17" and an empty version
        /// property gives isLocal true, so the basic branch runs, finds the file ID and enables
        /// Check In.
        /// </summary>
        public void handleButton(Document doc)
        {
            try
            {
                // A null argument means "use the active document"; that lookup throws when no
                // document is open, which the catch turns into null.
                if (doc == null)
                    doc = application.ActiveDocument;
            }
            catch
            {
                doc = null;
            }

            if (doc == null)
            {
                Helper.write_log("handleButton:A");
                btnOpen.Enabled = true;
                btnCheckOut.Enabled = true;
                btnUpload.Enabled = false;
                btnCheckIn.Enabled = false;
                btnSaveAs.Enabled = false;
                btnDocNo.Enabled = false;
            }
            else
            {
                bool basic = true;
                String fileID = ReadDocumentProperty(doc, Helper.FileIDProperty), ver = ReadDocumentProperty(doc, Helper.SOLRIFENVer);
                // Here "local" means either property is missing. Branch D below therefore needs
                // both the file ID and the version.
                bool isLocal = String.IsNullOrEmpty(fileID) || String.IsNullOrEmpty(ver);
                LocalFileInfo fileInfo = Helper.GetFileInfo(doc.FullName);
                // Sidecar information wins over document properties. When a sidecar exists but
                // matches neither role, basic stays true and the property checks below decide.
                if (fileInfo != null)
                {
                    long id;
                    if (Helper.isCreateNew(fileInfo, out id) || Helper.isInboxTask(fileInfo, out id))
                    {
                        Helper.write_log("handleButton:B");
                        btnOpen.Enabled = false;
                        btnCheckOut.Enabled = false;
                        btnUpload.Enabled = true;
                        btnCheckIn.Enabled = false;
                        btnSaveAs.Enabled = false;
                        btnDocNo.Enabled = true;
                        basic = false;
                    }
                    else
                    {
                        string checkoutVer;
                        if (Helper.isCheckOutEdit(fileInfo, out id, out checkoutVer))
                        {
                            Helper.write_log("handleButton:C");
                            btnOpen.Enabled = false;
                            btnCheckOut.Enabled = false;
                            btnUpload.Enabled = false;
                            btnCheckIn.Enabled = true;
                            btnSaveAs.Enabled = true;
                            btnDocNo.Enabled = true;
                            basic = false;
                        }
                    }
                }
                else if(!isLocal)
                {
                    Helper.write_log("handleButton:D");
                    btnOpen.Enabled = false;
                    btnCheckOut.Enabled = false;
                    btnUpload.Enabled = false;
                    btnCheckIn.Enabled = true;
                    btnSaveAs.Enabled = true;
                    btnDocNo.Enabled = true;
                    basic = false;
                }

                // Reached when no sidecar role applied: any stored file ID marks a server document
                // (check in or save as). Without one, the file is treated as a plain local file.
                if (basic)
                {
                    if (!String.IsNullOrEmpty(fileID))
                    {
                        Helper.write_log("handleButton:E");
                        btnOpen.Enabled = false;
                        btnCheckOut.Enabled = false;
                        btnUpload.Enabled = false;
                        btnCheckIn.Enabled = true;
                        btnSaveAs.Enabled = true;
                        btnDocNo.Enabled = true;
                    }
                    else
                    {
                        Helper.write_log("handleButton:F");
                        btnOpen.Enabled = true;
                        btnCheckOut.Enabled = true;
                        btnUpload.Enabled = true;
                        btnCheckIn.Enabled = false;
                        btnSaveAs.Enabled = false;
                        btnDocNo.Enabled = true;
                    }
                }
            }
        }

        /// <summary>
        /// Checks the uppercased extension against the configured Word list, so "Report.docx" is
        /// looked up as ".DOCX". The config is reloaded on every call.
        /// </summary>
        private bool IsSupported(Document doc)
        {
            Config config = Config.Load();
            String ext = Path.GetExtension(doc.FullName).ToUpper();
            return config.GetWordExts().Contains(ext);
        }

        /// <summary>
        /// Removes only the first entry starting with the given path; any further matching entries
        /// stay in the list.
        /// </summary>
        public void RemovePluginList(string file)
        {
            string pluginOpen = pluginOpenList.Where((x) => x.StartsWith(file)).FirstOrDefault();
            if (pluginOpen != null)
                pluginOpenList.Remove(pluginOpen);
        }

        public bool isFromPlugin(string file)
        {
            if (pluginOpenList.Where((x) => x.StartsWith(file)).Any())
                return true;
            return false;
        }
        
        /// <summary>
        /// Shows the modeless check-out dialog after connecting. The actual opening happens later
        /// in the OnCheckout callback, so this method returns while the dialog is still open. If
        /// the connection fails, only the cursor is reset.
        /// </summary>
        public void btnOpen_Click(bool isTemplate)
        {
            Helper.write_log(String.Format("Word.btnOpen_Click:{0}", isTemplate));
            Cursor currentCursor = Cursor.Current;
            Cursor.Current = Cursors.WaitCursor;
            if (server.Connect())
            {
                Cursor.Current = Cursors.Default;

                if (promptCheckOut == null)
                {
                    promptCheckOut = new frmCheckOut("Word", server);
                }
                promptCheckOut.Reset();
                // The dialog receives the names of all documents open right now, rebuilt on each
                // click.
                promptCheckOut.openedFile.Clear();
                foreach(Document doc in application.Documents)
                    promptCheckOut.openedFile.Add(doc.FullName);
                promptCheckOut.DialogResult = DialogResult.None;
                if (isTemplate)
                    promptCheckOut.initTemplateMode();
                else
                    promptCheckOut.initNormalModel();

                // Runs each time the dialog asks for a checked-out file to be opened. It opens the
                // file, offers a .doc upgrade, stamps the server identity into the custom
                // properties, saves, writes the sidecar and refreshes the buttons.
                promptCheckOut.OnCheckout = () =>
                {
                    using (new TimeLogger("FileToOpen:" + promptCheckOut.FileToOpen)
                    )
                    {
                        try
                        {
                            Opening = true;
                            String newFilePath = promptCheckOut.FileToOpen;
                            Document doc = application.Documents.Open(newFilePath);
                            // HandleOfficeVersion may close this document and return a reopened
                            // .docx, or null if the reopen failed; everything after this line uses
                            // the returned object.
                            doc = HandleOfficeVersion(doc);

                            if (doc == null)
                            {
                                return;
                            }
                            // A reopen keeps whatever properties the file already carries. A first
                            // open stamps either the server identity or, for files from the
                            // template folder, blank values.
                            if (!promptCheckOut.reOpen)
                            {
                                if (!promptCheckOut.fromTemplateFolder)
                                {
                                    if (!isTemplate)
                                        pluginOpenList.Add(doc.FullName);
                                    WriteDocumentProperty(doc, Helper.DocNoProperty, promptCheckOut.DocumentNo);
                                    WriteDocumentProperty(doc, Helper.FileIDProperty, promptCheckOut.FileID);
                                    WriteDocumentProperty(doc, Helper.EncryptedIDProperty, promptCheckOut.EncryptedID);
                                    WriteDocumentProperty(doc, Helper.SOLRIFENVer, promptCheckOut.SOLRIFENVer);
                                }
                                else
                                {
                                    WriteDocumentProperty(doc, Helper.DocNoProperty, "");
                                    WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                                    WriteDocumentProperty(doc, Helper.EncryptedIDProperty, "");
                                    WriteDocumentProperty(doc, Helper.SOLRIFENVer, "");
                                }
                            }
                            // Template mode always clears the file ID and encrypted ID, even on a
                            // reopen, so the new document will be uploaded rather than checked in
                            // against the template.
                            if (isTemplate)
                            {
                                WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                                WriteDocumentProperty(doc, Helper.EncryptedIDProperty, "");
                            }

                            // The properties are saved into the file before SaveFileInfo reads
                            // them back to build the sidecar.
                            SaveFile(doc);
                            SaveFileInfo(doc);

                            handleButton(doc);

                            Opening = false;
                        }
                        catch (Exception ee)
                        {
                            ee = ee.GetBaseException();
                            Helper.write_log(ee.ToString());
                            // Only errors whose base message contains "cannot open" reach the
                            // user; all other failures are only logged.
                            if (ee.Message.Contains("cannot open"))
                                MessageBox.Show(ee.Message, "Fail", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        }
                    }
                };

                promptCheckOut.IsOpened = true;
                promptCheckOut.Show();
            }
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Checks the document in as a new version and returns its file ID, or "" when blocked,
        /// cancelled or not connected. The file ID comes from the check-out sidecar when present,
        /// otherwise from the FileID property. With dontClose false, a successful check-in closes
        /// the document and deletes the local copy.
        /// </summary>
        public string btnCheckIn_Click(Document doc, bool dontClose = false)
        {
            if (application.Documents.Count == 0) return "";

            using (new TimeLogger("Check in file:" + doc.Name))
            {
                bool isEditMode = false;
                // The format, read-only and file-ID checks all run before connecting, so a
                // rejected document never contacts the server.
                if (!IsSupported(doc))
                {
                    MessageBox.Show("This file format cannot be supported by eSOLRIFEN Plug-in. Please save it in local drive and make use of “drag and drop” to either upload a new document or check in a new version.", "eSOLRIFEN");
                    return "";
                }
                if (IsReadyOnly(doc))
                {
                    MessageBox.Show("This document is “Read Only”. To proceed, you have to save this document to a local drive first, e.g. Desktop", "eSOLRIFEN");
                    return "";
                }
                String fileID = ReadDocumentProperty(doc, Helper.FileIDProperty), ver = ReadDocumentProperty(doc, Helper.SOLRIFENVer), docNo = ReadDocumentProperty(doc, Helper.DocNoProperty);
                bool isLocal = String.IsNullOrEmpty(fileID) && String.IsNullOrEmpty(ver);

                LocalFileInfo fileInfo = Helper.GetFileInfo(doc.FullName);
                long checkoutFileID;
                string checkoutVer;
                // Sidecar values override the properties, and isEditMode later allows a web
                // refresh after check-in.
                if (Helper.isCheckOutEdit(fileInfo, out checkoutFileID, out checkoutVer))
                {
                    fileID = checkoutFileID.ToString();
                    ver = checkoutVer;
                    isEditMode = true;
                }
                
                if (String.IsNullOrEmpty(fileID))
                {
                    MessageBox.Show("Support eSOLRIFEN document only", "eSOLRIFEN");
                    return "";
                }
                
                if (server.Connect())
                {
                    // Saved and its properties logged before the dialog so the file on disk
                    // matches what will be uploaded.
                    SaveFile(doc);
                    LogDocumentProperties(doc);

                    using (frmCheckIn prompt = new frmCheckIn(server))
                    {
                        prompt.FileToUpload = doc.FullName;
                        prompt.GeneratePdf = () => GeneratePDF(doc);
                        prompt.FileId = fileID;
                        prompt.SOLRIFENVer = ver;
                        // The chosen file ID and version are written into the document and saved
                        // again before the dialog opens, so the uploaded file carries them.
                        WriteDocumentProperty(doc, Helper.SOLRIFENVer, ver);
                        WriteDocumentProperty(doc, Helper.FileIDProperty, fileID);
                        SaveFile(doc);

                        if (prompt.ShowDialog() == DialogResult.OK)
                        {
                            // An OK result with an emptied FileToUpload is the case that triggers
                            // closing the document and deleting its local copy.
                            if (prompt.FileToUpload == "")
                            {
                                var filename = doc.FullName;
                                bool isFromWebdms = webdmsOpenList.Contains(filename);
                                try
                                {
                                    if (!dontClose)
                                    {
                                        Closing = true;
                                        Helper.write_log("Doc close after CheckIn");
                                        // Closing is set around the close so HandleCloseFile does
                                        // not prompt again for this document.
                                        doc.Close(WdSaveOptions.wdDoNotSaveChanges);
                                        Closing = false;
                                    }
                                }
                                catch { }
                                try
                                {
                                    DeleteFile(filename, false);
                                    // Besides the document, the companion file with ".atl"
                                    // appended to the full name is removed; failures are ignored.
                                    File.Delete(filename + ".atl");
                                }
                                catch { }
                                if (isEditMode && isFromWebdms)
                                    Helper.RefreshWeb(server.ServerURL(), fileID, 1000);
                            }
                        }
                        else
                            fileID = "";

                        try
                        {
                            // Any preview PDF the dialog generated through GeneratePdf is removed
                            // on both OK and cancel.
                            if (!String.IsNullOrEmpty(prompt.PDFFile))
                                File.Delete(prompt.PDFFile);
                        }
                        catch
                        {
                        }
                    }

                    handleButton();

                    return fileID;
                }
                handleButton();
                return "";
            }
        }

        /// <summary>
        /// Inserts the document number at the cursor and adds or updates the QR code, then stores
        /// the number in the DocNo property and saves. Unsupported, protected or read-only
        /// documents are rejected with a message first. Other exceptions go to Helper.ErrorOccur.
        /// </summary>
        public void btnDocNo_Click(Document doc)
        {
            Cursor currentCursor = Cursor.Current;
            try
            {
                if (!IsSupported(doc))
                {
                    MessageBox.Show("This file format cannot be supported by eSOLRIFEN Plug-in. Please save it in local drive and make use of “drag and drop” to either upload a new document or check in a new version.", "eSOLRIFEN");
                    return;
                }
                if (isRestricted(doc))
                {
                    MessageBox.Show("To proceed with your request, you must enter password to unprotect this document from restrict editing.", "eSOLRIFEN");
                    return;
                }
                if (IsReadyOnly(doc))
                {
                    MessageBox.Show("This document is “Read Only”. To proceed, you have to save this document to a local drive first, e.g. Desktop", "eSOLRIFEN");
                    return;
                }
                Cursor.Current = Cursors.WaitCursor;
                
                if (server.Connect())
                {
                    using (new TimeLogger("btnDocNo_Click:" + doc.Name))
                    {
                        // GetDocId may ask the server for a new number and write it into the
                        // properties, so this runs only after the connection succeeded.
                        var docId = GetDocId(doc);
                        try
                        {
                            // Typing at the selection fails inside protected regions; that failure
                            // is reported as restricted editing and stops before any QR code is
                            // added.
                            application.Selection.TypeText(docId);
                        }
                        catch
                        {
                            MessageBox.Show("To proceed with your request, you must enter password to unprotect this document from restrict editing.", "eSOLRIFEN");
                            return;
                        }

                        // An existing QR shape is replaced with the new number instead of adding a
                        // second one.
                        if (!HaveQRCode(doc))
                        {
                            InsertQRCode(doc, docId, null);
                        }
                        else
                        {
                            ReplaceQRCode(doc, docId);
                        }
                        WriteDocumentProperty(doc, Helper.DocNoProperty, docId);
                        SaveFile(doc);
                    }
                }
            }
            catch (Exception ee)
            {
                Helper.ErrorOccur(ee);
            }
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Starts an upload as a new document, or as a new document number for "Save As", and shows
        /// the modeless upload form. It returns "" straight away on the normal path. The outcome
        /// arrives later in Handle_UploadClose through currentUpload. An exception text is returned
        /// if preparation fails.
        /// </summary>
        public string btnUpload_Click(Document doc, string title, bool cantClose = false)
        {
            if (application.Documents.Count == 0) return string.Empty;

            if (!IsSupported(doc))
            {
                MessageBox.Show("This file format cannot be supported by eSOLRIFEN Plug-in. Please save it in local drive and make use of “drag and drop” to either upload a new document or check in a new version.", "eSOLRIFEN");
                return string.Empty;
            }
            if (IsReadyOnly(doc))
            {
                MessageBox.Show("This document is “Read Only”. To proceed, you have to save this document to a local drive first, e.g. Desktop", "eSOLRIFEN");
                return string.Empty;
            }

            // If an upload form is already open, it is focused and this call returns before a new
            // UploadObject is created; HandleCloseFile relies on that to detect the skipped
            // upload.
            if (promptUpload is { IsOpened: true })
            {
                promptUpload.Focus();
                return string.Empty;
            }

            Helper.write_log("upload file:");
            
            var result = "";
            String fileID = ReadDocumentProperty(doc, Helper.FileIDProperty)
                , docId = ReadDocumentProperty(doc, Helper.DocNoProperty);
            String folder = "";
            var folderID = 0L;
            // Default parent for the upload is the stored file ID; the branches below may replace
            // it with the check-out ID.
            String parentFilter = fileID ?? "";
            long checkoutFileID = 0;
            var inboxId = "";
            var inboxTaskId = 0L;
            var need_refresh = false;
            var checkoutVer = "";

            currentUpload = new UploadObject();
            // A non-blank stored file ID is treated as check-out edit mode.
            var storedFileID = ReadDocumentProperty(doc, Helper.FileIDProperty);
            var fileInfo = Helper.GetFileInfo(doc.FullName);
            
            // The three sidecar roles are tried in order. A create-new sidecar counts only when no
            // file ID is stored. It clears the IDs and may lock the upload to its folder.
            if (Helper.isCreateNew(fileInfo, out folderID) && string.IsNullOrWhiteSpace(storedFileID))
            {
                if (folderID > 0)
                    folder = folderID.ToString();
                WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                WriteDocumentProperty(doc, Helper.EncryptedIDProperty, "");
                fileID = "";
                need_refresh = true;
            }
            else if (Helper.isCheckOutEdit(fileInfo, out checkoutFileID, out checkoutVer) || !string.IsNullOrWhiteSpace(storedFileID))
            {
                if (checkoutFileID > 0)
                    parentFilter = checkoutFileID.ToString();
                need_refresh = true;
            }
            else if (Helper.isInboxTask(fileInfo, out inboxTaskId))
            {
                if (inboxTaskId > 0)
                    inboxId = inboxTaskId.ToString();
                need_refresh = true;
            }

            // Only "Save As" checks for restricted editing; it marks the upload finished with the
            // current path so waiting callers see a result.
            if (title == "Save As")
            {
                if (isRestricted(doc))
                {
                    MessageBox.Show("To proceed with your request, you must enter password to unprotect this document from restrict editing.", "eSOLRIFEN");
                    currentUpload.finished = true;
                    currentUpload.result = doc.FullName;
                    return "";
                }
            }

            if (server.Connect())
            {
                using (new TimeLogger("upload file:[" + docId + "]" + doc.Name))
                {
                    String newDocID = "";

                    currentUpload.oldFileID = "";
                    LogDocumentProperties(doc);
                    try
                    {
                        // A copy of an existing document gets a fresh number. The old number is
                        // swapped out of the text, the placeholder replaced, the QR code redrawn,
                        // and the old values kept in currentUpload so a cancel can undo the
                        // change.
                        if (title == "Save As" || !string.IsNullOrEmpty(storedFileID))
                        {
                            //Handle folder changed issue in Checkout mode
                            string oldDocId = GetDocId(doc);
                            // Example: fileID "42" gives folderID = server.GetDocFolder(42), and
                            // folder is cleared. The form then opens in normal mode at that folder
                            // instead of a locked folder.
                            if (long.TryParse(fileID, out long tempID) && tempID > 0)
                            {
                                folderID = this.server.GetDocFolder(tempID);
                                folder = string.Empty;
                            }
                            newDocID = this.server.nextID();
                            Helper.write_log("Next DocID:" + newDocID);
                            SwapDocID(doc, oldDocId, newDocID);
                            ReplaceDocID(doc, newDocID);
                            ReplaceQRCode(doc, newDocID);
                            currentUpload.oldFileID = storedFileID;
                            currentUpload.oldDocNo = oldDocId;
                            currentUpload.DocNo = newDocID;
                            WriteDocumentProperty(doc, Helper.DocNoProperty, newDocID);
                        }
                        else
                        {
                            // A first upload keeps its existing or newly issued number and only
                            // fills the placeholder. oldDocNo is empty, which tells the cancel
                            // path there is nothing to undo.
                            newDocID = GetDocId(doc);
                            ReplaceDocID(doc, newDocID);
                            currentUpload.oldDocNo = "";
                        }
                    }
                    catch (Exception err)
                    {
                        Helper.write_log(err.ToString());
                        return err.ToString();
                    }
                    // The file ID is blanked and saved before upload; the real ID is written back
                    // in Handle_UploadClose on OK, or restored there on cancel.
                    WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                    
                    SaveFile(doc);
                    
                    SOLRIFENProperty property = GetProperty(doc);
                    // The form receives the parent ID separately from the document: the check-out
                    // or stored file ID, not the blanked property.
                    if (!String.IsNullOrEmpty(parentFilter))
                        property.FileID = parentFilter;
                    else if (!string.IsNullOrEmpty(storedFileID))
                        property.FileID = storedFileID;

                    if (promptUpload == null)
                    {
                        promptUpload = new frmUpload("Word", server);
                        promptUpload.UploadClose += Handle_UploadClose;
                    }

                    try
                    {
                        promptUpload.Reset();
                        promptUpload.SetServer(server);
                        promptUpload.RefreshFiles();
                        promptUpload.solrifenProperty = property;
                        promptUpload.GeneratePdf = () => GeneratePDF(doc);
                        promptUpload.OfficeSave = () =>
                        {
                            doc.Save();
                        };
                        promptUpload.SetFile(doc.FullName, string.Empty, title);
                        promptUpload.DialogResult = DialogResult.None;
                        // Mode choice: a locked folder from a create-new sidecar comes first, then
                        // an inbox task, and otherwise normal mode at folderID, which is 0 unless
                        // set above.
                        if (!String.IsNullOrEmpty(folder))
                            promptUpload.InitLockFolderMode(folder);
                        else if (!String.IsNullOrEmpty(inboxId))
                            promptUpload.InitInboxMode(inboxId);
                        else
                            promptUpload.InitNormalMode(folderID);

                        // Update the file id so that win back into window will load the modify file
                        if (title == "Save As" && !string.IsNullOrWhiteSpace(storedFileID))
                            parentFilter = storedFileID;

                        // Everything Handle_UploadClose needs is stored here because the form is
                        // shown modelessly and this method returns before it closes.
                        currentUpload.doc = doc;
                        currentUpload.cantClose = cantClose;
                        currentUpload.needRefresh = need_refresh;
                        currentUpload.folder = folder;
                        currentUpload.inboxId = inboxId;
                        currentUpload.fileID = parentFilter;
                        currentUpload.result = "";
                        currentUpload.finished = false;
                        currentUpload.title = title;
                        
                        promptUpload.BringToFront();
                        promptUpload.IsOpened = true;
                        promptUpload.Show();
                    }
                    catch (Exception err)
                    {
                        Helper.write_log(err.ToString());
                        return err.ToString();
                    }
                }
                Cursor.Current = Cursors.Default;
            }
            return result;
        }


        /// <summary>
        /// Finishes an upload when the form closes. On OK it may re-save the document under the
        /// server-chosen name, writes the new server identity, saves, updates the sidecar, closes
        /// and deletes for plain uploads, and refreshes the web view. On cancel it restores the
        /// previous file ID and document number. Either way it removes the preview PDF, refreshes
        /// the buttons and sets finished.
        /// </summary>
        private void Handle_UploadClose(frmUpload upload, DialogResult dialogResult)
        {
            currentUpload.result = "";

            if (dialogResult == DialogResult.OK)
            {
                // The result is the document path before any SaveAs2 below; a non-empty result is
                // what HandleCloseFile treats as success.
                currentUpload.result = currentUpload.doc.FullName;
                var file = currentUpload.doc.FullName;
                var isFromPlugin = this.isFromPlugin(file);
                // Plain "Upload to eSOLRIFEN" never renames. Other titles move the document to the
                // name the form returns.
                if (!string.IsNullOrEmpty(upload.NewFile) && currentUpload.title != "Upload to eSOLRIFEN")
                {
                    string oldFile = currentUpload.doc.FullName;
                    // Plugin status carries over to the new name. The old file is deleted only if
                    // the file name itself changed, not merely the folder.
                    var isOpeningPlugin = pluginOpenList.Contains(oldFile);
                    currentUpload.doc.SaveAs2(upload.NewFile);
                    if (isOpeningPlugin) 
                        pluginOpenList.Add(upload.NewFile);
                    if (!Path.GetFileName(upload.NewFile).Equals(Path.GetFileName(oldFile)))
                        DeleteFile(oldFile, true);
                }

                if (currentUpload.title == "Save As")
                {
                    // After Save As the document is tracked as plugin-opened, and a .txt sidecar
                    // next to its new name is removed.
                    pluginOpenList.Add(currentUpload.doc.FullName);
                    //Delete Save As from Original editing file, the file was uploaded to new one already
                    try
                    {
                        var file2 = Path.ChangeExtension(currentUpload.doc.FullName, ".txt");
                        if (File.Exists(file2))
                            File.Delete(file2);
                    }
                    catch
                    {
                    }
                }

                //Write FileId to saved file
                WriteDocumentProperty(currentUpload.doc, Helper.FileIDProperty, upload.FileID);
                WriteDocumentProperty(currentUpload.doc, Helper.EncryptedIDProperty, upload.EncryptedID);
                WriteDocumentProperty(currentUpload.doc, Helper.SOLRIFENVer, upload.versionId);
                SaveFile(currentUpload.doc);

                // The form's check-out date is used as the sidecar's check-out time only if the
                // sidecar has none yet.
                SaveFileInfo(currentUpload.doc, upload.CheckoutDate);

                // Only plain uploads close the document, and only when the caller allowed closing.
                // HandleCloseFile passes cantClose true because Word is already closing it.
                if (!currentUpload.cantClose)
                {
                    if (currentUpload.title == "Upload to eSOLRIFEN")
                    {
                        Closing = true;
                        Helper.write_log("Doc close after Upload to eSOLRIFEN");
                        currentUpload.doc.Close(WdSaveOptions.wdDoNotSaveChanges);
                        Closing = false;
                    }
                }
                if (currentUpload.title == "Upload to eSOLRIFEN")
                {
                    // The local file of a plain upload is deleted whether or not the document was
                    // closed here; file still holds the name captured before any rename.
                    DeleteFile(file, false);
                }
                CleanRecentFile();
                
                try
                {
                    Helper.write_log("Need refresh: " + currentUpload.needRefresh.ToString());
                    bool isFromWebdms = webdmsOpenList.Contains(file);
                    // The web view is refreshed only for documents opened from the web list. The
                    // target is the locked folder, else the inbox ID, else the parent file ID.
                    if (currentUpload.needRefresh && isFromWebdms)
                    {
                        if (!String.IsNullOrEmpty(currentUpload.folder))
                            Helper.RefreshWeb(server.ServerURL(), currentUpload.folder, 1000);
                        else if (!string.IsNullOrEmpty(currentUpload.inboxId))
                            Helper.RefreshWeb(server.ServerURL(), currentUpload.inboxId, 1000);
                        else
                            Helper.RefreshWeb(server.ServerURL(), currentUpload.fileID, 1000);
                    }
                }
                catch { }
            }
            else
            {
                WriteDocumentProperty(currentUpload.doc, Helper.FileIDProperty, uploadCancelFileID);
                // A non-empty oldDocNo means a new number was swapped in. The number is swapped
                // back in text, placeholder and QR code, with the old file ID restored, and the
                // file is saved.
                if (currentUpload.oldDocNo != "")
                {
                    WriteDocumentProperty(currentUpload.doc, Helper.FileIDProperty, currentUpload.oldFileID);
                    WriteDocumentProperty(currentUpload.doc, Helper.DocNoProperty, currentUpload.oldDocNo);
                    SwapDocID(currentUpload.doc, currentUpload.DocNo, currentUpload.oldDocNo);
                    ReplaceDocID(currentUpload.doc, currentUpload.oldDocNo);
                    ReplaceQRCode(currentUpload.doc, currentUpload.oldDocNo);
                    SaveFile(currentUpload.doc);
                }

                // 这个函数的返回值是 btnUpload_Click 的 result, 所以这里要改一下
                // 否则 btnUpload_Click 会拿到 FileID 继续往回传出去, 起不到取消 upload button 的作用了
                currentUpload.result = string.Empty;
            }

            try
            {
                if (!String.IsNullOrEmpty(currentUpload.pdfFile))
                    File.Delete(currentUpload.pdfFile);
            }
            catch
            {
            }

            //Ensure the 'Save' icon is updated after changing document name
            handleButton();

            // Restore Cursor
            Cursor.Current = Cursors.Default;

            // Set last so that anything waiting on the upload sees all the updates above.
            currentUpload.finished = true;
        }
        #endregion
        /// <summary>
        /// Offers to convert a .doc file in the working folder to .docx. It saves a copy with the
        /// default format, closes the original, reopens the new file and deletes the old one. It
        /// returns the document to keep using, which is null if the reopen failed twice. Documents
        /// the add-in itself opened from either list are returned unchanged.
        /// </summary>
        public Document HandleOfficeVersion(Document doc)
        {
            try
            {
                if (pluginOpenList.Contains(doc.FullName))
                    return doc;
                if (webdmsOpenList.Contains(doc.FullName))
                    return doc;

                if (!Converting)
                {
                    if (Path.GetExtension(doc.FullName) == ".doc")
                    {
                        // The working folder is the "eSOLRIFEN Working" folder under the user's
                        // Personal folder, with a trailing separator so only files inside it
                        // match.
                        String folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working" + Path.DirectorySeparatorChar);
                        String oldFile = doc.FullName;
                        if (doc.FullName.StartsWith(folder))
                        {
                            if (DialogResult.Yes == MessageBox.Show("Some eSOLRIFEN functions are not available for this earlier version MS Office file, please upgrade it to the latest file format, e.g. xlsx, docx, pptx.", "eSOLRIFEN", MessageBoxButtons.YesNo))
                            {
                                Converting = true;
                                // The final mark is cleared for SaveAs2 and put back on the
                                // reopened document.
                                bool Final = doc.Final;
                                doc.Final = false;
                                string newFile = Path.ChangeExtension(doc.FullName, ".docx");
                                doc.SaveAs2(newFile, FileFormat: WdSaveFormat.wdFormatDocumentDefault);
                                Closing = true;
                                Helper.write_log("Doc close as Converting");
                                doc.Close();
                                Closing = false;
                                application.Visible = true;
                                // Two reopen attempts are made with different arguments. The old
                                // file is deleted only if one of them returned a document.
                                doc = OpenDoc(newFile, 500);
                                if (doc == null) doc = OpenDoc(newFile, 2000);
                                if (doc != null)
                                {
                                    SaveFileInfo(doc);
                                    doc.Final = Final;
                                    DeleteFile(oldFile, false);
                                }
                                Converting = false;
                            }
                        }
                    }
                }

            }
            catch (Exception ee)
            {
                Helper.ErrorOccur(ee);
            }
            return doc;
        }

        /// <summary>
        /// Files opened through the plugin keep their properties; others are brought in line with
        /// their sidecar.
        /// </summary>
        public void UpdateProperty(Document doc)
        {
            if (doc != null)
            {
                if (! isFromPlugin(doc.FullName))
                    UpdateCustomProperty(doc);
            }
        }

        /// <summary>
        /// Folder sidecars clear all four identity properties. Check-out sidecars write the version
        /// and, when no file ID is stored, also the file ID and the document number fetched from
        /// the server. The final mark is lifted for the writes and restored afterwards.
        /// </summary>
        private void UpdateCustomProperty(Document doc)
        {
            if (doc != null)
            {
                bool Final = doc.Final;
                doc.Final = false;
                string ver = "";
                long fileID = 0;
                LocalFileInfo fileInfo = Helper.GetFileInfo(doc.FullName);
                if (fileInfo is { IsFolder: true } && !isFromPlugin(doc.FullName))
                {
                    WriteDocumentProperty(doc, Helper.DocNoProperty, "");
                    WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                    WriteDocumentProperty(doc, Helper.EncryptedIDProperty, "");
                    WriteDocumentProperty(doc, Helper.SOLRIFENVer, "");
                }
                // 如果是文件和任务, 而且信息表里没有读到文件 ID, 那就要在线向 SOLRIFEN 服务器读取刷新
                else if (Helper.isCheckOutEdit(fileInfo, out fileID, out ver))
                {
                    WriteDocumentProperty(doc, Helper.SOLRIFENVer, ver);
                    if (string.IsNullOrEmpty(ReadDocumentProperty(doc, Helper.FileIDProperty)))
                    {
                        WriteDocumentProperty(doc, Helper.FileIDProperty, fileID.ToString());
                        string docNumber = server.GetDocNumberByFileId(fileID, false);
                        WriteDocumentProperty(doc, Helper.DocNoProperty, docNumber);
                    }
                    SaveFile(doc);
                }
                doc.Final = Final;
            }
        }

        /// <summary>
        /// Probes for edit protection by inserting a space at the very start and deleting it. Any
        /// exception means the document is restricted. On success the content is left as it was,
        /// but Word sees an edit.
        /// </summary>
        private bool isRestricted(Document doc)
        {
            Range rng;
            object start, end;
            try
            {
                rng = doc.Content;
                start = WdCollapseDirection.wdCollapseStart;
                rng.Collapse(ref start);
                rng.Text = " ";
                end = Type.Missing;
                rng.Delete(ref end, ref end);
            }
            catch
            {
                return true;
            }
            return false;
        }

        

        /// <summary>
        /// Saves the document, unmarking final for the duration. Unsaved, web or file-URL documents
        /// are saved as .docx under %TEMP%\OfficePlugin\New\Word, keeping their base name; others
        /// are saved in place. Save errors are only logged, and the final mark is restored on both
        /// paths.
        /// </summary>
        private void SaveFile(Document doc)
        {
            Helper.write_log("Save file");
            bool Final = doc.Final;
            doc.Final = false;
            try
            {
                // The same insert-and-delete space edit as isRestricted; its failure on protected
                // documents is ignored so saving still goes ahead.
                Range rng = doc.Content;
                object start = WdCollapseDirection.wdCollapseStart;
                rng.Collapse(ref start);
                rng.Text = " ";
                object end = Type.Missing;
                rng.Delete(ref end, ref end);
            }
            catch{}
            try
            {
                // An empty Path means the document has never been saved. URL paths cannot be
                // written to directly.
                if (doc.Path == "" 
                    || doc.Path.StartsWith("http://") || doc.Path.StartsWith("https://") 
                    || doc.Path.StartsWith("file://"))
                {
                    String filename = Path.GetFileNameWithoutExtension(doc.FullName) + ".docx";
                    String path = Path.Combine(Path.GetTempPath(), "OfficePlugin", "New", "Word");
                    if (!Directory.Exists(path)) Directory.CreateDirectory(path);
                    object filePath = Path.Combine(path, filename);
                    object start = Type.Missing;
                    object all = Type.Missing;
                    doc.SaveAs2(filePath, FileFormat: start, AddToRecentFiles: all, ReadOnlyRecommended: all, EmbedTrueTypeFonts: all, SaveNativePictureFormat: all, SaveFormsData: all, SaveAsAOCELetter: all, Encoding: all, InsertLineBreaks: all, AllowSubstitutions: all, LineEnding: all, AddBiDiMarks: all, CompatibilityMode: all);
                }
                else
                {
                    doc.Save();
                }
            }
            catch(Exception ee)
            {
                Helper.write_log(ee.ToString());
                doc.Final = Final;
                return;
            }

            doc.Final = Final;
            // Saved is set true after a successful save, so Word won't prompt for it.
            doc.Saved = true;
        }

        // Save user task mode and custom property
        private void SaveFileInfo(Document doc, String checkoutDate = "")
        {
            // Properties are synced first, so a check-out document's file ID and version are in
            // place before a new sidecar reads them.
            UpdateProperty(doc);

            String folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working" + Path.DirectorySeparatorChar);
            if (doc.FullName.StartsWith(folder))
            {
                LocalFileInfo fileInfo = new LocalFileInfo();
                String filename = Path.ChangeExtension(doc.FullName, ".txt");

                if (!fileInfo.Load(filename))
                {
                    fileInfo.Filename = filename;
                    fileInfo.FileType = "d";
                    try
                    {
                        fileInfo.Id = Convert.ToInt32(ReadDocumentProperty(doc, Helper.FileIDProperty));
                    }
                    catch
                    {
                    }
                    try
                    {
                        fileInfo.Version = ReadDocumentProperty(doc, Helper.SOLRIFENVer);
                    }
                    catch
                    {
                    }
                }
                fileInfo.ModifyTime = DateTime.Now;
                // Example: a new sidecar with checkoutDate "" fails the parse, so CheckoutTime
                // takes the ModifyTime just set.
                if (fileInfo.CheckoutTime.Equals(DateTime.MinValue))
                {
                    DateTime outdatetime;
                    if (DateTime.TryParse(checkoutDate, out outdatetime))
                        fileInfo.CheckoutTime = outdatetime;
                    else
                        fileInfo.CheckoutTime = fileInfo.ModifyTime;
                }

                fileInfo.Save(filename);
            }
        }

        
        /// <summary>
        /// Writes every custom property as name:value to the log; any error is logged instead.
        /// </summary>
        private void LogDocumentProperties(Document doc)
        {
            try
            {
                Helper.write_log("LogDocumentProperties");
                DocumentProperties properties = (DocumentProperties)doc.CustomDocumentProperties;
                foreach(DocumentProperty docproperty1 in properties)
                {
                    Helper.write_log(String.Format("{0}:{1}", docproperty1.Name, docproperty1.Value));
                }
            }
            catch(Exception ee)
            {
                Helper.write_log(ee.ToString());
            }
        }

        /// <summary>
        /// Returns the value of the first custom property with this exact name as text. It returns
        /// null when no property has the name or when reading the properties throws.
        /// </summary>
        private string ReadDocumentProperty(Document doc, string propertyName)
        {
            try
            {
                DocumentProperties properties = (DocumentProperties)doc.CustomDocumentProperties;
                foreach (DocumentProperty docproperty1 in properties)
                {
                    if (docproperty1.Name == propertyName)
                        return docproperty1.Value.ToString();
                }
            }
            catch (Exception ee)
            {
                Helper.write_log(ee.ToString());
            }
            return null;
        }

        /// <summary>
        /// Replaces rather than updates: an existing property of that name is deleted and re-added
        /// as a string property, not linked to content.
        /// </summary>
        private void WriteDocumentProperty(Document doc, string propertyName, string propertyValue)
        {
            DocumentProperties properties = (DocumentProperties)doc.CustomDocumentProperties;
            if (ReadDocumentProperty(doc, propertyName) != null) 
            {
                properties[propertyName].Delete();
            }
            properties.Add(propertyName, false, MsoDocProperties.msoPropertyTypeString, propertyValue);
        }

        /// <summary>
        /// Returns the document number in this order. First comes the DocNo property, unless the
        /// sidecar is a folder. Next is the number cached in the sidecar. Last is a new number from
        /// the server, written to the property and appended to the sidecar when one exists. Each
        /// call without a cached or stored number uses up one server number.
        /// </summary>
        private String GetDocId(Document doc)
        {
            LocalFileInfo localFileInfo = Helper.GetFileInfo(doc.FullName);
            if (localFileInfo is { IsFolder: true }) // Not == null but is {}, then type must be LocalFileInfo.
            { }
            else
            {
                string docNo = ReadDocumentProperty(doc, Helper.DocNoProperty);
                if (!String.IsNullOrEmpty(docNo))
                    return docNo;
            }

            String ret = "";
            if (localFileInfo == null || String.IsNullOrEmpty(localFileInfo.NewDocID))
            {
                ret = server.nextID();
                Helper.write_log("Next DocID:" + ret);
                WriteDocumentProperty(doc, Helper.DocNoProperty, ret);
                if (localFileInfo != null)
                {
                    localFileInfo.NewDocID = ret;
                    localFileInfo.AppendLine(ret);
                }
            }
            else
                ret = localFileInfo.NewDocID;
            return ret;
        }

        /// <summary>
        /// Replaces every whole-word occurrence of the server's placeholder text with the number.
        /// It adds a QR code only when something was replaced and none is present yet. Restricted
        /// documents are skipped.
        /// </summary>
        private void ReplaceDocID(Document doc, string nextID)
        {
            Cursor currentCursor = Cursor.Current;
            using (new TimeLogger("ReplaceDocID:" + doc.Name)
            )
            {
                try
                {
                    if (isRestricted(doc)) return;
                    Cursor.Current = Cursors.WaitCursor;
                    try
                    {
                        bool isFound = doc.Content.Find.Execute(FindText: server.placeHolderPattern,
                            MatchCase: false,
                            MatchWholeWord: true,
                            MatchWildcards: false,
                            MatchSoundsLike: false,
                            MatchAllWordForms: false,
                            Forward: true,
                            Wrap: 1,
                            Format: false,
                            ReplaceWith: nextID,
                            Replace: WdReplace.wdReplaceAll);

                        // HaveQRCode is checked first, so a document that already has a QR shape
                        // gets no second one.
                        if (!HaveQRCode(doc) && isFound)
                            InsertQRCode(doc, nextID, null);
                    }
                    catch (Exception ee)
                    {
                        Helper.write_log(ee.Message);
                        Helper.write_log(ee.StackTrace);
                    }
                }
                catch (Exception ee)
                {
                    Helper.ErrorOccur(ee);
                }
            }
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Removes Word recent-file entries whose file no longer exists or that point into the
        /// working folder; any error stops the pass quietly.
        /// </summary>
        private void CleanRecentFile()
        {
            try
            {
                foreach (RecentFile file in this.application.RecentFiles)
                {
                    var fullPath = Path.Combine(file.Path, file.Name);
                    //clean file in eSOLRIFEN Working Folder
                    //clean file not exist
                    if (!File.Exists(fullPath) || fullPath.StartsWith(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working")))
                    {
                        file.Delete();
                    }
                }
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Plain-text replace-all of the old number with the new one. Unlike ReplaceDocID,
        /// whole-word matching is off, so the old number is also replaced inside longer strings.
        /// </summary>
        private void SwapDocID(Document doc, string oldID, string nextID)
        {
            doc.Content.Find.Execute(FindText: oldID,
                MatchCase: false,
                MatchWholeWord: false,
                MatchWildcards: false,
                MatchSoundsLike: false,
                MatchAllWordForms: false,
                Forward: true,
                Wrap: 1,
                Format: false,
                ReplaceWith: nextID,
                Replace: WdReplace.wdReplaceAll);
        }

        /// <summary>
        /// Returns at once while the check-out callback is opening a file; no other work follows in
        /// either case.
        /// </summary>
        public void HandleSave(Document doc)
        {
            if (Opening) return;
        }

        /// <summary>
        /// Returns whether a shape name matches the configured regex, falling back to the built-in
        /// pattern when none is configured.
        /// </summary>
        private bool QrShapeIsPattern(String name)
        {
            String pattern = Config.Load().ShapeRegex;
            // Shape names made by DrawQrCode are "PRIDEVEX_PLUGIN" plus a 15-digit yyMMddHHmmssfff
            // stamp, e.g. PRIDEVEX_PLUGIN240131235959123, which this default pattern matches.
            if (String.IsNullOrWhiteSpace(pattern))
                pattern = @"(PRIDEVEX)(_PLUGIN)?[0-9]{15}";
            return System.Text.RegularExpressions.Regex.IsMatch(name, pattern);
        }

        /// <summary>
        /// Generates the QR image for the number and places it on the page. The anchor comes from
        /// the position argument or the first line found outside a table. The user's selection is
        /// restored afterwards. Returns the new shape, or null if no image could be made.
        /// </summary>
        private Shape InsertQRCode(Document doc, String docID, QrShapePosition position)
        {
            using (new TimeLogger("InsertQRCode:" + doc.Name))
            {
                Range range = application.Selection.Range;
                int count = 0;
                object what = WdGoToItem.wdGoToLine;
                object which = WdGoToDirection.wdGoToFirst;
                object count2 = count;
                object missing = Type.Missing;

                // The selection is moved with GoTo, which is why the original range is saved above
                // and reselected at the end.
                Range rng = application.Selection.GoTo(ref what, ref which, ref count2, ref missing);
                Range rng2 = rng;
                // Steps the line count forward while the range lies in a table, up to 30 steps.
                // Example: if every try up to 30 is still in a table, the first position rng is
                // used instead.
                while (rng2.Tables.Count > 0 && count < 30)
                {
                    count = count + 1;
                    object number = Type.Missing;
                    object count3 = count;
                    rng2 = application.Selection.GoTo(ref what, ref which, ref count3, ref number);
                }
                if (count >= 30)
                    rng2 = rng;

                Shape shape = null;
                var imgPath = GenQrCode(docID);
                if (!String.IsNullOrEmpty(imgPath) && File.Exists(imgPath))
                {
                    var anchor = position?.Anchor ?? rng2;
                    shape = DrawQrCode(doc, imgPath, anchor);
                }
                try
                {
                    object rangeStart = range.Start;
                    object rangeEnd = range.End;
                    doc.Range(ref rangeStart, ref rangeEnd).Select();
                }
                catch { }
                return shape;
            }
        }

        /// <summary>
        /// Saves the server's QR bitmap as "&lt;code&gt;.bmp" in the temp folder and returns its
        /// path. Any failure returns an empty string, which makes InsertQRCode skip the drawing.
        /// </summary>
        private String GenQrCode(String code)
        {
            try
            {
                Bitmap bitmap = server.GetQRcode(code);
                String path = Path.Combine(Path.GetTempPath(), code + ".bmp");
                bitmap.Save(path);
                return path;
            }
            catch
            {
            }
            return string.Empty;
        }

        /// <summary>
        /// Adds the image as a square picture, linked and also saved in the document, then
        /// positions it from the margins. Size defaults to 55 points and position to 5 cm. Each is
        /// kept if the server value does not parse. Any failure returns the shape as far as it was
        /// built, or null.
        /// </summary>
        private Shape DrawQrCode(Document doc, String path, object anchor = null)
        {
            Shape shape = null;
            try
            {
                float width = 55, height = 55;
                try
                {
                    // The server size is taken as points directly, while the X/Y values below are
                    // centimetres converted to points.
                    height = width = float.Parse(server.QRCodeSize);
                }
                catch { }
                shape = doc.Shapes.AddPicture(FileName: path, LinkToFile: true, SaveWithDocument: true, Left: 0, Top: 0, Width: width, Height: height, Anchor: anchor ?? Type.Missing);

                float x = 5, y = 5;
                try
                {
                    x = float.Parse(server.QRCodePositionX);
                    y = float.Parse(server.QRCodePositionY);
                }
                catch { }
                shape.RelativeVerticalPosition = WdRelativeVerticalPosition.wdRelativeVerticalPositionTopMarginArea;
                shape.RelativeHorizontalPosition = WdRelativeHorizontalPosition.wdRelativeHorizontalPositionLeftMarginArea;

                // Example: y = 5 becomes CentimetersToPoints(5), about 141.7 points below the top
                // margin area.
                shape.Top = application.CentimetersToPoints(y);
                shape.Left = application.CentimetersToPoints(x);

                // Names and alt texts use the timestamp form that QrShapeIsPattern's default regex
                // matches.
                shape.Name = "PRIDEVEX_PLUGIN" + DateTime.Now.ToString("yyMMddHHmmssfff");
                shape.AlternativeText = "PRIDEVEX_PLUGIN" + DateTime.Now.ToString("yyMMddHHmmssfff");
            }
            catch
            {
            }

            return shape;
        }

        /// <summary>
        /// Runs when a document is about to close and asks the user what to do with a
        /// server-related file. It returns true to stop the close and false to let it continue.
        /// Closes started by the add-in, null documents, unsupported formats and plain local files
        /// return false without prompting.
        /// </summary>
        public bool HandleCloseFile(Document doc)
        {
            if (this.Closing) return false;
            if (doc == null) return false;
            Config config = Config.Load();
            if (!config.GetWordExts().Contains(Path.GetExtension(doc.FullName).ToUpper())) return false;

            Helper.write_log("HandleCloseFile: " + doc.FullName);
            // check file role
            String mode = "normal";
            bool continueClose = true;

            LocalFileInfo fileInfo = Helper.GetFileInfo(doc.FullName);
            bool isLocal = false;
            long id;
            string checkoutVer;
            // These checks run in sequence, so a later matching role overrides an earlier one.
            if (Helper.isCreateNew(fileInfo, out id))
                mode = "create";
            if (Helper.isCheckOutEdit(fileInfo, out id, out checkoutVer))
                mode = "checkout";
            if (Helper.isInboxTask(fileInfo, out id))
                mode = "inbox";
            String fileID = String.Empty,
                ver = String.Empty,
                docId = String.Empty; // DocNumber

            // Folder sidecars ignore the document properties, which leaves all three values empty.
            if (fileInfo == null || !fileInfo.IsFolder)
            {
                fileID = ReadDocumentProperty(doc, Helper.FileIDProperty);
                ver = ReadDocumentProperty(doc, Helper.SOLRIFENVer);
                docId = ReadDocumentProperty(doc, Helper.DocNoProperty);
            }

            isLocal = String.IsNullOrEmpty(fileID) && String.IsNullOrEmpty(ver) && String.IsNullOrEmpty(docId);
            // Document or workflow sidecars decide by ID alone: a positive ID means checkout,
            // otherwise create.
            if (fileInfo is { IsDocument: true } or { IsWorkflow: true })
                mode = fileInfo.Id > 0 ? "checkout" : "create";
            // Ad hoc, since the info is not inside
            if (!isLocal && (mode == "normal" || mode == "create"))
            {
                // Example: no sidecar, FileID "123" and version "2" give isLocal false and mode
                // normal, so mode becomes checkout; with an empty FileID but a DocNo set, it
                // becomes create.
                mode = String.IsNullOrEmpty(fileID) ? "create" : "checkout";
            }
            if (fileInfo != null && mode != "normal")
                isLocal = false;

            // Files under the special folder are always handled even without any identity.
            if (isLocal && doc.FullName.StartsWith(Helper.GetSpecialFolder()))
                isLocal = false;
            Helper.write_log($"isLocal document:{isLocal}");
            Helper.write_log("Check document Mode:" + mode);
            if (!isLocal)
            {
                // Unsaved changes are saved before prompting so that check-in or upload sends the
                // current content.
                if (!doc.Saved)
                {
                    try
                    {
                        Helper.write_log("save file");
                        doc.Save();
                    }
                    catch (Exception ee)
                    {
                        Helper.write_log(ee.ToString());
                    }
                }
                // Store upload/checkIn result
                String result = String.Empty;
                bool canclePrompt = false;
                using (var prompt = new frmPrompt("Please select which action for " + Path.GetFileName(doc.FullName), mode))
                {
                    prompt.ShowDialog();
                    result = prompt.result;
                }

                if (result == "CheckIn")
                {
                    // dontClose keeps btnCheckIn_Click from closing the document itself, since
                    // Word is closing it; an empty returned ID cancels the close.
                    String fileId = btnCheckIn_Click(doc, dontClose: true);
                    if (String.IsNullOrEmpty(fileId))
                        continueClose = false;
                    canclePrompt = true;
                }
                else if (result == "SaveAs")
                {
                    btnUpload_Click(doc, "Save As", false);

                    // Save As always cancels this close, because the upload form is modeless and
                    // its outcome is not known yet.
                    continueClose = false;
                }
                else if (result == "Upload")
                {
                    // Pumps messages until the upload form closes. If btnUpload_Click returned
                    // before creating a new UploadObject, the reference is unchanged and the
                    // result counts as empty, which cancels the close.
                    var previousUpload = currentUpload;
                    btnUpload_Click(doc, "Upload to eSOLRIFEN", true);
                    while (promptUpload is { IsOpened: true })
                        System.Windows.Forms.Application.DoEvents();
                    var path = currentUpload == previousUpload ? String.Empty : currentUpload.result;
                    Helper.write_log("Inside Upload, result = " + path);

                    if (String.IsNullOrEmpty(path))
                        continueClose = false;
                    else
                        doc.Saved = true;
                }
                else if (result == "Close")
                {
                    // Read-only or final documents are closed without writing the file or the
                    // sidecar.
                    if (!IsReadyOnly(doc))
                    {
                        SaveFile(doc);
                        SaveFileInfo(doc);
                    }

                    canclePrompt = true;
                    handleButton(null);
                }
                else if (result == "Discard")
                {
                    // Discard releases the server lock for the stored file ID before deleting the
                    // local copy.
                    if (!String.IsNullOrEmpty(fileID))
                        server.UnlockDoc(Convert.ToInt32(fileID));
                    
                    
                    string file = doc.FullName;
                    DeleteFile(file);
                    if (mode == "checkout")
                    {
                        bool isFromWebdms = webdmsOpenList.Contains(file);
                        if (!String.IsNullOrEmpty(docId) && isFromWebdms)
                        {
                            Helper.RefreshWeb(server.ServerURL(), docId, 1000);
                        }
                    }

                    canclePrompt = true;
                    handleButton(null);
                }
                else if (result == "Cancel")
                {
                    return true;
                }

                // Check-in, Close and Discard also hide an upload form that was left open.
                if (canclePrompt && promptUpload is { IsOpened: true })
                {
                    promptUpload.Hide();
                }
            }
            return !continueClose;
        }

        /// <summary>
        /// Copies the stored document number and file ID into a new property object; each is null
        /// when not set.
        /// </summary>
        public SOLRIFENProperty GetProperty(Document doc)
        {
            SOLRIFENProperty property = new SOLRIFENProperty();
            property.DocNo = ReadDocumentProperty(doc, Helper.DocNoProperty);
            property.FileID = ReadDocumentProperty(doc, Helper.FileIDProperty);
            return property;
        }

        /// <summary>
        /// Ignores blank names and refuses URL-style paths. Other files are passed to
        /// Helper.DeleteSOLRIFENFile with the always flag, and exceptions are only logged.
        /// </summary>
        private void DeleteFile(string file, bool always = false)
        {
            try
            {
                if (String.IsNullOrWhiteSpace(file))
                    return;
                Helper.write_log("Delete " + file);
                if (file.StartsWith("http://") || file.StartsWith("https://") || file.StartsWith("file://"))
                {
                    Helper.write_log("Reject delete file because it is a network file.");
                    return;
                }
                Helper.DeleteSOLRIFENFile(file, always);
            }
            catch (Exception ee)
            {
                Helper.write_log(ee.Message);
                Helper.write_log(ee.StackTrace);
            }
        }

        /// <summary>
        /// Blocks the calling thread for one second before resetting the cursor.
        /// </summary>
        public void HideCursor()
        {
            Thread.Sleep(1000);
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Returns false if any open document's full path contains "dmsviewer", matched without
        /// regard to case.
        /// </summary>
        public bool CanHandle(Documents docs)
        {
            foreach (Document doc in docs)
            {
                if (Path.GetFullPath(doc.FullName).ToLower().Contains("dmsviewer"))
                    return false;
            }
            return true;
        }

        public bool CanHandle(Document doc)
        {
            if (Path.GetFullPath(doc.FullName).ToLower().Contains("dmsviewer"))
                return false;
            return true;
        }

        /// <summary>
        /// Treats documents marked as final the same as read-only ones.
        /// </summary>
        public bool IsReadyOnly(Document doc)
        {
            if (doc.ReadOnly || doc.Final)
                return true;
            return false;
        }

        /// <summary>
        /// Blocks previews for password-protected documents and for files larger than the server
        /// limit; a size equal to the limit is allowed.
        /// </summary>
        public bool ShouldGeneratePDF(Document doc)
        {
            if (doc.HasPassword)
                return false;
            if (Helper.GetFileSize(doc.FullName).CompareTo(Convert.ToDouble(server.PreviewFileSizeLimit)) > 0)
                return false;
            return true;
        }

        /// <summary>
        /// Exports a PDF preview to a temp path when previews are enabled in the config, the
        /// document has no password, the file exists and is within the size limit. The path is also
        /// stored in currentUpload so Handle_UploadClose deletes it. Any failure or skip returns an
        /// empty string.
        /// </summary>
        private string GeneratePDF(Document doc)
        {
            using (new TimeLogger("GeneratePDF:" + doc.Name)
            )
            {
                try
                {
                    Config config = Config.Load();
                    if (config.GeneratePreview)
                    {
                        bool result = true;
                        if (result && doc.HasPassword)
                            result = false;
                        if (result)
                        {
                            if (File.Exists(doc.FullName) && !(Helper.GetFileSize(doc.FullName).CompareTo(Convert.ToDouble(server.PreviewFileSizeLimit)) > 0))
                            {
                                string path = Helper.GetTempPDF();
                                object filePath = path;
                                object format = WdSaveFormat.wdFormatPDF;
                                object all = Type.Missing;
                                doc.SaveAs2(filePath, FileFormat: format, AddToRecentFiles: all, ReadOnlyRecommended: all, EmbedTrueTypeFonts: all, SaveNativePictureFormat: all, SaveFormsData: all, SaveAsAOCELetter: all, Encoding: all, InsertLineBreaks: all, AllowSubstitutions: all, LineEnding: all, AddBiDiMarks: all, CompatibilityMode: all);
                                if (currentUpload != null)
                                    currentUpload.pdfFile = path;
                                return path;
                            }
                        }
                    }
                }
                catch (Exception ee)
                {
                    Helper.write_log(ee.ToString());
                }

                return String.Empty;
            }
        }
    }
}
