/*
 * Asks for a folder password in a fixed dialog. OK and Cancel close it with their DialogResult.
 * The typed text is copied into password on every close, so the caller must check DialogResult
 * before using it.
 */
using System.Windows.Forms;

namespace SOLRIFEN.Interface
{
    /// <summary>Asks for the password of a protected folder.</summary>
    public class frmInput : Form
    {
        public string password;
        readonly TextBox txtPassword = new TextBox { PasswordChar = '*', Dock = DockStyle.Top };

        public frmInput()
        {
            Text = "Folder password";
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterParent;
            MinimizeBox = MaximizeBox = false;
            ClientSize = new System.Drawing.Size(300, 80);
            var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Left = 130, Top = 45 };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Left = 215, Top = 45 };
            // The label is added after the box, so it is docked first and sits above it.
            Controls.AddRange(new System.Windows.Forms.Control[] { txtPassword, new Label { Text = "Password:", Dock = DockStyle.Top }, ok, cancel });
            AcceptButton = ok;
            CancelButton = cancel;
            FormClosing += (s, e) => password = txtPassword.Text;
        }
    }
}
