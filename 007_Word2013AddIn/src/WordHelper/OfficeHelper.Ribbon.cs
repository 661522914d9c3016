using System;
using System.Linq;
using System.Threading;
using Microsoft.Office.Interop.Word;
using Microsoft.Office.Tools.Ribbon;
using SOLRIFEN.Interface;
using Word2013AddIn;

namespace WordHelper
{
    /// <summary>
    /// The helper joined to the running add-in: Word's Application and the ribbon's buttons, and
    /// the QR-code and reopen steps the Word helper calls (as the Excel helper has them).
    /// </summary>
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

        /// <summary>Makes Word load the add-in at start-up again if its registry entry says otherwise.</summary>
        public void readRegistry()
        {
            Helper.HandleRegistry(@"Software\Microsoft\Office\Word\Addins\Word2013AddIn");
        }

        bool HaveQRCode(Document doc)
        {
            foreach (Shape shape in doc.Shapes)
                if (QrShapeIsPattern(shape.Name) || QrShapeIsPattern(shape.AlternativeText))
                    return true;
            return false;
        }

        /// <summary>Redraws each QR code with the new number, in the same place and size.</summary>
        void ReplaceQRCode(Document doc, string newId)
        {
            foreach (Shape shape in doc.Shapes.Cast<Shape>().ToList())
            {
                try
                {
                    if (!QrShapeIsPattern(shape.Name) && !QrShapeIsPattern(shape.AlternativeText))
                        continue;
                    var position = new QrShapePosition(shape);
                    shape.Delete();
                    var drawn = InsertQRCode(doc, newId, position);
                    if (drawn != null)
                        position.WriteTo(drawn);
                }
                catch (Exception ex)
                {
                    Helper.write_log(ex.ToString());
                }
            }
        }

        /// <summary>Opens a document again after a wait, for a file Word may still hold; null when it fails.</summary>
        Document OpenDoc(string path, int wait = 500)
        {
            Helper.write_log("Open:" + path);
            Thread.Sleep(wait);
            try
            {
                return application.Documents.Open(path);
            }
            catch (Exception ex)
            {
                Helper.write_log(ex.ToString());
                return null;
            }
        }
    }
}
