// Stand-in for Excel's object model (Microsoft.Office.Interop.Excel): the members the Excel add-in
// uses, and a plain implementation. A workbook is a plain text file of sheets and cells:
//   [Sheet1]          a sheet
//   A1=Budget         a cell and its value
//   protected         the sheet's contents are protected
//   link=<path>       (before any sheet) an external workbook the cells link to
//   property:Name=v   (before any sheet) a custom property
// Find/Replace work on the cells, SaveAs and ExportAsFixedFormat write files; pictures live with
// the open workbook.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Microsoft.Office.Core;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlFindLookIn { xlValues = -4163 }
    public enum XlLookAt { xlWhole = 1, xlPart = 2 }
    public enum XlSearchOrder { xlByRows = 1 }
    public enum XlSearchDirection { xlNext = 1 }
    public enum XlSaveAsAccessMode { xlNoChange = 1 }
    public enum XlFileFormat { xlOpenXMLWorkbook = 51 }
    public enum XlLink { xlExcelLinks = 1 }
    public enum XlLinkType { xlLinkTypeExcelLinks = 1 }
    public enum XlUpdateLinks { xlUpdateLinksAlways = 3 }
    public enum XlReferenceStyle { xlA1 = 1 }
    public enum XlFixedFormatType { xlTypePDF = 0 }
    public enum XlFixedFormatQuality { xlQualityStandard = 0 }
    public enum XlPlacement { xlMoveAndSize = 1, xlMove = 2, xlFreeFloating = 3 }

    public delegate void AppEvents_WorkbookOpenEventHandler(Workbook Wb);
    public delegate void AppEvents_WindowActivateEventHandler(Workbook Wb, Window Wn);
    public delegate void AppEvents_WorkbookBeforeSaveEventHandler(Workbook Wb, bool SaveAsUI, ref bool Cancel);
    public delegate void AppEvents_WorkbookBeforeCloseEventHandler(Workbook Wb, ref bool Cancel);

    public interface Application
    {
        Workbooks Workbooks { get; }
        Workbook ActiveWorkbook { get; }
        Sheets Worksheets { get; }
        Range ActiveCell { get; }
        Range Cells { get; }
        bool Interactive { get; set; }
        IEnumerable RecentFiles { get; }
        bool Visible { get; set; }
        event AppEvents_WorkbookOpenEventHandler WorkbookOpen;
        event AppEvents_WindowActivateEventHandler WindowActivate;
        event AppEvents_WorkbookBeforeSaveEventHandler WorkbookBeforeSave;
        event AppEvents_WorkbookBeforeCloseEventHandler WorkbookBeforeClose;
    }

    public interface Workbooks : IEnumerable
    {
        int Count { get; }
        Workbook this[object Index] { get; }
        Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null);
    }

    public interface Sheets : IEnumerable
    {
        int Count { get; }
    }

    public interface Window { }

    public interface Workbook
    {
        string FullName { get; }
        string Name { get; }
        string Path { get; }
        Sheets Worksheets { get; }
        dynamic ActiveSheet { get; }
        object CustomDocumentProperties { get; }
        bool Saved { get; set; }
        bool Final { get; set; }
        bool ReadOnly { get; }
        bool HasPassword { get; }
        bool IsInplace { get; }
        bool SaveLinkValues { get; set; }
        XlUpdateLinks UpdateLinks { get; set; }
        void Save();
        void SaveAs(object Filename, object FileFormat, object Password, object WriteResPassword, object ReadOnlyRecommended, object CreateBackup, XlSaveAsAccessMode AccessMode = XlSaveAsAccessMode.xlNoChange);
        void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null);
        object LinkSources(object Type = null);
        void ChangeLink(string Name, string NewName, XlLinkType Type = XlLinkType.xlLinkTypeExcelLinks);
        void RefreshAll();
        void ExportAsFixedFormat(XlFixedFormatType Type, object Filename = null, object Quality = null, object IncludeDocProperties = null, object IgnorePrintAreas = null,
            object From = null, object To = null, object OpenAfterPublish = null, object FixedFormatExtClassPtr = null);
    }

    public interface Worksheet
    {
        string Name { get; }
        Range UsedRange { get; }
        Shapes Shapes { get; }
        bool ProtectContents { get; }
        Range Range { get; }
    }

    public interface Range
    {
        int Row { get; }
        int Column { get; }
        dynamic Value { get; set; }
        /// <summary>A cell by row and column, or a range by its addresses such as "A1".</summary>
        dynamic this[object RowIndexOrCell1, object ColumnIndexOrCell2 = null] { get; set; }
        Range Find(object What, object After = null, object LookIn = null, object LookAt = null, object SearchOrder = null,
            XlSearchDirection SearchDirection = XlSearchDirection.xlNext, object MatchCase = null, object MatchByte = null, object SearchFormat = null);
        bool Replace(object What, object Replacement, object LookAt = null, object SearchOrder = null, object MatchCase = null, object MatchByte = null,
            object SearchFormat = null, object ReplaceFormat = null);
        object Select();
        string get_Address(object RowAbsolute = null, object ColumnAbsolute = null, XlReferenceStyle ReferenceStyle = XlReferenceStyle.xlA1, object External = null, object RelativeTo = null);
    }

    public interface Shapes : IEnumerable
    {
        int Count { get; }
        Shape Item(object Index);
        Shape AddPicture(string Filename, MsoTriState LinkToFile, MsoTriState SaveWithDocument, float Left, float Top, float Width, float Height);
    }

    public interface Shape
    {
        string Name { get; set; }
        string AlternativeText { get; set; }
        float Top { get; set; }
        float Left { get; set; }
        float Width { get; set; }
        float Height { get; set; }
        float Rotation { get; set; }
        XlPlacement Placement { get; set; }
        MsoTriState Visible { get; set; }
        void Delete();
    }

    public interface RecentFile
    {
        string Path { get; }
        string Name { get; }
        void Delete();
    }
}

namespace Microsoft.Office.StandIn.Excel
{
    using Microsoft.Office.Interop.Excel;

    public class ExcelApplication : Application, Workbooks
    {
        public readonly List<ExcelWorkbook> Books = new List<ExcelWorkbook>();
        public readonly RecentList Recents = new RecentList();
        ExcelWorkbook active;

        public Workbooks Workbooks => this;
        /// <summary>
        /// With no workbook open this stub throws, while Excel's ActiveWorkbook returns null.
        /// </summary>
        public Workbook ActiveWorkbook => active ?? throw new InvalidOperationException("No workbook is open.");
        public Sheets Worksheets => (Sheets)active?.Sheets ?? new ExcelWorkbook.SheetList();
        public Range ActiveCell => active.Active.ActiveCell;
        public Range Cells => new CellRange(active.Active, 1, 1, int.MaxValue, int.MaxValue);
        public bool Interactive { get; set; } = true;
        public IEnumerable RecentFiles => Recents;
        public bool Visible { get; set; }
        public event AppEvents_WorkbookOpenEventHandler WorkbookOpen;
        public event AppEvents_WindowActivateEventHandler WindowActivate;
        public event AppEvents_WorkbookBeforeSaveEventHandler WorkbookBeforeSave;
        public event AppEvents_WorkbookBeforeCloseEventHandler WorkbookBeforeClose;

        int Workbooks.Count => Books.Count;
        IEnumerator IEnumerable.GetEnumerator() => Books.ToList().GetEnumerator();
        Workbook Workbooks.this[object Index] => Index is string name ? Books.First(b => b.Name == name) : Books[Convert.ToInt32(Index) - 1];

        /// <summary>
        /// UpdateLinks and ReadOnly are ignored here; Excel uses them to decide whether links are
        /// updated and whether the file opens read-only.
        /// </summary>
        Workbook Workbooks.Open(string Filename, object UpdateLinks, object ReadOnly)
        {
            var path = System.IO.Path.IsPathRooted(Filename) ? Filename : System.IO.Path.GetFullPath(Filename);
            var book = Books.FirstOrDefault(b => b.FullName == path);
            if (book == null)
            {
                Books.Add(book = new ExcelWorkbook(this, path));
                Recents.Opened(path);
                AddInCall.Run(() => WorkbookOpen?.Invoke(book));
            }
            Activate(book);
            return book;
        }

        /// <summary>Makes a workbook's window the active one.</summary>
        public void Activate(ExcelWorkbook book)
        {
            active = book;
            if (book != null) AddInCall.Run(() => WindowActivate?.Invoke(book, book));
        }

        internal bool BeforeSave(ExcelWorkbook book)
        {
            bool cancel = false;
            AddInCall.Run(() => WorkbookBeforeSave?.Invoke(book, false, ref cancel));
            return !cancel;
        }

        internal bool BeforeClose(ExcelWorkbook book)
        {
            bool cancel = false;
            AddInCall.Run(() => WorkbookBeforeClose?.Invoke(book, ref cancel));
            return !cancel;
        }

        internal void Closed(ExcelWorkbook book)
        {
            Books.Remove(book);
            if (active == book) Activate(Books.LastOrDefault());
        }

    }

    public class ExcelWorkbook : Workbook, Window
    {
        readonly ExcelApplication app;
        public readonly SheetList Sheets = new SheetList();
        public readonly List<string> Links = new List<string>();
        public readonly Properties Properties = new Properties();
        /// <summary>
        /// Always the first sheet in this stub, whereas Excel's ActiveSheet follows whichever sheet
        /// was last activated.
        /// </summary>
        public Sheet Active => Sheets.First();

        public class SheetList : List<Sheet>, Sheets { }

        public ExcelWorkbook(ExcelApplication app, string path)
        {
            this.app = app;
            FullName = path;
            ReadOnly = (File.GetAttributes(path) & FileAttributes.ReadOnly) != 0;
            Sheet sheet = null;
            foreach (var line in File.ReadAllLines(path).Select(l => l.TrimEnd('\r')))
            {
                if (line.StartsWith("[") && line.EndsWith("]")) Sheets.Add(sheet = new Sheet(this, line.Substring(1, line.Length - 2)));
                else if (line.StartsWith("link=") && sheet == null) Links.Add(line.Substring(5));
                else if (sheet == null && Properties.Read(line)) { }
                else if (line == "protected" && sheet != null) sheet.Protected = true;
                else if (line.Contains("="))
                {
                    if (sheet == null) Sheets.Add(sheet = new Sheet(this, "Sheet1"));
                    var at = line.IndexOf('=');
                    sheet.Cells[CellRange.Parse(line.Substring(0, at))] = line.Substring(at + 1);
                }
            }
            if (Sheets.Count == 0) Sheets.Add(new Sheet(this, "Sheet1"));
            Saved = true;
        }

        public string FullName { get; private set; }
        public string Name => System.IO.Path.GetFileName(FullName);
        public string Path => System.IO.Path.GetDirectoryName(FullName);
        Sheets Workbook.Worksheets => Sheets;
        public dynamic ActiveSheet => Active;
        public object CustomDocumentProperties => Properties;
        public bool Saved { get; set; }
        public bool Final { get; set; }
        public bool ReadOnly { get; }
        /// <summary>
        /// Fixed at false here; Excel reports true for a workbook that needs a password to open.
        /// </summary>
        public bool HasPassword => false;
        public bool IsInplace => false;
        public bool SaveLinkValues { get; set; }
        public XlUpdateLinks UpdateLinks { get; set; }

        void Write(string path) =>
            File.WriteAllLines(path, Properties.Lines.Concat(Links.Select(l => "link=" + l)).Concat(Sheets.SelectMany(s => new[] { "[" + s.Name + "]" }
                .Concat(s.Protected ? new[] { "protected" } : new string[0])
                .Concat(s.Cells.OrderBy(c => c.Key.row).ThenBy(c => c.Key.col).Select(c => CellRange.Address(c.Key.row, c.Key.col) + "=" + c.Value)))));

        public void Save()
        {
            if (!app.BeforeSave(this)) return;
            Write(FullName);
            Saved = true;
        }

        /// <summary>
        /// FileFormat, Password and the other options are ignored, and the plain text format is
        /// always written; unlike Excel, no WorkbookBeforeSave event is raised.
        /// </summary>
        public void SaveAs(object Filename, object FileFormat, object Password, object WriteResPassword, object ReadOnlyRecommended, object CreateBackup, XlSaveAsAccessMode AccessMode = XlSaveAsAccessMode.xlNoChange)
        {
            var path = (string)Filename;
            FullName = System.IO.Path.IsPathRooted(path) ? path : System.IO.Path.GetFullPath(path);
            Write(FullName);
            Saved = true;
        }

        /// <summary>
        /// When SaveChanges is not given, unsaved changes are dropped silently where Excel would
        /// prompt. Filename is ignored, while Excel saves under it when SaveChanges is true.
        /// </summary>
        public void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null)
        {
            if (!app.BeforeClose(this)) return;
            if (SaveChanges is bool save && save) Save();
            app.Closed(this);
        }

        /// <summary>The external workbooks linked to, 1-based as Excel gives them; null when there are none.</summary>
        public object LinkSources(object Type = null)
        {
            if (Links.Count == 0) return null;
            var links = Array.CreateInstance(typeof(object), new[] { Links.Count }, new[] { 1 });
            for (int i = 0; i < Links.Count; i++) links.SetValue(Links[i], i + 1);
            return links;
        }

        public void ChangeLink(string Name, string NewName, XlLinkType Type = XlLinkType.xlLinkTypeExcelLinks)
        {
            int i = Links.IndexOf(Name);
            if (i < 0) throw new ArgumentException("No link to " + Name);
            Links[i] = NewName;
            Saved = false;
        }

        /// <summary>
        /// Empty here; Excel's RefreshAll refreshes the workbook's external data ranges and
        /// PivotTables.
        /// </summary>
        public void RefreshAll() { }

        public void ExportAsFixedFormat(XlFixedFormatType Type, object Filename = null, object Quality = null, object IncludeDocProperties = null, object IgnorePrintAreas = null,
            object From = null, object To = null, object OpenAfterPublish = null, object FixedFormatExtClassPtr = null)
        {
            // Writes a text file with a PDF header and the cell values, not a rendered PDF;
            // Quality, From, To and OpenAfterPublish are ignored.
            File.WriteAllText((string)Filename, "%PDF-1.4\n% preview of " + Name + "\n" + string.Join("\n", Sheets.SelectMany(s => s.Cells.Values)) + "\n%%EOF\n");
        }
    }

    public class Sheet : Worksheet, Shapes
    {
        internal readonly ExcelWorkbook Book;
        public readonly Dictionary<(int row, int col), string> Cells = new Dictionary<(int, int), string>();
        public readonly List<Picture> Pictures = new List<Picture>();
        public bool Protected;
        public (int row, int col) Selected = (1, 1);

        public Sheet(ExcelWorkbook book, string name) { Book = book; Name = name; }

        public string Name { get; }
        public bool ProtectContents => Protected;
        public Shapes Shapes => this;
        public Range Range => new CellRange(this, 1, 1, int.MaxValue, int.MaxValue);
        public Range ActiveCell => new CellRange(this, Selected.row, Selected.col, Selected.row, Selected.col);

        public Range UsedRange => Cells.Count == 0 ? new CellRange(this, 1, 1, 1, 1)
            : new CellRange(this, Cells.Keys.Min(k => k.row), Cells.Keys.Min(k => k.col), Cells.Keys.Max(k => k.row), Cells.Keys.Max(k => k.col));

        int Shapes.Count => Pictures.Count;
        IEnumerator IEnumerable.GetEnumerator() => Pictures.ToList().GetEnumerator();
        Shape Shapes.Item(object Index) => Index is string name ? Pictures.First(p => p.Name == name) : Pictures[Convert.ToInt32(Index) - 1];

        /// <summary>
        /// LinkToFile and SaveWithDocument are ignored, and the picture is never written to the
        /// file. A width or height of -1 is stored as given, where Excel keeps the image's own
        /// size.
        /// </summary>
        Shape Shapes.AddPicture(string Filename, MsoTriState LinkToFile, MsoTriState SaveWithDocument, float Left, float Top, float Width, float Height)
        {
            var p = new Picture(this) { FileName = Filename, Left = Left, Top = Top, Width = Width, Height = Height };
            Pictures.Add(p);
            Book.Saved = false;
            return p;
        }
    }

    public class CellRange : Range
    {
        readonly Sheet sheet;
        readonly int r1, c1, r2, c2;

        public CellRange(Sheet sheet, int r1, int c1, int r2, int c2) { this.sheet = sheet; this.r1 = r1; this.c1 = c1; this.r2 = r2; this.c2 = c2; }

        public static (int row, int col) Parse(string address)
        {
            var m = Regex.Match(address.Replace("$", "").ToUpperInvariant(), "^([A-Z]+)([0-9]+)$");
            if (!m.Success) throw new ArgumentException("Not a cell: " + address);
            int col = m.Groups[1].Value.Aggregate(0, (n, ch) => n * 26 + ch - 'A' + 1);
            return (int.Parse(m.Groups[2].Value), col);
        }

        public static string Address(int row, int col)
        {
            var letters = "";
            for (; col > 0; col = (col - 1) / 26) letters = (char)('A' + (col - 1) % 26) + letters;
            return letters + row;
        }

        IEnumerable<(int row, int col)> Keys => sheet.Cells.Keys.Where(k => k.row >= r1 && k.row <= r2 && k.col >= c1 && k.col <= c2).OrderBy(k => k.row).ThenBy(k => k.col);

        public int Row => r1;
        public int Column => c1;

        /// <summary>
        /// Values are kept and returned as strings, and only the top-left cell is read or written.
        /// Excel returns numbers as doubles and a two-dimensional array for a multi-cell range, and
        /// it sets every cell.
        /// </summary>
        public dynamic Value
        {
            get => sheet.Cells.TryGetValue((r1, c1), out var v) ? v : null;
            set
            {
                if (sheet.Protected) throw new InvalidOperationException("The cell or chart you're trying to change is on a protected sheet.");
                if (value == null || (string)Convert.ToString(value) == "") sheet.Cells.Remove((r1, c1)); else sheet.Cells[(r1, c1)] = Convert.ToString(value);
                sheet.Book.Saved = false;
            }
        }

        public dynamic this[object RowIndexOrCell1, object ColumnIndexOrCell2 = null]
        {
            get
            {
                if (RowIndexOrCell1 is string first)
                {
                    var a = Parse(first);
                    var b = ColumnIndexOrCell2 is string second ? Parse(second) : a;
                    return new CellRange(sheet, a.row, a.col, b.row, b.col);
                }
                int row = r1 + Convert.ToInt32(RowIndexOrCell1) - 1, col = c1 + Convert.ToInt32(ColumnIndexOrCell2) - 1;
                return new CellRange(sheet, row, col, row, col);
            }
            set { ((CellRange)this[RowIndexOrCell1, ColumnIndexOrCell2]).Value = value; }
        }

        bool Match(string value, string what, XlLookAt lookAt, bool matchCase) =>
            lookAt == XlLookAt.xlWhole ? string.Equals(value, what, matchCase ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase)
            : value.IndexOf(what, matchCase ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase) >= 0;

        /// <summary>
        /// After, LookIn and SearchOrder are ignored: the scan goes row by row from the top-left
        /// cell and returns the first match, whereas Excel starts after the After cell and wraps.
        /// Unset LookAt and MatchCase mean part and case-insensitive on every call; Excel reuses
        /// the previous search's settings.
        /// </summary>
        public Range Find(object What, object After = null, object LookIn = null, object LookAt = null, object SearchOrder = null,
            XlSearchDirection SearchDirection = XlSearchDirection.xlNext, object MatchCase = null, object MatchByte = null, object SearchFormat = null)
        {
            var what = Convert.ToString(What);
            if (what == "") return null;
            var lookAt = LookAt is XlLookAt l ? l : XlLookAt.xlPart;
            foreach (var k in Keys)
                if (Match(sheet.Cells[k], what, lookAt, MatchCase is bool mc && mc))
                    return new CellRange(sheet, k.row, k.col, k.row, k.col);
            return null;
        }

        public bool Replace(object What, object Replacement, object LookAt = null, object SearchOrder = null, object MatchCase = null, object MatchByte = null,
            object SearchFormat = null, object ReplaceFormat = null)
        {
            var what = Convert.ToString(What);
            if (what == "") return false;
            var lookAt = LookAt is XlLookAt l ? l : XlLookAt.xlPart;
            bool matchCase = MatchCase is bool mc && mc;
            foreach (var k in Keys.ToList())
                if (Match(sheet.Cells[k], what, lookAt, matchCase))
                {
                    if (sheet.Protected) throw new InvalidOperationException("The cell or chart you're trying to change is on a protected sheet.");
                    sheet.Cells[k] = lookAt == XlLookAt.xlWhole ? Convert.ToString(Replacement)
                        : Regex.Replace(sheet.Cells[k], Regex.Escape(what), Convert.ToString(Replacement).Replace("$", "$$"), matchCase ? RegexOptions.None : RegexOptions.IgnoreCase);
                    sheet.Book.Saved = false;
                }
            return true;
        }

        public object Select()
        {
            sheet.Selected = (r1, c1);
            return true;
        }

        /// <summary>
        /// All arguments are ignored, and the address is always absolute, such as $B$3 or
        /// $A$1:$C$4; Excel gives relative parts when RowAbsolute or ColumnAbsolute is false.
        /// </summary>
        public string get_Address(object RowAbsolute = null, object ColumnAbsolute = null, XlReferenceStyle ReferenceStyle = XlReferenceStyle.xlA1, object External = null, object RelativeTo = null)
        {
            string Abs(int row, int col) => Regex.Replace(Address(row, col), "^([A-Z]+)([0-9]+)$", "$$$1$$$2");
            return r1 == r2 && c1 == c2 ? Abs(r1, c1) : Abs(r1, c1) + ":" + Abs(r2, c2);
        }
    }

    public class Picture : Shape
    {
        readonly Sheet sheet;
        internal Picture(Sheet sheet) { this.sheet = sheet; }
        public string FileName;
        /// <summary>
        /// Starts empty, while Excel gives each new picture a generated name.
        /// </summary>
        public string Name { get; set; } = "";
        public string AlternativeText { get; set; } = "";
        public float Top { get; set; }
        public float Left { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public float Rotation { get; set; }
        public XlPlacement Placement { get; set; } = XlPlacement.xlMoveAndSize;
        public MsoTriState Visible { get; set; } = MsoTriState.msoTrue;
        public void Delete() => sheet.Pictures.Remove(this);
    }
}
