/*
 * Carries one workbook together with the identifiers, paths and flags of a single upload between
 * helper calls. The three flags start false, and every string starts null until it is set.
 */
using Microsoft.Office.Interop.Excel;

namespace ExcelHelper
{
    public class UploadObject
    {
        public Workbook doc { get; set; }
        public bool cantClose { get; set; } = false;
        public bool needRefresh { get; set; } = false;

        public string folder { get; set; }
        public string inboxId { get; set; }
        public string fileID { get; set; }
        public string DocNo { get; set; }
        public string oldFileID { get; set; }
        public string oldDocNo { get; set; }
        public string pdfFile { get; set; }
        public string result { get; set; }

        public bool finished { get; set; } = false;
        public string title { get; set; }
    }
}
