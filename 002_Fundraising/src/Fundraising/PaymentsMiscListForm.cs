/*
 * Shows a screen with three editable lists: organizations, currencies and campaigns. Each list is
 * filled by a business-layer call that takes the list view and its three-state "Show Active"
 * checkbox state, and then its rows are recolored by General.AlternateColorListItems. Edit,
 * double-click and delete all read an integer id from the selected item's Tag, and open a details
 * form or delete the record. The constructor never fills the lists, so they stay empty until
 * RefreshList is called. The loading flag keeps the filter handlers from refreshing until
 * construction ends.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Fundraising.BusinessLayer;
using ImbaControls;

namespace Fundraising
{
	public class PaymentsMiscListForm : Form
	{
		private IContainer components;

		internal kPanel pTop;

		internal Label lblDetails;

		internal Label lblTitle;

		private TableLayoutPanel tableLayoutPanel1;

		private Panel campaignsPanel;

		private ListViewSortingEx CampaignsListListView;

		private ColumnHeader cCampaignID;

		private ColumnHeader NameColumn;

		private ColumnHeader Description;

		private ColumnHeader Note;

		private ColumnHeader StartDate;

		private ColumnHeader EndDate;

		private ColumnHeader Goal;

		private ColumnHeader InProgress;

		private ColumnHeader Active;

		private Panel currenciesPanel;

		private ListViewSortingEx CurrenciesListView;

		private ColumnHeader columnHeader1;

		private ColumnHeader columnHeader2;

		private ColumnHeader columnHeader3;

		private Panel organizationsPanel;

		private ListViewSortingEx OrganizationsListListview;

		private ColumnHeader customOrganizationId;

		private ColumnHeader NameColumnHeader;

		private ColumnHeader DetailsColumnHeader;

		private ColumnHeader PrefixColumnHeader;

		private ColumnHeader AddNumberColumnHeader;

		private ColumnHeader AddressColumnHeader;

		private ColumnHeader CityColumnHeader;

		private ColumnHeader stateColumnHeader;

		private ColumnHeader ZipColumnHeader;

		private ColumnHeader CountryColumnHeader;

		private ColumnHeader PhoneColumnHeader;

		private ColumnHeader FaxColumnHeader;

		private ColumnHeader EmailColumnHeader;

		private ColumnHeader ActiveColumnHeader;

		private Panel panel7;

		internal kPanel kPanel3;

		internal Label label3;

		private Panel panel5;

		internal kPanel kPanel2;

		internal Label label1;

		private Panel panel4;

		internal kPanel kPanel1;

		internal Label label2;

		private Panel panel6;

		private kButton DeleteCampaignKButton;

		private kButton EditCampaignKButton;

		private kButton AddCampaignKButton;

		private kButton DeleteCurrencyKButton;

		private kButton EditCurrencykButton;

		private kButton AddCurrencykButton;

		private kButton DeleteOrganizationKbutton;

		private kButton EditOrganizationKbutton;

		private kButton AddOrganizationKbutton;

		private CheckBox ShowActiveCampaigns;

		private CheckBox ShowActiveCurrenciesCheckBox;

		private CheckBox ShowActiveOrganizationsCheckBox;

		/// <summary>
		/// Starts true and is cleared by the constructor after InitializeComponent; the three
		/// CheckStateChanged handlers refresh nothing while it is set.
		/// </summary>
		private bool loading = true;

		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// Builds a fixed layout: title bar on top, an 8-pixel spacer, then a 2x2 table with
		/// organizations top-left, currencies top-right and campaigns spanning the whole bottom
		/// row. Each "Show Active" box is ThreeState and starts Indeterminate, so that is the first
		/// filter state the business layer receives.
		/// </summary>
		private void InitializeComponent()
		{
			ComponentResourceManager resources = new ComponentResourceManager(typeof(PaymentsMiscListForm));
			this.tableLayoutPanel1 = new TableLayoutPanel();
			this.campaignsPanel = new Panel();
			this.CampaignsListListView = new ListViewSortingEx();
			this.cCampaignID = new ColumnHeader();
			this.NameColumn = new ColumnHeader();
			this.Description = new ColumnHeader();
			this.Note = new ColumnHeader();
			this.StartDate = new ColumnHeader();
			this.EndDate = new ColumnHeader();
			this.Goal = new ColumnHeader();
			this.InProgress = new ColumnHeader();
			this.Active = new ColumnHeader();
			this.panel7 = new Panel();
			this.kPanel3 = new kPanel();
			this.ShowActiveCampaigns = new CheckBox();
			this.DeleteCampaignKButton = new kButton();
			this.EditCampaignKButton = new kButton();
			this.AddCampaignKButton = new kButton();
			this.label3 = new Label();
			this.currenciesPanel = new Panel();
			this.CurrenciesListView = new ListViewSortingEx();
			this.columnHeader1 = new ColumnHeader();
			this.columnHeader2 = new ColumnHeader();
			this.columnHeader3 = new ColumnHeader();
			this.panel5 = new Panel();
			this.kPanel2 = new kPanel();
			this.ShowActiveCurrenciesCheckBox = new CheckBox();
			this.DeleteCurrencyKButton = new kButton();
			this.EditCurrencykButton = new kButton();
			this.AddCurrencykButton = new kButton();
			this.label1 = new Label();
			this.organizationsPanel = new Panel();
			this.OrganizationsListListview = new ListViewSortingEx();
			this.customOrganizationId = new ColumnHeader();
			this.NameColumnHeader = new ColumnHeader();
			this.DetailsColumnHeader = new ColumnHeader();
			this.PrefixColumnHeader = new ColumnHeader();
			this.AddNumberColumnHeader = new ColumnHeader();
			this.AddressColumnHeader = new ColumnHeader();
			this.CityColumnHeader = new ColumnHeader();
			this.stateColumnHeader = new ColumnHeader();
			this.ZipColumnHeader = new ColumnHeader();
			this.CountryColumnHeader = new ColumnHeader();
			this.PhoneColumnHeader = new ColumnHeader();
			this.FaxColumnHeader = new ColumnHeader();
			this.EmailColumnHeader = new ColumnHeader();
			this.ActiveColumnHeader = new ColumnHeader();
			this.panel4 = new Panel();
			this.kPanel1 = new kPanel();
			this.ShowActiveOrganizationsCheckBox = new CheckBox();
			this.DeleteOrganizationKbutton = new kButton();
			this.EditOrganizationKbutton = new kButton();
			this.AddOrganizationKbutton = new kButton();
			this.label2 = new Label();
			this.panel6 = new Panel();
			this.pTop = new kPanel();
			this.lblDetails = new Label();
			this.lblTitle = new Label();
			this.tableLayoutPanel1.SuspendLayout();
			this.campaignsPanel.SuspendLayout();
			this.kPanel3.SuspendLayout();
			this.currenciesPanel.SuspendLayout();
			this.kPanel2.SuspendLayout();
			this.organizationsPanel.SuspendLayout();
			this.kPanel1.SuspendLayout();
			this.pTop.SuspendLayout();
			base.SuspendLayout();
			this.tableLayoutPanel1.ColumnCount = 2;
			this.tableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 50f));
			this.tableLayoutPanel1.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 50f));
			this.tableLayoutPanel1.Controls.Add(this.campaignsPanel, 0, 1);
			this.tableLayoutPanel1.Controls.Add(this.currenciesPanel, 1, 0);
			this.tableLayoutPanel1.Controls.Add(this.organizationsPanel, 0, 0);
			this.tableLayoutPanel1.Dock = DockStyle.Fill;
			this.tableLayoutPanel1.Location = new Point(5, 48);
			this.tableLayoutPanel1.Name = "tableLayoutPanel1";
			this.tableLayoutPanel1.RowCount = 2;
			this.tableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Percent, 50.52632f));
			this.tableLayoutPanel1.RowStyles.Add(new RowStyle(SizeType.Percent, 49.47368f));
			this.tableLayoutPanel1.Size = new Size(882, 518);
			this.tableLayoutPanel1.TabIndex = 679;
			this.tableLayoutPanel1.SetColumnSpan(this.campaignsPanel, 2);
			this.campaignsPanel.Controls.Add(this.CampaignsListListView);
			this.campaignsPanel.Controls.Add(this.panel7);
			this.campaignsPanel.Controls.Add(this.kPanel3);
			this.campaignsPanel.Dock = DockStyle.Fill;
			this.campaignsPanel.Location = new Point(3, 264);
			this.campaignsPanel.Name = "campaignsPanel";
			this.campaignsPanel.Size = new Size(876, 251);
			this.campaignsPanel.TabIndex = 2;
			this.CampaignsListListView.BackColor = Color.White;
			this.CampaignsListListView.BorderStyle = BorderStyle.None;
			this.CampaignsListListView.Columns.AddRange(new ColumnHeader[]
			{
				this.cCampaignID,
				this.NameColumn,
				this.Description,
				this.Note,
				this.StartDate,
				this.EndDate,
				this.Goal,
				this.InProgress,
				this.Active
			});
			this.CampaignsListListView.Dock = DockStyle.Fill;
			this.CampaignsListListView.ForeColor = SystemColors.WindowText;
			this.CampaignsListListView.FullRowSelect = true;
			this.CampaignsListListView.GridLines = true;
			this.CampaignsListListView.Location = new Point(0, 27);
			this.CampaignsListListView.Name = "CampaignsListListView";
			this.CampaignsListListView.Size = new Size(876, 224);
			this.CampaignsListListView.TabIndex = 678;
			this.CampaignsListListView.UseCompatibleStateImageBehavior = false;
			this.CampaignsListListView.View = View.Details;
			this.CampaignsListListView.DoubleClick += new EventHandler(this.CampaignsListListView_DoubleClick);
			this.CampaignsListListView.ColumnClick += new ColumnClickEventHandler(this.CampaignsListListView_ColumnClick);
			this.cCampaignID.Text = "Custom ID";
			this.cCampaignID.Width = 80;
			this.NameColumn.Text = "Name";
			this.NameColumn.Width = 100;
			this.Description.Text = "Description";
			this.Description.Width = 100;
			this.Note.Text = "Note";
			this.Note.Width = 100;
			this.StartDate.Text = "Start Date";
			this.StartDate.Width = 100;
			this.EndDate.Text = "End Date";
			this.EndDate.Width = 100;
			this.Goal.Text = "Goal";
			this.Goal.Width = 80;
			this.InProgress.Text = "In Progress";
			this.InProgress.Width = 80;
			this.Active.Text = "Active";
			this.Active.Width = 80;
			this.panel7.Dock = DockStyle.Top;
			this.panel7.Location = new Point(0, 25);
			this.panel7.Name = "panel7";
			this.panel7.Size = new Size(876, 2);
			this.panel7.TabIndex = 684;
			this.kPanel3.BackColor = Color.White;
			this.kPanel3.BorderColor = Color.White;
			this.kPanel3.ButtonLeft = 10f;
			this.kPanel3.ButtonRight = 20f;
			this.kPanel3.Controls.Add(this.ShowActiveCampaigns);
			this.kPanel3.Controls.Add(this.DeleteCampaignKButton);
			this.kPanel3.Controls.Add(this.EditCampaignKButton);
			this.kPanel3.Controls.Add(this.AddCampaignKButton);
			this.kPanel3.Controls.Add(this.label3);
			this.kPanel3.CornerFeather = 2;
			this.kPanel3.Dock = DockStyle.Top;
			this.kPanel3.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.kPanel3.GradientLowerColorEnd = Color.White;
			this.kPanel3.ID = 0;
			this.kPanel3.IsLightning = false;
			this.kPanel3.Location = new Point(0, 0);
			this.kPanel3.Name = "kPanel3";
			this.kPanel3.Size = new Size(876, 25);
			this.kPanel3.TabIndex = 683;
			this.ShowActiveCampaigns.AutoSize = true;
			this.ShowActiveCampaigns.BackColor = Color.Transparent;
			this.ShowActiveCampaigns.Checked = true;
			this.ShowActiveCampaigns.CheckState = CheckState.Indeterminate;
			this.ShowActiveCampaigns.Location = new Point(316, 3);
			this.ShowActiveCampaigns.Name = "ShowActiveCampaigns";
			this.ShowActiveCampaigns.Size = new Size(85, 17);
			this.ShowActiveCampaigns.TabIndex = 107;
			this.ShowActiveCampaigns.Text = "Show Active";
			this.ShowActiveCampaigns.ThreeState = true;
			this.ShowActiveCampaigns.UseVisualStyleBackColor = false;
			this.ShowActiveCampaigns.CheckStateChanged += new EventHandler(this.ShowActiveCampaigns_CheckStateChanged);
			this.DeleteCampaignKButton.BackColor = Color.Transparent;
			this.DeleteCampaignKButton.BorderColorInnerNormal = Color.LightYellow;
			this.DeleteCampaignKButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.DeleteCampaignKButton.ButtonAlignement = 0;
			this.DeleteCampaignKButton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.DeleteCampaignKButton.Image = (Bitmap)resources.GetObject("DeleteCampaignKButton.Image");
			this.DeleteCampaignKButton.Location = new Point(239, 3);
			this.DeleteCampaignKButton.Name = "DeleteCampaignKButton";
			this.DeleteCampaignKButton.Size = new Size(66, 19);
			this.DeleteCampaignKButton.TabIndex = 102;
			this.DeleteCampaignKButton.TextCtrl = "Delete";
			this.DeleteCampaignKButton.Click += new EventHandler(this.DeleteCampaignKButton_Click);
			this.EditCampaignKButton.BackColor = Color.Transparent;
			this.EditCampaignKButton.BorderColorInnerNormal = Color.LightYellow;
			this.EditCampaignKButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.EditCampaignKButton.ButtonAlignement = 0;
			this.EditCampaignKButton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.EditCampaignKButton.Image = (Bitmap)resources.GetObject("EditCampaignKButton.Image");
			this.EditCampaignKButton.Location = new Point(174, 3);
			this.EditCampaignKButton.Name = "EditCampaignKButton";
			this.EditCampaignKButton.Size = new Size(56, 19);
			this.EditCampaignKButton.TabIndex = 101;
			this.EditCampaignKButton.TextCtrl = "Edit";
			this.EditCampaignKButton.Click += new EventHandler(this.EditCampaignKButton_Click);
			this.AddCampaignKButton.BackColor = Color.Transparent;
			this.AddCampaignKButton.BorderColorInnerNormal = Color.LightYellow;
			this.AddCampaignKButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.AddCampaignKButton.ButtonAlignement = 0;
			this.AddCampaignKButton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.AddCampaignKButton.Image = (Bitmap)resources.GetObject("AddCampaignKButton.Image");
			this.AddCampaignKButton.Location = new Point(117, 3);
			this.AddCampaignKButton.Name = "AddCampaignKButton";
			this.AddCampaignKButton.Size = new Size(63, 19);
			this.AddCampaignKButton.TabIndex = 100;
			this.AddCampaignKButton.TextCtrl = "Add";
			this.AddCampaignKButton.Click += new EventHandler(this.AddCampaignKButton_Click);
			this.label3.AutoSize = true;
			this.label3.BackColor = Color.Transparent;
			this.label3.Font = new Font("Tahoma", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 238);
			this.label3.Location = new Point(2, 3);
			this.label3.Name = "label3";
			this.label3.Size = new Size(77, 16);
			this.label3.TabIndex = 99;
			this.label3.Text = "Campaigns";
			this.currenciesPanel.Controls.Add(this.CurrenciesListView);
			this.currenciesPanel.Controls.Add(this.panel5);
			this.currenciesPanel.Controls.Add(this.kPanel2);
			this.currenciesPanel.Dock = DockStyle.Fill;
			this.currenciesPanel.Location = new Point(444, 3);
			this.currenciesPanel.Name = "currenciesPanel";
			this.currenciesPanel.Padding = new Padding(1, 0, 0, 1);
			this.currenciesPanel.Size = new Size(435, 255);
			this.currenciesPanel.TabIndex = 1;
			this.CurrenciesListView.BorderStyle = BorderStyle.None;
			this.CurrenciesListView.Columns.AddRange(new ColumnHeader[]
			{
				this.columnHeader1,
				this.columnHeader2,
				this.columnHeader3
			});
			this.CurrenciesListView.Dock = DockStyle.Fill;
			this.CurrenciesListView.ForeColor = SystemColors.WindowText;
			this.CurrenciesListView.FullRowSelect = true;
			this.CurrenciesListView.GridLines = true;
			this.CurrenciesListView.Location = new Point(1, 27);
			this.CurrenciesListView.Name = "CurrenciesListView";
			this.CurrenciesListView.Size = new Size(434, 227);
			this.CurrenciesListView.TabIndex = 679;
			this.CurrenciesListView.UseCompatibleStateImageBehavior = false;
			this.CurrenciesListView.View = View.Details;
			this.CurrenciesListView.DoubleClick += new EventHandler(this.CurrenciesListView_DoubleClick);
			this.CurrenciesListView.ColumnClick += new ColumnClickEventHandler(this.CurrenciesListView_ColumnClick);
			this.columnHeader1.Text = "Name";
			this.columnHeader1.Width = 80;
			this.columnHeader2.Text = "Abbreviation";
			this.columnHeader2.Width = 150;
			this.columnHeader3.Text = "Active";
			this.panel5.Dock = DockStyle.Top;
			this.panel5.Location = new Point(1, 25);
			this.panel5.Name = "panel5";
			this.panel5.Size = new Size(434, 2);
			this.panel5.TabIndex = 682;
			this.kPanel2.BackColor = Color.White;
			this.kPanel2.BorderColor = Color.White;
			this.kPanel2.ButtonLeft = 10f;
			this.kPanel2.ButtonRight = 20f;
			this.kPanel2.Controls.Add(this.ShowActiveCurrenciesCheckBox);
			this.kPanel2.Controls.Add(this.DeleteCurrencyKButton);
			this.kPanel2.Controls.Add(this.EditCurrencykButton);
			this.kPanel2.Controls.Add(this.AddCurrencykButton);
			this.kPanel2.Controls.Add(this.label1);
			this.kPanel2.CornerFeather = 2;
			this.kPanel2.Dock = DockStyle.Top;
			this.kPanel2.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.kPanel2.GradientLowerColorEnd = Color.White;
			this.kPanel2.ID = 0;
			this.kPanel2.IsLightning = false;
			this.kPanel2.Location = new Point(1, 0);
			this.kPanel2.Name = "kPanel2";
			this.kPanel2.Size = new Size(434, 25);
			this.kPanel2.TabIndex = 681;
			this.ShowActiveCurrenciesCheckBox.AutoSize = true;
			this.ShowActiveCurrenciesCheckBox.BackColor = Color.Transparent;
			this.ShowActiveCurrenciesCheckBox.Checked = true;
			this.ShowActiveCurrenciesCheckBox.CheckState = CheckState.Indeterminate;
			this.ShowActiveCurrenciesCheckBox.Location = new Point(338, 4);
			this.ShowActiveCurrenciesCheckBox.Name = "ShowActiveCurrenciesCheckBox";
			this.ShowActiveCurrenciesCheckBox.Size = new Size(85, 17);
			this.ShowActiveCurrenciesCheckBox.TabIndex = 107;
			this.ShowActiveCurrenciesCheckBox.Text = "Show Active";
			this.ShowActiveCurrenciesCheckBox.ThreeState = true;
			this.ShowActiveCurrenciesCheckBox.UseVisualStyleBackColor = false;
			this.ShowActiveCurrenciesCheckBox.CheckStateChanged += new EventHandler(this.ShowActiveCurrenciesCheckBox_CheckStateChanged);
			this.DeleteCurrencyKButton.BackColor = Color.Transparent;
			this.DeleteCurrencyKButton.BorderColorInnerNormal = Color.LightYellow;
			this.DeleteCurrencyKButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.DeleteCurrencyKButton.ButtonAlignement = 0;
			this.DeleteCurrencyKButton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.DeleteCurrencyKButton.Image = (Bitmap)resources.GetObject("DeleteCurrencyKButton.Image");
			this.DeleteCurrencyKButton.Location = new Point(257, 3);
			this.DeleteCurrencyKButton.Name = "DeleteCurrencyKButton";
			this.DeleteCurrencyKButton.Size = new Size(66, 19);
			this.DeleteCurrencyKButton.TabIndex = 105;
			this.DeleteCurrencyKButton.TextCtrl = "Delete";
			this.DeleteCurrencyKButton.Click += new EventHandler(this.DeleteCurrencyKButton_Click);
			this.EditCurrencykButton.BackColor = Color.Transparent;
			this.EditCurrencykButton.BorderColorInnerNormal = Color.LightYellow;
			this.EditCurrencykButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.EditCurrencykButton.ButtonAlignement = 0;
			this.EditCurrencykButton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.EditCurrencykButton.Image = (Bitmap)resources.GetObject("EditCurrencykButton.Image");
			this.EditCurrencykButton.Location = new Point(198, 3);
			this.EditCurrencykButton.Name = "EditCurrencykButton";
			this.EditCurrencykButton.Size = new Size(56, 19);
			this.EditCurrencykButton.TabIndex = 104;
			this.EditCurrencykButton.TextCtrl = "Edit";
			this.EditCurrencykButton.Click += new EventHandler(this.EditCurrencykButton_Click);
			this.AddCurrencykButton.BackColor = Color.Transparent;
			this.AddCurrencykButton.BorderColorInnerNormal = Color.LightYellow;
			this.AddCurrencykButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.AddCurrencykButton.ButtonAlignement = 0;
			this.AddCurrencykButton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.AddCurrencykButton.Image = (Bitmap)resources.GetObject("AddCurrencykButton.Image");
			this.AddCurrencykButton.Location = new Point(139, 3);
			this.AddCurrencykButton.Name = "AddCurrencykButton";
			this.AddCurrencykButton.Size = new Size(63, 19);
			this.AddCurrencykButton.TabIndex = 103;
			this.AddCurrencykButton.TextCtrl = "Add";
			this.AddCurrencykButton.Click += new EventHandler(this.AddCurrencykButton_Click);
			this.label1.AutoSize = true;
			this.label1.BackColor = Color.Transparent;
			this.label1.Font = new Font("Tahoma", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 238);
			this.label1.Location = new Point(2, 3);
			this.label1.Name = "label1";
			this.label1.Size = new Size(77, 16);
			this.label1.TabIndex = 99;
			this.label1.Text = "Currencies";
			this.organizationsPanel.Controls.Add(this.OrganizationsListListview);
			this.organizationsPanel.Controls.Add(this.panel4);
			this.organizationsPanel.Controls.Add(this.kPanel1);
			this.organizationsPanel.Dock = DockStyle.Fill;
			this.organizationsPanel.Location = new Point(3, 3);
			this.organizationsPanel.Name = "organizationsPanel";
			this.organizationsPanel.Padding = new Padding(0, 0, 1, 1);
			this.organizationsPanel.Size = new Size(435, 255);
			this.organizationsPanel.TabIndex = 0;
			this.OrganizationsListListview.BorderStyle = BorderStyle.None;
			this.OrganizationsListListview.Columns.AddRange(new ColumnHeader[]
			{
				this.customOrganizationId,
				this.NameColumnHeader,
				this.DetailsColumnHeader,
				this.PrefixColumnHeader,
				this.AddNumberColumnHeader,
				this.AddressColumnHeader,
				this.CityColumnHeader,
				this.stateColumnHeader,
				this.ZipColumnHeader,
				this.CountryColumnHeader,
				this.PhoneColumnHeader,
				this.FaxColumnHeader,
				this.EmailColumnHeader,
				this.ActiveColumnHeader
			});
			this.OrganizationsListListview.Dock = DockStyle.Fill;
			this.OrganizationsListListview.ForeColor = SystemColors.WindowText;
			this.OrganizationsListListview.FullRowSelect = true;
			this.OrganizationsListListview.GridLines = true;
			this.OrganizationsListListview.Location = new Point(0, 27);
			this.OrganizationsListListview.Name = "OrganizationsListListview";
			this.OrganizationsListListview.Size = new Size(434, 227);
			this.OrganizationsListListview.TabIndex = 677;
			this.OrganizationsListListview.UseCompatibleStateImageBehavior = false;
			this.OrganizationsListListview.View = View.Details;
			this.OrganizationsListListview.DoubleClick += new EventHandler(this.OrganizationsListListview_DoubleClick);
			this.OrganizationsListListview.ColumnClick += new ColumnClickEventHandler(this.OrganizationsListListview_ColumnClick);
			this.customOrganizationId.Text = "Custom ID";
			this.customOrganizationId.Width = 80;
			this.NameColumnHeader.Text = "Name";
			this.NameColumnHeader.Width = 100;
			this.DetailsColumnHeader.Text = "Details";
			this.DetailsColumnHeader.Width = 100;
			this.PrefixColumnHeader.Text = "Prefix";
			this.PrefixColumnHeader.Width = 100;
			this.AddNumberColumnHeader.Text = "Add Number";
			this.AddNumberColumnHeader.Width = 80;
			this.AddressColumnHeader.Text = "Address";
			this.AddressColumnHeader.Width = 100;
			this.CityColumnHeader.Text = "City";
			this.CityColumnHeader.Width = 80;
			this.stateColumnHeader.Text = "State";
			this.ZipColumnHeader.Text = "Zip";
			this.CountryColumnHeader.Text = "Country";
			this.CountryColumnHeader.Width = 80;
			this.PhoneColumnHeader.Text = "Phone";
			this.FaxColumnHeader.Text = "Fax";
			this.EmailColumnHeader.Text = "Email";
			this.ActiveColumnHeader.Text = "Active";
			this.panel4.Dock = DockStyle.Top;
			this.panel4.Location = new Point(0, 25);
			this.panel4.Name = "panel4";
			this.panel4.Size = new Size(434, 2);
			this.panel4.TabIndex = 681;
			this.kPanel1.BackColor = Color.White;
			this.kPanel1.BorderColor = Color.White;
			this.kPanel1.ButtonLeft = 10f;
			this.kPanel1.ButtonRight = 20f;
			this.kPanel1.Controls.Add(this.ShowActiveOrganizationsCheckBox);
			this.kPanel1.Controls.Add(this.DeleteOrganizationKbutton);
			this.kPanel1.Controls.Add(this.EditOrganizationKbutton);
			this.kPanel1.Controls.Add(this.AddOrganizationKbutton);
			this.kPanel1.Controls.Add(this.label2);
			this.kPanel1.CornerFeather = 2;
			this.kPanel1.Dock = DockStyle.Top;
			this.kPanel1.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.kPanel1.GradientLowerColorEnd = Color.White;
			this.kPanel1.ID = 0;
			this.kPanel1.IsLightning = false;
			this.kPanel1.Location = new Point(0, 0);
			this.kPanel1.Name = "kPanel1";
			this.kPanel1.Size = new Size(434, 25);
			this.kPanel1.TabIndex = 678;
			this.ShowActiveOrganizationsCheckBox.AutoSize = true;
			this.ShowActiveOrganizationsCheckBox.BackColor = Color.Transparent;
			this.ShowActiveOrganizationsCheckBox.Checked = true;
			this.ShowActiveOrganizationsCheckBox.CheckState = CheckState.Indeterminate;
			this.ShowActiveOrganizationsCheckBox.Location = new Point(316, 4);
			this.ShowActiveOrganizationsCheckBox.Name = "ShowActiveOrganizationsCheckBox";
			this.ShowActiveOrganizationsCheckBox.Size = new Size(85, 17);
			this.ShowActiveOrganizationsCheckBox.TabIndex = 106;
			this.ShowActiveOrganizationsCheckBox.Text = "Show Active";
			this.ShowActiveOrganizationsCheckBox.ThreeState = true;
			this.ShowActiveOrganizationsCheckBox.UseVisualStyleBackColor = false;
			this.ShowActiveOrganizationsCheckBox.CheckStateChanged += new EventHandler(this.ShowActiveOrganizationsCheckBox_CheckStateChanged);
			this.DeleteOrganizationKbutton.BackColor = Color.Transparent;
			this.DeleteOrganizationKbutton.BorderColorInnerNormal = Color.LightYellow;
			this.DeleteOrganizationKbutton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.DeleteOrganizationKbutton.ButtonAlignement = 0;
			this.DeleteOrganizationKbutton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.DeleteOrganizationKbutton.Image = (Bitmap)resources.GetObject("DeleteOrganizationKbutton.Image");
			this.DeleteOrganizationKbutton.Location = new Point(233, 3);
			this.DeleteOrganizationKbutton.Name = "DeleteOrganizationKbutton";
			this.DeleteOrganizationKbutton.Size = new Size(66, 19);
			this.DeleteOrganizationKbutton.TabIndex = 105;
			this.DeleteOrganizationKbutton.TextCtrl = "Delete";
			this.DeleteOrganizationKbutton.Click += new EventHandler(this.DeleteOrganizationKbutton_Click);
			this.EditOrganizationKbutton.BackColor = Color.Transparent;
			this.EditOrganizationKbutton.BorderColorInnerNormal = Color.LightYellow;
			this.EditOrganizationKbutton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.EditOrganizationKbutton.ButtonAlignement = 0;
			this.EditOrganizationKbutton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.EditOrganizationKbutton.Image = (Bitmap)resources.GetObject("EditOrganizationKbutton.Image");
			this.EditOrganizationKbutton.Location = new Point(174, 3);
			this.EditOrganizationKbutton.Name = "EditOrganizationKbutton";
			this.EditOrganizationKbutton.Size = new Size(56, 19);
			this.EditOrganizationKbutton.TabIndex = 104;
			this.EditOrganizationKbutton.TextCtrl = "Edit";
			this.EditOrganizationKbutton.Click += new EventHandler(this.EditOrganizationKbutton_Click);
			this.AddOrganizationKbutton.BackColor = Color.Transparent;
			this.AddOrganizationKbutton.BorderColorInnerNormal = Color.LightYellow;
			this.AddOrganizationKbutton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			this.AddOrganizationKbutton.ButtonAlignement = 0;
			this.AddOrganizationKbutton.ButtonStyle = ImageDisplayStyle.ImageOnly;
			this.AddOrganizationKbutton.Image = (Bitmap)resources.GetObject("AddOrganizationKbutton.Image");
			this.AddOrganizationKbutton.Location = new Point(117, 3);
			this.AddOrganizationKbutton.Name = "AddOrganizationKbutton";
			this.AddOrganizationKbutton.Size = new Size(63, 19);
			this.AddOrganizationKbutton.TabIndex = 103;
			this.AddOrganizationKbutton.TextCtrl = "Add";
			this.AddOrganizationKbutton.Click += new EventHandler(this.AddOrganizationKbutton_Click);
			this.label2.AutoSize = true;
			this.label2.BackColor = Color.Transparent;
			this.label2.Font = new Font("Tahoma", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 238);
			this.label2.Location = new Point(2, 3);
			this.label2.Name = "label2";
			this.label2.Size = new Size(97, 16);
			this.label2.TabIndex = 99;
			this.label2.Text = "Organizations";
			this.panel6.Dock = DockStyle.Top;
			this.panel6.Location = new Point(5, 40);
			this.panel6.Name = "panel6";
			this.panel6.Size = new Size(882, 8);
			this.panel6.TabIndex = 680;
			this.pTop.BackColor = Color.White;
			this.pTop.BorderColor = Color.White;
			this.pTop.ButtonLeft = 10f;
			this.pTop.ButtonRight = 20f;
			this.pTop.Controls.Add(this.lblDetails);
			this.pTop.Controls.Add(this.lblTitle);
			this.pTop.CornerFeather = 2;
			this.pTop.Dock = DockStyle.Top;
			this.pTop.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.pTop.GradientLowerColorEnd = Color.White;
			this.pTop.ID = 0;
			this.pTop.IsLightning = false;
			this.pTop.Location = new Point(5, 5);
			this.pTop.Name = "pTop";
			this.pTop.Size = new Size(882, 35);
			this.pTop.TabIndex = 674;
			this.lblDetails.BackColor = Color.Transparent;
			this.lblDetails.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.lblDetails.Location = new Point(218, 4);
			this.lblDetails.Name = "lblDetails";
			this.lblDetails.Size = new Size(376, 25);
			this.lblDetails.TabIndex = 237;
			this.lblTitle.BackColor = Color.Transparent;
			this.lblTitle.Font = new Font("Tahoma", 15.75f, FontStyle.Bold);
			this.lblTitle.Location = new Point(8, 5);
			this.lblTitle.Name = "lblTitle";
			this.lblTitle.Size = new Size(175, 24);
			this.lblTitle.TabIndex = 99;
			this.lblTitle.Text = "Payments Misc";
			base.AutoScaleDimensions = new SizeF(6f, 13f);
			base.AutoScaleMode = AutoScaleMode.Font;
			this.BackColor = Color.White;
			base.ClientSize = new Size(892, 566);
			base.Controls.Add(this.tableLayoutPanel1);
			base.Controls.Add(this.panel6);
			base.Controls.Add(this.pTop);
			this.Font = new Font("Tahoma", 8.25f);
			this.ForeColor = Color.FromArgb(0, 66, 117);
			base.Name = "PaymentsMiscListForm";
			base.Padding = new Padding(5, 5, 5, 0);
			this.Text = "Payments Misc Lists";
			this.tableLayoutPanel1.ResumeLayout(false);
			this.campaignsPanel.ResumeLayout(false);
			this.kPanel3.ResumeLayout(false);
			this.kPanel3.PerformLayout();
			this.currenciesPanel.ResumeLayout(false);
			this.kPanel2.ResumeLayout(false);
			this.kPanel2.PerformLayout();
			this.organizationsPanel.ResumeLayout(false);
			this.kPanel1.ResumeLayout(false);
			this.kPanel1.PerformLayout();
			this.pTop.ResumeLayout(false);
			base.ResumeLayout(false);
		}

		public PaymentsMiscListForm()
		{
			this.InitializeComponent();
			// Cleared only after every control exists, so a filter handler that runs from now on
			// can safely reload its list.
			this.loading = false;
			// Registration flags disable a whole panel, including its list, buttons and filter
			// box, not just the list.
			if (!Registration.Campaigns)
			{
				this.campaignsPanel.Enabled = false;
			}
			if (!Registration.Organizations)
			{
				this.organizationsPanel.Enabled = false;
			}
		}

		/// <summary>
		/// Reloads all three lists in turn. Each reload clears lblDetails, so any earlier status
		/// message is lost.
		/// </summary>
		public void RefreshList()
		{
			this.RefreshListOrganizations();
			this.RefreshListCampaigns();
			this.RefreshListCurrencies();
		}

		private void RefreshListOrganizations()
		{
			this.lblDetails.Text = "";
			// The field is replaced by whatever list view the call returns, and every later
			// handler uses that instance.
			this.OrganizationsListListview = Organizations.GetListOfOrganizations(this.OrganizationsListListview, this.ShowActiveOrganizationsCheckBox.CheckState);
			// Colors are reapplied after loading because the fill step replaces the rows.
			this.OrganizationsListListview = General.AlternateColorListItems(this.OrganizationsListListview);
		}

		private void RefreshListCampaigns()
		{
			this.lblDetails.Text = "";
			this.CampaignsListListView = Campaigns.GetListOfCampaigns(this.CampaignsListListView, this.ShowActiveCampaigns.CheckState);
			this.CampaignsListListView = General.AlternateColorListItems(this.CampaignsListListView);
		}

		private void RefreshListCurrencies()
		{
			this.lblDetails.Text = "";
			this.CurrenciesListView = Currencies.GetListOfCurrencies(this.CurrenciesListView, this.ShowActiveCurrenciesCheckBox.CheckState);
			this.CurrenciesListView = General.AlternateColorListItems(this.CurrenciesListView);
		}

		/// <summary>
		/// Recolors the rows after each header click but does not reload any data.
		/// </summary>
		private void OrganizationsListListview_ColumnClick(object sender, ColumnClickEventArgs e)
		{
			this.OrganizationsListListview = General.AlternateColorListItems(this.OrganizationsListListview);
		}

		private void CurrenciesListView_ColumnClick(object sender, ColumnClickEventArgs e)
		{
			this.CurrenciesListView = General.AlternateColorListItems(this.CurrenciesListView);
		}

		private void CampaignsListListView_ColumnClick(object sender, ColumnClickEventArgs e)
		{
			this.CampaignsListListView = General.AlternateColorListItems(this.CampaignsListListView);
		}

		/// <summary>
		/// Needs exactly one selected row; the Tag must hold a value whose text parses as an
		/// invariant-culture int. Zero or several selected rows only set a status message.
		/// </summary>
		private void OrganizationsListListview_DoubleClick(object sender, EventArgs e)
		{
			if (this.OrganizationsListListview.SelectedItems.Count == 1)
			{
				General.OpenFreeWindow(new OrganizationDetailsForm(int.Parse(this.OrganizationsListListview.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture)));
			}
			else
			{
				this.lblDetails.Text = "Select an Organization";
			}
		}

		/// <summary>
		/// The parameterless details form is the "new record" form; the edit path passes an id
		/// instead.
		/// </summary>
		private void AddOrganizationKbutton_Click(object sender, EventArgs e)
		{
			General.OpenFreeWindow(new OrganizationDetailsForm());
		}

		/// <summary>
		/// Does the same as a double-click on the list.
		/// </summary>
		private void EditOrganizationKbutton_Click(object sender, EventArgs e)
		{
			if (this.OrganizationsListListview.SelectedItems.Count == 1)
			{
				General.OpenFreeWindow(new OrganizationDetailsForm(int.Parse(this.OrganizationsListListview.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture)));
			}
			else
			{
				this.lblDetails.Text = "Select an Organization";
			}
		}

		/// <summary>
		/// Loads the organization by the Tag id and checks its OrganizationId. Id 1 is treated as
		/// the default and is never deleted. Any other id is deleted, and only this list is
		/// reloaded.
		/// </summary>
		private void DeleteOrganizationKbutton_Click(object sender, EventArgs e)
		{
			if (this.OrganizationsListListview.SelectedItems.Count == 1)
			{
				Organization organization = new Organization(int.Parse(this.OrganizationsListListview.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture));
				if (organization.OrganizationId != 1)
				{
					organization.Delete();
					this.RefreshListOrganizations();
				}
				else
				{
					this.lblDetails.Text = "Can't delete the default organization!";
				}
			}
			else
			{
				this.lblDetails.Text = "Select an Organization";
			}
		}

		/// <summary>
		/// A click on a ThreeState box moves it through Unchecked, Checked and Indeterminate, and
		/// each change reloads only the organizations list with the new state.
		/// </summary>
		private void ShowActiveOrganizationsCheckBox_CheckStateChanged(object sender, EventArgs e)
		{
			if (!this.loading)
			{
				this.RefreshListOrganizations();
			}
		}

		/// <summary>
		/// Matches the organization double-click; the Tag is parsed as a currency id and opens
		/// CurrencyDetailsForm.
		/// </summary>
		private void CurrenciesListView_DoubleClick(object sender, EventArgs e)
		{
			if (this.CurrenciesListView.SelectedItems.Count == 1)
			{
				General.OpenFreeWindow(new CurrencyDetailsForm(int.Parse(this.CurrenciesListView.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture)));
			}
			else
			{
				this.lblDetails.Text = "Select a Currency";
			}
		}

		/// <summary>
		/// Opens a blank currency form, the same way as the other Add buttons.
		/// </summary>
		private void AddCurrencykButton_Click(object sender, EventArgs e)
		{
			General.OpenFreeWindow(new CurrencyDetailsForm());
		}

		/// <summary>
		/// Shares its selection rule and message with the currency double-click.
		/// </summary>
		private void EditCurrencykButton_Click(object sender, EventArgs e)
		{
			if (this.CurrenciesListView.SelectedItems.Count == 1)
			{
				General.OpenFreeWindow(new CurrencyDetailsForm(int.Parse(this.CurrenciesListView.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture)));
			}
			else
			{
				this.lblDetails.Text = "Select a Currency";
			}
		}

		/// <summary>
		/// Follows the organization delete path: currency id 1 is refused with a message, and any
		/// other id is deleted before the currencies list is reloaded.
		/// </summary>
		private void DeleteCurrencyKButton_Click(object sender, EventArgs e)
		{
			if (this.CurrenciesListView.SelectedItems.Count == 1)
			{
				Currency currency = new Currency(int.Parse(this.CurrenciesListView.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture));
				if (currency.CurrencyId != 1)
				{
					currency.Delete();
					this.RefreshListCurrencies();
				}
				else
				{
					this.lblDetails.Text = "Can't delete the default currency!";
				}
			}
			else
			{
				this.lblDetails.Text = "Select a Currency";
			}
		}

		/// <summary>
		/// Reloads only the currencies list, and only after construction has finished.
		/// </summary>
		private void ShowActiveCurrenciesCheckBox_CheckStateChanged(object sender, EventArgs e)
		{
			if (!this.loading)
			{
				this.RefreshListCurrencies();
			}
		}

		/// <summary>
		/// Opens CampaignDetailsForm for the campaign id parsed from the single selected row's Tag.
		/// </summary>
		private void CampaignsListListView_DoubleClick(object sender, EventArgs e)
		{
			if (this.CampaignsListListView.SelectedItems.Count == 1)
			{
				General.OpenFreeWindow(new CampaignDetailsForm(int.Parse(this.CampaignsListListView.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture)));
			}
			else
			{
				this.lblDetails.Text = "Select a Campaign";
			}
		}

		/// <summary>
		/// A blank CampaignDetailsForm adds a new campaign.
		/// </summary>
		private void AddCampaignKButton_Click(object sender, EventArgs e)
		{
			General.OpenFreeWindow(new CampaignDetailsForm());
		}

		/// <summary>
		/// Behaves the same as a double-click on the campaigns list.
		/// </summary>
		private void EditCampaignKButton_Click(object sender, EventArgs e)
		{
			if (this.CampaignsListListView.SelectedItems.Count == 1)
			{
				General.OpenFreeWindow(new CampaignDetailsForm(int.Parse(this.CampaignsListListView.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture)));
			}
			else
			{
				this.lblDetails.Text = "Select a Campaign";
			}
		}

		/// <summary>
		/// Campaign id 1 is kept as the default. Any other selected campaign is deleted, and then
		/// only the campaigns list reloads, which also clears lblDetails.
		/// </summary>
		private void DeleteCampaignKButton_Click(object sender, EventArgs e)
		{
			if (this.CampaignsListListView.SelectedItems.Count == 1)
			{
				Campaign campaign = new Campaign(int.Parse(this.CampaignsListListView.SelectedItems[0].Tag.ToString(), CultureInfo.InvariantCulture));
				if (campaign.CampaignId != 1)
				{
					campaign.Delete();
					this.RefreshListCampaigns();
				}
				else
				{
					this.lblDetails.Text = "Can't delete the default campaign!";
				}
			}
			else
			{
				this.lblDetails.Text = "Select a Campaign";
			}
		}

		/// <summary>
		/// Passes the campaign filter's new CheckState to the reload, but only after construction
		/// has finished.
		/// </summary>
		private void ShowActiveCampaigns_CheckStateChanged(object sender, EventArgs e)
		{
			if (!this.loading)
			{
				this.RefreshListCampaigns();
			}
		}
	}
}
