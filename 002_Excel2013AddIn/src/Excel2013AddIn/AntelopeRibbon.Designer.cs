namespace Excel2013AddIn
{
    partial class AntelopeRibbon : Microsoft.Office.Tools.Ribbon.RibbonBase
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        public AntelopeRibbon()
            : base(Globals.Factory.GetRibbonFactory())
        {
            InitializeComponent();
        }

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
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
            this.btnLink = this.Factory.CreateRibbonButton();
            this.btnSetting = this.Factory.CreateRibbonButton();
            this.tab1.SuspendLayout();
            this.group1.SuspendLayout();
            this.SuspendLayout();
            // 
            // tab1
            // 
            this.tab1.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office;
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
            this.group1.Items.Add(this.btnLink);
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
            this.btnOpen.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.btnOpen_Click);
            // 
            // btnCheckOut
            // 
            this.btnCheckOut.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnCheckOut.Label = "Check Out";
            this.btnCheckOut.Name = "btnCheckOut";
            this.btnCheckOut.ShowImage = true;
            this.btnCheckOut.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.btnCheckOut_Click);
            // 
            // btnCheckIn
            // 
            this.btnCheckIn.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnCheckIn.Label = "Check In";
            this.btnCheckIn.Name = "btnCheckIn";
            this.btnCheckIn.ShowImage = true;
            this.btnCheckIn.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.btnCheckIn_Click);
            // 
            // btnSaveAs
            // 
            this.btnSaveAs.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnSaveAs.Label = "Save As";
            this.btnSaveAs.Name = "btnSaveAs";
            this.btnSaveAs.ShowImage = true;
            this.btnSaveAs.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.btnSaveAs_Click);
            // 
            // btnUpload
            // 
            this.btnUpload.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnUpload.Label = "Upload to eSOLRIFEN";
            this.btnUpload.Name = "btnUpload";
            this.btnUpload.ShowImage = true;
            this.btnUpload.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.btnUpload_Click);
            // 
            // btnDocNo
            // 
            this.btnDocNo.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnDocNo.Label = "Doc. No.";
            this.btnDocNo.Name = "btnDocNo";
            this.btnDocNo.ShowImage = true;
            this.btnDocNo.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.btnDocNo_Click);
            // 
            // btnLink
            // 
            this.btnLink.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnLink.Label = "Excel Link";
            this.btnLink.Name = "btnLink";
            this.btnLink.ShowImage = true;
            this.btnLink.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.btnLink_Click);
            // 
            // btnSetting
            // 
            this.btnSetting.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge;
            this.btnSetting.Label = "Setup";
            this.btnSetting.Name = "btnSetting";
            this.btnSetting.ShowImage = true;
            this.btnSetting.Click += new Microsoft.Office.Tools.Ribbon.RibbonControlEventHandler(this.btnSetting_Click);
            // 
            // AntelopeRibbon
            // 
            this.Name = "AntelopeRibbon";
            this.RibbonType = "Microsoft.Excel.Workbook";
            this.Tabs.Add(this.tab1);
            this.Load += new Microsoft.Office.Tools.Ribbon.RibbonUIEventHandler(this.AntelopeRibbon_Load);
            this.tab1.ResumeLayout(false);
            this.tab1.PerformLayout();
            this.group1.ResumeLayout(false);
            this.group1.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        internal Microsoft.Office.Tools.Ribbon.RibbonTab tab1;
        internal Microsoft.Office.Tools.Ribbon.RibbonGroup group1;
    }
}
