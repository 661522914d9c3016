/*
 * Reads and writes a small text record about a local file, one value per line: type code, id,
 * version, checkout time, modify time and an optional new document id. Load applies a fallback to
 * each field, so a short or damaged file still loads. Save writes the first five values back, and
 * AppendLine adds lines to the file named by the last Load. The type code decides which of FileId,
 * FolderId or WorkflowId returns Id; the other two return 0.
 */
using System;
using System.IO;

namespace SOLRIFEN.Interface
{
    public class LocalFileInfo
    {
        public string Filename { get; set; }
        /// <summary>
        /// -1 marks an instance that has not been loaded; Load sets 0 when the id line is missing
        /// or not an integer.
        /// </summary>
        public int Id { get; set; } = -1;
        public string FileType { get; set; }
        public string Version { get; set; } = "1.0";
        public DateTime CheckoutTime { get; set; }
        public DateTime ModifyTime { get; set; }
        public string NewDocID { get; set; }

        /// <summary>
        /// Any first-line value other than these three codes makes all three flags false and all
        /// three ids 0.
        /// </summary>
        public bool IsDocument => FileType == "d";
        public bool IsFolder => FileType == "f";
        public bool IsWorkflow => FileType == "i";

        public int FileId => IsDocument ? Id : 0;
        public int FolderId => IsFolder ? Id : 0;
        public int WorkflowId => IsWorkflow ? Id : 0;

        public bool Load(string path)
        {
            if (File.Exists(path))
            {
                Filename = path;
                var lines = File.ReadAllLines(path);
                FileType = readStringOr(0, ref lines);
                Id = readIntegerOr(1, 0, ref lines);
                Version = readStringOr(2, ref lines);
                CheckoutTime = readDateTimeOr(3, DateTime.Now, ref lines);
                ModifyTime = readDateTimeOr(4, DateTime.Now, ref lines);
                // The new document id is taken from the last line whatever the line count, and
                // kept only if it starts with "URA". With exactly the five lines Save writes, the
                // last line is the modify time, so NewDocID ends up empty; an empty file gives
                // index -1, which also yields empty.
                NewDocID = readStringOr(lines.Length - 1, ref lines);
                if (!NewDocID.StartsWith("URA"))
                    NewDocID = string.Empty;
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Times use the fixed "yyyy-MM-dd HH:mm:ss" form, which DateTime.TryParse in Load reads
        /// back. Filename and NewDocID are not written, and any existing file is overwritten.
        /// </summary>
        public void Save(string path)
        {
            File.WriteAllLines(path, new[]
                {
                    FileType,
                    Id.ToString(),
                    Version,
                    CheckoutTime.ToString("yyyy-MM-dd HH:mm:ss"),
                    ModifyTime.ToString("yyyy-MM-dd HH:mm:ss")
                }
            );
        }

        /// <summary>
        /// Appends to Filename, which only Load sets, so a Load must come first.
        /// </summary>
        public void AppendLine(string line)
        {
            File.AppendAllText(Filename, line + Environment.NewLine);
        }

        /// <summary>
        /// A null array or an index out of range returns empty instead of throwing, and every
        /// reader relies on this for short files.
        /// </summary>
        private static string readStringOr(int i, ref string[] lines)
        {
            if (lines != null && i >= 0 && i < lines.Length)
                return lines[i];
            else
                return string.Empty;
        }

        private static int readIntegerOr(int i, int @default, ref string[] lines)
        {
            var line = readStringOr(i, ref lines);
            int val;
            // For example "42" gives 42, while "", " " or "4x" give the default.
            if (!string.IsNullOrWhiteSpace(line) && int.TryParse(line, out val))
                return val;
            else
                return @default;
        }

        private static DateTime readDateTimeOr(int i, DateTime @default, ref string[] lines)
        {
            var line = readStringOr(i, ref lines);
            DateTime val;
            if (!string.IsNullOrWhiteSpace(line) && DateTime.TryParse(line, out val))
                return val;
            else
                return @default;
        }
    }
}
