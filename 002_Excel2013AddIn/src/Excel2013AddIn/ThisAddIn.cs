using System;
using Microsoft.Office.Tools.Ribbon;

namespace Excel2013AddIn
{
    /// <summary>
    /// The add-in as VSTO starts it: the host hands it Excel's Application, its ribbon comes from
    /// ThisRibbonCollection, and start-up trims the add-ins' logs.
    /// </summary>
    public partial class ThisAddIn : Microsoft.Office.Tools.AddInBase
    {
        internal Microsoft.Office.Interop.Excel.Application Application;

        public ThisAddIn(Microsoft.Office.Tools.Excel.ApplicationFactory factory, IServiceProvider host) : base(host)
        {
            Globals.Factory = factory;
            Startup += (s, e) => SOLRIFEN.Interface.Helper.clear_log();
        }

        protected override void Initialize()
        {
            base.Initialize();
            Application = GetHostItem<Microsoft.Office.Interop.Excel.Application>(typeof(Microsoft.Office.Interop.Excel.Application), "Application");
            Globals.ThisAddIn = this;
        }

        protected override IRibbonExtension[] CreateRibbonObjects() => new IRibbonExtension[] { Globals.Ribbons.AntelopeRibbon };
    }
}
