// The host's part for the Office add-ins (Word or Excel can't be had here): a small window that
// plays the application. It creates the stand-in Application, loads the add-in from its assembly
// as VSTO does (its ThisAddIn, start-up, ribbon), shows the ribbon's buttons, and lets the user
// open, switch between, save and close documents so that the add-in's events fire.
//
//   OfficeHost word [document ...]
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Office.StandIn.Word;
using Microsoft.Office.Tools;
using Microsoft.Office.Tools.Ribbon;

namespace OfficeHost
{
    /// <summary>A started add-in: the stand-in application it runs in and its ribbons.</summary>
    public class Session : IServiceProvider
    {
        public readonly WordApplication Word = new WordApplication();
        public readonly AddInBase AddIn;
        public readonly RibbonBase[] Ribbons;

        public Session(string kind)
        {
            if (kind != "word") throw new ArgumentException("OfficeHost word");
            var assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Word2013AddIn.dll"));
            var type = assembly.GetTypes().Single(t => typeof(AddInBase).IsAssignableFrom(t));
            AddIn = (AddInBase)Activator.CreateInstance(type, new Microsoft.Office.Tools.Word.ApplicationFactory(), this);
            Ribbons = AddIn.Start().Cast<RibbonBase>().ToArray();
            foreach (var ribbon in Ribbons)
                ribbon.PerformLoad();
        }

        public object GetService(Type serviceType) => serviceType == typeof(Microsoft.Office.Interop.Word.Application) ? Word : null;

        public RibbonButton Button(string label) => Ribbons.SelectMany(r => r.Tabs).SelectMany(t => t.Groups).SelectMany(g => g.Items).Single(b => b.Label == label);
    }

    class HostWindow : Form
    {
        readonly Session session;
        readonly ListBox lstDocuments = new ListBox { Dock = DockStyle.Left, Width = 220 };
        readonly TextBox txtText = new TextBox { Dock = DockStyle.Fill, Multiline = true, ScrollBars = ScrollBars.Both };
        readonly Label lblPictures = new Label { Dock = DockStyle.Bottom, AutoSize = true };
        bool refreshing;
        string shownText;

        HostWindow(Session session)
        {
            this.session = session;
            Text = "Word (stand-in)";
            Size = new Size(1000, 600);
            var ribbon = new FlowLayoutPanel { Dock = DockStyle.Top, AutoSize = true };
            foreach (var b in session.Ribbons.SelectMany(r => r.Tabs).SelectMany(t => t.Groups).SelectMany(g => g.Items))
            {
                var button = new Button { Text = b.Label, AutoSize = true, Tag = b };
                button.Click += (s, e) => b.PerformClick();
                ribbon.Controls.Add(button);
            }
            var files = new FlowLayoutPanel { Dock = DockStyle.Top, AutoSize = true };
            foreach (var (label, action) in new (string, Action)[] { ("Open...", OpenFile), ("Save", () => Active?.Save()), ("Close", () => Active?.Close()) })
            {
                var button = new Button { Text = label, AutoSize = true };
                button.Click += (s, e) => action();
                files.Controls.Add(button);
            }
            Controls.Add(txtText);
            Controls.Add(lstDocuments);
            Controls.Add(lblPictures);
            Controls.Add(files);
            Controls.Add(ribbon);
            lstDocuments.SelectedIndexChanged += (s, e) => { if (!refreshing && lstDocuments.SelectedItem is WordDocument d && d != Active) session.Word.Activate(d); };
            txtText.TextChanged += (s, e) => { if (!refreshing && Active != null && Active.Text != txtText.Text) { Active.Text = shownText = txtText.Text; Active.Saved = false; } };
            var timer = new Timer { Interval = 300 };
            timer.Tick += (s, e) => ShowState(ribbon);
            timer.Start();
        }

        WordDocument Active => session.Word.Docs.Count == 0 ? null : (WordDocument)session.Word.ActiveDocument;

        void OpenFile()
        {
            using (var dialog = new OpenFileDialog())
                if (dialog.ShowDialog() == DialogResult.OK)
                    session.Word.Documents.Open(dialog.FileName);
        }

        /// <summary>The buttons as the add-in set them, the open documents, and the active one's text and pictures.</summary>
        void ShowState(FlowLayoutPanel ribbon)
        {
            refreshing = true;
            foreach (Button b in ribbon.Controls)
                b.Enabled = ((RibbonButton)b.Tag).Enabled;
            if (!lstDocuments.Items.Cast<WordDocument>().SequenceEqual(session.Word.Docs))
            {
                lstDocuments.Items.Clear();
                lstDocuments.Items.AddRange(session.Word.Docs.ToArray());
            }
            lstDocuments.DisplayMember = "Name";
            lstDocuments.SelectedItem = Active;
            if (shownText != (Active?.Text ?? ""))
                txtText.Text = shownText = Active?.Text ?? "";
            lblPictures.Text = Active == null ? "" : string.Join("  ", Active.Pictures.Select(p => $"[picture {p.Name} {p.Width}x{p.Height} at {p.Left},{p.Top}]"));
            refreshing = false;
        }

        [STAThread]
        static void Main(string[] args)
        {
            Application.EnableVisualStyles();
            var session = new Session(args.Length > 0 ? args[0].ToLowerInvariant() : "word");
            var window = new HostWindow(session);
            window.Shown += (s, e) => { foreach (var file in args.Skip(1)) session.Word.Documents.Open(file); };
            Application.Run(window);
        }
    }
}
