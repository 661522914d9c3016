using System.Linq;
using System.Windows.Forms;

namespace SOLRIFEN.Interface
{
    /// <summary>
    /// Asks what to do with a stored document that is being closed; result holds the action
    /// chosen: CheckIn, SaveAs, Upload, Close, Discard or Cancel.
    /// </summary>
    public class frmPrompt : Form
    {
        public string result = "Cancel";

        /// <summary>The actions each mode allows: a checked-out document goes back in, a new one or an inbox task's goes up.</summary>
        static string[] Actions(string mode)
        {
            switch (mode)
            {
                case "checkout": return new[] { "CheckIn", "SaveAs", "Close", "Discard", "Cancel" };
                case "create":
                case "inbox": return new[] { "Upload", "Close", "Discard", "Cancel" };
                default: return new[] { "Upload", "SaveAs", "Close", "Cancel" };
            }
        }

        public frmPrompt(string message, string mode)
        {
            Text = "eSOLRIFEN";
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterScreen;
            MinimizeBox = MaximizeBox = false;
            AutoSize = true;
            AutoSizeMode = AutoSizeMode.GrowAndShrink;
            var buttons = new FlowLayoutPanel { AutoSize = true, WrapContents = false };
            foreach (var action in Actions(mode))
            {
                var button = new Button { Text = action == "CheckIn" ? "Check In" : action == "SaveAs" ? "Save As" : action, Name = "btn" + action, AutoSize = true };
                button.Click += (s, e) => { result = action; DialogResult = action == "Cancel" ? DialogResult.Cancel : DialogResult.OK; };
                buttons.Controls.Add(button);
            }
            var body = new FlowLayoutPanel { AutoSize = true, FlowDirection = FlowDirection.TopDown };
            body.Controls.AddRange(new System.Windows.Forms.Control[] { new Label { Text = message, AutoSize = true, Padding = new Padding(8) }, buttons });
            Controls.Add(body);
            CancelButton = buttons.Controls.Cast<Button>().Last();
        }
    }
}
