/*
 * Shows a paged, filterable list of solicitors and lets callers edit or delete the selected one.
 * Any change to the filter column, search text, sort column or active checkbox calls
 * RefreshList(true), which recounts matching rows to rebuild the pager and then fetches the
 * current page. A pager page change fetches again without recounting. The loading flag keeps the
 * constructor's default selections from triggering queries. Each row's Tag holds the solicitor id,
 * which edit and delete parse as an int.
 */
#region

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Fundraising.BusinessLayer;

#endregion

namespace Fundraising
{
    public class SolicitorsListForm : Form
    {
        #region Private members variables

        /// <summary>
        /// True during construction so the change handlers skip refreshing. It is false once the
        /// constructor returns.
        /// </summary>
        private readonly bool loading = true;

        #endregion

        #region Construction

        public SolicitorsListForm()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();

            // The handlers are already wired in InitializeComponent, so these selections would
            // fire them. Index 0 picks "First Name" to filter by and "Id" to sort by.
            loading = true;
            filterByComboBox.SelectedIndex = 0;
            cmbOrderBy.SelectedIndex = 0;
            loading = false;
        }

        #endregion

        #region Methods

        /// <summary>
        /// Pass setUp true whenever the filter criteria change, so the page count is recomputed
        /// before the current page is fetched. Afterward the label shows the rows on this page, not
        /// the total number of matches.
        /// </summary>
        public void RefreshList(bool setUp)
        {
            lblDetails.Text = "";

            if (setUp)
                setUp_List();

            // Filter column, search text, sort column, three-state active flag and the pager's
            // page and page size all go to the query as they stand.
            lvSolicitors = Solicitors.GetListOfSolicitors(lvSolicitors,
                                                          filterByComboBox.Text,
                                                          tbWhere.Text,
                                                          cmbOrderBy.Text,
                                                          chkActive.CheckState, paginareSolicitors.iPage,
                                                          paginareSolicitors.iItemsPerPage);
            lvSolicitors = General.AlternateColorListItems(lvSolicitors);
            labelShown.Text = lvSolicitors.Items.Count.ToString();
        }

        /// <summary>
        /// Computes the page count by ceiling division: 120 matches give 120 / 50 + 1 = 3 pages,
        /// 100 give 2, and 0 give 0.
        /// </summary>
        private void setUp_List()
        {
            var itemsToShow = 0;
            var selectionLimit = 50;
            itemsToShow = Solicitors.SolicitorsListCount(filterByComboBox.Text, tbWhere.Text, chkActive.CheckState);
            if (itemsToShow % selectionLimit == 0)
                itemsToShow = itemsToShow / selectionLimit;
            else
                itemsToShow = (itemsToShow / selectionLimit) + 1;

            // Passes 1, the page count and the page size of 50.
            paginareSolicitors.SetUp(1, itemsToShow, selectionLimit);
        }

        private void paginareSolicitors_PageChanged(object sender, EventArgs e)
        {
            RefreshList(false);
        }

        #endregion

        #region Event functions

        private void lvSolicitors_ColumnClick(object sender, ColumnClickEventArgs e)
        {
            // Recomputes the alternating row colours whenever a header is clicked, without
            // fetching data again.
            lvSolicitors = General.AlternateColorListItems(lvSolicitors);
        }

        private void lvSolicitors_DoubleClick(object sender, EventArgs e)
        {
            EditSolicitor();
        }

        public void DeleteSolicitor()
        {
            if (lvSolicitors.SelectedItems.Count == 1)
            {
                var solicitor = new Solicitor(int.Parse(lvSolicitors.SelectedItems[0].Tag.ToString()));
                // Refuses id 1. Any other id is deleted, and the list is rebuilt with a recount so
                // the pager reflects one fewer row.
                if (solicitor.SolicitorId != 1)
                {
                    solicitor.Delete();
                    RefreshList(true);
                }
                else
                {
                    lblDetails.Text = "Can't delete the default solicitor!";
                }
            }
            else
            {
                lblDetails.Text = "Select a solicitor to delete";
            }
        }

        /// <summary>
        /// Opens the details form for the single selected row. The list allows only one selection.
        /// </summary>
        public void EditSolicitor()
        {
            if (lvSolicitors.SelectedItems.Count == 1)
            {
                var contrHolder = new SolicitorDetailsForm(int.Parse(lvSolicitors.SelectedItems[0].Tag.ToString()));
                General.OpenFreeWindow(contrHolder);
            }
            else
            {
                lblDetails.Text = "Select a solicitor to edit";
            }
        }

        private void filterByComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!loading)
            {
                RefreshList(true);
                filterByComboBox.Focus();
            }
        }

        /// <summary>
        /// Every keystroke runs both the count and the page query. The caret is moved back to the
        /// end of the text after the refresh.
        /// </summary>
        private void tbWhere_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
            {
                RefreshList(true);
                tbWhere.Focus();
                tbWhere.Select(tbWhere.Text.Length, 0);
            }
        }

        private void cmbOrderBy_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!loading)
            {
                RefreshList(true);
                cmbOrderBy.Focus();
            }
        }

        /// <summary>
        /// The checkbox has three states, starting Indeterminate. Its state goes straight into both
        /// queries.
        /// </summary>
        private void chkActive_CheckStateChanged(object sender, EventArgs e)
        {
            if (!loading)
            {
                RefreshList(true);
                chkActive.Focus();
            }
        }

        #endregion

        #region Dispose

        /// <summary>
        /// Frees the designer's component container before the base form is disposed.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
                components.Dispose();
            base.Dispose(disposing);
        }

        #endregion

        #region Windows Forms

        private IContainer components;
        private Panel panel2;
        private Panel panel4;
        private Label labelShown;
        private Label label2;
        private Panel panel1;
        private Panel panel5;
        internal ImbaControls.kPanel pTop;
        internal Label lblDetails;
        internal Label lblTitle;
        internal ImbaControls.ListViewSortingEx lvSolicitors;
        internal ColumnHeader ColumnHeader16;
        internal ColumnHeader ColumnHeader1;
        internal ColumnHeader ColumnHeader2;
        private ColumnHeader columnHeader3;
        internal ColumnHeader ColumnHeader10;
        internal ColumnHeader ColumnHeader12;
        internal ColumnHeader ColumnHeader13;
        internal ColumnHeader ColumnHeader14;
        internal ColumnHeader ColumnHeader15;
        internal GroupBox GroupBox1;
        private TextBox tbWhere;
        private CheckBox chkActive;
        private ComboBox filterByComboBox;
        internal ComboBox cmbOrderBy;
        internal Label Label7;
        internal Label Label24;
        private PaginationControl.Paginare paginareSolicitors;

        /// <summary>
        /// Builds the layout and wires every change handler. The constructor must run this before
        /// setting the initial combo selections.
        /// </summary>
        private void InitializeComponent()
        {
            panel2 = new Panel();
            lvSolicitors = new ImbaControls.ListViewSortingEx();
            ColumnHeader16 = new ColumnHeader();
            ColumnHeader1 = new ColumnHeader();
            ColumnHeader2 = new ColumnHeader();
            columnHeader3 = new ColumnHeader();
            ColumnHeader10 = new ColumnHeader();
            ColumnHeader12 = new ColumnHeader();
            ColumnHeader13 = new ColumnHeader();
            ColumnHeader14 = new ColumnHeader();
            ColumnHeader15 = new ColumnHeader();
            panel4 = new Panel();
            labelShown = new Label();
            label2 = new Label();
            panel1 = new Panel();
            GroupBox1 = new GroupBox();
            tbWhere = new TextBox();
            chkActive = new CheckBox();
            filterByComboBox = new ComboBox();
            cmbOrderBy = new ComboBox();
            Label7 = new Label();
            Label24 = new Label();
            paginareSolicitors = new PaginationControl.Paginare();
            panel5 = new Panel();
            pTop = new ImbaControls.kPanel();
            lblDetails = new Label();
            lblTitle = new Label();
            panel2.SuspendLayout();
            panel4.SuspendLayout();
            panel1.SuspendLayout();
            GroupBox1.SuspendLayout();
            pTop.SuspendLayout();
            SuspendLayout();
            // 
            // panel2
            // 
            panel2.BackColor = Color.Transparent;
            panel2.Controls.Add(lvSolicitors);
            panel2.Dock = DockStyle.Fill;
            panel2.Location = new Point(5, 86);
            panel2.Name = "panel2";
            panel2.Padding = new Padding(6, 2, 6, 0);
            panel2.Size = new Size(949, 426);
            panel2.TabIndex = 665;
            // 
            // lvSolicitors
            // 
            lvSolicitors.AllowColumnReorder = true;
            lvSolicitors.BorderStyle = BorderStyle.None;
            lvSolicitors.Columns.AddRange(new[]
                                              {
                                                  ColumnHeader16,
                                                  ColumnHeader1,
                                                  ColumnHeader2,
                                                  columnHeader3,
                                                  ColumnHeader10,
                                                  ColumnHeader12,
                                                  ColumnHeader13,
                                                  ColumnHeader14,
                                                  ColumnHeader15
                                              });
            lvSolicitors.Dock = DockStyle.Fill;
            lvSolicitors.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, 0);
            lvSolicitors.FullRowSelect = true;
            lvSolicitors.GridLines = true;
            lvSolicitors.HideSelection = false;
            lvSolicitors.Location = new Point(6, 2);
            lvSolicitors.MultiSelect = false;
            lvSolicitors.Name = "lvSolicitors";
            lvSolicitors.Size = new Size(937, 424);
            lvSolicitors.TabIndex = 275;
            lvSolicitors.UseCompatibleStateImageBehavior = false;
            lvSolicitors.View = View.Details;
            lvSolicitors.DoubleClick += lvSolicitors_DoubleClick;
            lvSolicitors.ColumnClick += lvSolicitors_ColumnClick;
            // 
            // ColumnHeader16
            // 
            ColumnHeader16.Text = "#";
            ColumnHeader16.Width = 42;
            // 
            // ColumnHeader1
            // 
            ColumnHeader1.Text = "First Name";
            ColumnHeader1.Width = 125;
            // 
            // ColumnHeader2
            // 
            ColumnHeader2.Text = "Last Name";
            ColumnHeader2.Width = 131;
            // 
            // columnHeader3
            // 
            columnHeader3.Text = "SSN";
            columnHeader3.Width = 84;
            // 
            // ColumnHeader10
            // 
            ColumnHeader10.Text = "Address";
            ColumnHeader10.Width = 100;
            // 
            // ColumnHeader12
            // 
            ColumnHeader12.Text = "City";
            ColumnHeader12.Width = 70;
            // 
            // ColumnHeader13
            // 
            ColumnHeader13.Text = "State";
            ColumnHeader13.Width = 70;
            // 
            // ColumnHeader14
            // 
            ColumnHeader14.Text = "Zip";
            ColumnHeader14.Width = 70;
            // 
            // ColumnHeader15
            // 
            ColumnHeader15.Text = "Country";
            ColumnHeader15.Width = 70;
            // 
            // panel4
            // 
            panel4.Controls.Add(labelShown);
            panel4.Controls.Add(label2);
            panel4.Dock = DockStyle.Bottom;
            panel4.Location = new Point(5, 512);
            panel4.Name = "panel4";
            panel4.Padding = new Padding(0, 5, 8, 5);
            panel4.Size = new Size(949, 25);
            panel4.TabIndex = 666;
            // 
            // labelShown
            // 
            labelShown.AutoSize = true;
            labelShown.Location = new Point(93, 5);
            labelShown.Name = "labelShown";
            labelShown.Size = new Size(61, 13);
            labelShown.TabIndex = 522;
            labelShown.Text = "bottom shit";
            // 
            // label2
            // 
            label2.AutoSize = true;
            label2.Location = new Point(3, 5);
            label2.Name = "label2";
            label2.Size = new Size(84, 13);
            label2.TabIndex = 521;
            label2.Text = "Shown Solicitors";
            // 
            // panel1
            // 
            panel1.Controls.Add(GroupBox1);
            panel1.Controls.Add(paginareSolicitors);
            panel1.Dock = DockStyle.Top;
            panel1.Location = new Point(5, 48);
            panel1.Name = "panel1";
            panel1.Size = new Size(949, 38);
            panel1.TabIndex = 669;
            // 
            // GroupBox1
            // 
            GroupBox1.Controls.Add(tbWhere);
            GroupBox1.Controls.Add(chkActive);
            GroupBox1.Controls.Add(filterByComboBox);
            GroupBox1.Controls.Add(cmbOrderBy);
            GroupBox1.Controls.Add(Label7);
            GroupBox1.Controls.Add(Label24);
            GroupBox1.Location = new Point(6, 0);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(534, 36);
            GroupBox1.TabIndex = 571;
            GroupBox1.TabStop = false;
            // 
            // tbWhere
            // 
            tbWhere.Location = new Point(196, 11);
            tbWhere.Name = "tbWhere";
            tbWhere.Size = new Size(100, 21);
            tbWhere.TabIndex = 511;
            tbWhere.TextChanged += tbWhere_TextChanged;
            // 
            // chkActive
            // 
            chkActive.AutoSize = true;
            chkActive.Checked = true;
            chkActive.CheckState = CheckState.Indeterminate;
            chkActive.Location = new Point(443, 13);
            chkActive.Name = "chkActive";
            chkActive.Size = new Size(85, 17);
            chkActive.TabIndex = 510;
            chkActive.Text = "Show Active";
            chkActive.ThreeState = true;
            chkActive.UseVisualStyleBackColor = true;
            chkActive.CheckStateChanged += chkActive_CheckStateChanged;
            // 
            // filterByComboBox
            // 
            filterByComboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            filterByComboBox.FormattingEnabled = true;
            filterByComboBox.Items.AddRange(new object[]
                                                {
                                                    "First Name",
                                                    "Last Name",
                                                    "Social Security",
                                                    "Address",
                                                    "City",
                                                    "State",
                                                    "Zip",
                                                    "Country"
                                                });
            filterByComboBox.Location = new Point(69, 11);
            filterByComboBox.Name = "filterByComboBox";
            filterByComboBox.Size = new Size(121, 21);
            filterByComboBox.TabIndex = 509;
            filterByComboBox.SelectedIndexChanged += filterByComboBox_SelectedIndexChanged;
            // 
            // cmbOrderBy
            // 
            cmbOrderBy.DropDownStyle = ComboBoxStyle.DropDownList;
            cmbOrderBy.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, 0);
            cmbOrderBy.Items.AddRange(new object[]
                                          {
                                              "Id",
                                              "First Name",
                                              "Last Name",
                                              "Social Security",
                                              "Address",
                                              "City",
                                              "State",
                                              "Zip",
                                              "Country"
                                          });
            cmbOrderBy.Location = new Point(361, 12);
            cmbOrderBy.Name = "cmbOrderBy";
            cmbOrderBy.Size = new Size(72, 21);
            cmbOrderBy.TabIndex = 508;
            cmbOrderBy.SelectedIndexChanged += cmbOrderBy_SelectedIndexChanged;
            // 
            // Label7
            // 
            Label7.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, 0);
            Label7.Location = new Point(8, 10);
            Label7.Name = "Label7";
            Label7.Size = new Size(65, 17);
            Label7.TabIndex = 508;
            Label7.Text = "Filter BY:";
            Label7.TextAlign = ContentAlignment.BottomLeft;
            // 
            // Label24
            // 
            Label24.AutoSize = true;
            Label24.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, 0);
            Label24.Location = new Point(309, 14);
            Label24.Name = "Label24";
            Label24.Size = new Size(46, 13);
            Label24.TabIndex = 505;
            Label24.Text = "Sort by:";
            Label24.TextAlign = ContentAlignment.BottomLeft;
            // 
            // paginareSolicitors
            // 
            paginareSolicitors.AutoSize = true;
            paginareSolicitors.BackColor = Color.Transparent;
            paginareSolicitors.Location = new Point(546, 6);
            paginareSolicitors.MaximumSize = new Size(206, 24);
            paginareSolicitors.Name = "paginareSolicitors";
            paginareSolicitors.Size = new Size(206, 24);
            paginareSolicitors.TabIndex = 570;
            paginareSolicitors.PageChanged += paginareSolicitors_PageChanged;
            // 
            // panel5
            // 
            panel5.Dock = DockStyle.Top;
            panel5.Location = new Point(5, 40);
            panel5.Name = "panel5";
            panel5.Size = new Size(949, 8);
            panel5.TabIndex = 667;
            // 
            // pTop
            // 
            pTop.BackColor = Color.White;
            pTop.BorderColor = Color.White;
            pTop.ButtonLeft = 10F;
            pTop.ButtonRight = 20F;
            pTop.Controls.Add(lblDetails);
            pTop.Controls.Add(lblTitle);
            pTop.CornerFeather = 2;
            pTop.Dock = DockStyle.Top;
            pTop.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, 0);
            pTop.GradientLowerColorEnd = Color.White;
            pTop.ID = 0;
            pTop.IsLightning = false;
            pTop.Location = new Point(5, 5);
            pTop.Name = "pTop";
            pTop.Size = new Size(949, 35);
            pTop.TabIndex = 668;
            // 
            // lblDetails
            // 
            lblDetails.BackColor = Color.Transparent;
            lblDetails.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, 0);
            lblDetails.Location = new Point(182, 4);
            lblDetails.Name = "lblDetails";
            lblDetails.Size = new Size(376, 25);
            lblDetails.TabIndex = 237;
            // 
            // lblTitle
            // 
            lblTitle.BackColor = Color.Transparent;
            lblTitle.Font = new Font("Tahoma", 15.75F, FontStyle.Bold);
            lblTitle.Location = new Point(8, 5);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new Size(168, 24);
            lblTitle.TabIndex = 99;
            lblTitle.Text = "Solicitors List";
            // 
            // SolicitorsListForm
            // 
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            BackColor = Color.White;
            ClientSize = new Size(959, 537);
            Controls.Add(panel2);
            Controls.Add(panel4);
            Controls.Add(panel1);
            Controls.Add(panel5);
            Controls.Add(pTop);
            Font = new Font("Tahoma", 8.25F);
            ForeColor = Color.FromArgb(0, 66, 117);
            Name = "SolicitorsListForm";
            Padding = new Padding(5, 5, 5, 0);
            Text = "Solicitors List";
            panel2.ResumeLayout(false);
            panel4.ResumeLayout(false);
            panel4.PerformLayout();
            panel1.ResumeLayout(false);
            panel1.PerformLayout();
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            pTop.ResumeLayout(false);
            ResumeLayout(false);
        }

        #endregion
    }
}
