/*
 * Shows one grid row per link, with the original path read-only beside an editable server-path
 * cell. On OK, Confirm resolves each filled cell to a server document and writes ResolvedFileID,
 * ResolvedPath and Changed into the same list the caller passed in, which is exposed as
 * _ExcelLinks. isConfirm and an OK DialogResult together mark success.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using SOLRIFEN.Interface;

namespace ExcelHelper
{
    /// <summary>
    /// Lists a workbook's external links; the user gives, for each one to repoint, the server
    /// document (its folder path and name, such as Projects\Alpha\Budget.xlsx) it should point at.
    /// </summary>
    public class frmExcelLink : Form
    {
        readonly SOLRIFENServer server;
        /// <summary>
        /// Adding and deleting rows are disabled, so row i always stays matched to _ExcelLinks[i],
        /// which Confirm relies on.
        /// </summary>
        readonly DataGridView dgvLinks = new DataGridView { Name = "dgvLinks", Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false, RowHeadersVisible = false, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill };

        public bool isConfirm;
        public List<ExcelLinkType> _ExcelLinks;

        public frmExcelLink(List<ExcelLinkType> links, SOLRIFENServer server, string fileId)
        {
            this.server = server;
            _ExcelLinks = links;
            Text = "Excel Link (document " + fileId + ")";
            StartPosition = FormStartPosition.CenterScreen;
            Size = new System.Drawing.Size(760, 320);
            dgvLinks.Columns.Add(new DataGridViewTextBoxColumn { Name = "colLink", HeaderText = "Link", ReadOnly = true });
            dgvLinks.Columns.Add(new DataGridViewTextBoxColumn { Name = "colServer", HeaderText = "Server document (folder\\name)" });
            foreach (var link in links)
                dgvLinks.Rows.Add(link.OriginalPath, "");
            var ok = new Button { Text = "OK", AutoSize = true };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, AutoSize = true };
            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, AutoSize = true, FlowDirection = FlowDirection.RightToLeft };
            buttons.Controls.AddRange(new Control[] { cancel, ok });
            Controls.Add(dgvLinks);
            Controls.Add(buttons);
            CancelButton = cancel;
            ok.Click += (s, e) => Confirm();
        }

        /// <summary>Finds each named document on the server; all must be found before the links change.</summary>
        void Confirm()
        {
            // Commits the cell being edited, so its text is in Value before the rows are read.
            dgvLinks.EndEdit();
            try
            {
                for (int i = 0; i < _ExcelLinks.Count; i++)
                {
                    var target = Convert.ToString(dgvLinks.Rows[i].Cells["colServer"].Value)?.Trim();
                    // A blank cell leaves that link as it was.
                    if (string.IsNullOrEmpty(target))
                        continue;
                    // "Projects\Alpha\Budget.xlsx" is cut at its last separator into the folder
                    // "Projects\Alpha" and the name "Budget.xlsx", and any '/' in the folder part
                    // becomes '\'. With no separator (-1) or only a leading one (0), there is no
                    // lookup, and the same exception follows as for a folder or document that
                    // isn't found.
                    int cut = target.LastIndexOfAny(new[] { '\\', '/' });
                    var doc = (cut > 0 ? server.Srv.GetFolderByPath(target.Substring(0, cut).Replace('/', '\\'))?.GetChildDocumentByName(target.Substring(cut + 1)) : null)
                        ?? throw new Exception("There is no document " + target + " on the server.");
                    // Rows before a failing one keep their new values and Changed = true in the
                    // list. Only isConfirm, which is set after the whole loop, marks that every
                    // row resolved.
                    _ExcelLinks[i].ResolvedFileID = doc.Id;
                    _ExcelLinks[i].ResolvedPath = target;
                    _ExcelLinks[i].Changed = true;
                }
                isConfirm = true;
                // Setting DialogResult closes the modal dialog. On an error the message is shown
                // and the dialog stays open for correction.
                DialogResult = DialogResult.OK;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "eSOLRIFEN");
            }
        }
    }
}
