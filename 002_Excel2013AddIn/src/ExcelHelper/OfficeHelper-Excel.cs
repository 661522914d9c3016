/*
 * Connects open Excel workbooks to a document server: it opens checked-out files, checks them in,
 * uploads new ones, stamps document numbers and QR pictures into sheets, and points external links
 * at server URLs. Each workbook's server identity is kept in four custom document properties, plus
 * a .txt info file beside files in the working folder under Documents; handleButton reads both to
 * decide which ribbon buttons are enabled. Uploads are modeless: btnUpload_Click fills the shared
 * currentUpload object and shows promptUpload, and Handle_UploadClose later finishes or rolls back
 * the upload from that object. The Opening, Closing and Converting flags mark stretches where the
 * add-in itself opens, closes or converts a workbook, so handlers such as HandleCloseFile and
 * HandleSave can skip those events. A history.txt file maps local paths to file IDs so links
 * between workbooks can be rewritten.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Windows.Forms;
using System.IO;
using System.Diagnostics;
using System.Reflection;
using System.Drawing;
using System.Text.RegularExpressions;

using SOLRIFEN.Interface;
using Microsoft.Office.Core;
using System.Runtime.CompilerServices;
using System.Threading;
using Excel = Microsoft.Office.Interop.Excel;

namespace ExcelHelper
{
    public partial class OfficeHelper
    {
        /// <summary>
        /// One server connection shared by every action in this class; each action calls
        /// server.Connect(false) before it talks to the server.
        /// </summary>
        protected SOLRIFENServer server = new SOLRIFENServer();
        /// <summary>
        /// Created on the first Open click and reused afterwards; btnOpen_Click resets it and
        /// refills its open-file list before each show.
        /// </summary>
        protected frmCheckOut promptCheckOut = null;
        /// <summary>
        /// Created on the first upload and reused; its UploadClose event is subscribed only when it
        /// is created, so Handle_UploadClose is attached once.
        /// </summary>
        protected frmUpload promptUpload = null;
        /// <summary>
        /// FileID property value read when the upload dialog was set up; Handle_UploadClose writes
        /// it back when the dialog closes without OK.
        /// </summary>
        string uploadCancelFileID = string.Empty;
        /// <summary>
        /// The Excel instance every method here works against; it must be assigned before any
        /// button or event handler runs.
        /// </summary>
        public Microsoft.Office.Interop.Excel.Application application = null;
        /// <summary>
        /// True while the open callback is stamping and saving a workbook; HandleSave returns at
        /// once while it is set.
        /// </summary>
        public bool Opening = false;
        /// <summary>
        /// True while this class closes a workbook itself; HandleCloseFile returns false
        /// immediately so no action prompt appears for that close.
        /// </summary>
        public bool Closing = false;
        /// <summary>
        /// True during .xls to .xlsx conversion, so HandleOfficeVersion does not start a second
        /// conversion when the converted file is reopened.
        /// </summary>
        public bool Converting = false;

        /// <summary>
        /// State of the current upload, shared between btnUpload_Click, which replaces it on each
        /// call, and Handle_UploadClose, which reads it; HandleCloseFile compares references to
        /// tell whether a new upload started.
        /// </summary>
        UploadObject currentUpload = null;
        /// <summary>
        /// Set after a successful upload and cleared after a checkout open; while true,
        /// UpdateProperty leaves the custom properties alone.
        /// </summary>
        public bool hasUploaded = false;
        /// <summary>
        /// Full paths of workbooks opened through the checkout dialog outside template mode;
        /// isFromPlugin and RemovePluginList match entries by prefix, HandleOfficeVersion by exact
        /// path.
        /// </summary>
        public List<string> pluginOpenList = new List<string>();
        /// <summary>
        /// Paths of workbooks opened by the web client; this class only reads it, to skip
        /// conversion and to decide whether to refresh the web page after check-in, upload or
        /// discard.
        /// </summary>
        public List<string> webdmsOpenList = new List<string>();
        /// <summary>
        /// Tries a silent connection (no login window); the outcome is not used.
        /// </summary>
        public void Connect()
        {
            bool loginSuccessful = server.Connect(showlogin: false);
        }
        /// <summary>
        /// Shows the settings dialog modally against the shared server connection.
        /// </summary>
        public void btnSetting_Click()
        {
            frmSetting settingForm = new frmSetting(server);
            settingForm.ShowDialog();
            if (settingForm.SessionChanged)
            {

            }
            return;
        }
        /// <summary>
        /// Refreshes the buttons for the active workbook, or for the no-document state when no
        /// workbook can be reached.
        /// </summary>
        void handleButton()
        {
            try
            {
                // If reading Worksheets throws, the empty catch lets control fall through to
                // handleButton(null).
                if (application.Worksheets.Count > 0)
                {
                    handleButton(application.ActiveWorkbook);
                    return;
                }

            }
            catch
            {

            }
            handleButton(null);
        }
        /// <summary>
        /// Sets the ribbon buttons from the workbook's state; the log tags A to F name the states.
        /// A: no workbook, only Open and Check Out. B: info file marks a new document or inbox
        /// task, upload allowed. C: info file marks a checked-out edit, check-in allowed. D: no
        /// info file but both FileID and version properties set, check-in allowed. E/F: any other
        /// case, decided only by whether FileID is set.
        /// </summary>
        public void handleButton(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            try
            {
                // With no argument the active workbook is used; any COM error while reading it
                // leaves doc null and the A state is applied.
                if (doc == null) doc = application.ActiveWorkbook;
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
                btnCheckIn.Enabled = false;
                btnSaveAs.Enabled = false;
                btnUpload.Enabled = false;
                btnDocNo.Enabled = false;
                btnLink.Enabled = false;
            }
            else
            {
                bool hasChange = true;
                string FileId = ReadDocumentProperty(doc, Helper.FileIDProperty);
                string SOLRIFENVer = ReadDocumentProperty(doc, Helper.SOLRIFENVer);
                // True when either the FileID or the SOLRIFENVer property is missing.
                bool isAccessSOLRIFEN = string.IsNullOrEmpty(FileId) || string.IsNullOrEmpty(SOLRIFENVer);
                // A null result means no local info record exists for this path, which routes the
                // decision to the property-only branch below.
                LocalFileInfo localFileInfo = Helper.GetFileInfo(doc.FullName);
                if (localFileInfo != null)
                {
                    long localFileId;
                    // Both helpers write the same out variable; only their boolean result matters
                    // here.
                    if (Helper.isCreateNew(doc.FullName, out localFileId) || Helper.isInboxTask(doc.FullName, out localFileId))
                    {
                        Helper.write_log("handleButton:B");
                        btnOpen.Enabled = false;
                        btnCheckOut.Enabled = false;
                        btnUpload.Enabled = true;
                        btnCheckIn.Enabled = false;
                        btnSaveAs.Enabled = false;
                        btnDocNo.Enabled = true;
                        hasChange = false;
                    }
                    else
                    {
                        string checkoutVer;
                        if (Helper.isCheckOutEdit(doc.FullName, out localFileId, out checkoutVer))
                        {
                            Helper.write_log("handleButton:C");
                            btnOpen.Enabled = false;
                            btnCheckOut.Enabled = false;
                            btnUpload.Enabled = false;
                            btnCheckIn.Enabled = true;
                            btnSaveAs.Enabled = true;
                            btnDocNo.Enabled = true;
                            hasChange = false;
                        }
                    }
                }
                else
                {
                    // D applies only when both properties are present; a workbook with FileID but
                    // no version falls through to E.
                    if (!isAccessSOLRIFEN)
                    {
                        Helper.write_log("handleButton:D");
                        btnOpen.Enabled = false;
                        btnCheckOut.Enabled = false;
                        btnUpload.Enabled = false;
                        btnCheckIn.Enabled = true;
                        btnSaveAs.Enabled = true;
                        btnDocNo.Enabled = true;
                        hasChange = false;
                    }
                }
                // Still true when the info file matched none of its states, or when there is no
                // info file and a property is missing. Example: no info file, FileID "123", empty
                // version gives state E.
                if (hasChange)
                {
                    if (!string.IsNullOrEmpty(FileId))
                    {
                        // Update checkin,checkout button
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
                        // Update checkin,checkout button
                        btnOpen.Enabled = true;
                        btnCheckOut.Enabled = true;
                        btnUpload.Enabled = true;
                        btnCheckIn.Enabled = false;
                        btnSaveAs.Enabled = false;
                        btnDocNo.Enabled = true;
                    }
                }
                // Link is enabled for any open workbook; whether it actually has a server ID is
                // checked later in btnLink_Click.
                btnLink.Enabled = true;
            }
        }

        /// <summary>
        /// Reloads the config on each call and compares the extension with its leading dot,
        /// uppercased, e.g. "Book1.xlsx" becomes ".XLSX", against the configured Excel extensions.
        /// </summary>
        bool IsSupported(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            Config config = Config.Load();
            string ext = System.IO.Path.GetExtension(doc.FullName).ToUpper();
            return config.GetExcelExts().Contains(ext);
        }
        /// <summary>
        /// Removes only the first entry starting with the given path, so duplicate entries from
        /// repeated opens stay in the list.
        /// </summary>
        public void RemovePluginList(string file)
        {
            var item = pluginOpenList.Where(x => x.StartsWith(file)).FirstOrDefault();
            if (item != null)
                pluginOpenList.Remove(item);
        }
        /// <summary>
        /// Prefix match, so an entry "C:\W\a.xlsx.bak" would also count as a match for
        /// "C:\W\a.xlsx".
        /// </summary>
        bool isFromPlugin(string file)
        {
            if (pluginOpenList.Any(x => x.StartsWith(file)))
                return true;
            else
                return false;
        }
        /// <summary>
        /// Connects, then shows the checkout dialog modelessly; the real open work runs later in
        /// the OnCheckout callback, when the user picks a file. If the connection fails, nothing is
        /// shown and only the cursor is restored.
        /// </summary>
        public void btnOpen_Click(bool isTemplate)
        {
            Helper.write_log(string.Format("Excel.btnOpen_Click:{0}", isTemplate));
            Cursor cur = Cursor.Current;
            Cursor.Current = Cursors.WaitCursor;
            if (server.Connect(false))
            {
                Cursor.Current = Cursors.Default;
                if (promptCheckOut == null)
                {
                    promptCheckOut = new frmCheckOut("Excel", server);
                }
                promptCheckOut.Reset();
                promptCheckOut.openedFile.Clear();
                // Gives the dialog the full path of every workbook Excel already has open.
                foreach (Microsoft.Office.Interop.Excel.Workbook workbook in application.Workbooks)
                    promptCheckOut.openedFile.Add(workbook.FullName);
                promptCheckOut.DialogResult = DialogResult.None;
                if (isTemplate)
                    promptCheckOut.initTemplateMode();
                else
                    promptCheckOut.initNormalModel();
                // Runs on each checkout the user confirms: opens the file, may convert it, stamps
                // or clears the identity properties, saves, writes the info file and refreshes the
                // buttons.
                promptCheckOut.OnCheckout = () =>
                {
                        try
                        {
                            Helper.write_log("FileToOpen:" + promptCheckOut.FileToOpen);
                            // Opening stays set through stamping and saving so HandleSave returns
                            // early for the saves made here.
                            Opening = true;
                            string path = promptCheckOut.FileToOpen;
                            var doc = application.Workbooks.Open(path);
                            // The path is added to pluginOpenList only after this call, so a .xls
                            // in the working folder can still be offered for conversion here; a
                            // null result means the converted file could not be reopened.
                            doc = HandleOfficeVersion(doc);
                            if(doc == null)
                            {
                                return;
                            }
                            // On a first open, server files get the dialog's number, ID, encrypted
                            // ID and version; files from the template folder get all four blanked
                            // so they start as new documents.
                            if (promptCheckOut.reOpen == false)
                            {
                                if (promptCheckOut.fromTemplateFolder == false)
                                {
                                    if (!isTemplate)
                                        pluginOpenList.Add(path);
                                    WriteDocumentProperty(doc, Helper.DocNoProperty, promptCheckOut.DocumentNo);
                                    WriteDocumentProperty(doc, Helper.FileIDProperty, promptCheckOut.FileID);
                                    WriteDocumentProperty(doc, Helper.EncryptedIDProperty, promptCheckOut.EncryptedID);
                                    WriteDocumentProperty(doc, Helper.SOLRIFENVer, promptCheckOut.SOLRIFENVer);
                                }
                                else
                                { //fromTemplateFolder
                                    WriteDocumentProperty(doc, Helper.DocNoProperty, "");
                                    WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                                    WriteDocumentProperty(doc, Helper.EncryptedIDProperty, "");
                                    WriteDocumentProperty(doc, Helper.SOLRIFENVer, "");
                                }

                            }
                            // Template mode blanks DocNo and FileID again after the stamping
                            // above, so a template keeps only the encrypted ID and version from
                            // the dialog.
                            if (isTemplate)
                            {
                                WriteDocumentProperty(doc, Helper.DocNoProperty, "");
                                WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                            }
                            // Properties are saved before SaveFileInfo runs, because a newly
                            // created info file takes its Id and Version from those properties.
                            SaveFile(doc);
                           SaveFileInfo(doc); //LocalFileInfo
                            handleButton(doc);
                            Opening = false;
                            hasUploaded = false;

                        }
                        catch (Exception ex)
                        {
                            Helper.ErrorOccur(ex);
                        }
                };
                // IsOpened is set before Show so other code can tell the dialog is up.
                promptCheckOut.IsOpened = true;
                promptCheckOut.Show();
            }
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Rewrites history-known links only when the server is reachable; returns false without
        /// touching the workbook otherwise.
        /// </summary>
        public bool ReplaceLinkDoc(Microsoft.Office.Interop.Excel.Workbook doc, Microsoft.Office.Interop.Excel.Workbooks books)
        {
            if (server.Connect(false))
            {
                return ReplaceLink(doc, books);
            }
            return false;
        }
        /// <summary>
        /// Checks in the workbook and returns its file ID, or "" when the format is unsupported,
        /// the file is read-only, no server ID is found, the server is unreachable or the dialog is
        /// cancelled. On OK with FileToUpload cleared, the local copy is closed (unless dontClose)
        /// and deleted. HandleCloseFile passes dontClose true.
        /// </summary>
        public string btnCheckIn_Click(Microsoft.Office.Interop.Excel.Workbook doc, Microsoft.Office.Interop.Excel.Workbooks books, bool dontClose = false)
        {
            Helper.write_log("Check in file");
            // With no workbooks open there is nothing to check in.
            if (application.Workbooks.Count == 0) return string.Empty;

            string id = "";
            string version = "";
            bool isCheckOutEdit = false;
            if (!IsSupported(doc))
            {
                MessageBox.Show(
                    "This file format cannot be supported by eSOLRIFEN Plug-in. Please save it in local drive and make use of “drag and drop” to either upload a new document or check in a new version.",
                    "eSOLRIFEN");
                return string.Empty;
            }
            if (IsReadyOnly(doc))
            {
                MessageBox.Show(
                    "This document is “Read Only”. To proceed, you have to save this document to a local drive first, e.g. Desktop",
                    "eSOLRIFEN");
                return "";
            }
            var localFileInfo = Helper.GetFileInfo(doc.FullName); long fileId; string checkoutVer;
            // The info file's checkout ID and version take priority over the FileID property.
            if (Helper.isCheckOutEdit(localFileInfo, out fileId, out checkoutVer))
            {
                id = fileId.ToString();
                version = checkoutVer; isCheckOutEdit = true;
            }
            else if (!string.IsNullOrEmpty(ReadDocumentProperty(doc, Helper.FileIDProperty)))
            {
                id = ReadDocumentProperty(doc, Helper.FileIDProperty);
            }
            // Version falls back to the property when the info file did not supply one.
            if (string.IsNullOrEmpty(version)) version = ReadDocumentProperty(doc, Helper.SOLRIFENVer);
            if (id == "")
            {
                MessageBox.Show("Support eSOLRIFEN document only", "eSOLRIFEN");
                return "";
            }
            if (server.Connect(false))
            {
                // Commits any cell edit first; links are then rewritten and the workbook saved so
                // the dialog uploads the current content.
                InCellDeselect();
                ReplaceLink(doc, books);
                SaveFile(doc);
                LogDocumentProperties(doc);
                using (frmCheckIn prompt = new frmCheckIn(server))
                {
                    prompt.FileToUpload = doc.FullName;
                    prompt.GeneratePdf = () => GeneratePDF(doc);
                    prompt.FileId = id;
                    prompt.SOLRIFENVer = version;
                    // ID and version are written and saved again before the dialog opens, so the
                    // uploaded file carries the values used for check-in.
                    WriteDocumentProperty(doc, Helper.SOLRIFENVer, version);
                    WriteDocumentProperty(doc, Helper.FileIDProperty, id);
                    SaveFile(doc);
                    if (prompt.ShowDialog() == DialogResult.OK)
                    {
                        // Cleanup runs only when the dialog cleared FileToUpload; OK with the path
                        // still set returns the ID without closing or deleting anything.
                        if (prompt.FileToUpload == "")
                        {
                            string file = doc.FullName;
                            // Captured before Close, because the workbook object can't be read
                            // once it is closed.
                            bool isWebdms = webdmsOpenList.Contains(file);
                            try
                            {
                                SaveFile(doc);
                                if (!dontClose)
                                {
                                    // Closing stops HandleCloseFile from showing its action prompt
                                    // for this close.
                                    Closing = true;
                                    Helper.write_log("Doc close after CheckIn");
                                    doc.Close();
                                    Closing = false;
                                }

                            }
                            catch { }
                            try
                            {
                                // Removes the checked-out copy and its .atl companion file;
                                // failures are ignored so the check-in result still returns.
                                DeleteFile(file, false);
                                File.Delete(file + ".atl");
                            }
                            catch
                            {
                            }
                            CleanRecentFile();
                            // The web page is refreshed only for a checked-out edit that the web
                            // client opened.
                            if (isCheckOutEdit && isWebdms)
                                Helper.RefreshWeb(server.ServerURL(), id, 1000);
                        }
                    }
                    else
                        id = "";
                    try
                    {
                        // The preview PDF made by the GeneratePdf callback is removed whether or
                        // not the check-in went ahead.
                        if (!string.IsNullOrEmpty(prompt.PDFFile))
                            File.Delete(prompt.PDFFile);
                    }
                    catch { }
                }
                // Runs after the workbook may have closed, so the buttons follow whichever
                // workbook is now active.
                handleButton();
                return id;
            }
            else
            {
                handleButton();
                return "";
            }
        }
        /// <summary>
        /// Gets the document number through GetDocId (from the properties, the info file or a new
        /// server number), appends it to the active cell, and adds or replaces the QR picture.
        /// Example: cell "Ref: " with number "D001" becomes "Ref: D001". The number is recorded in
        /// DocNo and the workbook is saved.
        /// </summary>
        public void btnDocNo_Click(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            Cursor cur = Cursor.Current;
            try
            {
                if(!IsSupported(doc))
                {
                    MessageBox.Show(
                    "This file format cannot be supported by eSOLRIFEN Plug-in. Please save it in local drive and make use of “drag and drop” to either upload a new document or check in a new version.",
                    "eSOLRIFEN");
                    return;
                }

                // Checked before the wait cursor is set, so these early returns leave the cursor
                // unchanged.
                if (IsReadyOnly(doc))
                {
                    MessageBox.Show(
                        "This document is “Read Only”. To proceed, you have to save this document to a local drive first, e.g. Desktop",
                        "eSOLRIFEN");
                    return;
                }
                Cursor.Current = Cursors.WaitCursor;
                if (server.Connect(false))
                {

                    using (new TimeLogger("btnDocNo_Click:" + doc.Name))
                    {
                        string nextid = GetDocId(doc);
                        //Get current selected cell
                        try
                        {
                            // Row and column are captured before InCellDeselect, whose Enter key
                            // may move the selection; the range is then reselected.
                            Microsoft.Office.Interop.Excel.Range activeRange = application.ActiveCell;
                            int row = activeRange.Row;
                            int col = activeRange.Column;
                            InCellDeselect();
                            activeRange.Select();
                            // Cells here refers to the active sheet. An empty cell gives null, so
                            // only the number is written; a numeric cell cannot be converted to
                            // string, and the catch shows the error and returns before any QR
                            // change.
                            string oldValue = application.Cells[row, col].Value;
                            application.Cells[row, col] = oldValue + nextid;
                        }
                        catch (Exception ex)
                        {
                            MessageBox.Show(ex.Message, "eSOLRIFEN");
                            return;
                        }
                        // If any sheet already has a QR shape, every matching shape in the
                        // workbook is replaced; otherwise one picture is placed at the top-left of
                        // the active sheet.
                        if (!HaveQRCode(doc))
                        {
                            InsertQRCode(doc, nextid);
                        }
                        else
                        {
                            ReplaceQRCode(doc, nextid);
                        }
                        WriteDocumentProperty(doc, Helper.DocNoProperty, nextid);
                        SaveFile(doc);
                    }
                }
            }
            catch (Exception ex)
            {
                Helper.ErrorOccur(ex);
            }
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Writes Interactive back to its own value, which changes nothing; the call throwing is
        /// treated as Excel being busy, e.g. while a cell is being edited.
        /// </summary>
        private bool isExcelInteractive()
        {
           try
            {
                application.Interactive = application.Interactive;
                return true;
            }
            catch
            {
                return false;
            }
            
        }
        /// <summary>
        /// When Excel does not accept the call, pending keystrokes are flushed and Enter is sent to
        /// commit the edit, so the saves that follow can run.
        /// </summary>
        private void InCellDeselect()
        {
            if (!isExcelInteractive())
            {
                Helper.write_log("Cell unselect");
                SendKeys.Flush();
                SendKeys.SendWait("{Enter}");
            }
        }
        /// <summary>
        /// Prepares an upload and shows the upload dialog modelessly. It always returns "": the
        /// outcome arrives later through Handle_UploadClose in currentUpload.result. On "Save As"
        /// or when a FileID exists, a new server number replaces the old one in cells, QR and
        /// DocNo, and the old values are kept for rollback. Otherwise placeholders are filled with
        /// the current number.
        /// </summary>
        public string btnUpload_Click(Microsoft.Office.Interop.Excel.Workbook doc, Microsoft.Office.Interop.Excel.Workbooks books, string title, bool cantClose = false)
        {
            if (application.Worksheets.Count == 0) return string.Empty;
            string result = "";
            if (!IsSupported(doc))
            {
                MessageBox.Show(
                    "This file format cannot be supported by eSOLRIFEN Plug-in. Please save it in local drive and make use of “drag and drop” to either upload a new document or check in a new version.",
                    "eSOLRIFEN");
                return string.Empty;
            }
            if (isBlank(doc))
            {
                MessageBox.Show(
                    "You can't upload a empty Excel",
                    "eSOLRIFEN");
                return string.Empty;
            }
            if (IsReadyOnly(doc))
            {
                MessageBox.Show(
                    "This document is “Read Only”. To proceed, you have to save this document to a local drive first, e.g. Desktop",
                    "eSOLRIFEN");
                return string.Empty;
            }
            // Only one upload dialog at a time: an open one is brought to focus and nothing else
            // is done.
            if (promptUpload != null && promptUpload.IsOpened)
            {
                promptUpload.Focus();
                return string.Empty;
            }

            string id = "";
            string docid = ReadDocumentProperty(doc, Helper.FileIDProperty);
            string DocNo = ReadDocumentProperty(doc, Helper.DocNoProperty);
            string docFolder = "";
            long TmpFolder = 0;
            string fileID = docid ?? "";
            long inboxTaskId = 0;
            string inboxId = "";
            long oldId = 0;
            bool needRefresh = false;
            string checkoutVer = "";
            currentUpload = new UploadObject();
            var fileinfo = Helper.GetFileInfo(doc.FullName);
            // version holds the FileID property here, not the version property; the branches below
            // and the dialog setup use it as the previous file ID.
            var version = ReadDocumentProperty(doc, Helper.FileIDProperty);
            // A new document with no FileID gets its folder from the info file, e.g. TmpFolder 42
            // gives docFolder "42" and lock-folder mode; stale IDs are blanked.
            if (Helper.isCreateNew(fileinfo, out TmpFolder) && string.IsNullOrWhiteSpace(version))
            {
                if (TmpFolder > 0)
                    docFolder = TmpFolder.ToString();
                WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                WriteDocumentProperty(doc, Helper.EncryptedIDProperty, "");
                docid = "";
                needRefresh = true;
            }
            else if (Helper.isCheckOutEdit(fileinfo, out oldId, out checkoutVer) || !string.IsNullOrWhiteSpace(version))
            {
                if (oldId > 0)
                    fileID = oldId.ToString();
                else
                    fileID = version;
                needRefresh = true;
            }
            else if (Helper.isInboxTask(fileinfo, out inboxTaskId))
            {
                if (inboxTaskId > 0)
                    inboxId = inboxTaskId.ToString();
                needRefresh = true;
            }

            if (server.Connect(false))
            {
                using (new TimeLogger("upload file:[" + DocNo + "]" + doc.Name))
                {
                    InCellDeselect();
                    string nextid = "";
                    currentUpload.oldFileID = "";
                    LogDocumentProperties(doc);
                    if (title == "Save As" || !string.IsNullOrEmpty(version))
                    {
                        string old_Docid = GetDocId(doc);
                        long folder_id;
                        // docid is the FileID property; when it parses as a positive number, the
                        // server's folder for it becomes TmpFolder and docFolder is cleared, so
                        // normal mode opens in that folder.
                        if (long.TryParse(docid, out folder_id) && folder_id > 0)
                        {
                            TmpFolder = server.GetDocFolder(folder_id);
                            docFolder = string.Empty;
                        }
                        nextid = server.nextID();
                        Helper.write_log("Next DocID:" + nextid);
                        // A false result means the old number is still in a sheet (e.g. a
                        // protected one), so the upload stops before the dialog is shown.
                        if (!SwapDocID(doc, old_Docid, nextid)) return "";
                        ReplaceDocID(doc, nextid);
                        ReplaceQRCode(doc, nextid);
                        WriteDocumentProperty(doc, Helper.DocNoProperty, nextid);
                        currentUpload.oldFileID = version;
                        currentUpload.oldDocNo = old_Docid;
                        currentUpload.DocNo = nextid;
                    }
                    else
                    {
                        nextid = GetDocId(doc);
                        ReplaceDocID(doc, nextid);
                        currentUpload.oldDocNo = "";
                    }
                    // FileID is blanked before saving so the uploaded file has no ID;
                    // Handle_UploadClose then writes the new ID, or restores uploadCancelFileID on
                    // cancel.
                    ReplaceLink(doc, books);
                    WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                    SaveFile(doc);
                    SOLRIFENProperty property = GetProperty(doc);
                    // The dialog's property gets the resolved file ID, falling back to the FileID
                    // property value.
                    if (!string.IsNullOrEmpty(fileID))
                        property.FileID = fileID;
                    else if (!string.IsNullOrEmpty(version))
                        property.FileID = version;
                    if (promptUpload == null)
                    {
                        promptUpload = new frmUpload("Excel", server);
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
                        promptUpload.FileID = "";
                        // Mode priority: locked folder first, then inbox task, otherwise normal
                        // mode starting at TmpFolder (0 when none was found).
                        if (!string.IsNullOrEmpty(docFolder))
                            promptUpload.InitLockFolderMode(docFolder);
                        else
                            if (!string.IsNullOrEmpty(inboxId))
                            promptUpload.InitInboxMode(inboxId);
                        else
                            promptUpload.InitNormalMode(TmpFolder);
                        // For "Save As" on a workbook that has a FileID, the property value
                        // replaces any ID taken from the info file.
                        if (title == "Save As" && !string.IsNullOrWhiteSpace(version))
                            fileID = version; //self create new
                        uploadCancelFileID = version;
                        currentUpload.doc = doc;
                        currentUpload.cantClose = cantClose;
                        currentUpload.needRefresh = needRefresh;
                        currentUpload.folder = docFolder;
                        currentUpload.inboxId = inboxId;
                        currentUpload.fileID = fileID;
                        currentUpload.oldFileID = version;
                        currentUpload.result = "";
                        currentUpload.finished = false;
                        currentUpload.title = title;
                        promptUpload.BringToFront();
                        promptUpload.IsOpened = true;
                        // Shown modelessly; control returns at once, and HandleCloseFile pumps
                        // messages while IsOpened is true when it needs the outcome.
                        promptUpload.Show();
                    }
                    catch(Exception ex)
                    {
                        Helper.write_log(ex.ToString());
                    }
                }
                Cursor.Current = Cursors.Default;
            }
            return result;
        }
        /// <summary>
        /// Completes or rolls back the upload from currentUpload. On OK: records the path in
        /// history, may save to the dialog's NewFile, writes the new ID, encrypted ID and version,
        /// saves, writes the info file with the checkout date, and for a plain upload closes and
        /// deletes the local copy. On anything else: FileID is restored and, if the number was
        /// swapped, the old number, cells and QR are put back. Both paths delete the preview PDF
        /// and set finished.
        /// </summary>
        private void Handle_UploadClose(frmUpload upload, DialogResult dialogResult)
        {
            currentUpload.result = "";
            if (dialogResult == DialogResult.OK)
            {
                currentUpload.result = currentUpload.doc.FullName;
                if (upload.FileID != "")
                    WriteHistory(currentUpload.doc.FullName, upload.FileID);
                string file = currentUpload.doc.FullName;
                bool isFromPlugin = this.isFromPlugin(file);
                Helper.write_log("Can't close = " + currentUpload.cantClose);
                // Only the "Upload to eSOLRIFEN" title skips the rename; plugin-list membership is
                // carried to the new path, and the old file is deleted (with always true) only
                // when the file name changed.
                if (!string.IsNullOrEmpty(upload.NewFile) && currentUpload.title != "Upload to eSOLRIFEN")
                {
                    string oldpath = currentUpload.doc.FullName;
                    bool isOpen = pluginOpenList.Contains(oldpath);
                    currentUpload.doc.SaveAs(upload.NewFile, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange);
                    if (isOpen) pluginOpenList.Add(upload.NewFile);
                    if (!Path.GetFileName(upload.NewFile).Equals(Path.GetFileName(oldpath)))
                        DeleteFile(oldpath, true);
                }
                // After Save As the old info file for this path is removed, so SaveFileInfo builds
                // a fresh one from the properties written just below.
                if (currentUpload.title == "Save As")
                {
                    pluginOpenList.Add(currentUpload.doc.FullName);
                    try
                    {
                        string txt = Path.ChangeExtension(currentUpload.doc.FullName, ".txt");
                        if (File.Exists(txt)) File.Delete(txt);
                    }catch { }
                }
                WriteDocumentProperty(currentUpload.doc, Helper.FileIDProperty, upload.FileID);
                WriteDocumentProperty(currentUpload.doc, Helper.EncryptedIDProperty, upload.EncryptedID);
                WriteDocumentProperty(currentUpload.doc, Helper.SOLRIFENVer, upload.versionId);
                // Makes UpdateProperty, called from SaveFileInfo, skip rewriting the new
                // properties from the old checkout info.
                hasUploaded = true;

                SaveFile(currentUpload.doc);
                SaveFileInfo(currentUpload.doc, upload.CheckoutDate);
                // The workbook is closed only for the plain upload title and only when the caller
                // allowed it; HandleCloseFile passes cantClose true because Excel is already
                // closing it.
                if (!currentUpload.cantClose)
                {
                    if (currentUpload.title == "Upload to eSOLRIFEN")
                    {
                        Closing = true;
                        Helper.write_log("Doc close after Upload to eSOLRIFEN");
                        currentUpload.doc.Close(false, null, null);
                        Closing = false;
                    }
                }
                // Deletion uses the path captured earlier and runs even when the workbook was left
                // open.
                if (currentUpload.title == "Upload to eSOLRIFEN")
                {
                    DeleteFile(file, false);
                }
                CleanRecentFile();
                Helper.write_log("Need refresh: " + currentUpload.needRefresh);
                bool isWebdms = webdmsOpenList.Contains(file);
                // Refresh target priority: folder, then inbox task, then file ID; it runs only for
                // workbooks the web client opened.
                if (currentUpload.needRefresh & isWebdms)
                {
                    if (!string.IsNullOrEmpty(currentUpload.folder))
                       Helper.RefreshWeb(server.ServerURL(), currentUpload.folder, 1000);
                    else
                        if (!string.IsNullOrEmpty(currentUpload.inboxId))
                        Helper.RefreshWeb(server.ServerURL(), currentUpload.inboxId, 1000);
                    else
                        Helper.RefreshWeb(server.ServerURL(), currentUpload.fileID, 1000);
                }
            }
            else
            {
                // Cancel restores the pre-upload FileID; when a new number had been swapped in
                // (oldDocNo set), the old ID and number go back into the properties, cells and QR
                // picture, and the workbook is saved.
                WriteDocumentProperty(currentUpload.doc, Helper.FileIDProperty, uploadCancelFileID);
                if (currentUpload.oldDocNo != "")
                {
                    WriteDocumentProperty(currentUpload.doc, Helper.FileIDProperty, currentUpload.oldFileID);
                    WriteDocumentProperty(currentUpload.doc, Helper.DocNoProperty, currentUpload.oldDocNo);
                    SwapDocID(currentUpload.doc, currentUpload.DocNo, currentUpload.oldDocNo);
                    ReplaceDocID(currentUpload.doc, currentUpload.oldDocNo);
                    ReplaceQRCode(currentUpload.doc, currentUpload.oldDocNo);
                    SaveFile(currentUpload.doc);
                }
                currentUpload.result = string.Empty;
            }
            try
            {
                // pdfFile is set by GeneratePDF when a preview was exported for this upload.
                if (!string.IsNullOrEmpty(currentUpload.pdfFile))
                    File.Delete(currentUpload.pdfFile);
            }
            catch { }
            handleButton();
            Cursor.Current = Cursors.Default;
            currentUpload.finished = true;
        }
        /// <summary>
        /// Replaces every occurrence of oldId with nextID inside cell values on each sheet, e.g.
        /// "Ref A1" becomes "Ref B2" for A1 to B2. Returns false as soon as a sheet still contains
        /// oldId after the replace step; protected sheets are never written, so they always fail
        /// here. Exceptions are swallowed and give true.
        /// </summary>
        bool SwapDocID(Microsoft.Office.Interop.Excel.Workbook doc, string oldId, string nextID)
        {

            bool success = true;
            try
            {
                foreach (Microsoft.Office.Interop.Excel.Worksheet wsh in doc.Worksheets)
                {
                    object miss = Type.Missing;

                    Microsoft.Office.Interop.Excel.Range used = wsh.UsedRange, search;
                    search = used.Find(oldId, miss,
                        Microsoft.Office.Interop.Excel.XlFindLookIn.xlValues,
                        Microsoft.Office.Interop.Excel.XlLookAt.xlPart,
                        Microsoft.Office.Interop.Excel.XlSearchOrder.xlByRows,
                        Microsoft.Office.Interop.Excel.XlSearchDirection.xlNext,
                        false, miss, miss);
                    if (search != null)
                    {
                        DateTime t = DateTime.Now;
                        // Find ignores case while Replace matches case; the second Find checks
                        // whether any occurrence is left after the replace.
                        if (!wsh.ProtectContents)
                        {
                            bool b = used.Replace(oldId, nextID,
                                                    Microsoft.Office.Interop.Excel.XlLookAt.xlPart,
                                                    Microsoft.Office.Interop.Excel.XlSearchOrder.xlByRows, true, true, miss, miss);
                            search = used.Find(oldId, miss,
                            Microsoft.Office.Interop.Excel.XlFindLookIn.xlValues,
                            Microsoft.Office.Interop.Excel.XlLookAt.xlPart,
                            Microsoft.Office.Interop.Excel.XlSearchOrder.xlByRows,
                            Microsoft.Office.Interop.Excel.XlSearchDirection.xlNext,
                            false, miss, miss);
                        }
                        if (search != null)
                        {
                            // The warning appears only if the check finished within 500 ms of
                            // starting, which always holds for a protected sheet because no
                            // replace was attempted.
                            if ((DateTime.Now - t).TotalMilliseconds < 500)
                                MessageBox.Show("The cell or chart you're trying to change is on a protected sheet.  To make a change, unprotect the sheet.  You might be requested to enter a password.", "eSOLRIFEN");
                            return false;
                        }
                    }
                }
            }
            catch
            {
            }
            return success;
        }
        /// <summary>
        /// Sums the shape count over all worksheets.
        /// </summary>
        int CalcTotalShapes(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            int count = 0;
            foreach (Microsoft.Office.Interop.Excel.Worksheet wsh in doc.Worksheets)
            {
                count += wsh.Shapes.Count;
            }
            return count;
        }
        /// <summary>
        /// Swaps every QR-like shape on each sheet for a new QR image of nextID at the same
        /// position. Matches are collected first and deleted afterwards, because deleting inside
        /// the 1-based index loop would shift the remaining items. Sheets without matches are left
        /// untouched, and the method returns true in every case.
        /// </summary>
        bool ReplaceQRCode(Microsoft.Office.Interop.Excel.Workbook doc, string nextID)
        {
            using (new TimeLogger("ReplaceQRCode, " + doc.Name))
            {
                // This image file is only deleted at the end; each InsertQRCode call below
                // generates and removes its own copy.
                string nextCell = GenQrCode(nextID);
                foreach (Microsoft.Office.Interop.Excel.Worksheet wsh in doc.Worksheets)
                {
                    List<QrShapePosition> qrs = new List<QrShapePosition>();
                    List<Microsoft.Office.Interop.Excel.Shape> delete = new List<Microsoft.Office.Interop.Excel.Shape>();
                    for (int i = 0; i < wsh.Shapes.Count; i++)
                    {
                        try
                        {
                            Microsoft.Office.Interop.Excel.Shape shape = wsh.Shapes.Item(i + 1);
                            if (QrShapeIsPattern(shape.Name) || QrShapeIsPattern(shape.AlternativeText))
                            {
                                qrs.Add(new QrShapePosition(shape));
                                delete.Add(shape);
                            }
                        }
                        catch (Exception ex)
                        {
                            Helper.write_log(ex.ToString());
                        }
                    }
                    foreach (var shape in delete)
                    {
                        try
                        {
                            shape.Delete();
                        }
                        catch (Exception ex)
                        {
                            Helper.write_log(ex.ToString());
                        }
                    }
                    foreach (var qr in qrs)
                    {
                        try
                        {
                            var image = InsertQRCode(wsh, nextID);
                            // The new picture takes the recorded position of the shape it
                            // replaces; a null picture from a failed insert ends up in the catch
                            // and is logged.
                            qr.WriteTo(image);
                        }
                        catch (Exception ex) {
                            Helper.write_log(ex.ToString());
                        }
                    }
                }
                try
                {
                    File.Delete(nextCell);
                }
                catch
                {

                }
                return true;
            }
        }
        /// <summary>
        /// Fills document-number placeholders on every sheet. Find locates a partial match, but
        /// Replace uses xlWhole, so only cells whose whole value equals server.placeHolderPattern
        /// become nextID.
        /// </summary>
        void ReplaceDocID(Microsoft.Office.Interop.Excel.Workbook doc, string nextID)
        {
            using (new TimeLogger("ReplaceDocID, " + doc.Name))
            {
                Cursor cur = Cursor.Current;
                try
                {
                    Cursor.Current = Cursors.WaitCursor;
                    foreach (Microsoft.Office.Interop.Excel.Worksheet wsh in doc.Worksheets)
                    {
                        object miss = Type.Missing;
                        Microsoft.Office.Interop.Excel.Range used = wsh.UsedRange, search;
                        search = used.Find(server.placeHolderPattern, miss,
                            Microsoft.Office.Interop.Excel.XlFindLookIn.xlValues,
                            Microsoft.Office.Interop.Excel.XlLookAt.xlPart,
                            Microsoft.Office.Interop.Excel.XlSearchOrder.xlByRows,
                            Microsoft.Office.Interop.Excel.XlSearchDirection.xlNext,
                            false, miss, miss);
                        if (search != null)
                        {
                            bool b = used.Replace(server.placeHolderPattern, nextID,
                                                  Microsoft.Office.Interop.Excel.XlLookAt.xlWhole,
                                                  Microsoft.Office.Interop.Excel.XlSearchOrder.xlByRows, true, miss,
                                                  miss, miss);
                        }
                    }
                }
                catch (Exception ex)
                {
                    // Errors are reported through Helper.ErrorOccur and the remaining sheets are
                    // not processed.
                    Helper.ErrorOccur(ex);
                }
                Cursor.Current = Cursors.Default;
            }
        }
        /// <summary>
        /// Returns the workbook's document number. For a workbook without a folder info file, a
        /// non-empty DocNo property wins. Otherwise the info file's NewDocID is reused; if that is
        /// missing, a new server number is written to DocNo and, when an info file exists, stored
        /// in it so later calls for the same file reuse the same number.
        /// </summary>
        string GetDocId(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            LocalFileInfo fileInfo = Helper.GetFileInfo(doc.FullName);
            if (fileInfo != null && fileInfo.IsFolder)
            {

            }
            else
            {
                if (!string.IsNullOrEmpty(ReadDocumentProperty(doc, Helper.DocNoProperty)))
                    return ReadDocumentProperty(doc, Helper.DocNoProperty);
            }
            string nextid = "";
            if (fileInfo == null || string.IsNullOrEmpty(fileInfo.NewDocID))
            {
                nextid = server.nextID();
                Helper.write_log("Next DocID:" + nextid);
                WriteDocumentProperty(doc, Helper.DocNoProperty, nextid);
                if (fileInfo != null)
                {
                    fileInfo.NewDocID = nextid;
                    fileInfo.AppendLine(nextid);
                }
            }
            else
                nextid = fileInfo.NewDocID;
            return nextid;
        }
        /// <summary>
        /// For each external Excel link whose source path has a history entry, points the link at
        /// the server. Example: server URL S, link "C:\W\Budget.xlsx" with history ID 77 gives
        /// "S/x/77/Budget.xlsx". Links without history are left as they are. Refresh and save
        /// happen only if at least one link changed.
        /// </summary>
        bool ReplaceLink(Microsoft.Office.Interop.Excel.Workbook doc, Microsoft.Office.Interop.Excel.Workbooks books)
        {
            bool result = false;
            try
            {
                Array links = (Array)doc.LinkSources(Microsoft.Office.Interop.Excel.XlLink.xlExcelLinks);
                if (links != null && links.Length > 0)
                {
                    Helper.write_log(string.Format("links.Length:{0}", links.Length));
                    using (new TimeLogger("ReplaceLink"))
                    {
                        // Indexing starts at 1 to match the array Excel returns from LinkSources.
                        for (int i = 1; i <= links.Length; i++)
                        {
                            string link = links.GetValue(i).ToString();
                            string docid = ReadHistory(link);
                            if (!string.IsNullOrEmpty(docid))
                            {
                                string serverURL = server.ServerURL();
                                if (!serverURL.EndsWith("/")) serverURL += "/";
                                string path = string.Format("{0}x/{1}/{2}", serverURL, docid, System.IO.Path.GetFileName(link));
                                Helper.write_log(string.Format("old link:{0}", links.GetValue(i)));
                                Helper.write_log("new link:" + path);
                                doc.ChangeLink(links.GetValue(i).ToString(), path, Microsoft.Office.Interop.Excel.XlLinkType.xlLinkTypeExcelLinks);
                                result = true;
                            }
                        }
                        if (result)
                        {
                            doc.RefreshAll();
                            SaveFile(doc);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                Helper.ErrorOccur(ex);
            }
            return result;
        }
        /// <summary>
        /// Removes recent-file entries whose file no longer exists or that point into the working
        /// folder under Documents; an error stops the cleanup and is logged.
        /// </summary>
        void CleanRecentFile()
        {
            try
            {
                Helper.write_log("CleanRecentFile");
                foreach (Microsoft.Office.Interop.Excel.RecentFile x in application.RecentFiles)
                {
                    string filename = Path.Combine(x.Path, x.Name);
                    if (!System.IO.File.Exists(filename) ||
                        filename.StartsWith(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working")))
                    {
                        x.Delete();
                    }
                }
            }
            catch (Exception ex)
            {
                Helper.write_log(ex.ToString());
            }
        }

        /// <summary>
        /// Converts an .xls opened from the eSOLRIFEN Working folder to .xlsx when the user agrees.
        /// Workbooks the add-in or the web client opened itself are returned unchanged.
        /// </summary>
        public Microsoft.Office.Interop.Excel.Workbook HandleOfficeVersion(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            try
            {
                // Exact path match here, unlike the prefix matching in isFromPlugin.
                if (pluginOpenList.Contains(doc.FullName))
                    return doc;
                if (webdmsOpenList.Contains(doc.FullName))
                    return doc;
                string path = doc.FullName;
                /*Only support .xls.*/
                if (!Converting && Path.GetExtension(path) == ".xls")
                {
                    string path2 = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working" + Path.DirectorySeparatorChar);
                    if (doc.FullName.StartsWith(path2))
                    {

                        if (MessageBox.Show("Some eSOLRIFEN functions are not available for this earlier version MS Office file, please upgrade it to the latest file format, e.g. xlsx, docx, pptx.", "eSOLRIFEN", MessageBoxButtons.YesNo) == DialogResult.Yes)
                        {                            
                            using (new TimeLogger("HandleOfficeVersion"))
                            {
                                Converting = true;
                                // A workbook marked final can't be saved, so the flag is cleared
                                // for the conversion and copied onto the reopened .xlsx.
                                bool final = doc.Final;
                                doc.Final = false;
                                string text = Path.ChangeExtension(doc.FullName, ".xlsx");
                                doc.SaveAs(text, Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange);
                                // Closing keeps HandleCloseFile from prompting during this close.
                                Closing = true;
                                Helper.write_log("Doc close as Converting");
                                doc.Close();
                                Closing = false;
                                application.Visible = true;
                                // A second attempt waits 2000 ms instead of 500; if both fail, doc
                                // is null, the original .xls is kept and null is returned.
                                doc = OpenDoc(text, 500);
                                if (doc == null)
                                    doc = OpenDoc(text, 2000);
                                if (doc != null)
                                {
                                    SaveFileInfo(doc);
                                    doc.Final = final;
                                    // The original .xls is deleted only after the .xlsx has
                                    // reopened.
                                    DeleteFile(path);
                                }
                                Converting = false;
                            }
                        }
                                                
                    }
                }
            }
            catch (Exception ex)
            {
                Helper.ErrorOccur(ex);
            }
            return doc;
        }
        /// <summary>
        /// Opens a workbook and returns it, or null on failure. On an STA thread it opens directly.
        /// Otherwise a new STA thread waits wait ms and opens it, the caller blocks on Join, and
        /// the last workbook in the collection is assumed to be the one just opened.
        /// </summary>
        Excel.Workbook OpenDoc(string newName, int wait = 500)
        {
            Helper.write_log("Open:" + newName);
            Excel.Workbook doc;
            var state = System.Threading.Thread.CurrentThread.GetApartmentState();
            Helper.write_log(string.Format("ApartmentState:{0}", state));
            if(state == ApartmentState.STA)
            {
                doc = application.Workbooks.Open(newName);
            }
            else
            {
                doc = null;
                bool opened = false;
                Thread thread = new Thread(delegate ()
                {
                    try
                    {
                        Thread.Sleep(wait);
                        application.Workbooks.Open(newName);
                        // opened is set only after Open returns, so a failed open leaves it false
                        // and doc null.
                        opened = true;
                    }
                    catch (Exception ex)
                    {
                        Helper.write_log(ex.ToString());
                    }

                });
                thread.SetApartmentState(ApartmentState.STA);
                thread.Start();
                thread.Join();
                try
                {
                    if (opened)
                        doc = application.Workbooks[application.Workbooks.Count];
                }
                catch
                {
                    doc = null;
                }
                
            }
            return doc;
        }
        /// <summary>
        /// Skips workbooks opened through the checkout dialog and every workbook after a successful
        /// upload.
        /// </summary>
        public void UpdateProperty(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            if (doc != null)
            {
                if (!isFromPlugin(doc.FullName) && !hasUploaded)
                    UpdateCustomProperty(doc);
            }
        }

        /// <summary>
        /// Reconciles the custom properties with the local info file. With Final cleared: a folder
        /// info file (and not opened by the add-in) blanks all four properties, since the workbook
        /// is new in that folder; a checked-out edit gets its version and, if FileID is missing,
        /// the ID plus the server's document number, and is saved. The folder branch does not save.
        /// </summary>
        void UpdateCustomProperty(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            if (doc != null)
            {
                using (new TimeLogger("UpdateCustomProperty, " + doc.Name))
                {
                    bool final = doc.Final;
                    doc.Final = false;
                    string docVer = "";
                    long fileId = 0;
                    LocalFileInfo localFile = Helper.GetFileInfo(doc.FullName);
                    if (localFile != null && localFile.IsFolder && !isFromPlugin(doc.FullName))
                    {
                        WriteDocumentProperty(doc, Helper.DocNoProperty, "");
                        WriteDocumentProperty(doc, Helper.FileIDProperty, "");
                        WriteDocumentProperty(doc, Helper.EncryptedIDProperty, "");
                        WriteDocumentProperty(doc, Helper.SOLRIFENVer, "");
                    }
                    else
                        if (Helper.isCheckOutEdit(localFile, out fileId, out docVer))
                    {
                        WriteDocumentProperty(doc, Helper.SOLRIFENVer, docVer);
                        if (string.IsNullOrEmpty(ReadDocumentProperty(doc, Helper.FileIDProperty)))
                        {
                            WriteDocumentProperty(doc, Helper.FileIDProperty, fileId.ToString());
                            string docNumber = server.GetDocNumberByFileId(fileId, false);
                            WriteDocumentProperty(doc, Helper.DocNoProperty, docNumber);
                        }
                        SaveFile(doc);
                    }

                    doc.Final = final;
                }
            }
        }
        /// <summary>
        /// Saves without ever prompting for a location: a workbook with no local path, or one
        /// opened from an http, https or file URL, is saved as .xlsx in the temp folder
        /// OfficePlugin\New\Excel, e.g. "Book1" becomes %TEMP%\OfficePlugin\New\Excel\Book1.xlsx.
        /// Other workbooks use Save. Final is cleared for the save and restored, then Saved is set
        /// to true.
        /// </summary>
        void SaveFile(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            using (new TimeLogger("SaveFile, " + doc.Name))
            {
                bool final = doc.Final;
                doc.Final = false;
                if (doc.Path == "" || doc.Path.StartsWith("http://") || doc.Path.StartsWith("https://") || doc.Path.StartsWith("file://"))
                {
                    //new file
                    string name = System.IO.Path.GetFileNameWithoutExtension(doc.FullName) + ".xlsx";
                    string tempPath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "OfficePlugin", "New", "Excel");
                    if (!System.IO.Directory.Exists(tempPath))
                        System.IO.Directory.CreateDirectory(tempPath);
                    string filename = System.IO.Path.Combine(tempPath, name);
                    Helper.write_log("doc.SaveAs():" + filename);
                    doc.SaveAs(filename, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Excel.XlSaveAsAccessMode.xlNoChange);
                }
                else
                {
                    Helper.write_log("doc.Save()");
                    doc.Save();
                }
                doc.Final = final;
                doc.Saved = true;
                Helper.write_log("Save done");
            }
        }
        /// <summary>
        /// Writes a .txt info file beside workbooks inside the eSOLRIFEN Working folder. An existing
        /// file is loaded and only its times change. CheckoutTime is set once: from checkoutDate
        /// when it parses, otherwise the current time.
        /// </summary>
        void SaveFileInfo(Microsoft.Office.Interop.Excel.Workbook doc, string checkoutDate = "")
        {
            // Runs first so the properties are current before a new info file copies them.
            UpdateProperty(doc);
            // The trailing separator keeps a sibling folder whose name starts the same way from
            // matching the prefix test.
            string worker = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working" + Path.DirectorySeparatorChar);

            if (doc.FullName.StartsWith(worker))
            {
                using (new TimeLogger("SaveFileInfo, " + doc.Name))
                {
                    LocalFileInfo localFile = new LocalFileInfo();
                    string txt = System.IO.Path.ChangeExtension(doc.FullName, ".txt");
                    if (!localFile.Load(txt))
                    {
                        localFile.Filename = txt;
                        localFile.FileType = "d";
                        // A missing property converts to 0; an empty or non-numeric value throws
                        // and leaves Id at its default.
                        try { localFile.Id = Convert.ToInt32(ReadDocumentProperty(doc, Helper.FileIDProperty)); }
                        catch { }
                        try { localFile.Version = ReadDocumentProperty(doc, Helper.SOLRIFENVer); }
                        catch { }
                    }
                    localFile.ModifyTime = DateTime.Now;
                    if (localFile.CheckoutTime.Equals(DateTime.MinValue))
                    {
                        DateTime result;
                        if (DateTime.TryParse(checkoutDate, out result))
                            localFile.CheckoutTime = result;
                        else
                            localFile.CheckoutTime = localFile.ModifyTime;

                    }
                    localFile.Save(txt);
                }
            }
    }
        /// <summary>
        /// Logs every custom property as name:value; errors are logged and ignored.
        /// </summary>
        void LogDocumentProperties(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            try
            {
                Helper.write_log("LogDocumentProperties");
                DocumentProperties docProperties = (DocumentProperties)doc.CustomDocumentProperties;
                foreach (DocumentProperty property in docProperties)
                {
                    Helper.write_log(string.Format("{0}:{1}", property.Name, property.Value));
                }
            }
            catch (Exception ex)
            {
                Helper.write_log(ex.ToString());
            }
        }
        /// <summary>
        /// Linear scan by exact, case-sensitive name; returns null when the property is absent or
        /// reading fails (including a null value), so callers can tell "absent" from an empty
        /// string.
        /// </summary>
        string ReadDocumentProperty(Microsoft.Office.Interop.Excel.Workbook doc, string propertyName)
        {
            try
            {
                DocumentProperties docProperties = (DocumentProperties)doc.CustomDocumentProperties;
                foreach (DocumentProperty property in docProperties)
                {
                    if (property.Name == propertyName)
                    {
                        return property.Value.ToString();
                    }
                }
            }
            catch (Exception ex)
            {
                Helper.write_log(ex.ToString());
            }
            return null;
        }
        /// <summary>
        /// Replaces the property by deleting and re-adding it as an unlinked string; writing ""
        /// keeps a property whose value reads back as "" rather than null. COM errors are not
        /// caught here.
        /// </summary>
        void WriteDocumentProperty(Microsoft.Office.Interop.Excel.Workbook doc, string propertyName, string propertyValue)
        {
            DocumentProperties docProperties = (DocumentProperties)doc.CustomDocumentProperties;
            if (ReadDocumentProperty(doc, propertyName) != null)
            {
                docProperties[propertyName].Delete();
            }
            docProperties.Add(propertyName, false, MsoDocProperties.msoPropertyTypeString, propertyValue, Missing.Value);
        }
        /// <summary>
        /// Loads the shape-name pattern from the config on each call and uses the built-in pattern
        /// when none is set; a null name throws, which callers catch per shape.
        /// </summary>
        bool QrShapeIsPattern(string name)
        {
            string regex = Config.Load().ShapeRegex;
            if (string.IsNullOrWhiteSpace(regex)) regex = "(URA)(_PLUGIN)?[0-9]{15}";
            return Regex.IsMatch(name, regex);
        }
        /// <summary>
        /// True if any worksheet has a shape whose name or alternative text matches the QR pattern.
        /// </summary>
        bool HaveQRCode(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            foreach (Microsoft.Office.Interop.Excel.Worksheet wsh in doc.Worksheets)
            {
                if (HaveQRCode(wsh))
                    return true;
            }; return false;
        }
        /// <summary>
        /// Shapes.Item is 1-based, hence i + 1; a shape that throws is logged and skipped.
        /// </summary>
        bool HaveQRCode(Microsoft.Office.Interop.Excel.Worksheet sheet)
        {
            for (int i = 0; i < sheet.Shapes.Count; i++)
            {
                try
                {
                    Microsoft.Office.Interop.Excel.Shape shape = sheet.Shapes.Item(i + 1);
                    if (QrShapeIsPattern(shape.Name) || QrShapeIsPattern(shape.AlternativeText))
                    {
                        return true;
                    }
                }
                catch (Exception ex)
                {
                    Helper.write_log(ex.ToString());
                }
            }
            return false;
        }
        /// <summary>
        /// Places the picture on the active sheet only.
        /// </summary>
        Microsoft.Office.Interop.Excel.Shape InsertQRCode(Microsoft.Office.Interop.Excel.Workbook doc, string docID)
        {
            Microsoft.Office.Interop.Excel.Worksheet wsh = doc.ActiveSheet;
            return InsertQRCode(wsh, docID);
        }
        /// <summary>
        /// Generates the QR image file, draws it on the sheet and deletes the temp file; returns
        /// null when generation or drawing fails.
        /// </summary>
        Microsoft.Office.Interop.Excel.Shape InsertQRCode(Microsoft.Office.Interop.Excel.Worksheet sheet, string docID)
        {
            using (new TimeLogger("InsertQRCode"))
            {
                Microsoft.Office.Interop.Excel.Shape picture = null;
                string cell = GenQrCode(docID);
                if (!string.IsNullOrEmpty(cell) && File.Exists(cell))
                {
                    try
                    {
                        picture = DrawQrCode(sheet, cell);
                    }
                    catch { }
                    try
                    {
                        File.Delete(cell);
                    }
                    catch
                    {

                    }
                }
                return picture;
            }
        }

        /// <summary>
        /// Saves the server's QR bitmap as &lt;code&gt;.bmp in the temp folder and returns its
        /// path, or "" on any failure, for example a code with characters that are invalid in a
        /// file name.
        /// </summary>
        string GenQrCode(string code)
        {
            try
            {
                Bitmap cell = server.GetQRcode(code);
                string filename = Path.Combine(Path.GetTempPath(), code + ".bmp");
                cell.Save(filename);
                return filename;
            }
            catch { }
            return string.Empty;
        }
        /// <summary>
        /// Embeds the picture unlinked at the sheet's top-left corner, 55 points square unless
        /// server.QRCodeSize parses as a number. Name and alternative text get a fixed prefix plus
        /// a timestamp down to milliseconds, so QrShapeIsPattern can find the shape later. Returns
        /// null on failure.
        /// </summary>
        Microsoft.Office.Interop.Excel.Shape DrawQrCode(Microsoft.Office.Interop.Excel.Worksheet sheet, string path)
        {
            Microsoft.Office.Interop.Excel.Shape shape = null;
            try
            {
                float width = 55, height = 55;
                try
                {
                    float size = float.Parse(server.QRCodeSize);
                    width = height = size;
                }
                catch { }
                shape = sheet.Shapes.AddPicture(path, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoCTrue, 0, 0, width, height);
                shape.Name = "URA_PLUGIN" + DateTime.Now.ToString("yyMMddHHmmssfff");
                shape.AlternativeText = "URA_PLUGIN" + DateTime.Now.ToString("yyMMddHHmmssfff"); ;
            }
            catch
            {
            }

            return shape;
        }
        /// <summary>
        /// Runs when Excel closes a workbook and asks the user what to do with a server workbook.
        /// Returns true on Cancel, a failed check-in, a failed or abandoned upload, and Save As;
        /// false otherwise, including for local files, add-in closes and unsupported formats.
        /// </summary>
        public bool HandleCloseFile(Microsoft.Office.Interop.Excel.Workbook doc, Microsoft.Office.Interop.Excel.Workbooks books)
        {
            if (Closing) return false;
            if (doc == null) return false;
            Config config = Config.Load();
            if (!config.GetExcelExts().Contains(System.IO.Path.GetExtension(doc.FullName).ToUpper()))
                return false;
            Helper.write_log("HandleCloseFile: " + doc.FullName);
            string mode = "normal";
            bool result = true;
            long fileId;
            string checkoutVer;
            LocalFileInfo localFileInfo = Helper.GetFileInfo(doc.FullName);
            // The three checks run in order, so a later match overrides an earlier one.
            if (Helper.isCreateNew(localFileInfo, out fileId))
                mode = "create";
            if (Helper.isCheckOutEdit(localFileInfo, out fileId, out checkoutVer))
                mode = "checkout";
            if (Helper.isInboxTask(localFileInfo, out fileId))
                mode = "inbox";
            string FileId = string.Empty;
            string SOLRIFENVer = string.Empty;
            string DocNo = string.Empty;
            if (localFileInfo == null || !localFileInfo.IsFolder)
            {
                FileId = ReadDocumentProperty(doc, Helper.FileIDProperty);
                SOLRIFENVer = ReadDocumentProperty(doc, Helper.SOLRIFENVer);
                DocNo = ReadDocumentProperty(doc, Helper.DocNoProperty);
            }
            // Local means none of the three identity properties is set; for a folder info file
            // they are not read and stay empty.
            bool isLocal = string.IsNullOrEmpty(FileId) && string.IsNullOrEmpty(SOLRIFENVer) && string.IsNullOrEmpty(DocNo);
            if (localFileInfo != null && (localFileInfo.IsDocument || localFileInfo.IsWorkflow))
                mode = localFileInfo.Id > 0 ? "checkout" : "create";
            // Example: no info file and FileID "12" gives isLocal false and mode "checkout"; with
            // only DocNo set the mode becomes "create".
            if (!isLocal && (mode == "normal" || mode == "create"))
                mode = string.IsNullOrEmpty(FileId) ? "create" : "checkout";
            if (localFileInfo != null && mode != "normal")
                isLocal = false;
            // Workbooks under the helper's special folder are always treated as server workbooks.
            if (isLocal && doc.FullName.StartsWith(Helper.GetSpecialFolder()))
                isLocal = false;
            Helper.write_log(string.Format("isLocal document:{0}", isLocal));
            Helper.write_log("Check document Mode:" + mode);
            if (!isLocal)
            {
                // Unsaved changes are saved before the prompt so each action works on the saved
                // content; save errors are only logged.
                if (!doc.Saved)
                {
                    try
                    {
                        Helper.write_log("save file");
                        doc.Save();
                        Helper.write_log("save done");
                    }
                    catch (Exception ex) { Helper.write_log(ex.ToString()); }
                }
                string ret = string.Empty;
                bool closePro = false;
                using (frmPrompt prompt = new frmPrompt("Please select which action for " + System.IO.Path.GetFileName(doc.FullName), mode))
                {
                    Helper.write_log("pop frmPrompt");
                    prompt.ShowDialog();
                    ret = prompt.result;
                    Helper.write_log("frmPrompt, result:" + ret);
                }
                if (ret == "CheckIn")
                {
                    string result2 = btnCheckIn_Click(doc, books, true);
                    if (string.IsNullOrEmpty(result2))
                        result = false;
                    closePro = true;
                }
                else if (ret == "SaveAs")
                {
                    //As Upload as a New Document
                    btnUpload_Click(doc, application.Workbooks, "Save As", false);
                    // Save As uses the modeless upload dialog, so this close is stopped and the
                    // workbook stays open.
                    result = false;
                }
                else if (ret == "Upload")
                {
                    //As Upload as a New Document
                    UploadObject previousUpload = currentUpload;
                    btnUpload_Click(doc, application.Workbooks, "Upload to eSOLRIFEN", true);
                    while (promptUpload != null && promptUpload.IsOpened)
                        Application.DoEvents();
                    string file = currentUpload == previousUpload ? string.Empty : currentUpload.result;
                    if (string.IsNullOrEmpty(file))
                        result = false;
                    else
                        doc.Saved = true;
                }
                else if (ret == "Close")
                {
                    // Read-only or final workbooks are closed without saving or writing the info
                    // file.
                    if (!IsReadyOnly(doc))
                    {
                        SaveFile(doc);
                        SaveFileInfo(doc);
                    }
                    closePro = true;
                    handleButton(null);
                }
                else if (ret == "Discard" && mode != "normal")
                {
                    // Discard releases the server lock, deletes the local copy and, for a checkout
                    // opened by the web client, refreshes its page.
                    if (!string.IsNullOrEmpty(FileId))
                        server.UnlockDoc(Convert.ToInt32(FileId), false);
                    string path = doc.FullName;
                    DeleteFile(path);
                    if (mode == "checkout")
                    {
                        bool isWebdms = webdmsOpenList.Contains(path);
                        if (!string.IsNullOrEmpty(DocNo) &
                            isWebdms)
                            Helper.RefreshWeb(server.ServerURL(), DocNo, 1000);
                    }
                    closePro = true;
                    handleButton(null);
                }
                else if (ret == "Cancel")
                {
                    return true;
                }
                // A still-open upload dialog is hidden once the workbook is closing.
                if (closePro && promptUpload != null && promptUpload.IsOpened)
                {
                    promptUpload.Hide();
                }
            }
            return !result;
        }

        /// <summary>
        /// Records path to FileID in the history file so ReplaceLink can later point links to this
        /// workbook at the server.
        /// </summary>
        public void HandleOpen(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            string id = ReadDocumentProperty(doc, Helper.FileIDProperty);
            if (!string.IsNullOrEmpty(id))
                WriteHistory(doc.FullName, id);
        }
        public void HandleSave(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            if (Opening) return;
        }
        /// <summary>
        /// Copies DocNo and FileID from the custom properties; either can be null when the property
        /// is absent.
        /// </summary>
        public SOLRIFENProperty GetProperty(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            SOLRIFENProperty result = new SOLRIFENProperty();
            result.DocNo = ReadDocumentProperty(doc, Helper.DocNoProperty);
            result.FileID = ReadDocumentProperty(doc, Helper.FileIDProperty);
            return result;
        }

        /// <summary>
        /// Refuses paths starting with http, https or file; other paths go to the helper with the
        /// always flag, and exceptions are logged, never thrown.
        /// </summary>
        private void DeleteFile(string file, bool always = false)
        {
            try
            {
                if (string.IsNullOrWhiteSpace(file)) return;
                Helper.write_log("Delete " + file);
                if (file.StartsWith("http://") || file.StartsWith("https://") || file.StartsWith("file://"))
                {
                    Helper.write_log("Reject delete file because it is a network file.");
                    return;
                }
                Helper.DeleteSOLRIFENFile(file, always);
            }
            catch (Exception ex)
            {
                Helper.write_log(ex.Message);
                Helper.write_log(ex.StackTrace);
            }
        }
        /// <summary>
        /// Blocks the calling thread for one second before restoring the default cursor.
        /// </summary>
        public void HideCursor()
        {
            System.Threading.Thread.Sleep(1000);
            Cursor.Current = Cursors.Default;
        }
        /// <summary>
        /// False if any open workbook's lowercased full path contains the viewer folder fragment or
        /// is embedded in place.
        /// </summary>
        public bool CanHandle(Microsoft.Office.Interop.Excel.Workbooks docs)
        {
            foreach (Microsoft.Office.Interop.Excel.Workbook doc in docs)
            {
                if (Path.GetFullPath(doc.FullName).ToLower().Contains("dmsviewer"))
                    return false;
                if (doc.IsInplace)
                    return false;
            }
            return true;
        }
        public bool CanHandle(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            if (Path.GetFullPath(doc.FullName).ToLower().Contains("dmsviewer"))
                return false;
            // Workbooks under eSOLRIFEN Working are managed by the check-out flow and are excluded
            // here.
            if (Path.GetFullPath(doc.FullName).ToLower().Contains("edms working"))
                return false;
            // Workbooks embedded in another application are never handled.
            if (doc.IsInplace)
                return false;
            return true;
        }
        /// <summary>
        /// A sheet counts as blank when its used range is exactly $A$1 and A1 is empty; the
        /// workbook is blank only if every sheet is. Example: a sheet with only B2 filled has used
        /// range $B$2, so the workbook is not blank.
        /// </summary>
        private bool isBlank(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            foreach (Microsoft.Office.Interop.Excel.Worksheet wsh in doc.Worksheets)
            {
                if (wsh.UsedRange.get_Address(Type.Missing, Type.Missing, Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1, Type.Missing, Type.Missing) == "$A$1" && wsh.Range["A1", "A1"].Value == null) continue;
                return false;
            }
            return true;
        }
        public void btnLink_Click(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            if (!IsSupported(doc))
            {
                MessageBox.Show(
                    "This file format cannot be supported by eSOLRIFEN Plug-in. Please save it in local drive and make use of “drag and drop” to either upload a new document or check in a new version.",
                    "eSOLRIFEN");
                return;
            }
            if (IsReadyOnly(doc))
            {
                MessageBox.Show(
                    "This document is “Read Only”. To proceed, you have to save this document to a local drive first, e.g. Desktop",
                    "eSOLRIFEN");
                return;
            }
            if (!server.Connect(false)) return;
            string fid = "";
            long localfileId;
            string version;
            // The server ID comes from the info file's checkout record first, then from the FileID
            // property.
            if (Helper.isCheckOutEdit(doc.FullName, out localfileId, out version))
            {
                fid = localfileId.ToString();
            }
            else if (!string.IsNullOrEmpty(ReadDocumentProperty(doc, Helper.FileIDProperty)))
            {
                fid = ReadDocumentProperty(doc, Helper.FileIDProperty);
            }
            if (fid == "")
            {
                MessageBox.Show("The file isn't check out from eSOLRIFEN", "eSOLRIFEN");
                return;
            }
            // LinkSources gives null when the workbook has no Excel links.
            Array links = (Array)doc.LinkSources(Microsoft.Office.Interop.Excel.XlLink.xlExcelLinks);
            if (links == null)
            {
                MessageBox.Show("This Excel didn't contain any link", "eSOLRIFEN");
                return;
            }
            using (new TimeLogger("btnLink_Click, " + doc.Name))
            {
                List<ExcelLinkType> linkList = new List<ExcelLinkType>();
                for (int i = 1; i <= links.Length; i++)
                {
                    ExcelLinkType link = new ExcelLinkType();
                    link.OriginalFile = links.GetValue(i).ToString();
                    link.OriginalPath = links.GetValue(i).ToString();
                    linkList.Add(link);
                }
                frmExcelLink linkForm = new frmExcelLink(linkList, server, fid);
                linkForm.ShowDialog();
                // Only on confirm are the dialog's resolved links applied and the workbook set to
                // keep link values and always update links.
                if (linkForm.isConfirm)
                {
                    linkList = linkForm._ExcelLinks;
                    doc.SaveLinkValues = true;
                    doc.UpdateLinks = Microsoft.Office.Interop.Excel.XlUpdateLinks.xlUpdateLinksAlways;
                    string serverURL = server.ServerURL();
                    if (!serverURL.EndsWith("/")) serverURL += "/";
                    Helper.write_log("Number of excel Link: " + linkList.Count.ToString());
                    frmLinkPrompt prompt = new frmLinkPrompt();
                    prompt.StartPosition = FormStartPosition.CenterScreen;
                    prompt.Show();
                    // The progress window is centered, then moved 100 pixels up and kept on top
                    // while links update.
                    prompt.Location = new Point(prompt.Location.X, prompt.Location.Y - 100);
                    prompt.TopMost = true;
                    // Only links marked Changed are rewritten, to serverURL + "x/" + resolved ID +
                    // "/" + file name; a failure shows its message and the loop continues.
                    for (int i = 0; i < linkList.Count; i++)
                    {
                        if (linkList[i].Changed)
                        {
                            try
                            {
                                string path = string.Format("{0}x/{1}/{2}", serverURL, linkList[i].ResolvedFileID, System.IO.Path.GetFileName(linkList[i].ResolvedPath));
                                Helper.write_log(path);
                                doc.ChangeLink(linkList[i].OriginalPath, path, Microsoft.Office.Interop.Excel.XlLinkType.xlLinkTypeExcelLinks);
                                Helper.write_log("Done");
                                string text = string.Format("Updating link ... {0}/{1}", i + 1, linkList.Count);
                                prompt.SetText(text);
                            }
                            catch (Exception ex)
                            {
                                Helper.write_log(ex.Message);
                                Helper.write_log(ex.StackTrace);
                                MessageBox.Show(ex.Message, "eSOLRIFEN");
                            }
                        }
                    }
                    prompt.Close();
                }
            }
        }

        /// <summary>
        /// Each line of history.txt is "path,fileID"; the first line whose path matches ignoring
        /// case gives the ID. Returns "" when the file or entry is missing.
        /// </summary>
        public string ReadHistory(string path)
        {
            string appdata = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Antelope");
            string history = Path.Combine(appdata, "history.txt");
            if (!File.Exists(history)) return "";
            using (StreamReader sr = new StreamReader(history))
            {
                string line = "";
                while ((line = sr.ReadLine()) != null)
                {
                    if (string.IsNullOrEmpty(line)) continue;
                    string[] parms = line.Split(new char[] { ',' });
                    if (parms[0].ToLower() == path.ToLower())
                        return parms[1];
                }
            }
            return "";
        }
        /// <summary>
        /// Rewrites the whole file: entries for other paths are kept in order, any earlier entry
        /// for this path is dropped, and the new pair is appended last.
        /// </summary>
        public void WriteHistory(string path, string fileID)
        {
            string appdata = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Antelope");

            string history = Path.Combine(appdata, "history.txt");
            List<string> lines = new List<string>();
            if (File.Exists(history))
            {
                using (StreamReader sr = new StreamReader(history))
                {
                    string line = "";
                    while ((line = sr.ReadLine()) != null)
                    {
                        if (string.IsNullOrEmpty(line)) continue;
                        string[] parms = line.Split(new char[] { ',' });
                        if (parms[0].ToLower() != path.ToLower())
                            lines.Add(line);
                    }
                }
            }

            using (StreamWriter sw = File.CreateText(history))
            {
                foreach (string line in lines)
                    sw.WriteLine(line);
                sw.WriteLine(string.Format("{0},{1}", path, fileID));
            }
        }
        /// <summary>
        /// Deletes the history file; a missing file or a failure is ignored.
        /// </summary>
        public void ClearHistoryFile()
        {
            string appdata = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Antelope");
            string history = Path.Combine(appdata, "history.txt");
            try
            {
                File.Delete(history);
            }
            catch { }
        }
        /// <summary>
        /// Treats a workbook marked final the same as a read-only one.
        /// </summary>
        public bool IsReadyOnly(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            if (doc.ReadOnly || doc.Final) return true;
            return false;
        }
        /// <summary>
        /// Exports a preview PDF only when previews are enabled in the config, the workbook has no
        /// password, it exists on disk and its size is within the server's limit. Exports from page
        /// 1 to the end at standard quality with document properties and print areas honoured.
        /// Records the path in currentUpload for later deletion and returns it; otherwise, or on
        /// error, returns "".
        /// </summary>
        string GeneratePDF(Microsoft.Office.Interop.Excel.Workbook doc)
        {
            using (new TimeLogger("GeneratePDF, " + doc.Name))
            {
                try
                {
                    Config config = Config.Load();
                    if (config.GeneratePreview)
                    {
                        bool result2 = true;
                        if (result2 && doc.HasPassword)
                            result2 = false;
                        if (result2)
                        {

                            if (File.Exists(doc.FullName) &&
                                Helper.GetFileSize(doc.FullName) <= Convert.ToDouble(server.PreviewFileSizeLimit))
                            {
                                string path = Helper.GetTempPDF();
                                doc.ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF,
                                    path, Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard, true, false, 1, Type.Missing, false, Type.Missing);
                                if (currentUpload != null) currentUpload.pdfFile = path;
                                return path;
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    Helper.write_log(ex.ToString());
                }
                return string.Empty;
            }
        }
    }
}
