namespace ExcelHelper
{
    /// <summary>One external link of a workbook and the server document the user points it at.</summary>
    public class ExcelLinkType
    {
        public string OriginalFile { get; set; }
        public string OriginalPath { get; set; }
        public bool Changed { get; set; }
        public string ResolvedFileID { get; set; }
        public string ResolvedPath { get; set; }
    }
}
