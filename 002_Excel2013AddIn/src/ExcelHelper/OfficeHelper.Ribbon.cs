/*
 * Ties the Excel helper to the running add-in. The constructor takes Excel's Application from
 * Globals.ThisAddIn, so the add-in's Initialize must have run first. Each button property reads
 * the ribbon's field on every access instead of keeping its own reference.
 */
using Microsoft.Office.Tools.Ribbon;
using Excel2013AddIn;

namespace ExcelHelper
{
    /// <summary>The helper joined to the running add-in: Excel's Application and the ribbon's buttons.</summary>
    public partial class OfficeHelper
    {
        public OfficeHelper()
        {
            application = Globals.ThisAddIn.Application;
        }

        RibbonButton btnOpen => Globals.Ribbons.AntelopeRibbon.btnOpen;
        RibbonButton btnCheckOut => Globals.Ribbons.AntelopeRibbon.btnCheckOut;
        RibbonButton btnCheckIn => Globals.Ribbons.AntelopeRibbon.btnCheckIn;
        RibbonButton btnSaveAs => Globals.Ribbons.AntelopeRibbon.btnSaveAs;
        RibbonButton btnUpload => Globals.Ribbons.AntelopeRibbon.btnUpload;
        RibbonButton btnDocNo => Globals.Ribbons.AntelopeRibbon.btnDocNo;
        RibbonButton btnLink => Globals.Ribbons.AntelopeRibbon.btnLink;
    }
}
