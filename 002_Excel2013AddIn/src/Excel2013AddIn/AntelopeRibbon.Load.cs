/*
 * When the ribbon loads, attaches the add-in's handlers to Excel's workbook-open, window-activate,
 * before-save and before-close events, then sets the buttons through handle_button. The button
 * fields are the ribbon controls that the Excel OfficeHelper reads through Globals.Ribbons.
 */
using Microsoft.Office.Tools.Ribbon;

namespace Excel2013AddIn
{
    public partial class AntelopeRibbon
    {
        internal RibbonButton btnOpen;
        internal RibbonButton btnCheckOut;
        internal RibbonButton btnCheckIn;
        internal RibbonButton btnSaveAs;
        internal RibbonButton btnUpload;
        internal RibbonButton btnDocNo;
        internal RibbonButton btnLink;
        internal RibbonButton btnSetting;

        /// <summary>Hooks Excel's workbook events to their handlers and sets the buttons, as the Word ribbon's Load does.</summary>
        private void AntelopeRibbon_Load(object sender, RibbonUIEventArgs e)
        {
            var application = Globals.ThisAddIn.Application;
            application.WorkbookOpen += Application_WorkbookOpen;
            application.WindowActivate += Application_WindowActivate;
            application.WorkbookBeforeSave += Application_WorkbookBeforeSave;
            application.WorkbookBeforeClose += Application_WorkbookBeforeClose;
            handle_button();
        }
    }
}
