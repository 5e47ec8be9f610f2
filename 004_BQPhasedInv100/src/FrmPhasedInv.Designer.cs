namespace BQPhasedInv100
{
    partial class FrmPhasedInv
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmPhasedInv));
            Infragistics.Win.UltraWinTabControl.UltraTab ultraTab1 = new Infragistics.Win.UltraWinTabControl.UltraTab();
            Infragistics.Win.UltraWinTabControl.UltraTab ultraTab2 = new Infragistics.Win.UltraWinTabControl.UltraTab();
            Infragistics.Win.UltraWinTabControl.UltraTab ultraTab3 = new Infragistics.Win.UltraWinTabControl.UltraTab();
            Infragistics.Win.UltraWinTabControl.UltraTab ultraTab4 = new Infragistics.Win.UltraWinTabControl.UltraTab();
            Infragistics.Win.UltraWinTabControl.UltraTab ultraTab5 = new Infragistics.Win.UltraWinTabControl.UltraTab();
            Infragistics.Win.UltraWinToolbars.UltraToolbar ultraToolbar1 = new Infragistics.Win.UltraWinToolbars.UltraToolbar("kUTlbWizard");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool1 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool2 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool3 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kGridFit");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool4 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kPrevious");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool5 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kNext");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool6 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kFinish");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool7 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool8 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool9 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kGridFit");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool10 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kPrevious");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool11 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kNext");
            Infragistics.Win.UltraWinToolbars.ButtonTool buttonTool12 = new Infragistics.Win.UltraWinToolbars.ButtonTool("kFinish");
            this.ultraTabPageControl1 = new Infragistics.Win.UltraWinTabControl.UltraTabPageControl();
            this.Label1 = new System.Windows.Forms.Label();
            this.lblProjectID = new System.Windows.Forms.Label();
            this.cmbProjectID = new Infragistics.Win.UltraWinGrid.UltraCombo();
            this.ultraTabPageControl2 = new Infragistics.Win.UltraWinTabControl.UltraTabPageControl();
            this.Label4 = new System.Windows.Forms.Label();
            this.lblFromDate = new System.Windows.Forms.Label();
            this.dtpFromDate = new System.Windows.Forms.DateTimePicker();
            this.lblToDate = new System.Windows.Forms.Label();
            this.dtpToDate = new System.Windows.Forms.DateTimePicker();
            this.lblInvDate = new System.Windows.Forms.Label();
            this.dtpInvDate = new System.Windows.Forms.DateTimePicker();
            this.ultraTabPageControl3 = new Infragistics.Win.UltraWinTabControl.UltraTabPageControl();
            this.Label2 = new System.Windows.Forms.Label();
            this.PhasedGrid = new Infragistics.Win.UltraWinGrid.UltraGrid();
            this.ultraTabPageControl4 = new Infragistics.Win.UltraWinTabControl.UltraTabPageControl();
            this.Label3 = new System.Windows.Forms.Label();
            this.JointGrid = new Infragistics.Win.UltraWinGrid.UltraGrid();
            this.ultraTabPageControl5 = new Infragistics.Win.UltraWinTabControl.UltraTabPageControl();
            this.Label5 = new System.Windows.Forms.Label();
            this.TabPhasedInv = new Infragistics.Win.UltraWinTabControl.UltraTabControl();
            this.ultraTabSharedControlsPage1 = new Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage();
            this.pnlSteps = new System.Windows.Forms.Panel();
            this.lblWelcome = new System.Windows.Forms.Label();
            this.lblBillingPeriod = new System.Windows.Forms.Label();
            this.lblSelectPhases = new System.Windows.Forms.Label();
            this.lblBillingDetails = new System.Windows.Forms.Label();
            this.lblFinish2 = new System.Windows.Forms.Label();
            this.B = new System.Windows.Forms.PictureBox();
            this.C = new System.Windows.Forms.PictureBox();
            this.D = new System.Windows.Forms.PictureBox();
            this.E = new System.Windows.Forms.PictureBox();
            this.TB = new Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(this.components);
            this._FrmPhasedInv_Toolbars_Dock_Area_Bottom = new Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea();
            this.ultraTabPageControl1.SuspendLayout();
            this.ultraTabPageControl2.SuspendLayout();
            this.ultraTabPageControl3.SuspendLayout();
            this.ultraTabPageControl4.SuspendLayout();
            this.ultraTabPageControl5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cmbProjectID)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PhasedGrid)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.JointGrid)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.TabPhasedInv)).BeginInit();
            this.TabPhasedInv.SuspendLayout();
            this.pnlSteps.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.B)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.C)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.D)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.E)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.TB)).BeginInit();
            this.SuspendLayout();
            // 
            // ultraTabPageControl1
            // 
            this.ultraTabPageControl1.Controls.Add(this.Label1);
            this.ultraTabPageControl1.Controls.Add(this.lblProjectID);
            this.ultraTabPageControl1.Controls.Add(this.cmbProjectID);
            this.ultraTabPageControl1.Name = "ultraTabPageControl1";
            this.ultraTabPageControl1.Size = new System.Drawing.Size(520, 375);
            // 
            // Label1
            // 
            this.Label1.Location = new System.Drawing.Point(16, 16);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(480, 60);
            this.Label1.Text = "This wizard creates one joint invoice from the phases of a project.\r\n\r\nSelect the project whose phases you want to bill together.";
            // 
            // lblProjectID
            // 
            this.lblProjectID.Location = new System.Drawing.Point(16, 94);
            this.lblProjectID.Name = "lblProjectID";
            this.lblProjectID.Size = new System.Drawing.Size(80, 16);
            this.lblProjectID.Text = "Project ID :";
            // 
            // cmbProjectID
            // 
            this.cmbProjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.cmbProjectID.DisplayMember = "ProjectID";
            this.cmbProjectID.Location = new System.Drawing.Point(100, 91);
            this.cmbProjectID.Name = "cmbProjectID";
            this.cmbProjectID.Size = new System.Drawing.Size(160, 21);
            this.cmbProjectID.TabIndex = 0;
            this.cmbProjectID.ValueMember = "ProjectID";
            this.cmbProjectID.InitializeLayout += new Infragistics.Win.UltraWinGrid.InitializeLayoutEventHandler(this.cmbProjectID_InitializeLayout);
            // 
            // ultraTabPageControl2
            // 
            this.ultraTabPageControl2.Controls.Add(this.Label4);
            this.ultraTabPageControl2.Controls.Add(this.lblFromDate);
            this.ultraTabPageControl2.Controls.Add(this.dtpFromDate);
            this.ultraTabPageControl2.Controls.Add(this.lblToDate);
            this.ultraTabPageControl2.Controls.Add(this.dtpToDate);
            this.ultraTabPageControl2.Controls.Add(this.lblInvDate);
            this.ultraTabPageControl2.Controls.Add(this.dtpInvDate);
            this.ultraTabPageControl2.Name = "ultraTabPageControl2";
            this.ultraTabPageControl2.Size = new System.Drawing.Size(520, 375);
            // 
            // Label4
            // 
            this.Label4.Location = new System.Drawing.Point(16, 16);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(480, 32);
            this.Label4.Text = "The unbilled time entries and expenses dated in this period are billed, on the invoice date below.";
            // 
            // lblFromDate
            // 
            this.lblFromDate.Location = new System.Drawing.Point(16, 64);
            this.lblFromDate.Name = "lblFromDate";
            this.lblFromDate.Size = new System.Drawing.Size(90, 16);
            this.lblFromDate.Text = "From :";
            // 
            // dtpFromDate
            // 
            this.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpFromDate.Location = new System.Drawing.Point(110, 61);
            this.dtpFromDate.Name = "dtpFromDate";
            this.dtpFromDate.Size = new System.Drawing.Size(110, 20);
            this.dtpFromDate.TabIndex = 0;
            // 
            // lblToDate
            // 
            this.lblToDate.Location = new System.Drawing.Point(16, 94);
            this.lblToDate.Name = "lblToDate";
            this.lblToDate.Size = new System.Drawing.Size(90, 16);
            this.lblToDate.Text = "To :";
            // 
            // dtpToDate
            // 
            this.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpToDate.Location = new System.Drawing.Point(110, 91);
            this.dtpToDate.Name = "dtpToDate";
            this.dtpToDate.Size = new System.Drawing.Size(110, 20);
            this.dtpToDate.TabIndex = 1;
            // 
            // lblInvDate
            // 
            this.lblInvDate.Location = new System.Drawing.Point(16, 134);
            this.lblInvDate.Name = "lblInvDate";
            this.lblInvDate.Size = new System.Drawing.Size(90, 16);
            this.lblInvDate.Text = "Invoice Date :";
            // 
            // dtpInvDate
            // 
            this.dtpInvDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtpInvDate.Location = new System.Drawing.Point(110, 131);
            this.dtpInvDate.Name = "dtpInvDate";
            this.dtpInvDate.Size = new System.Drawing.Size(110, 20);
            this.dtpInvDate.TabIndex = 2;
            // 
            // ultraTabPageControl3
            // 
            this.ultraTabPageControl3.Controls.Add(this.Label2);
            this.ultraTabPageControl3.Controls.Add(this.PhasedGrid);
            this.ultraTabPageControl3.Name = "ultraTabPageControl3";
            this.ultraTabPageControl3.Size = new System.Drawing.Size(520, 375);
            // 
            // Label2
            // 
            this.Label2.Location = new System.Drawing.Point(16, 16);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(480, 32);
            this.Label2.Text = "Tick the phases to bill on one joint invoice. They must all belong to the same client.";
            // 
            // PhasedGrid
            // 
            this.PhasedGrid.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.PhasedGrid.Location = new System.Drawing.Point(16, 52);
            this.PhasedGrid.Name = "PhasedGrid";
            this.PhasedGrid.Size = new System.Drawing.Size(488, 311);
            this.PhasedGrid.TabIndex = 0;
            // 
            // ultraTabPageControl4
            // 
            this.ultraTabPageControl4.Controls.Add(this.Label3);
            this.ultraTabPageControl4.Controls.Add(this.JointGrid);
            this.ultraTabPageControl4.Name = "ultraTabPageControl4";
            this.ultraTabPageControl4.Size = new System.Drawing.Size(520, 375);
            // 
            // Label3
            // 
            this.Label3.Location = new System.Drawing.Point(16, 16);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(480, 32);
            this.Label3.Text = "The bill of each phase. Tick B for the bills to put on the joint invoice; the invoice date, discount and retainer can be changed.";
            // 
            // JointGrid
            // 
            this.JointGrid.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
            this.JointGrid.Location = new System.Drawing.Point(16, 52);
            this.JointGrid.Name = "JointGrid";
            this.JointGrid.Size = new System.Drawing.Size(488, 311);
            this.JointGrid.TabIndex = 0;
            // 
            // ultraTabPageControl5
            // 
            this.ultraTabPageControl5.Controls.Add(this.Label5);
            this.ultraTabPageControl5.Name = "ultraTabPageControl5";
            this.ultraTabPageControl5.Size = new System.Drawing.Size(520, 375);
            // 
            // Label5
            // 
            this.Label5.Location = new System.Drawing.Point(16, 16);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(480, 48);
            this.Label5.Text = "Click Finish to create the joint invoice: the ticked bills get one invoice number, and their time entries and expenses are marked billed.";
            // 
            // TabPhasedInv
            // 
            this.TabPhasedInv.Controls.Add(this.ultraTabSharedControlsPage1);
            this.TabPhasedInv.Controls.Add(this.ultraTabPageControl1);
            this.TabPhasedInv.Controls.Add(this.ultraTabPageControl2);
            this.TabPhasedInv.Controls.Add(this.ultraTabPageControl3);
            this.TabPhasedInv.Controls.Add(this.ultraTabPageControl4);
            this.TabPhasedInv.Controls.Add(this.ultraTabPageControl5);
            this.TabPhasedInv.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TabPhasedInv.Name = "TabPhasedInv";
            this.TabPhasedInv.Size = new System.Drawing.Size(520, 375);
            this.TabPhasedInv.SharedControlsPage = this.ultraTabSharedControlsPage1;
            this.TabPhasedInv.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard;
            this.TabPhasedInv.TabIndex = 0;
            ultraTab1.Key = "TabPage1";
            ultraTab1.TabPage = this.ultraTabPageControl1;
            ultraTab1.Text = "Welcome";
            ultraTab2.Key = "TabPage2";
            ultraTab2.TabPage = this.ultraTabPageControl2;
            ultraTab2.Text = "Billing Period";
            ultraTab3.Key = "TabPage3";
            ultraTab3.TabPage = this.ultraTabPageControl3;
            ultraTab3.Text = "Select Phases";
            ultraTab4.Key = "TabPage4";
            ultraTab4.TabPage = this.ultraTabPageControl4;
            ultraTab4.Text = "Billing Details";
            ultraTab5.Key = "TabPage5";
            ultraTab5.TabPage = this.ultraTabPageControl5;
            ultraTab5.Text = "Finish";
            this.TabPhasedInv.Tabs.AddRange(new Infragistics.Win.UltraWinTabControl.UltraTab[] { ultraTab1, ultraTab2, ultraTab3, ultraTab4, ultraTab5 });
            // 
            // ultraTabSharedControlsPage1
            // 
            this.ultraTabSharedControlsPage1.Name = "ultraTabSharedControlsPage1";
            // 
            // pnlSteps
            // 
            this.pnlSteps.BackColor = System.Drawing.SystemColors.ControlLight;
            this.pnlSteps.Controls.Add(this.lblWelcome);
            this.pnlSteps.Controls.Add(this.lblBillingPeriod);
            this.pnlSteps.Controls.Add(this.lblSelectPhases);
            this.pnlSteps.Controls.Add(this.lblBillingDetails);
            this.pnlSteps.Controls.Add(this.lblFinish2);
            this.pnlSteps.Controls.Add(this.B);
            this.pnlSteps.Controls.Add(this.C);
            this.pnlSteps.Controls.Add(this.D);
            this.pnlSteps.Controls.Add(this.E);
            this.pnlSteps.Dock = System.Windows.Forms.DockStyle.Left;
            this.pnlSteps.Name = "pnlSteps";
            this.pnlSteps.Size = new System.Drawing.Size(170, 360);
            // 
            // lblWelcome
            // 
            this.lblWelcome.Font = new System.Drawing.Font("Arial", 8.5F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblWelcome.Location = new System.Drawing.Point(12, 24);
            this.lblWelcome.Name = "lblWelcome";
            this.lblWelcome.Size = new System.Drawing.Size(120, 18);
            this.lblWelcome.Text = "Welcome";
            // 
            // lblBillingPeriod
            // 
            this.lblBillingPeriod.Location = new System.Drawing.Point(12, 54);
            this.lblBillingPeriod.Name = "lblBillingPeriod";
            this.lblBillingPeriod.Size = new System.Drawing.Size(120, 18);
            this.lblBillingPeriod.Text = "Billing Period";
            // 
            // lblSelectPhases
            // 
            this.lblSelectPhases.Location = new System.Drawing.Point(12, 84);
            this.lblSelectPhases.Name = "lblSelectPhases";
            this.lblSelectPhases.Size = new System.Drawing.Size(120, 18);
            this.lblSelectPhases.Text = "Select Phases";
            // 
            // lblBillingDetails
            // 
            this.lblBillingDetails.Location = new System.Drawing.Point(12, 114);
            this.lblBillingDetails.Name = "lblBillingDetails";
            this.lblBillingDetails.Size = new System.Drawing.Size(120, 18);
            this.lblBillingDetails.Text = "Billing Details";
            // 
            // lblFinish2
            // 
            this.lblFinish2.Location = new System.Drawing.Point(12, 144);
            this.lblFinish2.Name = "lblFinish2";
            this.lblFinish2.Size = new System.Drawing.Size(120, 18);
            this.lblFinish2.Text = "Finish";
            // 
            // B
            // 
            this.B.Image = ((System.Drawing.Image)(resources.GetObject("B.Image")));
            this.B.Location = new System.Drawing.Point(140, 24);
            this.B.Name = "B";
            this.B.Size = new System.Drawing.Size(16, 16);
            this.B.Visible = false;
            // 
            // C
            // 
            this.C.Image = ((System.Drawing.Image)(resources.GetObject("C.Image")));
            this.C.Location = new System.Drawing.Point(140, 54);
            this.C.Name = "C";
            this.C.Size = new System.Drawing.Size(16, 16);
            this.C.Visible = false;
            // 
            // D
            // 
            this.D.Image = ((System.Drawing.Image)(resources.GetObject("D.Image")));
            this.D.Location = new System.Drawing.Point(140, 84);
            this.D.Name = "D";
            this.D.Size = new System.Drawing.Size(16, 16);
            this.D.Visible = false;
            // 
            // E
            // 
            this.E.Image = ((System.Drawing.Image)(resources.GetObject("E.Image")));
            this.E.Location = new System.Drawing.Point(140, 114);
            this.E.Name = "E";
            this.E.Size = new System.Drawing.Size(16, 16);
            this.E.Visible = false;
            // 
            // TB
            // 
            this.TB.DockWithinContainer = this;
            ultraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom;
            ultraToolbar1.Text = "Wizard";
            buttonTool3.InstanceProps.IsFirstInGroup = true;
            buttonTool4.InstanceProps.IsFirstInGroup = true;
            ultraToolbar1.NonInheritedTools.AddRange(new Infragistics.Win.UltraWinToolbars.ToolBase[] { buttonTool1, buttonTool2, buttonTool3, buttonTool4, buttonTool5, buttonTool6 });
            this.TB.Toolbars.AddRange(new Infragistics.Win.UltraWinToolbars.UltraToolbar[] { ultraToolbar1 });
            buttonTool7.SharedProps.Caption = "&Help";
            buttonTool8.SharedProps.Caption = "&Cancel";
            buttonTool9.SharedProps.Caption = "&Grid Fit";
            buttonTool9.SharedProps.Enabled = false;
            buttonTool10.SharedProps.Caption = "&Previous";
            buttonTool10.SharedProps.Enabled = false;
            buttonTool11.SharedProps.Caption = "&Next";
            buttonTool12.SharedProps.Caption = "&Finish";
            buttonTool12.SharedProps.Enabled = false;
            this.TB.Tools.AddRange(new Infragistics.Win.UltraWinToolbars.ToolBase[] { buttonTool7, buttonTool8, buttonTool9, buttonTool10, buttonTool11, buttonTool12 });
            this.TB.ToolClick += new Infragistics.Win.UltraWinToolbars.ToolClickEventHandler(this.TB_ToolClick);
            // 
            // _FrmPhasedInv_Toolbars_Dock_Area_Bottom
            // 
            this._FrmPhasedInv_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom;
            this._FrmPhasedInv_Toolbars_Dock_Area_Bottom.Name = "_FrmPhasedInv_Toolbars_Dock_Area_Bottom";
            this._FrmPhasedInv_Toolbars_Dock_Area_Bottom.ToolbarsManager = this.TB;
            // 
            // FrmPhasedInv
            // 
            this.ClientSize = new System.Drawing.Size(690, 400);
            this.ControlBox = false;
            this.Controls.Add(this.TabPhasedInv);
            this.Controls.Add(this.pnlSteps);
            this.Controls.Add(this._FrmPhasedInv_Toolbars_Dock_Area_Bottom);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Name = "FrmPhasedInv";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "BillQuick Phased Invoice Wizard";
            this.Load += new System.EventHandler(this.FrmPhasedInv_Load);
            this.ultraTabPageControl1.ResumeLayout(false);
            this.ultraTabPageControl2.ResumeLayout(false);
            this.ultraTabPageControl3.ResumeLayout(false);
            this.ultraTabPageControl4.ResumeLayout(false);
            this.ultraTabPageControl5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.cmbProjectID)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PhasedGrid)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.JointGrid)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.TabPhasedInv)).EndInit();
            this.TabPhasedInv.ResumeLayout(false);
            this.pnlSteps.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.B)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.C)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.D)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.E)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.TB)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion

        private Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage ultraTabSharedControlsPage1;
        private Infragistics.Win.UltraWinTabControl.UltraTabPageControl ultraTabPageControl1;
        private Infragistics.Win.UltraWinTabControl.UltraTabPageControl ultraTabPageControl2;
        private Infragistics.Win.UltraWinTabControl.UltraTabPageControl ultraTabPageControl3;
        private Infragistics.Win.UltraWinTabControl.UltraTabPageControl ultraTabPageControl4;
        private Infragistics.Win.UltraWinTabControl.UltraTabPageControl ultraTabPageControl5;
        internal Infragistics.Win.UltraWinTabControl.UltraTabControl TabPhasedInv;
        internal Infragistics.Win.UltraWinToolbars.UltraToolbarsManager TB;
        private Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea _FrmPhasedInv_Toolbars_Dock_Area_Bottom;
        internal Infragistics.Win.UltraWinGrid.UltraCombo cmbProjectID;
        internal Infragistics.Win.UltraWinGrid.UltraGrid PhasedGrid;
        internal Infragistics.Win.UltraWinGrid.UltraGrid JointGrid;
        internal System.Windows.Forms.DateTimePicker dtpFromDate;
        internal System.Windows.Forms.DateTimePicker dtpToDate;
        internal System.Windows.Forms.DateTimePicker dtpInvDate;
        private System.Windows.Forms.Panel pnlSteps;
        private System.Windows.Forms.Label lblWelcome;
        private System.Windows.Forms.Label lblBillingPeriod;
        private System.Windows.Forms.Label lblSelectPhases;
        private System.Windows.Forms.Label lblBillingDetails;
        private System.Windows.Forms.Label lblFinish2;
        private System.Windows.Forms.PictureBox B;
        private System.Windows.Forms.PictureBox C;
        private System.Windows.Forms.PictureBox D;
        private System.Windows.Forms.PictureBox E;
        private System.Windows.Forms.Label Label1;
        private System.Windows.Forms.Label Label2;
        private System.Windows.Forms.Label Label3;
        private System.Windows.Forms.Label Label4;
        private System.Windows.Forms.Label Label5;
        private System.Windows.Forms.Label lblProjectID;
        private System.Windows.Forms.Label lblFromDate;
        private System.Windows.Forms.Label lblToDate;
        private System.Windows.Forms.Label lblInvDate;
    }
}
