/*
 * Carries the state of one upload: the document, its folder, the inbox, the old and new file IDs
 * and document numbers, a PDF path, and flags for the result, refresh and whether the document can
 * be closed.
 */
namespace WordHelper
{
    public class UploadObject
    {
        public Microsoft.Office.Interop.Word.Document doc { get; set; }

        public bool cantClose { get; set; }

        public bool needRefresh { get; set; }

        public string folder { get; set; }

        public string inboxId { get; set; }

        public string fileID { get; set; }

        public string DocNo { get; set; }

        public string oldFileID { get; set; }

        public string oldDocNo { get; set; }

        public string pdfFile { get; set; }

        public string result { get; set; }

        public bool finished { get; set; }

        public string title { get; set; }
    }
}
