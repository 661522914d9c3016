/*
 * Runs a small modal dialog that puts a local working copy back on the server as a new version of
 * a stored document. The caller fills FileToUpload, FileId, SOLRIFENVer and, if it wants a
 * preview, GeneratePdf before showing the form. The label reads those values only when the form
 * appears. Confirming makes the preview, uploads both files through the document object and closes
 * the dialog with OK. A failure is reported and leaves the dialog open for another try.
 */
using System;
using System.IO;
using System.Windows.Forms;
using SOLRIFEN.ClientAPI;

namespace SOLRIFEN.Interface
{
    /// <summary>
    /// Checks a working copy in as a new version of its document, with the preview PDF that
    /// GeneratePdf makes when it makes one. FileToUpload is "" once the version is in.
    /// </summary>
    public class frmCheckIn : Form
    {
        readonly SOLRIFENServer server;
        readonly Label lblFile = new Label { AutoSize = true, Padding = new Padding(8) };

        public string FileToUpload { get; set; }
        public Func<string> GeneratePdf { get; set; }
        public string FileId { get; set; }
        public string SOLRIFENVer { get; set; }
        /// <summary>The preview it sent; the caller deletes it.</summary>
        public string PDFFile { get; private set; } = "";

        public frmCheckIn(SOLRIFENServer server)
        {
            this.server = server;
            Text = "Check In";
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterScreen;
            MinimizeBox = MaximizeBox = false;
            AutoSize = true;
            AutoSizeMode = AutoSizeMode.GrowAndShrink;
            var checkIn = new Button { Text = "Check In", Name = "btnCheckIn", AutoSize = true };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, AutoSize = true };
            var buttons = new FlowLayoutPanel { AutoSize = true };
            buttons.Controls.AddRange(new System.Windows.Forms.Control[] { checkIn, cancel });
            var body = new FlowLayoutPanel { AutoSize = true, FlowDirection = FlowDirection.TopDown };
            body.Controls.AddRange(new System.Windows.Forms.Control[] { lblFile, buttons });
            Controls.Add(body);
            CancelButton = cancel;
            checkIn.Click += (s, e) => CheckIn();
            // This is set on Shown rather than in the constructor because the caller fills the
            // properties after construction.
            Shown += (s, e) => lblFile.Text = $"Check in {Path.GetFileName(FileToUpload)} as a new version of document {FileId} (version {SOLRIFENVer})?";
        }

        void CheckIn()
        {
            try
            {
                Cursor = Cursors.WaitCursor;
                // The preview is made before the upload. A null GeneratePdf or a null result
                // leaves PDFFile empty, so the version goes in without a preview.
                PDFFile = GeneratePdf?.Invoke() ?? "";
                // FileId must hold a whole number; otherwise Convert throws, and the catch reports
                // the error.
                RDDocument doc = server.Srv.GetDocumentById(Convert.ToInt64(FileId));
                doc.FilePath = FileToUpload;
                doc.PreviewFilePath = PDFFile;
                doc.Update();
                Helper.write_log($"Checked in {FileToUpload} as version {doc.version} of {FileId}");
                FileToUpload = "";
                // Setting DialogResult closes the modal dialog only after the upload succeeded.
                DialogResult = DialogResult.OK;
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
    }
}
