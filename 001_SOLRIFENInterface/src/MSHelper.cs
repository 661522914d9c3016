/*
 * Builds search filter strings and checks file extensions by document kind, using the strings
 * "Word", "Excel" and "PowerPoint", plus "File" in GetFilter only. GetFilter returns an XML
 * expression of criteria, and Include compares a file's extension with the comma-separated lists
 * read from Config.
 */
using System.IO;
using System.Security;
using System.Linq;

namespace SOLRIFEN.Interface
{
    public class MSHelper
    {
        public static string GetFilter(string MSType, string Filename = "", bool includeFolder = false)
        {
            // An MSType that matches nothing leaves Result empty, Replace on "" keeps it empty,
            // and the caller gets "".
            string Result = "";
            if (MSType == "Word")
                Result = "<Expression>{0}<Criteria><Name>D.documentExtension</Name><Type>2</Type><Operator>like</Operator><Value>*.doc*</Value></Criteria></Expression>";
            if (MSType == "Excel")
                Result = "<Expression>{0}<Criteria><Name>D.documentExtension</Name><Type>2</Type><Operator>like</Operator><Value>*.xls*</Value></Criteria></Expression>";
            if (MSType == "PowerPoint")
                Result = "<Expression>{0}<Criteria><Name>D.documentExtension</Name><Type>2</Type><Operator>like</Operator><Value>*.ppt*</Value></Criteria></Expression>";
            if (MSType == "File")
                Result = "<Expression>{0}<Criteria><Name>S.objName</Name><Type>2</Type><Operator>=</Operator><Value>" + SecurityElement.Escape(Filename) + "</Value></Criteria></Expression>";

            // The {0} slot at the start of each template either gets a criterion that S.type
            // equals 0, joined by "or" to the other criterion, or is removed.
            if (includeFolder)
                Result = Result.Replace("{0}", "<Criteria><Name>S.type</Name><Type>0</Type><Operator>=</Operator><Value>0</Value></Criteria><Condition>or</Condition>");
            else
                Result = Result.Replace("{0}", "");

            return Result;
        }

        /// <summary>
        /// Loads Config on every call. The extension keeps its dot and is upper-cased, so
        /// "report.docx" is checked as ".DOCX" and list entries must match it exactly. Any
        /// exception from the extension lookup, or an unknown MSType, gives false.
        /// </summary>
        public static bool Include(string MSType, string file)
        {
            var conf = Config.Load();
            if (MSType == "Word")
            {
                var exts = conf.GetWordExts().Split(',').ToList();
                try
                {
                    if (exts.Contains(Path.GetExtension(file).ToUpper()))
                        return true;
                }
                catch { }


                return false;
            }
            else if (MSType == "Excel")
            {
                var exts = conf.GetExcelExts().Split(',').ToList();
                try
                {
                    if (exts.Contains(Path.GetExtension(file).ToUpper()))
                        return true;
                }
                catch { }

                return false;
            }
            else if (MSType == "PowerPoint")
            {
                var exts = conf.GetPptExts().Split(',').ToList();
                try
                {
                    if (exts.Contains(Path.GetExtension(file).ToUpper()))
                        return true;
                }
                catch { }


                return false;
            }
            return false;
        }

    }
}
