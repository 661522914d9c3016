namespace SOLRIFEN.Interface
{
    /// <summary>What the upload dialog is handed about a document: its number and the file id it was stored under.</summary>
    public class SOLRIFENProperty
    {
        public string DocNo { get; set; }
        public string FileID { get; set; }
    }
}
