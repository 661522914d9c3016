/*
 * A small tool window whose single label shows progress text. SetText calls Refresh after changing
 * the text so the label repaints at once, even while the caller keeps the UI thread busy.
 */
using System.Windows.Forms;

namespace ExcelHelper
{
    /// <summary>Shows how far the repointing of a workbook's links has got.</summary>
    public class frmLinkPrompt : Form
    {
        readonly Label lblText = new Label { Name = "lblText", Dock = DockStyle.Fill, Text = "Updating link ...", TextAlign = System.Drawing.ContentAlignment.MiddleCenter };

        public frmLinkPrompt()
        {
            Text = "eSOLRIFEN";
            FormBorderStyle = FormBorderStyle.FixedToolWindow;
            ClientSize = new System.Drawing.Size(320, 60);
            Controls.Add(lblText);
        }

        public void SetText(string text)
        {
            lblText.Text = text;
            lblText.Refresh();
        }
    }
}
