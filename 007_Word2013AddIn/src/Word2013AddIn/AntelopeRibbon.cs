/*
 * A Word ribbon tab whose buttons and Word application events forward to one shared OfficeHelper,
 * which does the document work. Loading the ribbon reads the helper's registry settings,
 * subscribes to the save, close and document-change events, and sets the initial button states.
 * The helper's pluginOpenList and webdmsOpenList track open documents by full path: document
 * changes add entries and closing removes them. A close timestamp makes document changes that
 * follow within one second of a close skip the list bookkeeping. Most button handlers need at
 * least one open document and end by refreshing the cursor or the button states.
 */
using Microsoft.Office.Interop.Word;
using Microsoft.Office.Tools.Ribbon;
using System;
using System.IO;

#nullable enable

namespace Word2013AddIn
{
    public partial class AntelopeRibbon : RibbonBase
    {
        /// <summary>
        /// Declared non-null but only assigned in InitializeComponent, which the constructor runs
        /// before anything else can read it.
        /// </summary>
        internal RibbonTab tab1 = null!;
        internal RibbonGroup group1 = null!;

        /// <summary>
        /// One helper serves every handler, so its open-document lists and Opening flag are shared
        /// across all events and buttons.
        /// </summary>
        WordHelper.OfficeHelper officeHelper = new WordHelper.OfficeHelper();

        /// <summary>
        /// Starts at MinValue so the first document change is always more than one second after the
        /// last close.
        /// </summary>
        private DateTime closeTime = DateTime.MinValue;

        private System.ComponentModel.IContainer? components = null;

        public AntelopeRibbon()
            : base(Globals.Factory.GetRibbonFactory())
        {
            InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.tab1 = this.Factory.CreateRibbonTab();
            this.group1 = this.Factory.CreateRibbonGroup();
            this.btnOpen = this.Factory.CreateRibbonButton();
            this.btnCheckOut = this.Factory.CreateRibbonButton();
            this.btnCheckIn = this.Factory.CreateRibbonButton();
            this.btnSaveAs = this.Factory.CreateRibbonButton();
            this.btnUpload = this.Factory.CreateRibbonButton();
            this.btnDocNo = this.Factory.CreateRibbonButton();
            this.btnSetting = this.Factory.CreateRibbonButton();
            this.tab1.SuspendLayout();
            this.group1.SuspendLayout();
            this.SuspendLayout();
            // 
            // tab1
            // 
            this.tab1.ControlId.ControlIdType = RibbonControlIdType.Office;
            this.tab1.Groups.Add(this.group1);
            this.tab1.Label = "eSOLRIFEN";
            this.tab1.Name = "tab1";
            // 
            // group1
            // 
            this.group1.Items.Add(this.btnOpen);
            this.group1.Items.Add(this.btnCheckOut);
            this.group1.Items.Add(this.btnCheckIn);
            this.group1.Items.Add(this.btnSaveAs);
            this.group1.Items.Add(this.btnUpload);
            this.group1.Items.Add(this.btnDocNo);
            this.group1.Items.Add(this.btnSetting);
            this.group1.Label = "eSOLRIFEN";
            this.group1.Name = "group1";
            // 
            // btnOpen
            // 
            this.btnOpen.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnOpen.Label = "Create from Template";
            this.btnOpen.Name = "btnOpen";
            this.btnOpen.ShowImage = true;
            this.btnOpen.Click += new RibbonControlEventHandler(this.btnOpen_Click);
            // 
            // btnCheckOut
            // 
            this.btnCheckOut.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnCheckOut.Label = "Check Out";
            this.btnCheckOut.Name = "btnCheckOut";
            this.btnCheckOut.ShowImage = true;
            this.btnCheckOut.Click += new RibbonControlEventHandler(this.btnCheckOut_Click);
            // 
            // btnCheckIn
            // 
            this.btnCheckIn.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnCheckIn.Label = "Check In";
            this.btnCheckIn.Name = "btnCheckIn";
            this.btnCheckIn.ShowImage = true;
            this.btnCheckIn.Click += new RibbonControlEventHandler(this.btnCheckIn_Click);
            // 
            // btnSaveAs
            // 
            this.btnSaveAs.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnSaveAs.Label = "Save As";
            this.btnSaveAs.Name = "btnSaveAs";
            this.btnSaveAs.ShowImage = true;
            this.btnSaveAs.Click += new RibbonControlEventHandler(this.btnSaveAs_Click);
            // 
            // btnUpload
            // 
            this.btnUpload.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnUpload.Label = "Upload to eSOLRIFEN";
            this.btnUpload.Name = "btnUpload";
            this.btnUpload.ShowImage = true;
            this.btnUpload.Click += new RibbonControlEventHandler(this.btnUpload_Click);
            // 
            // btnDocNo
            // 
            this.btnDocNo.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnDocNo.Label = "Doc. No.";
            this.btnDocNo.Name = "btnDocNo";
            this.btnDocNo.ShowImage = true;
            this.btnDocNo.Click += new RibbonControlEventHandler(this.btnDocNo_Click);
            // 
            // btnSetting
            // 
            this.btnSetting.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnSetting.Label = "Setup";
            this.btnSetting.Name = "btnSetting";
            this.btnSetting.ShowImage = true;
            this.btnSetting.Click += new RibbonControlEventHandler(this.btnSetting_Click);
            // 
            // AntelopeRibbon
            // 
            this.Name = "AntelopeRibbon";
            this.RibbonType = "Microsoft.Word.Document";
            this.Tabs.Add(this.tab1);
            this.Load += new RibbonUIEventHandler(this.AntelopeRibbon_Load);
            this.tab1.ResumeLayout(false);
            this.tab1.PerformLayout();
            this.group1.ResumeLayout(false);
            this.group1.PerformLayout();
            this.ResumeLayout(false);
        }

        private void AntelopeRibbon_Load(object sender, RibbonUIEventArgs e)
        {
            // Runs before the event subscriptions and handle_button, so the settings are loaded
            // before any handler can use the helper.
            officeHelper.readRegistry();

            Globals.ThisAddIn.Application.DocumentBeforeSave +=
                new Microsoft.Office.Interop.Word.ApplicationEvents4_DocumentBeforeSaveEventHandler(Application_DocumentBeforeSave);
            Globals.ThisAddIn.Application.DocumentBeforeClose +=
                new Microsoft.Office.Interop.Word.ApplicationEvents4_DocumentBeforeCloseEventHandler(Application_DocumentBeforeClose);
            Globals.ThisAddIn.Application.DocumentChange +=
                new Microsoft.Office.Interop.Word.ApplicationEvents4_DocumentChangeEventHandler(Application_DocumentChange);

            handle_button();
        }

        private void handle_button()
        {
            // ActiveDocument can throw even when documents exist; the failure is swallowed and the
            // helper then gets null, the same as when no document is open.
            if (Globals.ThisAddIn.Application.Documents.Count > 0)
            {
                Microsoft.Office.Interop.Word.Document? d = null;
                try
                {
                    d = Globals.ThisAddIn.Application.ActiveDocument;
                }
                catch
                {
                }
                officeHelper.handleButton(d);
            }
            else
                officeHelper.handleButton(null);
        }

        private void Application_DocumentChange()
        {
            // While the helper reports it is opening a document, changes are ignored so the lists
            // are not updated mid-open.
            if (officeHelper.Opening)
                return;

            if (Globals.ThisAddIn.Application.Documents.Count > 0)
            {
                Microsoft.Office.Interop.Word.Document? d = null;
                
                SOLRIFEN.Interface.Helper.write_log("Event doc WindowActivate");
                try
                {
                    d = Globals.ThisAddIn.Application.ActiveDocument;
                    // Computed before HandleOfficeVersion can swap the document, so "first open"
                    // means the path was in neither list when the event arrived.
                    bool firstOpen = (!officeHelper.pluginOpenList.Contains(d.FullName) && !officeHelper.webdmsOpenList.Contains(d.FullName));
                    // Skips list bookkeeping when less than one second has passed since the last
                    // close; e.g. a close at 0.2 s and a change at 0.7 s give 0.5 s, so the block
                    // is skipped, yet UpdateProperty below can still run.
                    if (!(DateTime.Now.Subtract(closeTime).CompareTo(TimeSpan.FromSeconds(1)) < 0))
                    {
                        bool bWasEdMS = officeHelper.pluginOpenList.Contains(d.FullName);

                        // May return a different document, and so a different FullName; the
                        // plugin-list entry is re-added under the new path.
                        d = officeHelper.HandleOfficeVersion(d);

                        if (bWasEdMS)
                        {
                            if (!officeHelper.pluginOpenList.Contains(d.FullName))
                                officeHelper.pluginOpenList.Add(d.FullName);
                        }
                        else
                        {
                            // Documents under the "eSOLRIFEN Working" folder in My Documents count as
                            // store documents even when this add-in did not open them.
                            if (d.FullName.StartsWith(Path.Combine(
                                Environment.GetFolderPath(Environment.SpecialFolder.Personal),
                                                                          "eSOLRIFEN Working")) && !officeHelper.webdmsOpenList.Contains(d.FullName))
                                officeHelper.webdmsOpenList.Add(d.FullName);
                        }
                    }
                    // Exceptions anywhere above are swallowed, and handleButton then receives
                    // whatever d held, possibly null.
                    if (firstOpen)
                        officeHelper.UpdateProperty(d);
                }
                catch
                {
                }
                officeHelper.handleButton(d);
            }
            else
                officeHelper.handleButton(null);
        }

        private void Application_DocumentBeforeSave(Microsoft.Office.Interop.Word.Document Doc, ref bool SaveAsUI, ref bool Cancel)
        {
            officeHelper.HandleSave(Doc);
        }

        private void Application_DocumentBeforeClose(Microsoft.Office.Interop.Word.Document Doc, ref bool Cancel)
        {
            SOLRIFEN.Interface.Helper.write_log("Event doc close");
            // A true result cancels the close and leaves both lists untouched; otherwise the path
            // is removed from both lists and from the helper's plugin list.
            if (officeHelper.HandleCloseFile(Doc))
                Cancel = true;
            else
            {
                if (officeHelper.pluginOpenList.Contains(Doc.FullName))
                    officeHelper.pluginOpenList.Remove(Doc.FullName);
                officeHelper.RemovePluginList(Doc.FullName);
                if (officeHelper.webdmsOpenList.Contains(Doc.FullName))
                    officeHelper.webdmsOpenList.Remove(Doc.FullName);
            }

            // Set whether or not the close was cancelled, which opens the one-second window
            // checked in Application_DocumentChange.
            closeTime = DateTime.Now;
        }       

        private void btnSetting_Click(object sender, RibbonControlEventArgs e)
        {
            officeHelper.btnSetting_Click();
        }

        private void btnOpen_Click(object sender, RibbonControlEventArgs e)
        {
            // The same helper call serves Create from Template (true) and Check Out (false).
            officeHelper.btnOpen_Click(true);
            officeHelper.HideCursor();
            handle_button();
        }

        private void btnCheckOut_Click(object sender, RibbonControlEventArgs e)
        {
            officeHelper.btnOpen_Click(false);
            officeHelper.HideCursor();
            handle_button();
        }

        private void btnCheckIn_Click(object sender, RibbonControlEventArgs e)
        {
            if (Globals.ThisAddIn.Application.Documents.Count > 0)
            {
                officeHelper.btnCheckIn_Click(Globals.ThisAddIn.Application.ActiveDocument, false);
                officeHelper.HideCursor();
            }
        }

        private void btnDocNo_Click(object sender, RibbonControlEventArgs e)
        {
            if (Globals.ThisAddIn.Application.Documents.Count > 0)
            {
                officeHelper.btnDocNo_Click(Globals.ThisAddIn.Application.ActiveDocument);
            }
        }

        private void btnUpload_Click(object sender, RibbonControlEventArgs e)
        {
            if (Globals.ThisAddIn.Application.Documents.Count > 0)
            {
                // Upload and Save As share btnUpload_Click and differ only in the title string
                // passed in.
                officeHelper.btnUpload_Click(Globals.ThisAddIn.Application.ActiveDocument, "Upload to eSOLRIFEN", false);
                officeHelper.HideCursor();
            }
        }

        private void btnSaveAs_Click(object sender, RibbonControlEventArgs e)
        {
            if (Globals.ThisAddIn.Application.Documents.Count > 0)
            {
                officeHelper.btnUpload_Click(Globals.ThisAddIn.Application.ActiveDocument, "Save As", false);
                officeHelper.HideCursor();
            }
        }

        /// <summary>
        /// Has the EventHandler signature so any standard event can trigger a button-state refresh.
        /// </summary>
        private void refresh_buttons(object sender, EventArgs e)
        {
            handle_button();
        }
    }
}
