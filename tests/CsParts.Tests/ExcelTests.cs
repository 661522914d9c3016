/*
 * Runs the Excel add-in's ribbon buttons and workbook events inside one shared host session.
 * Afterwards it checks the open workbooks, their custom properties and cells, and the documents on
 * the server. Workbooks are text files made of a sheet header line followed by address=value
 * lines; they are written with Local or into the working folder and opened through Workbooks.Open.
 * Dialogs the add-in shows are answered with Shown, Pick, SaveAsCopy and Answering. Server2 opens
 * a separate connection to read server state back, and CloseAll closes every open workbook through
 * CloseKeeping.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using ExcelHelper;
using Microsoft.Office.StandIn;
using Microsoft.Office.StandIn.Excel;
using SOLRIFEN.Interface;
using Xunit;

namespace CsParts.Tests
{
    /// <summary>
    /// The Excel add-in's jobs, run in the host's stand-in Excel against the server stand-in: ribbon
    /// clicks and workbook events, with the dialogs answered as a user would.
    /// </summary>
    public class ExcelTests : OfficeTests
    {
        // VSTO starts an add-in once per process; the tests share it.
        static readonly Lazy<OfficeHost.Session> session = new Lazy<OfficeHost.Session>(() => new OfficeHost.Session("excel"));
        /// <summary>
        /// The first read of session.Value starts the host session; every later read reuses it.
        /// </summary>
        static ExcelApplication Excel => session.Value.Excel;
        /// <summary>
        /// File under the roaming application data folder where an upload records a "path,id" line.
        /// </summary>
        string History => Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Antelope", "history.txt");

        public ExcelTests()
        {
            // Forces the shared session into being before the test body runs, so a start-up
            // failure surfaces during construction.
            _ = session.Value;
        }

        protected override void CloseAll()
        {
            // ToList takes a copy first because closing a book removes it from Books while the
            // loop is running.
            foreach (var book in Excel.Books.ToList())
                CloseKeeping(() => book.Close());
        }

        static void Click(string label) => session.Value.Button(label).PerformClick();
        /// <summary>
        /// Enabled flags in a fixed label order; the tests compare against bool arrays, so each
        /// position means the label at that index here.
        /// </summary>
        static bool[] States() => new[] { "Create from Template", "Check Out", "Check In", "Save As", "Upload to eSOLRIFEN", "Doc. No.", "Excel Link" }.Select(l => session.Value.Button(l).Enabled).ToArray();
        static ExcelWorkbook Active => (ExcelWorkbook)Excel.ActiveWorkbook;
        static string Property(ExcelWorkbook book, string name) => book.Properties.Cast<Property>().FirstOrDefault(p => p.Name == name)?.Value as string;
        /// <summary>
        /// Reads one cell of the active sheet by parsed address; a cell that was never set gives
        /// null rather than throwing.
        /// </summary>
        static string Cell(ExcelWorkbook book, string address) => book.Active.Cells.TryGetValue(CellRange.Parse(address), out var v) ? v : null;

        /// <summary>
        /// Checks out the budget through the dialog and returns the active workbook, which the
        /// check-out has just opened.
        /// </summary>
        ExcelWorkbook CheckOutBudget()
        {
            Click("Check Out");
            Pick(Shown<frmCheckOut>(), new[] { "Folders", "Projects", "Alpha" }, "Budget.xlsx");
            return Active;
        }

        ExcelWorkbook Local(string name, params string[] lines)
        {
            var path = Path.Combine(Home, name);
            File.WriteAllLines(path, lines);
            return (ExcelWorkbook)Excel.Workbooks.Open(path);
        }

        /// <summary>
        /// Connect(false) must succeed, or the test fails before anything is read.
        /// </summary>
        static SOLRIFENServer Server2()
        {
            var server = new SOLRIFENServer();
            Assert.True(server.Connect(false));
            return server;
        }

        [Fact]
        public void TheRibbonLoadsAndItsButtonsFollowTheWorkbook()
        {
            // The ribbon has one tab and one group holding eight items; Setup is used elsewhere
            // and is not among the seven that States reads.
            Assert.Equal(8, session.Value.Ribbons.Single().Tabs.Single().Groups.Single().Items.Count);
            Local("Sums.xlsx", "[Sheet1]", "A1=1");
            // For a plain local workbook, Check In and Save As are off. After check-out those two
            // turn on, while template, Check Out and Upload turn off.
            Assert.Equal(new[] { true, true, false, false, true, true, true }, States());
            CheckOutBudget();
            Assert.Equal(new[] { false, false, true, true, false, true, true }, States());
        }

        [Fact]
        public void CreateFromTemplateOpensANewWorkbookForTheChosenFolder()
        {
            Click("Create from Template");
            var form = Shown<frmCheckOut>();
            var tree = All<TreeView>(form).Single();
            var nodes = tree.Nodes;
            foreach (var name in new[] { "Folders", "Projects", "Beta" })
            {
                var node = nodes.Cast<TreeNode>().Single(n => n.Text == name);
                node.Expand();
                tree.SelectedNode = node;
                nodes = node.Nodes;
            }
            // The template root is selected after walking to Beta, which ties the new workbook to
            // folder 5, as checked below.
            tree.SelectedNode = tree.Nodes["Document Template"];
            var grid = All<DataGridView>(form).Single(g => g.Name == "dgvFiles");
            grid.CurrentCell = grid.Rows.Cast<DataGridViewRow>().Single(r => (string)r.Cells["colName"].Value == "Report.xlsx").Cells["colName"];
            ButtonOf(form, "Open").PerformClick();
            var book = Active;
            Assert.Equal("Report", Cell(book, "A1"));
            // A workbook made from a template carries empty id and number properties.
            Assert.Equal("", Property(book, Helper.FileIDProperty));
            Assert.Equal("", Property(book, Helper.DocNoProperty));
            Assert.True(Helper.isCreateNew(book.FullName, out var folder));
            Assert.Equal(5, folder);
        }

        [Fact]
        public void CheckOutOpensTheWorkbookWithItsIds()
        {
            var book = CheckOutBudget();
            Assert.Equal("Budget of project Alpha", Cell(book, "A1"));
            Assert.Equal("4", Property(book, Helper.FileIDProperty));
            Assert.Equal("1.0", Property(book, Helper.SOLRIFENVer));
            // Read through a separate connection, so the check comes from the server itself.
            Assert.True(Server2().Srv.GetDocumentById(4).isCheckedOut);
        }

        [Fact]
        public void CheckInStoresANewVersionAndClosesTheWorkbook()
        {
            var book = CheckOutBudget();
            // Cells are keyed by (row, column), so (2, 1) is A2, which is the line read back from
            // the saved file below.
            book.Active.Cells[(2, 1)] = "120";
            Answering(f => { ButtonOf(f, "Check In").PerformClick(); return true; }, () => Click("Check In"));
            // Check-in closes the workbook, leaving no books open.
            Assert.Empty(Excel.Books);
            var budget = Server2().Srv.GetDocumentById(4);
            Assert.Equal("2.0", budget.version);
            var back = Path.Combine(Home, "back.xlsx");
            budget.SaveFileAs(back);
            Assert.Contains("A2=120", File.ReadAllLines(back));
        }

        [Fact]
        public void SaveAsStoresANewWorkbookWithANewNumber()
        {
            var book = CheckOutBudget();
            Click("Save As");
            SaveAsCopy("Budget copy.xlsx", () => book.Close());
            // After Save As the workbook is renamed to the copy in the working folder. It gets a
            // new id and a new number, is stored in folder 2, and stays open.
            Assert.Equal(Working("Budget copy.xlsx"), book.FullName);
            var id = Property(book, Helper.FileIDProperty);
            Assert.NotEqual("4", id);
            Assert.Equal("URA000001", Property(book, Helper.DocNoProperty));
            Assert.Equal(2, Server2().GetDocFolder(Convert.ToInt64(id)));
            Assert.Contains(book, Excel.Books);
        }

        [Fact]
        public void UploadStoresTheNewWorkbookInItsFolderAndClosesIt()
        {
            // The [DOCNO] cell is replaced on upload with the number the server assigns, as
            // checked in the stored copy.
            var book = Local("Sums.xlsx", "[Sheet1]", "A1=Total", "A2=[DOCNO]");
            Click("Upload to eSOLRIFEN");
            var upload = Shown<frmUpload>();
            var tree = All<TreeView>(upload).Single();
            // The walk starts under the first root node, so Projects and Beta are looked up below
            // it.
            var nodes = tree.Nodes[0].Nodes;
            foreach (var name in new[] { "Projects", "Beta" })
            {
                var node = nodes.Cast<TreeNode>().Single(n => n.Text == name);
                node.Expand();
                tree.SelectedNode = node;
                nodes = node.Nodes;
            }
            ButtonOf(upload, "Upload").PerformClick();
            Assert.Empty(Excel.Books);
            var stored = Server2().Srv.GetFolderById(5).GetChildDocumentByName("Sums.xlsx");
            var back = Path.Combine(Home, "back.xlsx");
            stored.SaveFileAs(back);
            Assert.Contains("A2=URA000001", File.ReadAllLines(back));
            // Each upload appends the workbook's full path and the stored id to the history file.
            Assert.Contains(book.FullName + "," + stored.Id, File.ReadAllLines(History));
        }

        [Fact]
        public void DocNoAppendsTheNumberToTheActiveCellAndDrawsOneQrCode()
        {
            var book = Local("Sums.xlsx", "[Sheet1]", "A1=Total", "B2=No: ");
            // Selecting B2 makes Doc. No. append the number to that cell's existing text.
            book.Active.Range["B2", null].Select();
            Click("Doc. No.");
            Assert.Equal("No: URA000001", Cell(book, "B2"));
            var qr = book.Active.Pictures.Single();
            // The picture's name is a fixed prefix followed by fifteen digits, and its width is
            // 55; a second click still leaves a single picture.
            Assert.Matches(new Regex("^URA_PLUGIN[0-9]{15}$"), qr.Name);
            Assert.Equal(55f, qr.Width);
            Click("Doc. No.");
            Assert.Single(book.Active.Pictures);
        }

        [Fact]
        public void SetupLogsIn()
        {
            using (var setting = new frmSetting(new SOLRIFENServer()))
            {
                setting.Show();
                // Logging out first means the Setup click must lead to a fresh login.
                ButtonOf(setting, "Log out").PerformClick();
            }
            Answering(f =>
            {
                // Only the settings dialog is answered here; any other form returns false.
                if (!(f is frmSetting)) return false;
                var boxes = All<TextBox>(f);
                boxes[0].Text = Server.Url;
                boxes[1].Text = "alice";
                boxes[2].Text = "wonderland";
                ButtonOf(f, "Log in").PerformClick();
                return true;
            }, () => Click("Setup"));
            Assert.Equal("alice", Server2().Srv.LoginUser.Name);
        }

        [Fact]
        public void AWorkbookFromTheWorkingFolderGetsItsPropertiesWhenItsWindowComesUp()
        {
            var path = Working("Budget by hand.xlsx");
            File.WriteAllLines(path, new[] { "[Sheet1]", "A1=Budget of project Alpha" });
            // An info file beside the workbook, giving id 3 and version 1.0, is enough for the
            // workbook to get its id and number when it opens. The buttons then take the
            // checked-out states.
            new LocalFileInfo { FileType = "d", Id = 3, Version = "1.0", CheckoutTime = DateTime.Now, ModifyTime = DateTime.Now }.Save(Path.ChangeExtension(path, ".txt"));
            var book = (ExcelWorkbook)Excel.Workbooks.Open(path);
            Assert.Equal("3", Property(book, Helper.FileIDProperty));
            Assert.Equal("URA000100", Property(book, Helper.DocNoProperty));
            Assert.Equal(new[] { false, false, true, true, false, true, true }, States());
        }

        [Fact]
        public void TheClosePromptCancelsOrDiscards()
        {
            var book = CheckOutBudget();
            // Each answer clicks one button on the close prompt; Cancel keeps the book open, and
            // Discard closes it and releases the check-out.
            void Answer(string action) => Answering(f => { if (!(f is frmPrompt)) return false; ButtonOf(f, action).PerformClick(); return true; }, () => book.Close());
            Answer("Cancel");
            Assert.Contains(book, Excel.Books);
            Answer("Discard");
            Assert.DoesNotContain(book, Excel.Books);
            Assert.False(Server2().Srv.GetDocumentById(4).isCheckedOut);

            // Upload refuses a final workbook, so it stays open
            File.WriteAllLines(Working("Sums.xlsx"), new[] { "[Sheet1]", "A1=Total" });
            var sums = (ExcelWorkbook)Excel.Workbooks.Open(Working("Sums.xlsx"));
            // A final workbook refuses Upload from the prompt, and other dialogs are just closed,
            // so the book stays open.
            sums.Final = true;
            Answering(f => { if (f is frmPrompt) ButtonOf(f, "Upload").PerformClick(); else f.Close(); return true; }, () => sums.Close());
            Assert.Contains(sums, Excel.Books);
        }

        [Fact]
        public void ExcelLinkRepointsALinkToAServerDocument()
        {
            var other = Path.Combine(Home, "Other.xlsx");
            var book = CheckOutBudget();
            book.Links.Add(other);
            Answering(f =>
            {
                if (!(f is frmExcelLink)) return false;
                var grid = All<DataGridView>(f).Single();
                grid.Rows[0].Cells["colServer"].Value = "Projects\\Beta\\Notes.docx";
                ButtonOf(f, "OK").PerformClick();
                return true;
            }, () => Click("Excel Link"));
            // The link becomes the server URL, then "x/", then the document id and its name; here
            // the id is 6 for Notes.docx.
            Assert.Equal(Server.Url + "x/6/Notes.docx", book.Links.Single());
            Assert.DoesNotContain(Application.OpenForms.Cast<Form>(), f => f is frmLinkPrompt && f.Visible);
        }

        [Fact]
        public void LinksToUploadedWorkbooksArePointedAtTheServerOnCheckIn()
        {
            var other = Local("Other.xlsx", "[Sheet1]", "A1=42");
            Click("Upload to eSOLRIFEN");
            var upload = Shown<frmUpload>();
            var tree = All<TreeView>(upload).Single();
            var projects = tree.Nodes[0].Nodes.Cast<TreeNode>().Single(n => n.Text == "Projects");
            tree.SelectedNode = projects;
            ButtonOf(upload, "Upload").PerformClick();
            // Projects is folder 1, so the uploaded workbook is looked up there for its id.
            var otherId = Server2().Srv.GetFolderById(1).GetChildDocumentByName("Other.xlsx").Id;

            var book = CheckOutBudget();
            book.Links.Add(other.FullName);
            Answering(f => { ButtonOf(f, "Check In").PerformClick(); return true; }, () => Click("Check In"));
            var back = Path.Combine(Home, "back.xlsx");
            Server2().Srv.GetDocumentById(4).SaveFileAs(back);
            // On check-in, the link to the uploaded workbook is rewritten in the stored budget as
            // a "link=" line built from the server URL and the id.
            Assert.Contains("link=" + Server.Url + "x/" + otherId + "/Other.xlsx", File.ReadAllLines(back));
        }

        [Fact]
        public void BlankWorkbooksAreRefusedAndAProtectedSheetStopsTheNumberSwap()
        {
            string message = null;
            bool Note(Form f)
            {
                // The ?? keeps the previous message, so a later form without that field does not
                // erase text already caught.
                message = f.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance)?.GetValue(f) as string ?? message;
                f.Close();
                return true;
            }
            Local("Empty.xlsx", "[Sheet1]");
            Answering(Note, () => Click("Upload to eSOLRIFEN"));
            Assert.Equal("You can't upload a empty Excel", message);
            Assert.DoesNotContain(Application.OpenForms.Cast<Form>(), f => f is frmUpload && f.Visible);

            var book = CheckOutBudget();
            // With the sheet protected, Save As stops at the protected-sheet message, B1 keeps its
            // old number, and no upload dialog stays visible.
            book.Active.Protected = true;
            Answering(Note, () => Click("Save As"));
            Assert.StartsWith("The cell or chart you're trying to change is on a protected sheet.", message);
            Assert.Equal("URA000200", Cell(book, "B1"));
            Assert.DoesNotContain(Application.OpenForms.Cast<Form>(), f => f is frmUpload && f.Visible);
        }
    }
}
