/*
 * Checks the static rules of Helper and MSHelper against files in Helper.WorkingFolder. Each test
 * instance gets a random name, so its document path is its own. Info writes the .txt info file
 * that sits beside that document, and Dispose removes it. The first test rewrites that file once
 * for each kind, so the three kinds are checked in turn on one path. The other tests check file
 * deletion through today's log, byte-size text, the XML query filters and the supported-file check
 * by extension.
 */
using System;
using System.IO;
using System.Text.RegularExpressions;
using SOLRIFEN.Interface;
using Xunit;

namespace CsParts.Tests
{
    /// <summary>001 Helper's rules: working-file info, sizes, query filters and supported files.</summary>
    public class HelperTests : IDisposable
    {
        /// <summary>
        /// The "N" format gives 32 hex digits with no hyphens, so no two instances share a document
        /// or info file.
        /// </summary>
        readonly string name = Guid.NewGuid().ToString("N");
        /// <summary>
        /// The document itself is never written in the first test: Helper finds the info file from
        /// the document path alone.
        /// </summary>
        string Doc => Path.Combine(Helper.WorkingFolder, name + ".docx");

        /// <summary>
        /// The working folder may not exist yet, and File.WriteAllLines would then throw
        /// DirectoryNotFoundException.
        /// </summary>
        public HelperTests() => Directory.CreateDirectory(Helper.WorkingFolder);
        /// <summary>
        /// File.Delete does not throw when the info file was never written.
        /// </summary>
        public void Dispose() => File.Delete(Path.ChangeExtension(Doc, ".txt"));

        /// <summary>
        /// Each call overwrites the whole info file, so only the latest kind is seen.
        /// </summary>
        void Info(params string[] lines) => File.WriteAllLines(Path.ChangeExtension(Doc, ".txt"), lines);

        [Fact]
        public void TheInfoFileTellsCheckOutNewDocumentAndInboxTaskApart()
        {
            // With no info file, a document counts as newly created, with folder 0.
            Assert.True(Helper.isCreateNew(Doc, out var folder));
            Assert.Equal(0, folder);

            // Kind "d": the second line is the file id, the third the version, then two time lines
            // and the document number on the sixth line.
            Info("d", "3", "2.0", "2026-12-01 10:00:00", "2026-12-01 10:00:00", "URA000007");
            Assert.True(Helper.isCheckOutEdit(Doc, out var fileId, out var version));
            Assert.Equal(3, fileId);
            Assert.Equal("2.0", version);
            // A document being checked out is not also new.
            Assert.False(Helper.isCreateNew(Doc, out _));
            Assert.Equal("URA000007", Helper.GetFileInfo(Doc).NewDocID);

            // Kind "f" has five lines; the missing sixth line reads back as an empty NewDocID, not
            // null.
            Info("f", "5", "", "2026-12-01 10:00:00", "2026-12-01 10:00:00");
            Assert.True(Helper.isCreateNew(Doc, out folder));
            Assert.Equal(5, folder);
            Assert.False(Helper.isCheckOutEdit(Doc, out _, out _));
            Assert.Equal("", Helper.GetFileInfo(Doc).NewDocID);

            // Kind "i" gives the inbox task id from the second line.
            Info("i", "72", "", "2026-12-01 10:00:00", "2026-12-01 10:00:00");
            Assert.True(Helper.isInboxTask(Doc, out var task));
            Assert.Equal(72, task);

            // A same-named document in the temp folder, with no info file beside it, yields null.
            Assert.Null(Helper.GetFileInfo(Path.Combine(Path.GetTempPath(), name + ".docx")));
        }

        [Fact]
        public void OnlyAFileInTheWorkingOrTempFolderGoesOnToTheDeleteChecks()
        {
            var mine = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), name + ".docx");
            File.WriteAllText(mine, "x");
            File.WriteAllText(Doc, "x");
            try
            {
                Helper.DeleteSOLRIFENFile(Doc);
                Helper.DeleteSOLRIFENFile(mine);
                // Today's log is named log.yyyyMMdd.txt under Config.configPath.
                var log = File.ReadAllText(Path.Combine(Config.configPath, "log." + DateTime.Now.ToString("yyyyMMdd") + ".txt"));
                // a file outside those folders is refused before the drive and rights checks
                bool RefusedAtOnce(string file) => Regex.IsMatch(log, Regex.Escape("Should delete: " + file + " ?") + @"\r?\n[^\n]* - can't delete");
                // The pattern matches only when "can't delete" is on the very next line after the
                // question, so a file that went on to the drive and rights checks does not match.
                Assert.False(RefusedAtOnce(Doc));
                Assert.True(RefusedAtOnce(mine));
            }
            finally
            {
                // Both files are removed whether or not an assertion failed.
                File.Delete(mine);
                File.Delete(Doc);
            }
        }

        [Fact]
        public void SizesFiltersAndSupportedFiles()
        {
            Assert.Equal("0B", Helper.BytesToString(0));
            // 1536 / 1024 = 1.5 gives "1.5KB"; 5000000 / 1048576 ≈ 4.77, shown to one decimal as
            // "4.8MB"; the sign of -2048 is kept.
            Assert.Equal("1.5KB", Helper.BytesToString(1536));
            Assert.Equal("-2KB", Helper.BytesToString(-2048));
            Assert.Equal("4.8MB", Helper.BytesToString(5000000));

            // GetFilter builds one XML Criteria inside an Expression; for Excel the extension is
            // matched with like against *.xls*.
            Assert.Equal("<Expression><Criteria><Name>D.documentExtension</Name><Type>2</Type><Operator>like</Operator><Value>*.xls*</Value></Criteria></Expression>", MSHelper.GetFilter("Excel"));
            // With the third argument true, the expression starts with a criterion on S.type equal
            // to 0, joined to the rest by or.
            Assert.StartsWith("<Expression><Criteria><Name>S.type</Name><Type>0</Type><Operator>=</Operator><Value>0</Value></Criteria><Condition>or</Condition>", MSHelper.GetFilter("Word", "", true));
            // A file name is XML-escaped, so & becomes &amp;.
            Assert.Contains("<Value>a&amp;b.docx</Value>", MSHelper.GetFilter("File", "a&b.docx"));
            // An unknown type gives an empty string, not an empty expression.
            Assert.Equal("", MSHelper.GetFilter("Visio"));

            // Extensions are compared without regard to case, and a name with no extension is not
            // included.
            Assert.True(MSHelper.Include("Word", "plan.DocX"));
            Assert.False(MSHelper.Include("Word", "plan.xlsx"));
            Assert.True(MSHelper.Include("Excel", "budget.xlsx"));
            Assert.False(MSHelper.Include("Excel", "budget"));
        }
    }
}
