using Microsoft.Office.Tools.Ribbon;

#nullable enable

namespace Word2013AddIn
{
    public partial class AntelopeRibbon
    {
        internal RibbonButton btnOpen = null!;
        internal RibbonButton btnCheckOut = null!;
        internal RibbonButton btnCheckIn = null!;
        internal RibbonButton btnSaveAs = null!;
        internal RibbonButton btnUpload = null!;
        internal RibbonButton btnDocNo = null!;
        internal RibbonButton btnSetting = null!;
    }
}
