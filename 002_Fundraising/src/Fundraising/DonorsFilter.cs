/*
 * Provides a Windows Forms filter bar for a donor list. Its two field combos with text boxes,
 * extra text boxes and three-state Active checkbox become a SQL condition fragment through Sql,
 * and the sort combo becomes a column name through OrderBy. It also wraps a Paginare control for
 * paging. Every edit raises FilterChanged and every page change raises PageChanged, both muted
 * while Loading is true, so the host rebuilds its query from Sql, OrderBy, CurrentPage and
 * ItemsPerPage. The arrow label toggles isSmall, and repaint hides or shows panels hide1 to hide5
 * and sets a height that fits the current width.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;

using System.Windows.Forms;

using Fundraising.BusinessLayer;

namespace Fundraising
{
	[DefaultEvent("FilterChanged")]
	public class DonorsFilter : UserControl
	{
		private System.ComponentModel.IContainer components;
		#region Dispose
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		#endregion
		private void InitializeComponent()
{
this.flowLayoutPanel6 = new System.Windows.Forms.FlowLayoutPanel();
this.panel4 = new System.Windows.Forms.Panel();
this.cmb1 = new System.Windows.Forms.ComboBox();
this.txt1 = new System.Windows.Forms.TextBox();
this.panel5 = new System.Windows.Forms.Panel();
this.cmb2 = new System.Windows.Forms.ComboBox();
this.txt2 = new System.Windows.Forms.TextBox();
this.panel6 = new System.Windows.Forms.Panel();
this.label9 = new System.Windows.Forms.Label();
this.cmbSort = new System.Windows.Forms.ComboBox();
this.hide1 = new System.Windows.Forms.Panel();
this.label1 = new System.Windows.Forms.Label();
this.txtSpouse = new System.Windows.Forms.TextBox();
this.hide2 = new System.Windows.Forms.Panel();
this.label2 = new System.Windows.Forms.Label();
this.txtCompany = new System.Windows.Forms.TextBox();
this.hide3 = new System.Windows.Forms.Panel();
this.label3 = new System.Windows.Forms.Label();
this.txtJobtitle = new System.Windows.Forms.TextBox();
this.hide4 = new System.Windows.Forms.Panel();
this.label4 = new System.Windows.Forms.Label();
this.txtSSN = new System.Windows.Forms.TextBox();
this.hide5 = new System.Windows.Forms.Panel();
this.chkActive = new System.Windows.Forms.CheckBox();
this.paginare = new Fundraising.PaginationControl.Paginare();
this.lArrow = new System.Windows.Forms.Label();
this.flowLayoutPanel6.SuspendLayout();
this.panel4.SuspendLayout();
this.panel5.SuspendLayout();
this.panel6.SuspendLayout();
this.hide1.SuspendLayout();
this.hide2.SuspendLayout();
this.hide3.SuspendLayout();
this.hide4.SuspendLayout();
this.hide5.SuspendLayout();
this.SuspendLayout();
// 
// flowLayoutPanel6
// 
this.flowLayoutPanel6.BackColor = System.Drawing.Color.Transparent;
this.flowLayoutPanel6.Controls.Add(this.panel4);
this.flowLayoutPanel6.Controls.Add(this.panel5);
this.flowLayoutPanel6.Controls.Add(this.panel6);
this.flowLayoutPanel6.Controls.Add(this.hide1);
this.flowLayoutPanel6.Controls.Add(this.hide2);
this.flowLayoutPanel6.Controls.Add(this.hide3);
this.flowLayoutPanel6.Controls.Add(this.hide4);
this.flowLayoutPanel6.Controls.Add(this.hide5);
this.flowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill;
this.flowLayoutPanel6.Location = new System.Drawing.Point(206, 0);
this.flowLayoutPanel6.Name = "flowLayoutPanel6";
this.flowLayoutPanel6.Size = new System.Drawing.Size(657, 87);
this.flowLayoutPanel6.TabIndex = 7;
// 
// panel4
// 
this.panel4.Controls.Add(this.cmb1);
this.panel4.Controls.Add(this.txt1);
this.panel4.Location = new System.Drawing.Point(3, 3);
this.panel4.Name = "panel4";
this.panel4.Size = new System.Drawing.Size(206, 21);
this.panel4.TabIndex = 4;
// 
// cmb1
// 
this.cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
this.cmb1.FormattingEnabled = true;
this.cmb1.Items.AddRange(new object[] {
    "Last Name",
    "First Name",
    "Nickname",
    "Title"});
this.cmb1.Location = new System.Drawing.Point(0, 0);
this.cmb1.Name = "cmb1";
this.cmb1.Size = new System.Drawing.Size(95, 21);
this.cmb1.TabIndex = 0;
this.cmb1.SelectedIndexChanged += new System.EventHandler(this.cmb1_SelectedIndexChanged);
// 
// txt1
// 
this.txt1.Location = new System.Drawing.Point(101, 0);
this.txt1.Name = "txt1";
this.txt1.Size = new System.Drawing.Size(103, 20);
this.txt1.TabIndex = 2;
this.txt1.TextChanged += new System.EventHandler(this.txt1_TextChanged);
// 
// panel5
// 
this.panel5.Controls.Add(this.cmb2);
this.panel5.Controls.Add(this.txt2);
this.panel5.Location = new System.Drawing.Point(215, 3);
this.panel5.Name = "panel5";
this.panel5.Size = new System.Drawing.Size(206, 21);
this.panel5.TabIndex = 520;
// 
// cmb2
// 
this.cmb2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
this.cmb2.FormattingEnabled = true;
this.cmb2.Items.AddRange(new object[] {
    "Last Name",
    "First Name",
    "Nickname",
    "Title"});
this.cmb2.Location = new System.Drawing.Point(0, 0);
this.cmb2.Name = "cmb2";
this.cmb2.Size = new System.Drawing.Size(95, 21);
this.cmb2.TabIndex = 0;
this.cmb2.SelectedIndexChanged += new System.EventHandler(this.cmb2_SelectedIndexChanged);
// 
// txt2
// 
this.txt2.Location = new System.Drawing.Point(101, 0);
this.txt2.Name = "txt2";
this.txt2.Size = new System.Drawing.Size(103, 20);
this.txt2.TabIndex = 2;
this.txt2.TextChanged += new System.EventHandler(this.txt2_TextChanged);
// 
// panel6
// 
this.panel6.Controls.Add(this.label9);
this.panel6.Controls.Add(this.cmbSort);
this.panel6.Location = new System.Drawing.Point(427, 3);
this.panel6.Name = "panel6";
this.panel6.Size = new System.Drawing.Size(206, 21);
this.panel6.TabIndex = 521;
// 
// label9
// 
this.label9.AutoSize = true;
this.label9.Location = new System.Drawing.Point(3, 1);
this.label9.Name = "label9";
this.label9.Size = new System.Drawing.Size(41, 13);
this.label9.TabIndex = 2;
this.label9.Text = "Sort By";
// 
// cmbSort
// 
this.cmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
this.cmbSort.FormattingEnabled = true;
this.cmbSort.Items.AddRange(new object[] {
    "LastName",
    "FirstName",
    "Nickname",
    "DonorId"});
this.cmbSort.Location = new System.Drawing.Point(50, 0);
this.cmbSort.Name = "cmbSort";
this.cmbSort.Size = new System.Drawing.Size(154, 21);
this.cmbSort.TabIndex = 1;
this.cmbSort.SelectedIndexChanged += new System.EventHandler(this.cmbSort_SelectedIndexChanged);
// 
// hide1
// 
this.hide1.Controls.Add(this.label1);
this.hide1.Controls.Add(this.txtSpouse);
this.hide1.Location = new System.Drawing.Point(3, 30);
this.hide1.Name = "hide1";
this.hide1.Size = new System.Drawing.Size(206, 21);
this.hide1.TabIndex = 523;
// 
// label1
// 
this.label1.AutoSize = true;
this.label1.Location = new System.Drawing.Point(3, 0);
this.label1.Name = "label1";
this.label1.Size = new System.Drawing.Size(43, 13);
this.label1.TabIndex = 3;
this.label1.Text = "Spouse";
// 
// txtSpouse
// 
this.txtSpouse.Location = new System.Drawing.Point(57, 0);
this.txtSpouse.Name = "txtSpouse";
this.txtSpouse.Size = new System.Drawing.Size(147, 20);
this.txtSpouse.TabIndex = 2;
this.txtSpouse.TextChanged += new System.EventHandler(this.txtSpouse_TextChanged);
// 
// hide2
// 
this.hide2.Controls.Add(this.label2);
this.hide2.Controls.Add(this.txtCompany);
this.hide2.Location = new System.Drawing.Point(215, 30);
this.hide2.Name = "hide2";
this.hide2.Size = new System.Drawing.Size(206, 21);
this.hide2.TabIndex = 524;
// 
// label2
// 
this.label2.AutoSize = true;
this.label2.Location = new System.Drawing.Point(3, 0);
this.label2.Name = "label2";
this.label2.Size = new System.Drawing.Size(51, 13);
this.label2.TabIndex = 4;
this.label2.Text = "Company";
// 
// txtCompany
// 
this.txtCompany.Location = new System.Drawing.Point(57, 0);
this.txtCompany.Name = "txtCompany";
this.txtCompany.Size = new System.Drawing.Size(147, 20);
this.txtCompany.TabIndex = 2;
this.txtCompany.TextChanged += new System.EventHandler(this.txtCompany_TextChanged);
// 
// hide3
// 
this.hide3.Controls.Add(this.label3);
this.hide3.Controls.Add(this.txtJobtitle);
this.hide3.Location = new System.Drawing.Point(427, 30);
this.hide3.Name = "hide3";
this.hide3.Size = new System.Drawing.Size(206, 21);
this.hide3.TabIndex = 525;
// 
// label3
// 
this.label3.AutoSize = true;
this.label3.Location = new System.Drawing.Point(4, 0);
this.label3.Name = "label3";
this.label3.Size = new System.Drawing.Size(47, 13);
this.label3.TabIndex = 4;
this.label3.Text = "Job Title";
// 
// txtJobtitle
// 
this.txtJobtitle.Location = new System.Drawing.Point(57, 0);
this.txtJobtitle.Name = "txtJobtitle";
this.txtJobtitle.Size = new System.Drawing.Size(147, 20);
this.txtJobtitle.TabIndex = 2;
this.txtJobtitle.TextChanged += new System.EventHandler(this.txtJobtitle_TextChanged);
// 
// hide4
// 
this.hide4.Controls.Add(this.label4);
this.hide4.Controls.Add(this.txtSSN);
this.hide4.Location = new System.Drawing.Point(3, 57);
this.hide4.Name = "hide4";
this.hide4.Size = new System.Drawing.Size(206, 21);
this.hide4.TabIndex = 526;
// 
// label4
// 
this.label4.AutoSize = true;
this.label4.Location = new System.Drawing.Point(4, 0);
this.label4.Name = "label4";
this.label4.Size = new System.Drawing.Size(29, 13);
this.label4.TabIndex = 4;
this.label4.Text = "SSN";
// 
// txtSSN
// 
this.txtSSN.Location = new System.Drawing.Point(57, 0);
this.txtSSN.Name = "txtSSN";
this.txtSSN.Size = new System.Drawing.Size(147, 20);
this.txtSSN.TabIndex = 2;
this.txtSSN.TextChanged += new System.EventHandler(this.txtSSN_TextChanged);
// 
// hide5
// 
this.hide5.Controls.Add(this.chkActive);
this.hide5.Location = new System.Drawing.Point(215, 57);
this.hide5.Name = "hide5";
this.hide5.Size = new System.Drawing.Size(206, 21);
this.hide5.TabIndex = 522;
// 
// chkActive
// 
this.chkActive.AutoSize = true;
this.chkActive.Checked = true;
this.chkActive.CheckState = System.Windows.Forms.CheckState.Indeterminate;
this.chkActive.Location = new System.Drawing.Point(3, 1);
this.chkActive.Name = "chkActive";
this.chkActive.Size = new System.Drawing.Size(119, 17);
this.chkActive.TabIndex = 3;
this.chkActive.Text = "View Active Donors";
this.chkActive.ThreeState = true;
this.chkActive.UseVisualStyleBackColor = true;
this.chkActive.CheckStateChanged += new System.EventHandler(this.chkActive_CheckStateChanged);
// 
// paginare
// 
this.paginare.AutoSize = true;
this.paginare.BackColor = System.Drawing.Color.Transparent;
this.paginare.Dock = System.Windows.Forms.DockStyle.Left;
this.paginare.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
this.paginare.Location = new System.Drawing.Point(0, 0);
this.paginare.MaximumSize = new System.Drawing.Size(206, 26);
this.paginare.Name = "paginare";
this.paginare.Size = new System.Drawing.Size(206, 26);
this.paginare.TabIndex = 519;
this.paginare.PageChanged += new System.EventHandler(this.paginare_PageChanged);
// 
// lArrow
// 
this.lArrow.Dock = System.Windows.Forms.DockStyle.Right;
this.lArrow.Image = global::Fundraising.Properties.Resources.up;
this.lArrow.Location = new System.Drawing.Point(863, 0);
this.lArrow.MaximumSize = new System.Drawing.Size(21, 21);
this.lArrow.Name = "lArrow";
this.lArrow.Size = new System.Drawing.Size(21, 21);
this.lArrow.TabIndex = 524;
this.lArrow.MouseLeave += new System.EventHandler(this.lArrow_MouseLeave);
this.lArrow.Click += new System.EventHandler(this.lArrow_Click);
this.lArrow.MouseEnter += new System.EventHandler(this.lArrow_MouseEnter);
// 
// DonorsFilter
// 
this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
this.BackColor = System.Drawing.Color.Transparent;
this.Controls.Add(this.flowLayoutPanel6);
this.Controls.Add(this.paginare);
this.Controls.Add(this.lArrow);
this.Name = "DonorsFilter";
this.Size = new System.Drawing.Size(884, 87);
this.Resize += new System.EventHandler(this.DonorsFilter_Resize);
this.flowLayoutPanel6.ResumeLayout(false);
this.panel4.ResumeLayout(false);
this.panel4.PerformLayout();
this.panel5.ResumeLayout(false);
this.panel5.PerformLayout();
this.panel6.ResumeLayout(false);
this.panel6.PerformLayout();
this.hide1.ResumeLayout(false);
this.hide1.PerformLayout();
this.hide2.ResumeLayout(false);
this.hide2.PerformLayout();
this.hide3.ResumeLayout(false);
this.hide3.PerformLayout();
this.hide4.ResumeLayout(false);
this.hide4.PerformLayout();
this.hide5.ResumeLayout(false);
this.hide5.PerformLayout();
this.ResumeLayout(false);
this.PerformLayout();

}
		public DonorsFilter()
		{
			SetStyle(ControlStyles.DoubleBuffer, true);
			SetStyle(ControlStyles.AllPaintingInWmPaint, true);
			SetStyle(ControlStyles.UserPaint, true);
			SetStyle(ControlStyles.SupportsTransparentBackColor, true);

			InitializeComponent();

			// The non-underscore images are shown while the mouse is over the arrow and the
			// underscore ones otherwise; repaint picks the pair by isSmall.
			imageTop = new Bitmap(rm.GetObject("down") as Image);
			imageTop_ = new Bitmap(rm.GetObject("down_") as Image);
			imageDown = new Bitmap(rm.GetObject("up") as Image);
			imageDown_ = new Bitmap(rm.GetObject("up_") as Image);

			// Loading is already true from its initializer, so the events fired inside
			// InitializeComponent are muted too. It stays true while the defaults are set so they
			// raise no FilterChanged, and the first filter is First Name, the second Last Name and
			// the sort LastName.
			Loading = true;
			cmb1.SelectedIndex = 1;
			cmb2.SelectedIndex = 0;
			cmbSort.SelectedIndex = 0;
			Loading = false;

			repaint();
		}
		#region Variables

		private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel6;
		internal Fundraising.PaginationControl.Paginare paginare;

		#region Collapse variables

		private System.Windows.Forms.Panel panel4;
		private System.Windows.Forms.ComboBox cmb1;
		private System.Windows.Forms.TextBox txt1;
		private System.Windows.Forms.Panel panel5;
		private System.Windows.Forms.ComboBox cmb2;
		private System.Windows.Forms.TextBox txt2;
		private System.Windows.Forms.Panel panel6;
		private System.Windows.Forms.ComboBox cmbSort;
		private System.Windows.Forms.Panel hide5;
		private System.Windows.Forms.CheckBox chkActive;
		private System.Windows.Forms.Label lArrow;
		private System.Windows.Forms.Label label9;
		private System.Windows.Forms.Panel hide1;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.TextBox txtSpouse;
		private System.Windows.Forms.Panel hide2;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.TextBox txtCompany;
		private System.Windows.Forms.Panel hide3;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.TextBox txtJobtitle;
		private System.Windows.Forms.Panel hide4;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.TextBox txtSSN;

		#endregion

		/// <summary>
		/// Loads the four arrow images by name from the project resources in the constructor.
		/// </summary>
		private System.Resources.ResourceManager rm = new System.Resources.ResourceManager("Fundraising.Properties.Resources", System.Reflection.Assembly.GetExecutingAssembly());

		/// <summary>
		/// True means collapsed: only the first row (two name filters and the sort) is visible.
		/// </summary>
		private bool isSmall = true;

		/// <summary>
		/// Muted period during construction; every change handler and the page handler check it
		/// before raising events.
		/// </summary>
		private bool Loading = true;

		private Bitmap imageTop;
		private Bitmap imageTop_;
		private Bitmap imageDown;
		private Bitmap imageDown_;
		private bool mouseOver;
		#endregion

		#region Events

		public event EventHandler FilterChanged;
		public event EventHandler PageChanged;

		private void lArrow_Click(object sender, EventArgs e)
		{
			isSmall = !isSmall;
			repaint();
		}

		/// <summary>
		/// Shared by the click, mouse enter, mouse leave and resize handlers. It sets the arrow
		/// image from isSmall and mouseOver, toggles the five optional panels, then picks a height
		/// from Width.
		/// </summary>
		private void repaint()
		{
			//lArrow icon image
			if (isSmall)
			{
				if (mouseOver) lArrow.Image = imageTop;
				else lArrow.Image = imageTop_;

				hide1.Visible = false;
				hide2.Visible = false;
				hide3.Visible = false;
				hide4.Visible = false;
				hide5.Visible = false;
			}
			else
			{
				if (mouseOver) lArrow.Image = imageDown;
				else lArrow.Image = imageDown_;

				hide1.Visible = true;
				hide2.Visible = true;
				hide3.Visible = true;
				hide4.Visible = true;
				hide5.Visible = true;
			}

			// The heights step with width because the flow panel wraps its 206-pixel panels onto
			// more rows as the control narrows. For example, a collapsed bar 600 wide gets Height
			// 59, and an expanded bar 700 wide gets 86.
			if (isSmall)
			{
				if (Width < 445)
				{
					this.Height = 114;
					Refresh();
				}
				else if (Width < 868)
				{
					this.Height = 59;
					Refresh();
				}
				else
				{
					this.Height = 31;
					Refresh();
				}
			}
			else
			{
				if (Width < 445)
				{
					this.Height = 251;
					Refresh();
				}
				else if (Width < 656)
				{
					this.Height = 140;
					Refresh();
				}
				else if (Width < 868)
				{
					this.Height = 86;
					Refresh();
				}
				else
				{
					this.Height = 59;
					Refresh();
				}
			}
		}

		private void lArrow_MouseEnter(object sender, EventArgs e)
		{
			mouseOver = true;
			repaint();
		}

		private void lArrow_MouseLeave(object sender, EventArgs e)
		{
			mouseOver = false;
			repaint();
		}

		/// <summary>
		/// Recomputes the height whenever the width changes so the wrapped rows stay visible.
		/// </summary>
		private void DonorsFilter_Resize(object sender, EventArgs e)
		{
			repaint();
		}

		public int CurrentPage()
		{
			return paginare.iPage;
		}

		public int ItemsPerPage()
		{
			return paginare.iItemsPerPage;
		}

		public void SetupPagination(int currentPage, int noOfPages, int itemsPerPage)
		{
			paginare.SetUp(currentPage, noOfPages, itemsPerPage);
		}

		/// <summary>
		/// The indices follow the cmbSort items; index 3, or no selection (-1), falls to DonorId.
		/// </summary>
		public string OrderBy()
		{
			switch (cmbSort.SelectedIndex)
			{
				case 0: return "LastName";
				case 1: return "FirstName";
				case 2: return "Nickname";
				default: return "DonorId";
			}
		}

		/// <summary>
		/// Returns only AND-prefixed clauses, or an empty string when nothing is filtered, so the
		/// caller must append it after an existing condition. Single quotes are doubled, ? becomes
		/// _, * becomes %, and a trailing % makes every text filter a prefix match.
		/// </summary>
		public string Sql()
		{
			string _sql = "";
			string _txt = "";

			// Indeterminate, the designer's starting state, adds no Active clause, so both active
			// and inactive donors match.
			if (chkActive.CheckState == CheckState.Checked)
				_sql += " AND Active = 1";
			if (chkActive.CheckState == CheckState.Unchecked)
				_sql += " AND Active = 0";

			_sql += GenerateSqlForCmb(cmb1, txt1.Text);
			_sql += GenerateSqlForCmb(cmb2, txt2.Text);

			// Example: Spouse text Jo*n? becomes Jo%n_% and yields AND Spouse LIKE 'Jo%n_%'.
			if (txtSpouse.Text.Length > 0)
			{
				_txt = txtSpouse.Text.Replace("'", "''").Replace("?", "_"); _txt = _txt.Replace("*", "%") + "%";
				_sql += " AND Spouse LIKE '" + _txt + "'";
			}
			if (txtCompany.Text.Length > 0)
			{
				_txt = txtCompany.Text.Replace("'", "''").Replace("?", "_"); _txt = _txt.Replace("*", "%") + "%";
				_sql += " AND Company LIKE '" + _txt + "'";
			}
			if (txtJobtitle.Text.Length > 0)
			{
				_txt = txtJobtitle.Text.Replace("'", "''").Replace("?", "_"); _txt = _txt.Replace("*", "%") + "%";
				_sql += " AND JobTitle LIKE '" + _txt + "'";
			}
			if (txtSSN.Text.Length > 0)
			{
				_txt = txtSSN.Text.Replace("'", "''").Replace("?", "_"); _txt = _txt.Replace("*", "%") + "%";
				_sql += " AND SSN LIKE '" + _txt + "'";
			}

			return _sql;
		}

		/// <summary>
		/// Builds one LIKE clause for the column chosen in the given combo, or returns empty when
		/// str is empty. If cmb1 and cmb2 pick the same column, both clauses are ANDed on it.
		/// </summary>
		private string GenerateSqlForCmb(ComboBox cmb, string str)
		{
			hebrewFirst = false;

			string _txt = "";
			string _sql = "";

			str = str.Replace("'", "''");

			switch (cmb.SelectedIndex)
			{
				case 0:
					if (str.Length > 0)
					{
						_txt = str.Replace("?", "_"); _txt = _txt.Replace("*", "%") + "%";
						_sql = " AND LastName LIKE '" + _txt + "'";
					}
					break;
				case 1:
					if (str.Length > 0)
					{
						_txt = str.Replace("?", "_"); _txt = _txt.Replace("*", "%") + "%";
						_sql = " AND FirstName LIKE '" + _txt + "'";
					}
					break;
				case 2:
					if (str.Length > 0)
					{
						_txt = str.Replace("?", "_"); _txt = _txt.Replace("*", "%") + "%";
						_sql = " AND Nickname LIKE '" + _txt + "'";
					}
					break;
				// Covers index 3 (Title), filtered on dTitle, and also any unselected combo.
				default:
					if (str.Length > 0)
					{
						_txt = str.Replace("?", "_"); _txt = _txt.Replace("*", "%") + "%";
						_sql = " AND dTitle LIKE '" + _txt + "'";
					}
					break;
			}

			return _sql;
		}

		#endregion

		/// <summary>
		/// Forwards the pagination control's own sender, so subscribers see Paginare rather than
		/// this control.
		/// </summary>
		private void paginare_PageChanged(object sender, EventArgs e)
		{
			if (!Loading && PageChanged != null) PageChanged(sender, e);
		}

		/// <summary>
		/// Each change handler raises FilterChanged with the edited control as sender, then gives
		/// focus back to that control after the subscribers have run.
		/// </summary>
		private void cmb1_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); cmb1.Focus(); }
		}

		private void txt1_TextChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); txt1.Focus(); }

		}

		private void cmb2_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); cmb2.Focus(); }
		}

		private void txt2_TextChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); txt2.Focus(); }
		}

		private void cmbSort_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); cmbSort.Focus(); }
		}

		private void txtSpouse_TextChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); txtSpouse.Focus(); }
		}

		private void txtCompany_TextChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); txtCompany.Focus(); }
		}

		private void txtJobtitle_TextChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); txtJobtitle.Focus(); }
		}

		private void txtSSN_TextChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); txtSSN.Focus(); }
		}

		private void chkActive_CheckStateChanged(object sender, EventArgs e)
		{
			if (!Loading) { if (FilterChanged != null) FilterChanged(sender, e); chkActive.Focus(); }
		}

		private bool hebrewFirst = false;
		public bool HebrewFirst
		{
			get { return hebrewFirst; }
			set { hebrewFirst = value; }
		}
	}
}
