// Stand-in for Word's object model (Microsoft.Office.Interop.Word): the members the Word add-in
// uses, and a plain implementation. A document is a plain text file: Open reads it, Save and
// SaveAs2 write it (SaveAs2 in the PDF format writes a preview file and leaves the document as it
// is), Find/Replace and TypeText work on its text; custom properties are saved at the head of the
// file as "property:name=value" lines; its pictures and places live with the open document.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Office.Core;

namespace Microsoft.Office.Interop.Word
{
    /// <summary>
    /// Emulates Word's object model on plain text. WordApplication serves as both the Application
    /// and its Documents collection, each WordDocument is at once the Document, its Selection and
    /// its Shapes, and TextRange acts as Range, Find and Tables over a slice of the document's
    /// text. Range and selection edits go through WordDocument.Replace, which marks the document
    /// unsaved. Switching, saving and closing reach the add-in's handlers through AddInCall.Run.
    /// Many arguments of these methods are ignored.
    /// </summary>
    public enum WdSaveOptions { wdPromptToSaveChanges = -2, wdSaveChanges = -1, wdDoNotSaveChanges = 0 }
    public enum WdSaveFormat { wdFormatDocumentDefault = 16, wdFormatPDF = 17 }
    public enum WdCollapseDirection { wdCollapseEnd = 0, wdCollapseStart = 1 }
    public enum WdReplace { wdReplaceNone = 0, wdReplaceOne = 1, wdReplaceAll = 2 }
    public enum WdGoToItem { wdGoToLine = 3 }
    public enum WdGoToDirection { wdGoToFirst = 1 }
    public enum WdRelativeVerticalPosition { wdRelativeVerticalPositionMargin = 0, wdRelativeVerticalPositionTopMarginArea = 4 }
    public enum WdRelativeHorizontalPosition { wdRelativeHorizontalPositionMargin = 0, wdRelativeHorizontalPositionLeftMarginArea = 4 }
    public enum WdRelativeHorizontalSize { wdRelativeHorizontalSizeMargin = 0 }
    public enum WdRelativeVerticalSize { wdRelativeVerticalSizeMargin = 0 }

    public delegate void ApplicationEvents4_DocumentBeforeSaveEventHandler(Document Doc, ref bool SaveAsUI, ref bool Cancel);
    public delegate void ApplicationEvents4_DocumentBeforeCloseEventHandler(Document Doc, ref bool Cancel);
    public delegate void ApplicationEvents4_DocumentChangeEventHandler();

    public interface Application
    {
        Documents Documents { get; }
        Document ActiveDocument { get; }
        Selection Selection { get; }
        RecentFiles RecentFiles { get; }
        bool Visible { get; set; }
        float CentimetersToPoints(float Centimeters);
        event ApplicationEvents4_DocumentBeforeSaveEventHandler DocumentBeforeSave;
        event ApplicationEvents4_DocumentBeforeCloseEventHandler DocumentBeforeClose;
        event ApplicationEvents4_DocumentChangeEventHandler DocumentChange;
    }

    public interface Documents : IEnumerable
    {
        int Count { get; }
        Document Open(object FileName);
    }

    public interface Document
    {
        string FullName { get; }
        string Name { get; }
        string Path { get; }
        bool Saved { get; set; }
        bool Final { get; set; }
        bool ReadOnly { get; }
        bool HasPassword { get; }
        Range Content { get; }
        object CustomDocumentProperties { get; }
        Shapes Shapes { get; }
        Range Range(ref object Start, ref object End);
        void Save();
        void SaveAs2(object FileName = null, object FileFormat = null, object LockComments = null, object Password = null, object AddToRecentFiles = null,
            object WritePassword = null, object ReadOnlyRecommended = null, object EmbedTrueTypeFonts = null, object SaveNativePictureFormat = null,
            object SaveFormsData = null, object SaveAsAOCELetter = null, object Encoding = null, object InsertLineBreaks = null, object AllowSubstitutions = null,
            object LineEnding = null, object AddBiDiMarks = null, object CompatibilityMode = null);
        void Close(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null);
    }

    public interface Range
    {
        int Start { get; }
        int End { get; }
        string Text { get; set; }
        Tables Tables { get; }
        Find Find { get; }
        void Collapse(ref object Direction);
        int Delete(ref object Unit, ref object Count);
        void Select();
    }

    public interface Tables
    {
        int Count { get; }
    }

    public interface Find
    {
        bool Execute(object FindText = null, object MatchCase = null, object MatchWholeWord = null, object MatchWildcards = null, object MatchSoundsLike = null,
            object MatchAllWordForms = null, object Forward = null, object Wrap = null, object Format = null, object ReplaceWith = null, object Replace = null);
    }

    public interface Selection
    {
        Range Range { get; }
        void TypeText(string Text);
        Range GoTo(ref object What, ref object Which, ref object Count, ref object Name);
    }

    public interface Shapes : IEnumerable
    {
        int Count { get; }
        Shape AddPicture(string FileName, object LinkToFile = null, object SaveWithDocument = null, object Left = null, object Top = null,
            object Width = null, object Height = null, object Anchor = null);
    }

    public interface Shape
    {
        object Anchor { get; }
        WdRelativeVerticalPosition RelativeVerticalPosition { get; set; }
        WdRelativeHorizontalPosition RelativeHorizontalPosition { get; set; }
        WdRelativeHorizontalSize RelativeHorizontalSize { get; set; }
        WdRelativeVerticalSize RelativeVerticalSize { get; set; }
        float Top { get; set; }
        float Left { get; set; }
        float Width { get; set; }
        float Height { get; set; }
        float WidthRelative { get; set; }
        float HeightRelative { get; set; }
        float Rotation { get; set; }
        MsoTriState Visible { get; set; }
        string Name { get; set; }
        string AlternativeText { get; set; }
        void Delete();
    }

    public interface RecentFiles : IEnumerable { }

    public interface RecentFile
    {
        string Path { get; }
        string Name { get; }
        void Delete();
    }
}

namespace Microsoft.Office.StandIn.Word
{
    using Microsoft.Office.Interop.Word;

    public class WordApplication : Application, Documents
    {
        public readonly List<WordDocument> Docs = new List<WordDocument>();
        public readonly RecentList Recents = new RecentList();
        WordDocument active;

        public Documents Documents => this;
        public RecentFiles RecentFiles => Recents;
        /// <summary>
        /// With no document open this throws InvalidOperationException, where Word raises a COM
        /// error.
        /// </summary>
        public Document ActiveDocument => active ?? throw new InvalidOperationException("No document is open.");
        public Selection Selection => (WordDocument)ActiveDocument;
        public bool Visible { get; set; }
        public float CentimetersToPoints(float Centimeters) => Centimeters * 72f / 2.54f;
        public event ApplicationEvents4_DocumentBeforeSaveEventHandler DocumentBeforeSave;
        public event ApplicationEvents4_DocumentBeforeCloseEventHandler DocumentBeforeClose;
        public event ApplicationEvents4_DocumentChangeEventHandler DocumentChange;

        int Documents.Count => Docs.Count;
        IEnumerator IEnumerable.GetEnumerator() => Docs.ToList().GetEnumerator();

        Document Documents.Open(object FileName)
        {
            var path = (string)FileName;
            if (!System.IO.Path.IsPathRooted(path)) path = System.IO.Path.GetFullPath(path);
            var doc = Docs.FirstOrDefault(d => d.FullName == path) ?? new WordDocument(this, path);
            if (!Docs.Contains(doc)) Docs.Add(doc);
            Recents.Opened(path);
            Activate(doc);
            return doc;
        }

        /// <summary>Makes a document the active one, as a switch of windows does.</summary>
        public void Activate(WordDocument doc)
        {
            active = doc;
            AddInCall.Run(() => DocumentChange?.Invoke());
        }

        internal bool BeforeSave(WordDocument doc)
        {
            bool ui = false, cancel = false;
            AddInCall.Run(() => DocumentBeforeSave?.Invoke(doc, ref ui, ref cancel));
            return !cancel;
        }

        internal bool BeforeClose(WordDocument doc)
        {
            bool cancel = false;
            AddInCall.Run(() => DocumentBeforeClose?.Invoke(doc, ref cancel));
            return !cancel;
        }

        internal void Closed(WordDocument doc)
        {
            Docs.Remove(doc);
            if (active == doc) Activate(Docs.LastOrDefault());
        }

    }

    public class WordDocument : Document, Selection, Shapes
    {
        readonly WordApplication app;
        public readonly List<Picture> Pictures = new List<Picture>();
        public readonly Properties Properties = new Properties();
        string text;
        int selStart, selEnd;

        /// <summary>The document's text; the selection stays within it.</summary>
        public string Text
        {
            get => text;
            set { text = value; selStart = Math.Min(selStart, text.Length); selEnd = Math.Min(selEnd, text.Length); }
        }

        public WordDocument(WordApplication app, string path)
        {
            this.app = app;
            FullName = path;
            var content = File.ReadAllText(path);
            for (int nl; (nl = content.IndexOf('\n')) > 0 && Properties.Read(content.Substring(0, nl).TrimEnd('\r'));)
                content = content.Substring(nl + 1);
            Text = content;
            ReadOnly = (File.GetAttributes(path) & FileAttributes.ReadOnly) != 0;
            Saved = true;
        }

        public string FullName { get; private set; }
        public string Name => System.IO.Path.GetFileName(FullName);
        public string Path => System.IO.Path.GetDirectoryName(FullName);
        public bool Saved { get; set; }
        public bool Final { get; set; }
        public bool ReadOnly { get; }
        /// <summary>
        /// Fixed at false; Word reports true for a document that needs a password to open.
        /// </summary>
        public bool HasPassword => false;
        public Range Content => new TextRange(this, 0, Text.Length);
        public object CustomDocumentProperties => Properties;
        public Shapes Shapes => this;
        public Range Range(ref object Start, ref object End) => new TextRange(this, Convert.ToInt32(Start), Convert.ToInt32(End));

        public void Save()
        {
            if (!app.BeforeSave(this)) return;
            Write();
            Saved = true;
        }

        void Write() => File.WriteAllText(FullName, string.Concat(Properties.Lines.Select(l => l + "\n")) + Text);

        public void SaveAs2(object FileName = null, object FileFormat = null, object LockComments = null, object Password = null, object AddToRecentFiles = null,
            object WritePassword = null, object ReadOnlyRecommended = null, object EmbedTrueTypeFonts = null, object SaveNativePictureFormat = null,
            object SaveFormsData = null, object SaveAsAOCELetter = null, object Encoding = null, object InsertLineBreaks = null, object AllowSubstitutions = null,
            object LineEnding = null, object AddBiDiMarks = null, object CompatibilityMode = null)
        {
            // Unlike Word, SaveAs2 raises no DocumentBeforeSave here and ignores every argument
            // but FileName and FileFormat.
            var path = (string)FileName;
            if (FileFormat is WdSaveFormat format && format == WdSaveFormat.wdFormatPDF)
            {
                // The "PDF" is the plain text between PDF-style header and trailer lines, not a
                // rendered page as Word exports.
                File.WriteAllText(path, "%PDF-1.4\n% preview of " + Name + "\n" + Text + "\n%%EOF\n");
                return;
            }
            FullName = System.IO.Path.IsPathRooted(path) ? path : System.IO.Path.GetFullPath(path);
            Write();
            Saved = true;
        }

        public void Close(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null)
        {
            if (!app.BeforeClose(this)) return;
            // An omitted SaveChanges or wdPromptToSaveChanges closes without saving or asking;
            // Word prompts when there are unsaved changes.
            if (SaveChanges is WdSaveOptions o && o == WdSaveOptions.wdSaveChanges) Save();
            app.Closed(this);
        }

        internal void Replace(int start, int end, string text)
        {
            Text = Text.Substring(0, start) + text + Text.Substring(end);
            Saved = false;
        }

        // ---- the selection: the cursor of the document ----
        Range Selection.Range => new TextRange(this, selStart, selEnd);

        void Selection.TypeText(string text)
        {
            Replace(selStart, selEnd, text);
            selStart = selEnd = selStart + text.Length;
        }

        Range Selection.GoTo(ref object What, ref object Which, ref object Count, ref object Name)
        {
            // to the start of line Count (1 = the first line; 0 counts as 1)
            int line = Math.Max(1, Count is int n ? n : 1), at = 0;
            // What and Which are ignored, so this always goes to a line.
            for (int i = 1; i < line && at >= 0; i++)
                at = Text.IndexOf('\n', at) is int nl && nl >= 0 ? nl + 1 : -1;
            if (at < 0) at = Text.Length;
            selStart = selEnd = at;
            return new TextRange(this, at, at);
        }

        /// <summary>Selects from start to end, as the user's caret does; within the text.</summary>
        public void Select(int start, int end) { selStart = Math.Min(start, Text.Length); selEnd = Math.Min(Math.Max(end, start), Text.Length); }

        // ---- the pictures ----
        int Shapes.Count => Pictures.Count;
        IEnumerator IEnumerable.GetEnumerator() => Pictures.ToList().GetEnumerator();

        Shape Shapes.AddPicture(string FileName, object LinkToFile, object SaveWithDocument, object Left, object Top, object Width, object Height, object Anchor)
        {
            var p = new Picture(this) { FileName = FileName, Anchor = Anchor == null || Anchor == Type.Missing ? Content : Anchor };
            // An omitted size gives 0 here; Word sizes the picture from the image file, which this
            // stub never reads.
            p.Left = Left == null ? 0 : Convert.ToSingle(Left);
            p.Top = Top == null ? 0 : Convert.ToSingle(Top);
            p.Width = Width == null ? 0 : Convert.ToSingle(Width);
            p.Height = Height == null ? 0 : Convert.ToSingle(Height);
            Pictures.Add(p);
            Saved = false;
            return p;
        }
    }

    public class TextRange : Range, Find, Tables
    {
        readonly WordDocument doc;
        public TextRange(WordDocument doc, int start, int end) { this.doc = doc; Start = Math.Min(start, doc.Text.Length); End = Math.Min(Math.Max(end, start), doc.Text.Length); }

        public int Start { get; private set; }
        public int End { get; private set; }

        public string Text
        {
            get => doc.Text.Substring(Start, End - Start);
            set { doc.Replace(Start, End, value); End = Start + value.Length; }
        }

        public Tables Tables => this;
        /// <summary>
        /// Fixed at 0; Word counts the tables in the range.
        /// </summary>
        int Tables.Count => 0;
        public Find Find => this;

        public void Collapse(ref object Direction)
        {
            if (Direction is WdCollapseDirection d && d == WdCollapseDirection.wdCollapseEnd) Start = End; else End = Start;
        }

        public int Delete(ref object Unit, ref object Count)
        {
            // Unit and Count are ignored: a collapsed range loses one character, otherwise the
            // whole range goes.
            if (Start == End) End = Math.Min(Start + 1, doc.Text.Length);
            int n = End - Start;
            doc.Replace(Start, End, "");
            End = Start;
            return n;
        }

        public void Select() => doc.Select(Start, End);

        /// <summary>Finds the text in this range; with wdReplaceAll every match is replaced.</summary>
        public bool Execute(object FindText = null, object MatchCase = null, object MatchWholeWord = null, object MatchWildcards = null, object MatchSoundsLike = null,
            object MatchAllWordForms = null, object Forward = null, object Wrap = null, object Format = null, object ReplaceWith = null, object Replace = null)
        {
            var find = (string)FindText;
            if (string.IsNullOrEmpty(find)) return false;
            var pattern = Regex.Escape(find);
            if (MatchWholeWord is bool whole && whole) pattern = @"(?<!\w)" + pattern + @"(?!\w)";
            var options = MatchCase is bool mc && mc ? RegexOptions.None : RegexOptions.IgnoreCase;
            var text = Text;
            // Unlike Word, a match leaves this range where it was rather than moving it onto the
            // found text, and MatchWildcards, Forward, Wrap and Format are ignored.
            bool found = Regex.IsMatch(text, pattern, options);
            if (found && Replace is WdReplace r && r != WdReplace.wdReplaceNone)
            {
                var regex = new Regex(pattern, options);
                Text = r == WdReplace.wdReplaceAll ? regex.Replace(text, ((string)ReplaceWith ?? "").Replace("$", "$$")) : regex.Replace(text, ((string)ReplaceWith ?? "").Replace("$", "$$"), 1);
            }
            return found;
        }
    }

    public class Picture : Shape
    {
        readonly WordDocument doc;
        internal Picture(WordDocument doc) { this.doc = doc; }
        public string FileName;
        public object Anchor { get; internal set; }
        public WdRelativeVerticalPosition RelativeVerticalPosition { get; set; }
        public WdRelativeHorizontalPosition RelativeHorizontalPosition { get; set; }
        public WdRelativeHorizontalSize RelativeHorizontalSize { get; set; }
        public WdRelativeVerticalSize RelativeVerticalSize { get; set; }
        public float Top { get; set; }
        public float Left { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public float WidthRelative { get; set; }
        public float HeightRelative { get; set; }
        public float Rotation { get; set; }
        public MsoTriState Visible { get; set; } = MsoTriState.msoTrue;
        public string Name { get; set; } = "";
        public string AlternativeText { get; set; } = "";
        public void Delete() => doc.Pictures.Remove(this);
    }
}
