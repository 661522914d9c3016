/*
 * Gives typed access to the add-in's ribbons by passing the ribbon factory to the base collection
 * and exposing AntelopeRibbon as a property.
 */
using Microsoft.Office.Tools.Ribbon;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using Microsoft.VisualStudio.Tools.Applications.Runtime;

namespace Excel2013AddIn
{
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "15.0.0.0")]
    internal sealed class ThisRibbonCollection : Microsoft.Office.Tools.Ribbon.RibbonCollectionBase
    {
        internal ThisRibbonCollection(Microsoft.Office.Tools.Ribbon.RibbonFactory factory)
            : base(factory)
        {
        }

        internal Excel2013AddIn.AntelopeRibbon AntelopeRibbon
        {
            get
            {
                // GetRibbon looks up the instance of the requested ribbon type held by the base
                // collection.
                return this.GetRibbon<Excel2013AddIn.AntelopeRibbon>();
            }
        }
    }
}
