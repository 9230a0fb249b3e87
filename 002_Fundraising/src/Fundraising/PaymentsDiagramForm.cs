/*
 * A Windows Forms hub that lays out payment tasks as a diagram of buttons and connectors, with
 * "Add" and "Lists" rows below and an "Export Letters" panel on the right. The constructor builds
 * every control through InitializeComponent, then disables the buttons whose Registration flags
 * are off. Each click handler creates a new form and passes it to General.OpenFreeWindow or
 * General.OpenListWindow. The two letter handlers ask Letters whether letters for the interval
 * were already sent, fetch a DataTable of letters, and open a template form only when the table
 * has rows.
 */
namespace Fundraising
{
    using System.ComponentModel;
    using System.Windows.Forms;
    using System.Data;
    using Fundraising.BusinessLayer;
    using Fundraising.Properties;
    using System;
    using Fundraising;
    using System.Drawing;
    using System.Drawing.Drawing2D;
    using ImbaControls;

    public class PaymentsDiagramForm : Form
    {
        /// <summary>
        /// Never assigned in InitializeComponent, so it stays null and Dispose skips it; the child
        /// controls are released by base.Dispose through the Controls collection.
        /// </summary>
        private IContainer components = null;
        private TableLayoutPanel tableLayoutPanel1;
        private Panel pMain;
        private kPanel kPanel6;
        internal Label label1;
        private Panel pRight;
        private Panel pBottom;
        private Panel panel2;
        private kButton PaymentsListKButton;
        private kButton SolicitorsListKButton;
        private kButton AccountsListKButton;
        private kButton MiscListKButton;
        private kPanel kPanel5;
        internal Label label4;
        private Panel panel1;
        private kButton AddCurrencyKButton;
        private kButton AddCampaignKButton;
        private kButton AddOrganizationKButton;
        private kButton AddSolicitorKButton;
        private kButton AddAccountKButton;
        private kPanel kPanel4;
        internal Label label3;
        private Panel panel3;
        private kPanel kPanel3;
        internal Label label6;
        private Panel panel4;
        private kPanel kPanel1;
        internal Label label2;
        private kButton AddRecurringPledgeKButton;
        private kButton AddPaymentKButton;
        private kButton AddDonorKButton;
        private kButton AddPledgeKButtton;
        /// <summary>
        /// The Arrow fields are connector graphics with no click handlers; those with IsArrow false
        /// draw plain bars, and only arrow6 has IsArrow true.
        /// </summary>
        private Arrow arrow2;
        private Arrow arrow5;
        private kButton ExportKButton;
        private Arrow arrow6;
        private Arrow arrow4;
        private kButton ImportPaymentsKButton;
        private Arrow arrow3;
        private kButton TY1LettersToday;
        private kButton TY1LettersThisWeek;
        private Label label18;
        private Arrow arrow1;

        // Methods
        public PaymentsDiagramForm()
        {
            // Must run first, because the checks below read buttons it creates; before it runs
            // those fields are null and setting Enabled would throw.
            this.InitializeComponent();
            // These flags only ever disable, and nothing in this class enables a button again, so
            // availability is fixed when the form is built. Accounts and Solicitors each switch
            // off both an Add and a List button; the Payments, Misc, Export, Add Donor, Add
            // Payment, Add Currency and letter buttons are never disabled here.
            if (!Registration.Pledges)
            {
                this.AddPledgeKButtton.Enabled = false;
            }
            if (!Registration.RecurringPledges)
            {
                this.AddRecurringPledgeKButton.Enabled = false;
            }
            if (!Registration.ImportPayments)
            {
                this.ImportPaymentsKButton.Enabled = false;
            }
            if (!Registration.Accounts)
            {
                this.AddAccountKButton.Enabled = false;
                this.AccountsListKButton.Enabled = false;
            }
            if (!Registration.Solicitors)
            {
                this.AddSolicitorKButton.Enabled = false;
                this.SolicitorsListKButton.Enabled = false;
            }
            if (!Registration.Campaigns)
            {
                this.AddCampaignKButton.Enabled = false;
            }
            if (!Registration.Organizations)
            {
                this.AddOrganizationKButton.Enabled = false;
            }
        }

        /// <summary>
        /// Every handler builds a fresh form on each click; list-style forms go through
        /// OpenListWindow, record-entry forms through OpenFreeWindow.
        /// </summary>
        private void AccountsListKButton_Click(object sender, EventArgs e)
        {
            General.OpenListWindow(new AccountsListForm());
        }

        private void AddAccountKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new AccountDetailsForm());
        }

        private void AddCampaignKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new CampaignDetailsForm());
        }

        private void AddCurrencyKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new CurrencyDetailsForm());
        }

        private void AddDonorKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new DonorDetailsForm());
        }

        private void AddOrganizationKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new OrganizationDetailsForm());
        }

        private void AddPaymentKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new PaymentDetailsForm());
        }

        private void AddPledgeKButtton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new PledgeDetailsForm());
        }

        private void AddRecurringPledgeKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new DonorDetailsForm());
        }

        private void AddSolicitorKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new SolicitorDetailsForm());
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void ExportKButton_Click(object sender, EventArgs e)
        {
            General.OpenListWindow(new ExportListForm());
        }

        private void ImportPaymentsKButton_Click(object sender, EventArgs e)
        {
            General.OpenFreeWindow(new ImportPaymentsForm());
        }

        /// <summary>
        /// Builds a two-column table split about 74/26 by width and 60/40 by height; pRight spans
        /// both rows, so the right panel runs the full height. Layout is suspended on every
        /// container before properties are set and resumed with false at the end, so positions are
        /// not recalculated after each assignment. Click handlers are attached here by name, so
        /// renaming a handler means changing its subscription too.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(PaymentsDiagramForm));
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.pMain = new System.Windows.Forms.Panel();
            this.arrow4 = new ImbaControls.Arrow();
            this.ImportPaymentsKButton = new ImbaControls.kButton();
            this.arrow3 = new ImbaControls.Arrow();
            this.ExportKButton = new ImbaControls.kButton();
            this.arrow6 = new ImbaControls.Arrow();
            this.arrow5 = new ImbaControls.Arrow();
            this.AddRecurringPledgeKButton = new ImbaControls.kButton();
            this.arrow2 = new ImbaControls.Arrow();
            this.AddPaymentKButton = new ImbaControls.kButton();
            this.AddDonorKButton = new ImbaControls.kButton();
            this.arrow1 = new ImbaControls.Arrow();
            this.kPanel6 = new ImbaControls.kPanel();
            this.label1 = new System.Windows.Forms.Label();
            this.AddPledgeKButtton = new ImbaControls.kButton();
            this.pBottom = new System.Windows.Forms.Panel();
            this.panel2 = new System.Windows.Forms.Panel();
            this.PaymentsListKButton = new ImbaControls.kButton();
            this.SolicitorsListKButton = new ImbaControls.kButton();
            this.AccountsListKButton = new ImbaControls.kButton();
            this.MiscListKButton = new ImbaControls.kButton();
            this.kPanel5 = new ImbaControls.kPanel();
            this.label4 = new System.Windows.Forms.Label();
            this.panel1 = new System.Windows.Forms.Panel();
            this.AddCurrencyKButton = new ImbaControls.kButton();
            this.AddCampaignKButton = new ImbaControls.kButton();
            this.AddOrganizationKButton = new ImbaControls.kButton();
            this.AddSolicitorKButton = new ImbaControls.kButton();
            this.AddAccountKButton = new ImbaControls.kButton();
            this.kPanel4 = new ImbaControls.kPanel();
            this.label3 = new System.Windows.Forms.Label();
            this.pRight = new System.Windows.Forms.Panel();
            this.panel3 = new System.Windows.Forms.Panel();
            this.label18 = new System.Windows.Forms.Label();
            this.kPanel3 = new ImbaControls.kPanel();
            this.label6 = new System.Windows.Forms.Label();
            this.panel4 = new System.Windows.Forms.Panel();
            this.TY1LettersToday = new ImbaControls.kButton();
            this.TY1LettersThisWeek = new ImbaControls.kButton();
            this.kPanel1 = new ImbaControls.kPanel();
            this.label2 = new System.Windows.Forms.Label();
            this.tableLayoutPanel1.SuspendLayout();
            this.pMain.SuspendLayout();
            this.kPanel6.SuspendLayout();
            this.pBottom.SuspendLayout();
            this.panel2.SuspendLayout();
            this.kPanel5.SuspendLayout();
            this.panel1.SuspendLayout();
            this.kPanel4.SuspendLayout();
            this.pRight.SuspendLayout();
            this.panel3.SuspendLayout();
            this.kPanel3.SuspendLayout();
            this.panel4.SuspendLayout();
            this.kPanel1.SuspendLayout();
            base.SuspendLayout();
            this.tableLayoutPanel1.ColumnCount = 2;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.59116f));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.40884f));
            this.tableLayoutPanel1.Controls.Add(this.pMain, 0, 0);
            this.tableLayoutPanel1.Controls.Add(this.pBottom, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.pRight, 1, 0);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(5, 5);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 2;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60f));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40f));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(874, 561);
            this.tableLayoutPanel1.TabIndex = 22;
            this.pMain.Controls.Add(this.arrow4);
            this.pMain.Controls.Add(this.ImportPaymentsKButton);
            this.pMain.Controls.Add(this.arrow3);
            this.pMain.Controls.Add(this.ExportKButton);
            this.pMain.Controls.Add(this.arrow6);
            this.pMain.Controls.Add(this.arrow5);
            this.pMain.Controls.Add(this.AddRecurringPledgeKButton);
            this.pMain.Controls.Add(this.arrow2);
            this.pMain.Controls.Add(this.AddPaymentKButton);
            this.pMain.Controls.Add(this.AddDonorKButton);
            this.pMain.Controls.Add(this.arrow1);
            this.pMain.Controls.Add(this.kPanel6);
            this.pMain.Controls.Add(this.AddPledgeKButtton);
            this.pMain.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pMain.Location = new System.Drawing.Point(3, 3);
            this.pMain.Name = "pMain";
            this.pMain.Size = new System.Drawing.Size(637, 330);
            this.pMain.TabIndex = 21;
            this.arrow4.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.arrow4.ArDir = System.Windows.Forms.ArrowDirection.Right;
            this.arrow4.ArrowColor = Color.Black;
            this.arrow4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.arrow4.Gradient_Down_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow4.Gradient_Down_Up = Color.FromArgb(0, 0x42, 0x75);
            this.arrow4.Gradient_UP_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow4.Gradient_UP_UP = Color.White;
            this.arrow4.IsArrow = false;
            this.arrow4.IsHorisontal = true;
            this.arrow4.Location = new System.Drawing.Point(0x17a, 0x8d);
            this.arrow4.Margin = new System.Windows.Forms.Padding(0);
            this.arrow4.Name = "arrow4";
            this.arrow4.Size = new System.Drawing.Size(10, 90);
            this.arrow4.TabIndex = 0x7e;
            this.ImportPaymentsKButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.ImportPaymentsKButton.BackColor = Color.Transparent;
            this.ImportPaymentsKButton.BorderColorInnerNormal = Color.Transparent;
            this.ImportPaymentsKButton.BorderColorOuterNormal = Color.FromArgb(0xd0, 0xde, 240);
            this.ImportPaymentsKButton.Font = new Font("Tahoma", 10f, FontStyle.Bold);
            this.ImportPaymentsKButton.GradientLowerColorEndDefault = Color.FromArgb(0xd0, 0xde, 240);
            this.ImportPaymentsKButton.Image = (Bitmap) resources.GetObject("ImportPaymentsKButton.Image");
            this.ImportPaymentsKButton.Location = new System.Drawing.Point(0x14a, 0x41);
            this.ImportPaymentsKButton.Margin = new System.Windows.Forms.Padding(0);
            this.ImportPaymentsKButton.Name = "ImportPaymentsKButton";
            this.ImportPaymentsKButton.ShowBorder = true;
            this.ImportPaymentsKButton.Size = new System.Drawing.Size(0x6a, 0x4c);
            this.ImportPaymentsKButton.TabIndex = 0x7d;
            this.ImportPaymentsKButton.TextCtrl = "Import";
            this.ImportPaymentsKButton.Click += new EventHandler(this.ImportPaymentsKButton_Click);
            this.arrow3.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.arrow3.ArDir = System.Windows.Forms.ArrowDirection.Right;
            this.arrow3.ArrowColor = Color.Black;
            this.arrow3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.arrow3.Gradient_Down_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow3.Gradient_Down_Up = Color.FromArgb(0, 0x42, 0x75);
            this.arrow3.Gradient_UP_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow3.Gradient_UP_UP = Color.White;
            this.arrow3.IsArrow = false;
            this.arrow3.IsHorisontal = true;
            this.arrow3.Location = new System.Drawing.Point(0x203, 0x8d);
            this.arrow3.Margin = new System.Windows.Forms.Padding(0);
            this.arrow3.Name = "arrow3";
            this.arrow3.Size = new System.Drawing.Size(10, 0x37);
            this.arrow3.TabIndex = 0x7c;
            this.ExportKButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.ExportKButton.BackColor = Color.Transparent;
            this.ExportKButton.BorderColorInnerNormal = Color.Transparent;
            this.ExportKButton.BorderColorOuterNormal = Color.FromArgb(0xd0, 0xde, 240);
            this.ExportKButton.Font = new Font("Tahoma", 10f, FontStyle.Bold);
            this.ExportKButton.GradientLowerColorEndDefault = Color.FromArgb(0xd0, 0xde, 240);
            this.ExportKButton.Image = (Bitmap) resources.GetObject("ExportKButton.Image");
            this.ExportKButton.Location = new System.Drawing.Point(0x1d3, 0x41);
            this.ExportKButton.Margin = new System.Windows.Forms.Padding(0);
            this.ExportKButton.Name = "ExportKButton";
            this.ExportKButton.ShowBorder = true;
            this.ExportKButton.Size = new System.Drawing.Size(0x6a, 0x4c);
            this.ExportKButton.TabIndex = 0x7b;
            this.ExportKButton.TextCtrl = "Export";
            this.ExportKButton.Click += new EventHandler(this.ExportKButton_Click);
            this.arrow6.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.arrow6.ArDir = System.Windows.Forms.ArrowDirection.Right;
            this.arrow6.ArrowColor = Color.Black;
            this.arrow6.Gradient_Down_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow6.Gradient_Down_Up = Color.FromArgb(0, 0x42, 0x75);
            this.arrow6.Gradient_UP_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow6.Gradient_UP_UP = Color.White;
            this.arrow6.IsArrow = true;
            this.arrow6.IsHorisontal = true;
            this.arrow6.Location = new System.Drawing.Point(0x1c4, 0xe1);
            this.arrow6.Margin = new System.Windows.Forms.Padding(0);
            this.arrow6.Name = "arrow6";
            this.arrow6.Size = new System.Drawing.Size(15, 20);
            this.arrow6.TabIndex = 0x7a;
            this.arrow5.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.arrow5.ArDir = System.Windows.Forms.ArrowDirection.Right;
            this.arrow5.ArrowColor = Color.Black;
            this.arrow5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.arrow5.Gradient_Down_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow5.Gradient_Down_Up = Color.FromArgb(0, 0x42, 0x75);
            this.arrow5.Gradient_UP_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow5.Gradient_UP_UP = Color.White;
            this.arrow5.IsArrow = false;
            this.arrow5.IsHorisontal = true;
            this.arrow5.Location = new System.Drawing.Point(0xef, 0x8d);
            this.arrow5.Margin = new System.Windows.Forms.Padding(0);
            this.arrow5.Name = "arrow5";
            this.arrow5.Size = new System.Drawing.Size(10, 90);
            this.arrow5.TabIndex = 0x79;
            this.AddRecurringPledgeKButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.AddRecurringPledgeKButton.BackColor = Color.Transparent;
            this.AddRecurringPledgeKButton.BorderColorInnerNormal = Color.Transparent;
            this.AddRecurringPledgeKButton.BorderColorOuterNormal = Color.FromArgb(0xd0, 0xde, 240);
            this.AddRecurringPledgeKButton.Font = new Font("Tahoma", 10f, FontStyle.Bold);
            this.AddRecurringPledgeKButton.GradientLowerColorEndDefault = Color.FromArgb(0xd0, 0xde, 240);
            this.AddRecurringPledgeKButton.Image = (Bitmap) resources.GetObject("AddRecurringPledgeKButton.Image");
            this.AddRecurringPledgeKButton.Location = new System.Drawing.Point(0x1a, 0x41);
            this.AddRecurringPledgeKButton.Margin = new System.Windows.Forms.Padding(0);
            this.AddRecurringPledgeKButton.Name = "AddRecurringPledgeKButton";
            this.AddRecurringPledgeKButton.ShowBorder = true;
            this.AddRecurringPledgeKButton.Size = new System.Drawing.Size(120, 0x4c);
            this.AddRecurringPledgeKButton.TabIndex = 0x10;
            this.AddRecurringPledgeKButton.TextCtrl = "Add Rec. Pledge";
            this.AddRecurringPledgeKButton.Click += new EventHandler(this.AddRecurringPledgeKButton_Click);
            this.arrow2.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.arrow2.ArDir = System.Windows.Forms.ArrowDirection.Right;
            this.arrow2.ArrowColor = Color.Black;
            this.arrow2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.arrow2.Gradient_Down_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow2.Gradient_Down_Up = Color.FromArgb(0, 0x42, 0x75);
            this.arrow2.Gradient_UP_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow2.Gradient_UP_UP = Color.White;
            this.arrow2.IsArrow = false;
            this.arrow2.IsHorisontal = false;
            this.arrow2.Location = new System.Drawing.Point(0x92, 0x62);
            this.arrow2.Margin = new System.Windows.Forms.Padding(0);
            this.arrow2.Name = "arrow2";
            this.arrow2.Size = new System.Drawing.Size(0x2d, 10);
            this.arrow2.TabIndex = 0x76;
            this.AddPaymentKButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.AddPaymentKButton.BackColor = Color.Transparent;
            this.AddPaymentKButton.BorderColorInnerNormal = Color.Transparent;
            this.AddPaymentKButton.BorderColorOuterNormal = Color.FromArgb(0xd0, 0xde, 240);
            this.AddPaymentKButton.Font = new Font("Tahoma", 10f, FontStyle.Bold);
            this.AddPaymentKButton.GradientLowerColorEndDefault = Color.FromArgb(0xd0, 0xde, 240);
            this.AddPaymentKButton.Image = (Bitmap) resources.GetObject("AddPaymentKButton.Image");
            this.AddPaymentKButton.Location = new System.Drawing.Point(0x1d3, 0xc4);
            this.AddPaymentKButton.Margin = new System.Windows.Forms.Padding(0);
            this.AddPaymentKButton.Name = "AddPaymentKButton";
            this.AddPaymentKButton.ShowBorder = true;
            this.AddPaymentKButton.Size = new System.Drawing.Size(0x6a, 0x4c);
            this.AddPaymentKButton.TabIndex = 0xf;
            this.AddPaymentKButton.TextCtrl = "Add Payment";
            this.AddPaymentKButton.Click += new EventHandler(this.AddPaymentKButton_Click);
            this.AddDonorKButton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.AddDonorKButton.BackColor = Color.Transparent;
            this.AddDonorKButton.BorderColorInnerNormal = Color.Transparent;
            this.AddDonorKButton.BorderColorOuterNormal = Color.FromArgb(0xd0, 0xde, 240);
            this.AddDonorKButton.Font = new Font("Tahoma", 10f, FontStyle.Bold);
            this.AddDonorKButton.GradientLowerColorEndDefault = Color.FromArgb(0xd0, 0xde, 240);
            this.AddDonorKButton.Image = (Bitmap) resources.GetObject("AddDonorKButton.Image");
            this.AddDonorKButton.Location = new System.Drawing.Point(0x1a, 0xc5);
            this.AddDonorKButton.Margin = new System.Windows.Forms.Padding(0);
            this.AddDonorKButton.Name = "AddDonorKButton";
            this.AddDonorKButton.ShowBorder = true;
            this.AddDonorKButton.Size = new System.Drawing.Size(0x6a, 0x4c);
            this.AddDonorKButton.TabIndex = 3;
            this.AddDonorKButton.TextCtrl = "Add Donor";
            this.AddDonorKButton.Click += new EventHandler(this.AddDonorKButton_Click);
            this.arrow1.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.arrow1.ArDir = System.Windows.Forms.ArrowDirection.Right;
            this.arrow1.ArrowColor = Color.Black;
            this.arrow1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.arrow1.Gradient_Down_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow1.Gradient_Down_Up = Color.FromArgb(0, 0x42, 0x75);
            this.arrow1.Gradient_UP_Down = Color.FromArgb(0, 0x42, 0x75);
            this.arrow1.Gradient_UP_UP = Color.White;
            this.arrow1.IsArrow = false;
            this.arrow1.IsHorisontal = false;
            this.arrow1.Location = new System.Drawing.Point(0x84, 230);
            this.arrow1.Margin = new System.Windows.Forms.Padding(0);
            this.arrow1.Name = "arrow1";
            this.arrow1.Size = new System.Drawing.Size(320, 10);
            this.arrow1.TabIndex = 0x75;
            this.kPanel6.BorderColor = Color.White;
            this.kPanel6.ButtonLeft = 10f;
            this.kPanel6.ButtonRight = 20f;
            this.kPanel6.Controls.Add(this.label1);
            this.kPanel6.CornerFeather = 2;
            this.kPanel6.Dock = System.Windows.Forms.DockStyle.Top;
            this.kPanel6.GradientLowerAppearence = LinearGradientMode.Horizontal;
            this.kPanel6.GradientLowerColorEnd = Color.FromArgb(0xd0, 0xde, 240);
            this.kPanel6.ID = 0;
            this.kPanel6.IsLightning = false;
            this.kPanel6.Location = new System.Drawing.Point(0, 0);
            this.kPanel6.Name = "kPanel6";
            this.kPanel6.Size = new System.Drawing.Size(0x27d, 0x20);
            this.kPanel6.TabIndex = 0x74;
            this.label1.BackColor = Color.Transparent;
            this.label1.Font = new Font("Microsoft Sans Serif", 15.75f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.label1.Location = new System.Drawing.Point(3, 3);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(0xbc, 0x1d);
            this.label1.TabIndex = 0x6f;
            this.label1.Text = "Payments Tasks";
            this.AddPledgeKButtton.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.AddPledgeKButtton.BackColor = Color.Transparent;
            this.AddPledgeKButtton.BorderColorInnerNormal = Color.Transparent;
            this.AddPledgeKButtton.BorderColorOuterNormal = Color.FromArgb(0xd0, 0xde, 240);
            this.AddPledgeKButtton.Font = new Font("Tahoma", 10f, FontStyle.Bold);
            this.AddPledgeKButtton.GradientLowerColorEndDefault = Color.FromArgb(0xd0, 0xde, 240);
            this.AddPledgeKButtton.Image = (Bitmap) resources.GetObject("AddPledgeKButtton.Image");
            this.AddPledgeKButtton.Location = new System.Drawing.Point(0xbf, 0x41);
            this.AddPledgeKButtton.Margin = new System.Windows.Forms.Padding(0);
            this.AddPledgeKButtton.Name = "AddPledgeKButtton";
            this.AddPledgeKButtton.ShowBorder = true;
            this.AddPledgeKButtton.Size = new System.Drawing.Size(0x6a, 0x4c);
            this.AddPledgeKButtton.TabIndex = 0x11;
            this.AddPledgeKButtton.TextCtrl = "Add Pledge";
            this.AddPledgeKButtton.Click += new EventHandler(this.AddPledgeKButtton_Click);
            this.pBottom.Controls.Add(this.panel2);
            this.pBottom.Controls.Add(this.kPanel5);
            this.pBottom.Controls.Add(this.panel1);
            this.pBottom.Controls.Add(this.kPanel4);
            this.pBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pBottom.Location = new System.Drawing.Point(3, 0x183);
            this.pBottom.Name = "pBottom";
            this.pBottom.Size = new System.Drawing.Size(0x27d, 0xab);
            this.pBottom.TabIndex = 0x16;
            this.panel2.Controls.Add(this.PaymentsListKButton);
            this.panel2.Controls.Add(this.SolicitorsListKButton);
            this.panel2.Controls.Add(this.AccountsListKButton);
            this.panel2.Controls.Add(this.MiscListKButton);
            this.panel2.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel2.Location = new System.Drawing.Point(0, 0x74);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(0x27d, 0x34);
            this.panel2.TabIndex = 0x6d;
            this.PaymentsListKButton.BackColor = Color.Transparent;
            this.PaymentsListKButton.BorderColorInnerNormal = Color.Transparent;
            this.PaymentsListKButton.BorderColorOuterNormal = Color.Transparent;
            this.PaymentsListKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold);
            this.PaymentsListKButton.Image = (Bitmap) resources.GetObject("PaymentsListKButton.Image");
            this.PaymentsListKButton.Location = new System.Drawing.Point(8, 6);
            this.PaymentsListKButton.Name = "PaymentsListKButton";
            this.PaymentsListKButton.Size = new System.Drawing.Size(0x3d, 40);
            this.PaymentsListKButton.TabIndex = 11;
            this.PaymentsListKButton.TextCtrl = "Payments";
            this.PaymentsListKButton.Click += new EventHandler(this.PaymentsListKButton_Click);
            this.SolicitorsListKButton.BackColor = Color.Transparent;
            this.SolicitorsListKButton.BorderColorInnerNormal = Color.Transparent;
            this.SolicitorsListKButton.BorderColorOuterNormal = Color.Transparent;
            this.SolicitorsListKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold);
            this.SolicitorsListKButton.Image = (Bitmap) resources.GetObject("SolicitorsListKButton.Image");
            this.SolicitorsListKButton.Location = new System.Drawing.Point(0xc7, 6);
            this.SolicitorsListKButton.Name = "SolicitorsListKButton";
            this.SolicitorsListKButton.Size = new System.Drawing.Size(0x41, 40);
            this.SolicitorsListKButton.TabIndex = 10;
            this.SolicitorsListKButton.TextCtrl = "Solicitors";
            this.SolicitorsListKButton.Click += new EventHandler(this.SolicitorsListKButton_Click);
            this.AccountsListKButton.BackColor = Color.Transparent;
            this.AccountsListKButton.BorderColorInnerNormal = Color.Transparent;
            this.AccountsListKButton.BorderColorOuterNormal = Color.Transparent;
            this.AccountsListKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold);
            this.AccountsListKButton.Image = (Bitmap) resources.GetObject("AccountsListKButton.Image");
            this.AccountsListKButton.Location = new System.Drawing.Point(0x84, 6);
            this.AccountsListKButton.Name = "AccountsListKButton";
            this.AccountsListKButton.Size = new System.Drawing.Size(0x3d, 40);
            this.AccountsListKButton.TabIndex = 9;
            this.AccountsListKButton.TextCtrl = "Accounts";
            this.AccountsListKButton.Click += new EventHandler(this.AccountsListKButton_Click);
            this.MiscListKButton.BackColor = Color.Transparent;
            this.MiscListKButton.BorderColorInnerNormal = Color.Transparent;
            this.MiscListKButton.BorderColorOuterNormal = Color.Transparent;
            this.MiscListKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold);
            this.MiscListKButton.Image = (Bitmap) resources.GetObject("MiscListKButton.Image");
            this.MiscListKButton.Location = new System.Drawing.Point(0x4b, 6);
            this.MiscListKButton.Name = "MiscListKButton";
            this.MiscListKButton.Size = new System.Drawing.Size(0x34, 40);
            this.MiscListKButton.TabIndex = 6;
            this.MiscListKButton.TextCtrl = "Misc";
            this.MiscListKButton.Click += new EventHandler(this.MiscListKButton_Click);
            this.kPanel5.BorderColor = Color.White;
            this.kPanel5.ButtonLeft = 10f;
            this.kPanel5.ButtonRight = 20f;
            this.kPanel5.Controls.Add(this.label4);
            this.kPanel5.CornerFeather = 2;
            this.kPanel5.Dock = System.Windows.Forms.DockStyle.Top;
            this.kPanel5.GradientLowerAppearence = LinearGradientMode.Horizontal;
            this.kPanel5.GradientLowerColorEnd = Color.FromArgb(0xd0, 0xde, 240);
            this.kPanel5.ID = 0;
            this.kPanel5.IsLightning = false;
            this.kPanel5.Location = new System.Drawing.Point(0, 0x54);
            this.kPanel5.Name = "kPanel5";
            this.kPanel5.Size = new System.Drawing.Size(0x27d, 0x20);
            this.kPanel5.TabIndex = 0x73;
            this.label4.BackColor = Color.Transparent;
            this.label4.Font = new Font("Microsoft Sans Serif", 15.75f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.label4.Location = new System.Drawing.Point(3, 3);
            this.label4.MaximumSize = new System.Drawing.Size(0xa8, 0x18);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(0xa8, 0x18);
            this.label4.TabIndex = 0x6f;
            this.label4.Text = "Lists";
            this.panel1.Controls.Add(this.AddCurrencyKButton);
            this.panel1.Controls.Add(this.AddCampaignKButton);
            this.panel1.Controls.Add(this.AddOrganizationKButton);
            this.panel1.Controls.Add(this.AddSolicitorKButton);
            this.panel1.Controls.Add(this.AddAccountKButton);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel1.Location = new System.Drawing.Point(0, 0x20);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(0x27d, 0x34);
            this.panel1.TabIndex = 0x6a;
            this.AddCurrencyKButton.BackColor = Color.Transparent;
            this.AddCurrencyKButton.BorderColorInnerNormal = Color.Transparent;
            this.AddCurrencyKButton.BorderColorOuterNormal = Color.Transparent;
            this.AddCurrencyKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.AddCurrencyKButton.Image = (Bitmap) resources.GetObject("AddCurrencyKButton.Image");
            this.AddCurrencyKButton.Location = new System.Drawing.Point(0xeb, 6);
            this.AddCurrencyKButton.Name = "AddCurrencyKButton";
            this.AddCurrencyKButton.Size = new System.Drawing.Size(0x42, 40);
            this.AddCurrencyKButton.TabIndex = 0x6a;
            this.AddCurrencyKButton.TextCtrl = "Currency";
            this.AddCurrencyKButton.Click += new EventHandler(this.AddCurrencyKButton_Click);
            this.AddCampaignKButton.BackColor = Color.Transparent;
            this.AddCampaignKButton.BorderColorInnerNormal = Color.Transparent;
            this.AddCampaignKButton.BorderColorOuterNormal = Color.Transparent;
            this.AddCampaignKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.AddCampaignKButton.Image = (Bitmap) resources.GetObject("AddCampaignKButton.Image");
            this.AddCampaignKButton.Location = new System.Drawing.Point(0x133, 6);
            this.AddCampaignKButton.Name = "AddCampaignKButton";
            this.AddCampaignKButton.Size = new System.Drawing.Size(0x42, 40);
            this.AddCampaignKButton.TabIndex = 0x69;
            this.AddCampaignKButton.TextCtrl = "Campaign";
            this.AddCampaignKButton.Click += new EventHandler(this.AddCampaignKButton_Click);
            this.AddOrganizationKButton.BackColor = Color.Transparent;
            this.AddOrganizationKButton.BorderColorInnerNormal = Color.Transparent;
            this.AddOrganizationKButton.BorderColorOuterNormal = Color.Transparent;
            this.AddOrganizationKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.AddOrganizationKButton.Image = (Bitmap) resources.GetObject("AddOrganizationKButton.Image");
            this.AddOrganizationKButton.Location = new System.Drawing.Point(0x8f, 6);
            this.AddOrganizationKButton.Name = "AddOrganizationKButton";
            this.AddOrganizationKButton.Size = new System.Drawing.Size(0x56, 40);
            this.AddOrganizationKButton.TabIndex = 0x68;
            this.AddOrganizationKButton.TextCtrl = "Organization";
            this.AddOrganizationKButton.Click += new EventHandler(this.AddOrganizationKButton_Click);
            this.AddSolicitorKButton.BackColor = Color.Transparent;
            this.AddSolicitorKButton.BorderColorInnerNormal = Color.Transparent;
            this.AddSolicitorKButton.BorderColorOuterNormal = Color.Transparent;
            this.AddSolicitorKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.AddSolicitorKButton.Image = (Bitmap) resources.GetObject("AddSolicitorKButton.Image");
            this.AddSolicitorKButton.Location = new System.Drawing.Point(0x4e, 6);
            this.AddSolicitorKButton.Name = "AddSolicitorKButton";
            this.AddSolicitorKButton.Size = new System.Drawing.Size(0x3b, 40);
            this.AddSolicitorKButton.TabIndex = 0x67;
            this.AddSolicitorKButton.TextCtrl = "Solicitor";
            this.AddSolicitorKButton.Click += new EventHandler(this.AddSolicitorKButton_Click);
            this.AddAccountKButton.BackColor = Color.Transparent;
            this.AddAccountKButton.BorderColorInnerNormal = Color.Transparent;
            this.AddAccountKButton.BorderColorOuterNormal = Color.Transparent;
            this.AddAccountKButton.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.AddAccountKButton.Image = (Bitmap) resources.GetObject("AddAccountKButton.Image");
            this.AddAccountKButton.Location = new System.Drawing.Point(8, 6);
            this.AddAccountKButton.Name = "AddAccountKButton";
            this.AddAccountKButton.Size = new System.Drawing.Size(0x40, 40);
            this.AddAccountKButton.TabIndex = 0x66;
            this.AddAccountKButton.TextCtrl = "Account";
            this.AddAccountKButton.Click += new EventHandler(this.AddAccountKButton_Click);
            this.kPanel4.BorderColor = Color.White;
            this.kPanel4.ButtonLeft = 10f;
            this.kPanel4.ButtonRight = 20f;
            this.kPanel4.Controls.Add(this.label3);
            this.kPanel4.CornerFeather = 2;
            this.kPanel4.Dock = System.Windows.Forms.DockStyle.Top;
            this.kPanel4.GradientLowerAppearence = LinearGradientMode.Horizontal;
            this.kPanel4.GradientLowerColorEnd = Color.FromArgb(0xd0, 0xde, 240);
            this.kPanel4.ID = 0;
            this.kPanel4.IsLightning = false;
            this.kPanel4.Location = new System.Drawing.Point(0, 0);
            this.kPanel4.Name = "kPanel4";
            this.kPanel4.Size = new System.Drawing.Size(0x27d, 0x20);
            this.kPanel4.TabIndex = 0x72;
            this.label3.BackColor = Color.Transparent;
            this.label3.Font = new Font("Microsoft Sans Serif", 15.75f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.label3.Location = new System.Drawing.Point(3, 3);
            this.label3.MaximumSize = new System.Drawing.Size(0xa8, 0x18);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(0xa8, 0x18);
            this.label3.TabIndex = 0x6f;
            this.label3.Text = "Add";
            this.pRight.Controls.Add(this.panel3);
            this.pRight.Controls.Add(this.kPanel3);
            this.pRight.Controls.Add(this.panel4);
            this.pRight.Controls.Add(this.kPanel1);
            this.pRight.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pRight.Location = new System.Drawing.Point(0x286, 3);
            this.pRight.Name = "pRight";
            this.tableLayoutPanel1.SetRowSpan(this.pRight, 2);
            this.pRight.Size = new System.Drawing.Size(0xe1, 0x22b);
            this.pRight.TabIndex = 0x18;
            this.panel3.Controls.Add(this.label18);
            this.panel3.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel3.Location = new System.Drawing.Point(0, 0x7b);
            this.panel3.Name = "panel3";
            this.panel3.Padding = new System.Windows.Forms.Padding(4, 6, 4, 0);
            this.panel3.Size = new System.Drawing.Size(0xe1, 0x8d);
            this.panel3.TabIndex = 0x73;
            this.label18.Dock = System.Windows.Forms.DockStyle.Top;
            this.label18.Location = new System.Drawing.Point(4, 6);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(0xd9, 0x29);
            this.label18.TabIndex = 0x73;
            this.label18.Text = "Click on the buttons on the left to start a task";
            this.kPanel3.BorderColor = Color.White;
            this.kPanel3.ButtonLeft = 10f;
            this.kPanel3.ButtonRight = 20f;
            this.kPanel3.Controls.Add(this.label6);
            this.kPanel3.CornerFeather = 2;
            this.kPanel3.Dock = System.Windows.Forms.DockStyle.Top;
            this.kPanel3.GradientLowerAppearence = LinearGradientMode.Horizontal;
            this.kPanel3.GradientLowerColorEnd = Color.FromArgb(0xd0, 0xde, 240);
            this.kPanel3.ID = 0;
            this.kPanel3.IsLightning = false;
            this.kPanel3.Location = new System.Drawing.Point(0, 0x5b);
            this.kPanel3.Name = "kPanel3";
            this.kPanel3.Size = new System.Drawing.Size(0xe1, 0x20);
            this.kPanel3.TabIndex = 0x71;
            this.label6.BackColor = Color.Transparent;
            this.label6.Font = new Font("Microsoft Sans Serif", 15.75f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.label6.Location = new System.Drawing.Point(3, 3);
            this.label6.MaximumSize = new System.Drawing.Size(0xa8, 0x18);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(0xa8, 0x18);
            this.label6.TabIndex = 0x6f;
            this.label6.Text = "Details";
            this.panel4.Controls.Add(this.TY1LettersToday);
            this.panel4.Controls.Add(this.TY1LettersThisWeek);
            this.panel4.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel4.Location = new System.Drawing.Point(0, 0x20);
            this.panel4.Name = "panel4";
            this.panel4.Size = new System.Drawing.Size(0xe1, 0x3b);
            this.panel4.TabIndex = 0x69;
            this.TY1LettersToday.BackColor = Color.Transparent;
            this.TY1LettersToday.BorderColorInnerNormal = Color.Transparent;
            this.TY1LettersToday.BorderColorOuterNormal = Color.Transparent;
            this.TY1LettersToday.ButtonAlignement = ImbaControls.TextAlignement.MiddleLeft;
            this.TY1LettersToday.ButtonStyle = ImbaControls.ImageDisplayStyle.TextOnly;
            this.TY1LettersToday.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.TY1LettersToday.Image = (Bitmap) resources.GetObject("TY1LettersToday.Image");
            this.TY1LettersToday.Location = new System.Drawing.Point(8, 6);
            this.TY1LettersToday.Name = "TY1LettersToday";
            this.TY1LettersToday.Size = new System.Drawing.Size(0xb1, 20);
            this.TY1LettersToday.TabIndex = 0x73;
            this.TY1LettersToday.TextCtrl = "TY Letters for Today";
            this.TY1LettersToday.Click += new EventHandler(this.TY1LettersToday_Click);
            this.TY1LettersThisWeek.BackColor = Color.Transparent;
            this.TY1LettersThisWeek.BorderColorInnerNormal = Color.Transparent;
            this.TY1LettersThisWeek.BorderColorOuterNormal = Color.Transparent;
            this.TY1LettersThisWeek.ButtonAlignement = ImbaControls.TextAlignement.MiddleLeft;
            this.TY1LettersThisWeek.ButtonStyle = ImbaControls.ImageDisplayStyle.TextOnly;
            this.TY1LettersThisWeek.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.TY1LettersThisWeek.Image = (Bitmap) resources.GetObject("TY1LettersThisWeek.Image");
            this.TY1LettersThisWeek.Location = new System.Drawing.Point(8, 0x20);
            this.TY1LettersThisWeek.Name = "TY1LettersThisWeek";
            this.TY1LettersThisWeek.Size = new System.Drawing.Size(0xbd, 20);
            this.TY1LettersThisWeek.TabIndex = 0x75;
            this.TY1LettersThisWeek.TextCtrl = "TY Letters for This Week";
            this.TY1LettersThisWeek.Click += new EventHandler(this.TY1LettersThisWeek_Click);
            this.kPanel1.BorderColor = Color.White;
            this.kPanel1.ButtonLeft = 10f;
            this.kPanel1.ButtonRight = 20f;
            this.kPanel1.Controls.Add(this.label2);
            this.kPanel1.CornerFeather = 2;
            this.kPanel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.kPanel1.GradientLowerAppearence = LinearGradientMode.Horizontal;
            this.kPanel1.GradientLowerColorEnd = Color.FromArgb(0xd0, 0xde, 240);
            this.kPanel1.ID = 0;
            this.kPanel1.IsLightning = false;
            this.kPanel1.Location = new System.Drawing.Point(0, 0);
            this.kPanel1.Name = "kPanel1";
            this.kPanel1.Size = new System.Drawing.Size(0xe1, 0x20);
            this.kPanel1.TabIndex = 111;
            this.label2.BackColor = Color.Transparent;
            this.label2.Font = new Font("Microsoft Sans Serif", 15.75f, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.label2.Location = new System.Drawing.Point(3, 3);
            this.label2.MaximumSize = new System.Drawing.Size(0xa8, 0x18);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(0xa8, 0x18);
            this.label2.TabIndex = 0x6f;
            this.label2.Text = "Export Letters";
            base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = Color.White;
            base.ClientSize = new System.Drawing.Size(0x374, 0x236);
            base.Controls.Add(this.tableLayoutPanel1);
            this.Font = new Font("Tahoma", 8.25f);
            this.ForeColor = Color.FromArgb(0, 0x42, 0x75);
            base.Name = "PaymentsDiagramForm";
            base.Padding = new System.Windows.Forms.Padding(5, 5, 5, 0);
            this.Text = "Payments Diagram";
            this.tableLayoutPanel1.ResumeLayout(false);
            this.pMain.ResumeLayout(false);
            this.kPanel6.ResumeLayout(false);
            this.pBottom.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            this.kPanel5.ResumeLayout(false);
            this.panel1.ResumeLayout(false);
            this.kPanel4.ResumeLayout(false);
            this.pRight.ResumeLayout(false);
            this.panel3.ResumeLayout(false);
            this.kPanel3.ResumeLayout(false);
            this.panel4.ResumeLayout(false);
            this.kPanel1.ResumeLayout(false);
            base.ResumeLayout(false);
        }

        private void MiscListKButton_Click(object sender, EventArgs e)
        {
            General.OpenListWindow(new PaymentsMiscListForm());
        }

        private void PaymentsListKButton_Click(object sender, EventArgs e)
        {
            General.OpenListWindow(new PaymentsListForm());
        }

        private void SolicitorsListKButton_Click(object sender, EventArgs e)
        {
            General.OpenListWindow(new SolicitorsListForm());
        }

        /// <summary>
        /// Builds this week's thank-you letters; mirrors TY1LettersToday_Click except for the
        /// interval, so a change to one likely belongs in both.
        /// </summary>
        private void TY1LettersThisWeek_Click(object sender, EventArgs e)
        {
            DataTable table;
            // The flag passed to ThankYouLettersDataTable is false only when letters were already
            // sent and the user answers No; in every other case it is true.
            if (Letters.ThankYouLettersSent(LetterInteral.ThisWeek))
            {
                // Button2 makes No the default, so pressing Enter takes the false branch.
                DialogResult result = MessageBox.Show("Some letters have already been sent. Do you want to send them again?", Settings.Default.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, 0);
                if (result == DialogResult.Yes)
                {
                    table = Letters.ThankYouLettersDataTable(LetterInteral.ThisWeek, true);
                }
                else
                {
                    table = Letters.ThankYouLettersDataTable(LetterInteral.ThisWeek, false);
                }
            }
            else
            {
                table = Letters.ThankYouLettersDataTable(LetterInteral.ThisWeek, true);
            }
            // When no rows are returned the user gets a notice and no template form opens; table
            // is assumed non-null here.
            if (table.Rows.Count == 0)
            {
                MessageBox.Show("There are no letters to send.", Settings.Default.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, 0);
            }
            else
            {
                // The extra true argument selects a different OpenFreeWindow overload from the one
                // the Add handlers use.
                General.OpenFreeWindow(new OpenTemplateForm(LetterType.ThankYou, table), true);
            }
        }

        private void TY1LettersToday_Click(object sender, EventArgs e)
        {
            DataTable table;
            // Same flow as the weekly handler with LetterInteral.Today: ask about resending only
            // if some letters were sent, then open the template form unless the table is empty.
            if (Letters.ThankYouLettersSent(LetterInteral.Today))
            {
                DialogResult result = MessageBox.Show("Some letters have already been sent. Do you want to send them again?", Settings.Default.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, 0);
                if (result == DialogResult.Yes)
                {
                    table = Letters.ThankYouLettersDataTable(LetterInteral.Today, true);
                }
                else
                {
                    table = Letters.ThankYouLettersDataTable(LetterInteral.Today, false);
                }
            }
            else
            {
                table = Letters.ThankYouLettersDataTable(LetterInteral.Today, true);
            }
            if (table.Rows.Count == 0)
            {
                MessageBox.Show("There are no letters to send.", Settings.Default.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, 0);
            }
            else
            {
                General.OpenFreeWindow(new OpenTemplateForm(LetterType.ThankYou, table), true);
            }
        }
    }
}
