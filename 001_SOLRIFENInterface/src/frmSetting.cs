/*
 * Edits the server settings and runs log-in and log-out on the shared SOLRIFENServer. Its fields
 * start from Config.Load and LoginClass. Logging in first saves the server address and SSO choice
 * to the user's file, then opens a session. On success it keeps the credentials in LoginClass for
 * Connect and closes with OK. ShowState refreshes the status text and the enabled controls after
 * each change.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using SOLRIFEN.ClientAPI;

namespace SOLRIFEN.Interface
{
    /// <summary>
    /// The Setup dialog: the server, single sign-on, the user's log-in and domain; logs in and out
    /// and saves the settings.
    /// </summary>
    public class frmSetting : Form
    {
        readonly SOLRIFENServer server;
        readonly TextBox txtServer = new TextBox { Width = 300 };
        readonly CheckBox chkSSO = new CheckBox { Text = "Single sign-on", AutoSize = true };
        readonly TextBox txtUser = new TextBox { Width = 300 };
        readonly TextBox txtPassword = new TextBox { Width = 300, PasswordChar = '*' };
        readonly ComboBox cmbDomain = new ComboBox { Width = 300, DropDownStyle = ComboBoxStyle.DropDownList };
        readonly Label lblStatus = new Label { AutoSize = true };
        readonly Button btnLogin = new Button { Text = "Log in" };
        readonly Button btnLogout = new Button { Text = "Log out" };

        /// <summary>Whether the dialog logged in or out.</summary>
        public bool SessionChanged { get; private set; }

        public frmSetting(SOLRIFENServer server)
        {
            this.server = server;
            Text = "Setup";
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterScreen;
            MinimizeBox = MaximizeBox = false;
            AutoSize = true;
            var close = new Button { Text = "Close", DialogResult = DialogResult.Cancel };
            var layout = new TableLayoutPanel { ColumnCount = 2, AutoSize = true, Dock = DockStyle.Fill, Padding = new Padding(8) };
            // Each call adds a label and a control as one row of the two-column table; an empty
            // label leaves the left cell blank.
            void Row(string label, System.Windows.Forms.Control c) { layout.Controls.Add(new Label { Text = label, AutoSize = true, Anchor = AnchorStyles.Left }); layout.Controls.Add(c); }
            Row("Server:", txtServer);
            Row("", chkSSO);
            Row("User name:", txtUser);
            Row("Password:", txtPassword);
            Row("Domain:", cmbDomain);
            Row("", lblStatus);
            var buttons = new FlowLayoutPanel { AutoSize = true };
            buttons.Controls.AddRange(new System.Windows.Forms.Control[] { btnLogin, btnLogout, close });
            Row("", buttons);
            Controls.Add(layout);
            CancelButton = close;

            var config = Config.Load();
            txtServer.Text = config.ServerURL;
            chkSSO.Checked = config.SSO;
            txtUser.Text = LoginClass.Login;
            // The list starts with one Local entry whose value is the domain held in LoginClass.
            // The server's list replaces it only when the drop-down opens.
            cmbDomain.Items.Add(new ComboboxItem { Text = "Local", Value = LoginClass.Domain });
            cmbDomain.SelectedIndex = 0;
            chkSSO.CheckedChanged += (s, e) => ShowState();
            cmbDomain.DropDown += (s, e) => LoadDomains();
            btnLogin.Click += (s, e) => LogIn();
            btnLogout.Click += (s, e) => LogOut();
            ShowState();
        }

        void ShowState()
        {
            bool connected = server.IsConnected();
            // IsConnected is true only when Srv and its LoginUser are non-null, so this
            // dereference only runs with a session.
            lblStatus.Text = connected ? "Logged in as " + server.Srv.LoginUser.Name : "Not logged in";
            // Single sign-on doesn't use the user name, password or domain, so those controls are
            // disabled while it is checked.
            txtUser.Enabled = txtPassword.Enabled = cmbDomain.Enabled = !chkSSO.Checked;
            btnLogout.Enabled = connected;
        }

        /// <summary>The server's domains, read when the list is opened.</summary>
        void LoadDomains()
        {
            try
            {
                // A fresh RDServer for the typed address is used, so domains load before any
                // log-in and without touching the live session. The list is cleared only after
                // this call succeeds.
                var domains = new RDServer(txtServer.Text).GetAllDomains();
                var selected = (cmbDomain.SelectedItem as ComboboxItem)?.Value;
                cmbDomain.Items.Clear();
                foreach (var d in domains)
                    cmbDomain.Items.Add(new ComboboxItem { Text = d.Name, Value = d.Id });
                // The earlier choice is kept by matching values. If nothing matches, the first
                // domain is chosen, or none when the server has no domains.
                cmbDomain.SelectedItem = cmbDomain.Items.Cast<ComboboxItem>().FirstOrDefault(i => Equals(i.Value, selected)) ?? cmbDomain.Items.Cast<object>().FirstOrDefault();
            }
            catch (Exception ex)
            {
                // A failure shows in the status label and leaves the list as it was.
                lblStatus.Text = ex.Message;
            }
        }

        void LogIn()
        {
            var config = Config.Load();
            config.ServerURL = txtServer.Text.Trim();
            config.AllowSSO = chkSSO.Checked ? "1" : "0";
            // Saved before the attempt, so even a failed log-in keeps the new server address and
            // SSO choice.
            config.Save(Config.UserFile);
            // With no domain selected, 0 is used.
            long domain = Convert.ToInt64((cmbDomain.SelectedItem as ComboboxItem)?.Value ?? 0L);
            string error;
            try
            {
                // A thrown error ends up in the same text a refused log-in returns, so both cases
                // reach the message box below.
                error = server.LogIn(config.ServerURL, config.SSO, txtUser.Text, txtPassword.Text, domain);
            }
            catch (Exception ex)
            {
                error = ex.Message;
            }
            if (error == "")
            {
                // Only a successful log-in is remembered, which lets Connect log in again later
                // without showing this dialog.
                LoginClass.Login = txtUser.Text;
                LoginClass.Password = txtPassword.Text;
                LoginClass.Domain = domain;
                SessionChanged = true;
                DialogResult = DialogResult.OK;
            }
            else
                MessageBox.Show(error, "Log in", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            ShowState();
        }

        void LogOut()
        {
            server.LogOut();
            // Only the password is forgotten. The user name stays and prefills the next time the
            // dialog opens.
            LoginClass.Password = "";
            SessionChanged = true;
            ShowState();
        }
    }
}
