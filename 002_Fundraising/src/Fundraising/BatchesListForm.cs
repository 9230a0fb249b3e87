/*
 * Lists fundraising batches one page at a time, filtered by name and by a three-state open flag,
 * and sorted by the chosen column. RefreshList asks Batches for the current page at the pager's
 * page size, recolors the rows and shows the row count. setUp_List recounts the pages whenever a
 * filter changes. The loading flag stops control events from refreshing before the constructor has
 * set the sort index. Add-payment, edit and delete act on the single selected row, whose Tag holds
 * the batch id.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using System.Globalization;
using System.Management;

using Fundraising.BusinessLayer;

namespace Fundraising
{
	public class BatchesListForm : Form
	{
		private IContainer components;

		internal ComboBox cmbOrderBy;

		internal Label Label25;

		internal Label lblDetails;

		internal Label lblTitle;

		internal Label Label7;

		internal TextBox txtFilterName;

		internal Label Label8;

		internal GroupBox GroupBox1;

		private Panel panel2;

		internal ImbaControls.ListViewSortingEx lvBatches;

		private ColumnHeader columnHeader1;

		private ColumnHeader columnHeader2;

		private ColumnHeader columnHeader9;

		private ColumnHeader columnHeader10;

		private ColumnHeader columnHeader11;

		private ColumnHeader columnHeader12;

		private Label label2;

        private PaginationControl.Paginare paginareBatches;

		private Panel panel4;

		private Label labelShown;

		private Panel panel1;

		private Panel panel5;

		internal ImbaControls.kPanel pTop;

		private ColumnHeader columnHeader3;

		private ColumnHeader columnHeader4;

		private ColumnHeader columnHeader5;

		private ColumnHeader columnHeader6;

		private ColumnHeader columnHeader8;

		private ColumnHeader columnHeader13;

		private ColumnHeader columnHeader14;

		private CheckBox chkFilterOpen;

		/// <summary>
		/// Starts true, so events raised while the form is being built are ignored.
		/// </summary>
		private bool loading = true;

		public BatchesListForm()
		{
			this.InitializeComponent();
			// Setting SelectedIndex raises SelectedIndexChanged. With loading still true, that
			// handler skips its refresh, so the list is queried once, by the call below.
			this.loading = true;
			this.cmbOrderBy.SelectedIndex = 0;
			this.loading = false;
			this.RefreshList(true);
		}

		/// <summary>
		/// When setUp is true, the pager is reset to page 1 with a recounted page total. When it is
		/// false, the pager's current page is kept.
		/// </summary>
		public void RefreshList(bool setUp)
		{
			lblDetails.Text = "";

			if (setUp)
			{
				this.setUp_List();
			}

			// The sort value is the position in cmbOrderBy's items. The check state is passed as
			// is, so checked, unchecked and indeterminate can each filter differently.
			this.lvBatches = Batches.GetListOfBatches(this.lvBatches, this.txtFilterName.Text,chkFilterOpen.CheckState, this.cmbOrderBy.SelectedIndex, this.paginareBatches.iPage, this.paginareBatches.iItemsPerPage);
			this.lvBatches = General.AlternateColorListItems(this.lvBatches);
			// Counts only the rows on the current page, not all matching batches.
			this.labelShown.Text = this.lvBatches.Items.Count.ToString(CultureInfo.CurrentCulture);
		}

		private void setUp_List()
		{
			int batchesCount = 0;

			int batchesPerPage = 50;
				
			batchesCount = Batches.BatchesListCount(txtFilterName.Text, chkFilterOpen.CheckState);

			// Ceiling division. For example, 120 batches gives 2 full pages plus a remainder, so 3
			// pages; 100 gives 2; 0 gives 0 pages.
			if (batchesCount % batchesPerPage == 0)
			{
				batchesCount = batchesCount / batchesPerPage;
			}
			else
			{
				batchesCount = (batchesCount / batchesPerPage) + 1;
			}
			
			// Page size is fixed at 50 here, and RefreshList reads it back from the pager.
			this.paginareBatches.SetUp(1,batchesCount,batchesPerPage);
		}

		#region Control events

		/// <summary>
		/// The pager gets its parent inside InitializeComponent while loading is still true, so
		/// the first fill is left to the constructor once the sort index is set.
		/// </summary>
		private void paginareBatches_ParentChanged(object sender, EventArgs e)
		{
			if (!this.loading)
			{
				this.RefreshList(false);
			}
		}

		private void lvBatches_ColumnClick(object sender, ColumnClickEventArgs e)
		{
			// Reapplies the alternating row colors after a header click, so they follow the
			// current row order.
			this.lvBatches = General.AlternateColorListItems(this.lvBatches);
		}

		private void txtFilterName_TextChanged(object sender, EventArgs e)
		{
			if (!this.loading)
			{
				this.RefreshList(true);
				// Puts focus and the caret back at the end of the text, so typing can carry on
				// after the refresh.
				txtFilterName.Focus();
				txtFilterName.Select(txtFilterName.Text.Length, 0);
			}
		}

		private void chkFilterOpen_CheckStateChanged(object sender, EventArgs e)
		{
			if (!this.loading)
			{
				this.RefreshList(true);
				this.chkFilterOpen.Focus();
			}
		}

		private void cmbOrderBy_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (!this.loading)
			{
				this.RefreshList(true);
				this.cmbOrderBy.Focus();
			}
		}

		private void lvBatches_DoubleClick(object sender, EventArgs e)
		{
			this.EditBatch();
		}

		#endregion

		#region Main forms functions

		public void AddBatchPayment()
		{
			if (this.lvBatches.SelectedItems.Count == 1)
			{
				// The Tag is parsed with the current culture. The batch is loaded so its Active
				// flag, checked first, and its Open flag can block the payment window.
				Batch objBatch = new Batch(int.Parse(this.lvBatches.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture));

				if (!objBatch.Active)
				{
					this.lblDetails.Text = "Can't add Payments to an Inactive Batch";

					return;
				}
				
				if (!objBatch.Open)
				{
					this.lblDetails.Text = "Can't add Payments to a Closed Batch";
					
					return;
				}
					
				General.OpenFreeWindow(new BatchPaymentForm(objBatch));
			}
			else
			{
				this.lblDetails.Text = "Select a Batch to Add the Payment";
			}
		}

		public void EditBatch()
		{
			if (this.lvBatches.SelectedItems.Count == 1)
			{
				General.OpenFreeWindow(new BatchDetailsForm(int.Parse(this.lvBatches.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)));
			}
			else
			{
				this.lblDetails.Text = "Select a Batch to Edit";
			}
		}

		public void DeleteBatch()
		{
			if (this.lvBatches.SelectedItems.Count == 1)
			{
				Batch objBatch = new Batch(int.Parse(this.lvBatches.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture));
				objBatch.Delete();
				// A full refresh recounts the pages and puts the pager back on page 1.
				this.RefreshList(true);
			}
			else
			{
				this.lblDetails.Text = "Select a Batch to Delete";
			}
		}

		#endregion


		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}

			base.Dispose(disposing);
		}

		/// <summary>
		/// chkFilterOpen starts as Indeterminate, so the first query uses that state. The order of
		/// the cmbOrderBy items sets the index passed as the sort.
		/// </summary>
		private void InitializeComponent()
		{
			this.cmbOrderBy = new ComboBox();
			this.Label25 = new Label();
			this.lblDetails = new Label();
			this.lblTitle = new Label();
			this.Label7 = new Label();
			this.txtFilterName = new TextBox();
            this.Label8 = new Label();
            this.GroupBox1 = new GroupBox();
            this.chkFilterOpen = new CheckBox();
            this.panel2 = new Panel();
            this.lvBatches = new ImbaControls.ListViewSortingEx();
            this.columnHeader1 = new ColumnHeader();
            this.columnHeader2 = new ColumnHeader();
            this.columnHeader9 = new ColumnHeader();
            this.columnHeader10 = new ColumnHeader();
            this.columnHeader11 = new ColumnHeader();
            this.columnHeader12 = new ColumnHeader();
            this.columnHeader3 = new ColumnHeader();
            this.columnHeader4 = new ColumnHeader();
            this.columnHeader5 = new ColumnHeader();
            this.columnHeader6 = new ColumnHeader();
            this.columnHeader8 = new ColumnHeader();
            this.columnHeader13 = new ColumnHeader();
            this.columnHeader14 = new ColumnHeader();
            this.label2 = new Label();
            this.paginareBatches = new PaginationControl.Paginare();
            this.panel4 = new Panel();
            this.labelShown = new Label();
            this.panel1 = new Panel();
            this.panel5 = new Panel();
            this.pTop = new ImbaControls.kPanel();
            this.GroupBox1.SuspendLayout();
            this.panel2.SuspendLayout();
            this.panel4.SuspendLayout();
            this.panel1.SuspendLayout();
            this.pTop.SuspendLayout();
            this.SuspendLayout();
            this.cmbOrderBy.DropDownStyle = ComboBoxStyle.DropDownList;
            this.cmbOrderBy.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            ComboBox.ObjectCollection items = this.cmbOrderBy.Items;
            items.AddRange(new object[] { "Name", "Value", "Currency", "Campaign", "Organization", "Solicitor", "Account", "ID" });
            this.cmbOrderBy.Location = new Point(328, 11);
            this.cmbOrderBy.Name = "cmbOrderBy";
            this.cmbOrderBy.Size = new Size(72, 21);
            this.cmbOrderBy.TabIndex = 509;
            this.cmbOrderBy.SelectedIndexChanged += new EventHandler(this.cmbOrderBy_SelectedIndexChanged);
            this.Label25.AutoSize = true;
            this.Label25.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.Label25.Location = new Point(301, 14);
            this.Label25.Name = "Label25";
            this.Label25.Size = new Size(27, 13);
            this.Label25.TabIndex = 509;
            this.Label25.Text = "Sort";
            this.Label25.TextAlign = ContentAlignment.BottomLeft;
            this.lblDetails.BackColor = Color.Transparent;
            this.lblDetails.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.lblDetails.Location = new Point(182, 4);
            this.lblDetails.Name = "lblDetails";
            this.lblDetails.Size = new Size(376, 25);
            this.lblDetails.TabIndex = 237;
            this.lblTitle.BackColor = Color.Transparent;
            this.lblTitle.Font = new Font("Tahoma", 15.75f, FontStyle.Bold);
            this.lblTitle.Location = new Point(8, 5);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new Size(168, 24);
            this.lblTitle.TabIndex = 99;
            this.lblTitle.Text = "Batches List";
            this.Label7.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            this.Label7.Location = new Point(8, 11);
            this.Label7.Name = "Label7";
            this.Label7.Size = new Size(40, 16);
            this.Label7.TabIndex = 508;
            this.Label7.Text = "Filter:";
            this.Label7.TextAlign = ContentAlignment.BottomLeft;
            this.txtFilterName.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.txtFilterName.ForeColor = SystemColors.WindowText;
            this.txtFilterName.Location = new Point(86, 11);
            this.txtFilterName.MaxLength = 25;
            this.txtFilterName.Name = "txtFilterName";
            this.txtFilterName.Size = new Size(111, 21);
            this.txtFilterName.TabIndex = 506;
            this.txtFilterName.TextChanged += new EventHandler(this.txtFilterName_TextChanged);
            this.Label8.AutoSize = true;
            this.Label8.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.Label8.Location = new Point(46, 14);
            this.Label8.Name = "Label8";
            this.Label8.Size = new Size(34, 13);
            this.Label8.TabIndex = 467;
            this.Label8.Text = "Name";
            this.Label8.TextAlign = ContentAlignment.BottomLeft;
            this.GroupBox1.Controls.Add(this.chkFilterOpen);
            this.GroupBox1.Controls.Add(this.cmbOrderBy);
            this.GroupBox1.Controls.Add(this.Label25);
            this.GroupBox1.Controls.Add(this.Label7);
            this.GroupBox1.Controls.Add(this.txtFilterName);
            this.GroupBox1.Controls.Add(this.Label8);
            this.GroupBox1.Location = new Point(6, 0);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new Size(408, 36);
            this.GroupBox1.TabIndex = 568;
            this.GroupBox1.TabStop = false;
            this.chkFilterOpen.AutoSize = true;
            this.chkFilterOpen.Checked = true;
            this.chkFilterOpen.CheckState = CheckState.Indeterminate;
            this.chkFilterOpen.Font = new Font("Tahoma", 8.25f, FontStyle.Bold);
            this.chkFilterOpen.Location = new Point(203, 11);
            this.chkFilterOpen.Name = "chkFilterOpen";
            this.chkFilterOpen.Size = new Size(88, 17);
            this.chkFilterOpen.TabIndex = 573;
            this.chkFilterOpen.Text = "Show Open";
            this.chkFilterOpen.ThreeState = true;
            this.chkFilterOpen.UseVisualStyleBackColor = true;
            this.chkFilterOpen.CheckStateChanged += new EventHandler(this.chkFilterOpen_CheckStateChanged);
            this.panel2.BackColor = Color.Transparent;
            this.panel2.Controls.Add(this.lvBatches);
            this.panel2.Dock = DockStyle.Fill;
            this.panel2.Location = new Point(5, 86);
            this.panel2.Name = "panel2";
            this.panel2.Padding = new System.Windows.Forms.Padding(6, 2, 6, 0);
            this.panel2.Size = new Size(981, 422);
            this.panel2.TabIndex = 665;
            this.lvBatches.AllowColumnReorder = true;
            this.lvBatches.BorderStyle = BorderStyle.None;
            ListView.ColumnHeaderCollection columns = this.lvBatches.Columns;
            columns.AddRange(new ColumnHeader[] { this.columnHeader1, this.columnHeader2, this.columnHeader9, this.columnHeader10, this.columnHeader11, this.columnHeader12, this.columnHeader3, this.columnHeader4, this.columnHeader5, this.columnHeader6, this.columnHeader8, this.columnHeader13, this.columnHeader14 });
            this.lvBatches.Dock = DockStyle.Fill;
            this.lvBatches.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.lvBatches.FullRowSelect = true;
            this.lvBatches.GridLines = true;
            this.lvBatches.HideSelection = false;
            this.lvBatches.Location = new Point(6, 2);
            this.lvBatches.MultiSelect = false;
            this.lvBatches.Name = "lvBatches";
            this.lvBatches.Size = new Size(969, 420);
            this.lvBatches.TabIndex = 567;
            this.lvBatches.UseCompatibleStateImageBehavior = false;
            this.lvBatches.View = View.Details;
            this.lvBatches.DoubleClick += new EventHandler(this.lvBatches_DoubleClick);
            this.lvBatches.ColumnClick += new ColumnClickEventHandler(this.lvBatches_ColumnClick);
            this.columnHeader1.Text = "#";
            this.columnHeader2.Text = "Name";
            this.columnHeader2.Width = 150;
            this.columnHeader9.Text = "Open";
            this.columnHeader9.Width = 50;
            this.columnHeader10.Text = "Value";
            this.columnHeader10.TextAlign = HorizontalAlignment.Right;
            this.columnHeader10.Width = 90;
            this.columnHeader11.Text = "Currency";
            this.columnHeader11.Width = 120;
            this.columnHeader12.Text = "Campaign";
            this.columnHeader12.Width = 120;
            this.columnHeader3.Text = "Organization";
            this.columnHeader3.Width = 120;
            this.columnHeader4.Text = "Account";
            this.columnHeader4.Width = 120;
            this.columnHeader5.Text = "Solicitor";
            this.columnHeader5.Width = 120;
            this.columnHeader6.Text = "TY Send";
            this.columnHeader8.Text = "Payment Note";
            this.columnHeader8.Width = 150;
            this.columnHeader13.Text = "Recepit Note";
            this.columnHeader13.Width = 150;
            this.columnHeader14.Text = "Active";
            this.label2.AutoSize = true;
            this.label2.Location = new Point(3, 5);
            this.label2.Name = "label2";
            this.label2.Size = new Size(89, 13);
            this.label2.TabIndex = 521;
            this.label2.Text = "Shown Payments";
            this.paginareBatches.AutoSize = true;
            this.paginareBatches.BackColor = Color.Transparent;
            this.paginareBatches.Location = new Point(420, 6);
            this.paginareBatches.MaximumSize = new Size(206, 24);
            this.paginareBatches.Name = "paginareBatches";
            this.paginareBatches.Size = new Size(206, 24);
            this.paginareBatches.TabIndex = 355;
            this.paginareBatches.ParentChanged += new System.EventHandler(this.paginareBatches_ParentChanged);
            this.panel4.Controls.Add(this.labelShown);
            this.panel4.Controls.Add(this.label2);
            this.panel4.Dock = DockStyle.Bottom;
            this.panel4.Location = new Point(5, 508);
            this.panel4.Name = "panel4";
            this.panel4.Padding = new System.Windows.Forms.Padding(0, 5, 8, 5);
            this.panel4.Size = new Size(981, 25);
            this.panel4.TabIndex = 666;
            this.labelShown.AutoSize = true;
            this.labelShown.Location = new Point(98, 5);
            this.labelShown.Name = "labelShown";
            this.labelShown.Size = new Size(58, 13);
            this.labelShown.TabIndex = 522;
            this.labelShown.Text = "bottom shit";
            this.panel1.Controls.Add(this.paginareBatches);
            this.panel1.Controls.Add(this.GroupBox1);
            this.panel1.Dock = DockStyle.Top;
            this.panel1.Location = new Point(5, 48);
            this.panel1.Name = "panel1";
            this.panel1.Size = new Size(981, 38);
            this.panel1.TabIndex = 669;
            this.panel5.Dock = DockStyle.Top;
            this.panel5.Location = new Point(5, 40);
            this.panel5.Name = "panel5";
            this.panel5.Size = new Size(981, 8);
            this.panel5.TabIndex = 667;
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
            this.pTop.Size = new Size(981, 35);
            this.pTop.TabIndex = 668;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.White;
            this.ClientSize = new Size(991, 533);
            this.Controls.Add(this.panel2);
            this.Controls.Add(this.panel4);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.panel5);
            this.Controls.Add(this.pTop);
            this.ForeColor = Color.FromArgb(0, 66, 117);
            this.Name = "BatchesListForm";
            this.Padding = new System.Windows.Forms.Padding(5, 5, 5, 0);
            this.Text = "Batches List";
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox1.PerformLayout();
            this.panel2.ResumeLayout(false);
            this.panel4.ResumeLayout(false);
            this.panel4.PerformLayout();
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            this.pTop.ResumeLayout(false);
            this.ResumeLayout(false);
        }
	}
}
