// The host's part for the Office add-ins (Word or Excel can't be had here): a small window that
// plays the application. It creates the stand-in Application, loads the add-in from its assembly
// as VSTO does (its ThisAddIn, start-up, ribbon), shows the ribbon's buttons, and lets the user
// open, switch between, save and close documents so that the add-in's events fire.
//
//   OfficeHost word|excel [document ...]
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Office.StandIn.Excel;
using Microsoft.Office.StandIn.Word;
using Microsoft.Office.Tools;
using Microsoft.Office.Tools.Ribbon;

namespace OfficeHost
{
    /// <summary>A started add-in: the stand-in application it runs in and its ribbons.</summary>
    public class Session : IServiceProvider
    {
        public readonly WordApplication Word;
        public readonly ExcelApplication Excel;
        public readonly AddInBase AddIn;
        public readonly RibbonBase[] Ribbons;

        public Session(string kind)
        {
            object factory;
            string addIn;
            if (kind == "word") { Word = new WordApplication(); factory = new Microsoft.Office.Tools.Word.ApplicationFactory(); addIn = "Word2013AddIn.dll"; }
            else if (kind == "excel") { Excel = new ExcelApplication(); factory = new Microsoft.Office.Tools.Excel.ApplicationFactory(); addIn = "Excel2013AddIn.dll"; }
            else throw new ArgumentException("OfficeHost word|excel");
            var assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, addIn));
            var type = assembly.GetTypes().Single(t => typeof(AddInBase).IsAssignableFrom(t));
            AddIn = (AddInBase)Activator.CreateInstance(type, factory, this);
            Ribbons = AddIn.Start().Cast<RibbonBase>().ToArray();
            foreach (var ribbon in Ribbons)
                ribbon.PerformLoad();
        }

        public object GetService(Type serviceType) =>
            serviceType == typeof(Microsoft.Office.Interop.Word.Application) ? Word : serviceType == typeof(Microsoft.Office.Interop.Excel.Application) ? (object)Excel : null;

        /// <summary>Opens a document as the user does.</summary>
        public void Open(string path)
        {
            if (Word != null) Word.Documents.Open(path); else Excel.Workbooks.Open(path);
        }

        public RibbonButton Button(string label) => Ribbons.SelectMany(r => r.Tabs).SelectMany(t => t.Groups).SelectMany(g => g.Items).Single(b => b.Label == label);
    }

    class HostWindow : Form
    {
        readonly Session session;
        readonly ListBox lstDocuments = new ListBox { Dock = DockStyle.Left, Width = 220, DisplayMember = "Name" };
        readonly TextBox txtText = new TextBox { Dock = DockStyle.Fill, Multiline = true, ScrollBars = ScrollBars.Both };
        readonly Label lblPictures = new Label { Dock = DockStyle.Bottom, AutoSize = true };
        readonly TextBox txtCell = new TextBox { Width = 60, Text = "A1" };
        bool refreshing;
        string shownText, listed;

        HostWindow(Session session)
        {
            this.session = session;
            Text = session.Word != null ? "Word (stand-in)" : "Excel (stand-in)";
            Size = new Size(1000, 600);
            var ribbon = new FlowLayoutPanel { Dock = DockStyle.Top, AutoSize = true };
            foreach (var b in session.Ribbons.SelectMany(r => r.Tabs).SelectMany(t => t.Groups).SelectMany(g => g.Items))
            {
                var button = new Button { Text = b.Label, AutoSize = true, Tag = b };
                button.Click += (s, e) => b.PerformClick();
                ribbon.Controls.Add(button);
            }
            var files = new FlowLayoutPanel { Dock = DockStyle.Top, AutoSize = true };
            // Close passes no SaveChanges, so a document with unsaved edits closes without the
            // save prompt Word or Excel would show.
            var actions = new List<(string, Action)> { ("Open...", OpenFile), ("Save", () => Save(Active)), ("Close", () => Close(Active)) };
            if (session.Excel != null)
                actions.Add(("Select cell", () => ((Sheet)((ExcelWorkbook)Active)?.ActiveSheet)?.Range[txtCell.Text, null].Select()));
            foreach (var (label, action) in actions)
            {
                var button = new Button { Text = label, AutoSize = true };
                button.Click += (s, e) => action();
                files.Controls.Add(button);
            }
            if (session.Excel != null)
                files.Controls.Add(txtCell);
            Controls.Add(txtText);
            Controls.Add(lstDocuments);
            Controls.Add(lblPictures);
            Controls.Add(files);
            Controls.Add(ribbon);
            lstDocuments.SelectedIndexChanged += (s, e) =>
            {
                if (refreshing || lstDocuments.SelectedItem == null || lstDocuments.SelectedItem == Active) return;
                if (lstDocuments.SelectedItem is WordDocument d) session.Word.Activate(d); else session.Excel.Activate((ExcelWorkbook)lstDocuments.SelectedItem);
            };
            // what the user types goes to the document; the box is rewritten only when the document changes otherwise
            txtText.TextChanged += (s, e) => { if (!refreshing && Active != null && txtText.Text != shownText) { SetText(txtText.Text); shownText = GetText(); } };
            txtText.KeyUp += (s, e) => HandCaret();
            txtText.MouseUp += (s, e) => HandCaret();
            // Button states, the document list and the text are polled every 300 ms, whereas an
            // Office ribbon shows a control's new Enabled value as soon as the add-in sets it.
            var timer = new Timer { Interval = 300 };
            timer.Tick += (s, e) => ShowState(ribbon);
            timer.Start();
        }

        IList Documents => session.Word != null ? (IList)session.Word.Docs : session.Excel.Books;
        object Active => Documents.Count == 0 ? null : session.Word != null ? session.Word.ActiveDocument : (object)session.Excel.ActiveWorkbook;
        static void Save(object doc) { if (doc is WordDocument d) d.Save(); else (doc as ExcelWorkbook)?.Save(); }
        static void Close(object doc) { if (doc is WordDocument d) d.Close(); else (doc as ExcelWorkbook)?.Close(); }

        /// <summary>The text shown: a document's text, or the active sheet's cells as A1=value lines.</summary>
        string GetText() => Active is WordDocument d ? d.Text
            : Active is ExcelWorkbook b ? string.Join(Environment.NewLine, b.Active.Cells.OrderBy(c => c.Key.row).ThenBy(c => c.Key.col).Select(c => CellRange.Address(c.Key.row, c.Key.col) + "=" + c.Value)) : "";

        void SetText(string text)
        {
            // Typing sets the text directly, so, unlike Word, it reaches the add-in through no
            // event.
            if (Active is WordDocument d) { d.Text = text; d.Saved = false; return; }
            var sheet = ((ExcelWorkbook)Active).Active;
            var cells = new Dictionary<(int, int), string>();
            foreach (var line in text.Split('\n').Select(l => l.TrimEnd('\r')).Where(l => l.Contains("=")))
                try { cells[CellRange.Parse(line.Substring(0, line.IndexOf('=')))] = line.Substring(line.IndexOf('=') + 1); } catch (ArgumentException) { return; }
            sheet.Cells.Clear();
            foreach (var c in cells) sheet.Cells[c.Key] = c.Value;
            ((ExcelWorkbook)Active).Saved = false;
        }

        /// <summary>The document's selection follows the caret.</summary>
        void HandCaret()
        {
            if (Active is WordDocument d) d.Select(txtText.SelectionStart, txtText.SelectionStart + txtText.SelectionLength);
        }

        void OpenFile()
        {
            using (var dialog = new OpenFileDialog())
                if (dialog.ShowDialog() == DialogResult.OK)
                    session.Open(dialog.FileName);
        }

        /// <summary>The buttons as the add-in set them, the open documents, and the active one's text and pictures.</summary>
        void ShowState(FlowLayoutPanel ribbon)
        {
            refreshing = true;
            foreach (Button b in ribbon.Controls)
                b.Enabled = ((RibbonButton)b.Tag).Enabled;
            var names = string.Join("\n", Documents.Cast<object>().Select(lstDocuments.GetItemText));
            if (!lstDocuments.Items.Cast<object>().SequenceEqual(Documents.Cast<object>()) || names != listed)
            {
                listed = names;
                lstDocuments.Items.Clear();
                lstDocuments.Items.AddRange(Documents.Cast<object>().ToArray());
            }
            lstDocuments.SelectedItem = Active;
            if (shownText != GetText())
            {
                int caret = txtText.SelectionStart;
                txtText.Text = shownText = GetText();
                txtText.SelectionStart = Math.Min(caret, txtText.TextLength);
            }
            var pictures = Active is WordDocument d ? d.Pictures.Select(p => $"[picture {p.Name} {p.Width}x{p.Height} at {p.Left},{p.Top}]")
                : Active is ExcelWorkbook w ? w.Active.Pictures.Select(p => $"[picture {p.Name} {p.Width}x{p.Height} at {p.Left},{p.Top}]") : Enumerable.Empty<string>();
            lblPictures.Text = string.Join("  ", pictures) + (Active is ExcelWorkbook wb ? "   active cell " + CellRange.Address(wb.Active.Selected.row, wb.Active.Selected.col) : "");
            refreshing = false;
        }

        [STAThread]
        static void Main(string[] args)
        {
            Application.EnableVisualStyles();
            var session = new Session(args.Length > 0 ? args[0].ToLowerInvariant() : "word");
            var window = new HostWindow(session);
            window.Shown += (s, e) => { foreach (var file in args.Skip(1)) session.Open(file); };
            Application.Run(window);
        }
    }
}
