using System;
using Microsoft.Office.Tools.Ribbon;

namespace Word2013AddIn
{
    /// <summary>
    /// The add-in as VSTO starts it: the host hands it Word's Application, its ribbon comes from
    /// ThisRibbonCollection, and start-up trims the add-ins' logs.
    /// </summary>
    public partial class ThisAddIn : Microsoft.Office.Tools.AddInBase
    {
        internal Microsoft.Office.Interop.Word.Application Application;

        public ThisAddIn(Microsoft.Office.Tools.Word.ApplicationFactory factory, IServiceProvider host) : base(host)
        {
            Globals.Factory = factory;
            Startup += (s, e) => SOLRIFEN.Interface.Helper.clear_log();
        }

        protected override void Initialize()
        {
            base.Initialize();
            Application = GetHostItem<Microsoft.Office.Interop.Word.Application>(typeof(Microsoft.Office.Interop.Word.Application), "Application");
            Globals.ThisAddIn = this;
        }

        protected override IRibbonExtension[] CreateRibbonObjects() => new IRibbonExtension[] { Globals.Ribbons.AntelopeRibbon };
    }
}
