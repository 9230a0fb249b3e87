/*
 * Adds, edits or deletes one occasion record tied to a donor. The constructor picks add or edit
 * mode through SetMode, which clears the inputs and, in edit mode, builds the record from its id
 * and copies its fields into the controls. Save copies the controls back onto the record, calls
 * Add or Update by mode, and then closes the form or resets it to a fresh add. A loading flag
 * mutes the change handlers while code fills the controls, so changesMade tracks only user edits,
 * and the closing handler uses it to decide whether to prompt.
 */
using Fundraising.BusinessLayer;
using Fundraising.Properties;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Fundraising
{
    public class DonorOccasionsForm : Form
    {
        /// <summary>
        /// Add or Edit: decides whether Save inserts or updates and whether the Delete button is
        /// enabled.
        /// </summary>
        private Fundraising.Mode mode;

        private DonorOccasion donorOccasion;

        /// <summary>
        /// Id of the record to load in edit mode; Save and New sets it back to 0.
        /// </summary>
        private int donorOccasionId;

        private Donor donor;

        /// <summary>
        /// Set by the input handlers outside loading and cleared after a successful save or delete;
        /// the closing prompt appears only while it is true.
        /// </summary>
        private bool changesMade;

        private IContainer components;

        internal TextBox DescriptionTextBox;

        internal Label label7;

        internal Label label6;

        private PictureBox pictureBox1;

        internal Label label1;

        internal Label label10;

        internal Label DetailsLabel;

        internal Label label8;

        private Panel panel1;

        internal ImbaControls.kPanel kPanel1;

        private FlowLayoutPanel flowLayoutPanel1;

        private ImbaControls.kButton kSaveAndClose;

        private ImbaControls.kButton kSaveAndNew;

        private ImbaControls.kButton kDelete;

        private Panel panel7;

        private PictureBox pbTopLine;

        private Panel panel4;

        internal Label label25;

        internal TextBox NameTextBox;

        private DateTimePicker DateDTP;

        private ComboBox TypeCombBox;

        /// <summary>
        /// Starts true and is held true while ClearAll and FillAll write the controls, so the
        /// change events they raise do not mark the form as edited.
        /// </summary>
        private bool loading = true;

        public DonorOccasionsForm(Donor donor)
        {
            this.InitializeComponent();
            this.donor = donor;
            this.SetMode(Mode.Add);
        }

        public DonorOccasionsForm(Donor donor, int donorOccasionId)
        {
            this.InitializeComponent();
            // The id must be stored before SetMode, which reads it to build the record.
            this.donorOccasionId = donorOccasionId;
            this.donor = donor;
            this.SetMode(Mode.Edit);
        }

        private void DonorOccasionsForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (this.changesMade)
            {
                DialogResult dialogResult =
                    MessageBox.Show("Do you want to save the changes", Settings.Default.ApplicationName,
                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation);
                // Yes saves and closes, No falls through and lets the close go on without saving,
                // and Cancel keeps the form open, as does a save that fails.
                if (dialogResult == DialogResult.Yes)
                {
                    // On success Save clears changesMade before calling Close, so the nested
                    // closing event passes without a second prompt.
                    this.Save(true, false);
                    if (this.changesMade)
                        e.Cancel = true;
                    return;
                }
                if (dialogResult == DialogResult.Cancel)
                {
                    e.Cancel = true;
                }
            }
        }

        public void SetMode(Mode mode)
        {
            this.mode = mode;
            // Runs on both paths, so add mode starts with empty inputs and edit mode fills over a
            // blank form.
            this.ClearAll();
            if (mode == Mode.Add)
            {
                this.kDelete.Enabled = false;
                this.donorOccasion = new DonorOccasion();
                return;
            }
            this.kDelete.Enabled = true;
            // The record for the stored id is built here, before FillAll copies its fields into
            // the controls.
            this.donorOccasion = new DonorOccasion(this.donorOccasionId);
            this.FillAll();
        }

        public void ClearAll()
        {
            this.loading = true;
            Cursor.Current = Cursors.WaitCursor;
            {
                this.DetailsLabel.Text = "";
                this.NameTextBox.Text = "";
                this.DateDTP.ResetText();
                this.TypeCombBox.Text = "";
                this.DescriptionTextBox.Text = "";
            }
            Cursor.Current = Cursors.Default;
            this.loading = false;
        }

        public void FillAll()
        {
            this.loading = true;
            Cursor.Current = Cursors.WaitCursor;
            {
                this.DetailsLabel.Text = "";
                this.NameTextBox.Text = this.donorOccasion.Name;
                this.DateDTP.Value = this.donorOccasion.Date;
                this.TypeCombBox.Text = this.donorOccasion.Type;
                this.DescriptionTextBox.Text = this.donorOccasion.Description;
            }
            Cursor.Current = Cursors.Default;
            this.loading = false;
        }

        private void Save(bool close, bool showNew)
        {
            // Every field is copied on each save, so an update writes all of them whether or not
            // they were edited.
            this.donorOccasion.DonorId = this.donor.DonorId;
            this.donorOccasion.Name = this.NameTextBox.Text;
            this.donorOccasion.Date = this.DateDTP.Value;
            this.donorOccasion.Type = this.TypeCombBox.Text;
            this.donorOccasion.Description = this.DescriptionTextBox.Text;
            if (this.mode == Mode.Add)
            {
                if (this.donorOccasion.Add())
                {
                    this.changesMade = false;
                    if (close)
                    {
                        // The method goes on after Close, but the two button handlers never set
                        // close and showNew together, so only one branch acts.
                        base.Close();
                    }
                    if (showNew)
                    {
                        // Zeroing the id and switching to Add gives a new record, so the next save
                        // inserts instead of updating the one just saved.
                        this.donorOccasionId = 0;
                        this.SetMode(Mode.Add);
                        return;
                    }
                }
                else
                {
                    // On failure changesMade keeps its value and the form stays open with the
                    // message in the header label.
                    this.DetailsLabel.Text = "Donor Occasion Add Error!";
                    return;
                }
            }
            else if (this.donorOccasion.Update())
            {
                this.changesMade = false;
                if (close)
                {
                    base.Close();
                }
                if (showNew)
                {
                    this.donorOccasionId = 0;
                    this.SetMode(Mode.Add);
                    return;
                }
            }
            else
            {
                this.DetailsLabel.Text = "Donor Occasion Update Error!";
            }
        }

        private void Delete()
        {
            if (this.donorOccasion.Delete())
            {
                // Cleared before Close so the closing handler does not offer to save a record that
                // was just deleted.
                this.changesMade = false;
                base.Close();
                return;
            }
            this.DetailsLabel.Text = "Donor Occasion Delete Error!";
        }

        private void kSaveAndClose_Click(object sender, EventArgs e)
        {
            this.Save(true, false);
        }

        private void kSaveAndNew_Click(object sender, EventArgs e)
        {
            this.Save(false, true);
        }

        private void kDelete_Click(object sender, EventArgs e)
        {
            this.Delete();
        }

        private void NameTextBox_TextChanged(object sender, EventArgs e)
        {
            // The four input handlers share this pattern: only changes made outside a fill count
            // as edits.
            if (!this.loading)
            {
                this.changesMade = true;
            }
        }

        private void DateDTP_ValueChanged(object sender, EventArgs e)
        {
            if (!this.loading)
            {
                this.changesMade = true;
            }
        }

        /// <summary>
        /// Only a change of selected item sets the flag, so typing free text into the combo box
        /// does not mark the form as changed.
        /// </summary>
        private void TypeCombBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!this.loading)
            {
                this.changesMade = true;
            }
        }

        private void DescriptionTextBox_TextChanged(object sender, EventArgs e)
        {
            if (!this.loading)
            {
                this.changesMade = true;
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && this.components != null)
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds a header panel with the title, status label and three buttons above the four
        /// inputs and their labels, and wires the click, change and closing handlers.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(DonorOccasionsForm));
            this.DescriptionTextBox = new TextBox();
            this.label7 = new Label();
            this.label6 = new Label();
            this.label1 = new Label();
            this.label10 = new Label();
            this.DetailsLabel = new Label();
            this.label8 = new Label();
            this.panel1 = new Panel();
            this.kPanel1 = new ImbaControls.kPanel();
            this.flowLayoutPanel1 = new FlowLayoutPanel();
            this.kSaveAndClose = new ImbaControls.kButton();
            this.kSaveAndNew = new ImbaControls.kButton();
            this.kDelete = new ImbaControls.kButton();
            this.panel7 = new Panel();
            this.pbTopLine = new PictureBox();
            this.panel4 = new Panel();
            this.label25 = new Label();
            this.NameTextBox = new TextBox();
            this.DateDTP = new DateTimePicker();
            this.TypeCombBox = new ComboBox();
            this.pictureBox1 = new PictureBox();
            this.panel1.SuspendLayout();
            this.kPanel1.SuspendLayout();
            this.flowLayoutPanel1.SuspendLayout();
            ((ISupportInitialize)this.pbTopLine).BeginInit();
            this.panel4.SuspendLayout();
            ((ISupportInitialize)this.pictureBox1).BeginInit();
            base.SuspendLayout();
            this.DescriptionTextBox.Anchor = (AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right);
            this.DescriptionTextBox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.DescriptionTextBox.ForeColor = SystemColors.WindowText;
            this.DescriptionTextBox.Location = new Point(88, 195);
            this.DescriptionTextBox.MaxLength = 2000;
            this.DescriptionTextBox.Multiline = true;
            this.DescriptionTextBox.Name = "DescriptionTextBox";
            this.DescriptionTextBox.ScrollBars = ScrollBars.Vertical;
            this.DescriptionTextBox.Size = new Size(299, 85);
            this.DescriptionTextBox.TabIndex = 3;
            this.DescriptionTextBox.TextChanged += new EventHandler(this.DescriptionTextBox_TextChanged);
            this.label7.AutoSize = true;
            this.label7.BackColor = Color.Transparent;
            this.label7.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.label7.Location = new Point(16, 143);
            this.label7.Name = "label7";
            this.label7.Size = new Size(37, 13);
            this.label7.TabIndex = 777;
            this.label7.Text = "Date :";
            this.label6.AutoSize = true;
            this.label6.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.label6.Location = new Point(15, 116);
            this.label6.Name = "label6";
            this.label6.Size = new Size(41, 13);
            this.label6.TabIndex = 774;
            this.label6.Text = "Name :";
            this.label6.TextAlign = ContentAlignment.BottomLeft;
            this.label1.AutoSize = true;
            this.label1.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
            this.label1.ForeColor = Color.DarkSlateBlue;
            this.label1.Location = new Point(2, 98);
            this.label1.Name = "label1";
            this.label1.Size = new Size(57, 13);
            this.label1.TabIndex = 772;
            this.label1.Text = "Occasion";
            this.label1.TextAlign = ContentAlignment.MiddleLeft;
            this.label10.AutoSize = true;
            this.label10.BackColor = Color.Transparent;
            this.label10.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.label10.Location = new Point(16, 197);
            this.label10.Name = "label10";
            this.label10.Size = new Size(67, 13);
            this.label10.TabIndex = 783;
            this.label10.Text = "Description :";
            this.DetailsLabel.BackColor = Color.Transparent;
            this.DetailsLabel.Dock = DockStyle.Fill;
            this.DetailsLabel.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.DetailsLabel.ForeColor = Color.DarkRed;
            this.DetailsLabel.Location = new Point(109, 0);
            this.DetailsLabel.Name = "DetailsLabel";
            this.DetailsLabel.Size = new Size(253, 37);
            this.DetailsLabel.TabIndex = 240;
            this.DetailsLabel.TextAlign = ContentAlignment.MiddleCenter;
            this.label8.AutoSize = true;
            this.label8.BackColor = Color.Transparent;
            this.label8.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.label8.Location = new Point(15, 169);
            this.label8.Name = "label8";
            this.label8.Size = new Size(38, 13);
            this.label8.TabIndex = 778;
            this.label8.Text = "Type :";
            this.panel1.BackColor = Color.Transparent;
            this.panel1.Controls.Add(this.kPanel1);
            this.panel1.Dock = DockStyle.Top;
            this.panel1.Location = new Point(5, 5);
            this.panel1.Name = "panel1";
            this.panel1.Padding = new Padding(8, 5, 8, 5);
            this.panel1.Size = new Size(390, 90);
            this.panel1.TabIndex = 771;
            this.kPanel1.BackColor = Color.White;
            this.kPanel1.BorderColor = Color.FromArgb(225, 234, 245);
            this.kPanel1.ButtonLeft = 10f;
            this.kPanel1.ButtonRight = 20f;
            this.kPanel1.Controls.Add(this.flowLayoutPanel1);
            this.kPanel1.Controls.Add(this.panel7);
            this.kPanel1.Controls.Add(this.pbTopLine);
            this.kPanel1.Controls.Add(this.panel4);
            this.kPanel1.CornerFeather = 2;
            this.kPanel1.Dock = DockStyle.Fill;
            this.kPanel1.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.kPanel1.GradientLowerColorEnd = Color.White;
            this.kPanel1.GradientLowerColorStart = Color.White;
            this.kPanel1.GradientUpperColorEnd = Color.White;
            this.kPanel1.ID = 0;
            this.kPanel1.IsLightning = false;
            this.kPanel1.Location = new Point(8, 5);
            this.kPanel1.Name = "kPanel1";
            this.kPanel1.Padding = new Padding(6, 0, 6, 0);
            this.kPanel1.Size = new Size(374, 80);
            this.kPanel1.TabIndex = 664;
            this.flowLayoutPanel1.BackColor = Color.Transparent;
            this.flowLayoutPanel1.Controls.Add(this.kSaveAndClose);
            this.flowLayoutPanel1.Controls.Add(this.kSaveAndNew);
            this.flowLayoutPanel1.Controls.Add(this.kDelete);
            this.flowLayoutPanel1.Dock = DockStyle.Fill;
            this.flowLayoutPanel1.Location = new Point(6, 39);
            this.flowLayoutPanel1.Name = "flowLayoutPanel1";
            this.flowLayoutPanel1.Size = new Size(362, 41);
            this.flowLayoutPanel1.TabIndex = 1;
            this.kSaveAndClose.BackColor = Color.Transparent;
            this.kSaveAndClose.BorderColorInnerNormal = Color.LightYellow;
            this.kSaveAndClose.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
            this.kSaveAndClose.ButtonAlignement = ImbaControls.TextAlignement.LEFT;
            this.kSaveAndClose.ButtonStyle = ImbaControls.ImageDisplayStyle.ImageOnLeft;
            this.kSaveAndClose.CornerFeather = 1;
            this.kSaveAndClose.Font = new Font("Arial", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.kSaveAndClose.Image = (Bitmap)resources.GetObject("kSaveAndClose.Image");
            this.kSaveAndClose.Location = new Point(3, 3);
            this.kSaveAndClose.Name = "kSaveAndClose";
            this.kSaveAndClose.Size = new Size(126, 36);
            this.kSaveAndClose.TabIndex = 0;
            this.kSaveAndClose.TextCtrl = "Save and Close";
            this.kSaveAndClose.Click += new EventHandler(this.kSaveAndClose_Click);
            this.kSaveAndNew.BackColor = Color.Transparent;
            this.kSaveAndNew.BorderColorInnerNormal = Color.LightYellow;
            this.kSaveAndNew.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
            this.kSaveAndNew.ButtonAlignement = ImbaControls.TextAlignement.LEFT;
            this.kSaveAndNew.ButtonStyle = ImbaControls.ImageDisplayStyle.ImageOnLeft;
            this.kSaveAndNew.CornerFeather = 1;
            this.kSaveAndNew.Font = new Font("Arial", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.kSaveAndNew.Image = (Bitmap)resources.GetObject("kSaveAndNew.Image");
            this.kSaveAndNew.Location = new Point(135, 3);
            this.kSaveAndNew.Name = "kSaveAndNew";
            this.kSaveAndNew.Size = new Size(121, 36);
            this.kSaveAndNew.TabIndex = 1;
            this.kSaveAndNew.TextCtrl = "Save and New";
            this.kSaveAndNew.Click += new EventHandler(this.kSaveAndNew_Click);
            this.kDelete.BackColor = Color.Transparent;
            this.kDelete.BorderColorInnerNormal = Color.LightYellow;
            this.kDelete.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
            this.kDelete.ButtonAlignement = ImbaControls.TextAlignement.LEFT;
            this.kDelete.ButtonStyle = ImbaControls.ImageDisplayStyle.ImageOnLeft;
            this.kDelete.CornerFeather = 1;
            this.kDelete.Font = new Font("Arial", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.kDelete.Image = (Bitmap)resources.GetObject("kDelete.Image");
            this.kDelete.Location = new Point(262, 3);
            this.kDelete.Name = "kDelete";
            this.kDelete.Size = new Size(96, 36);
            this.kDelete.TabIndex = 2;
            this.kDelete.TextCtrl = "Delete";
            this.kDelete.Click += new EventHandler(this.kDelete_Click);
            this.panel7.Dock = DockStyle.Top;
            this.panel7.Location = new Point(6, 38);
            this.panel7.Name = "panel7";
            this.panel7.Size = new Size(362, 1);
            this.panel7.TabIndex = 641;
            this.pbTopLine.BackColor = Color.FromArgb(225, 234, 245);
            this.pbTopLine.Dock = DockStyle.Top;
            this.pbTopLine.Location = new Point(6, 37);
            this.pbTopLine.Name = "pbTopLine";
            this.pbTopLine.Size = new Size(362, 1);
            this.pbTopLine.TabIndex = 640;
            this.pbTopLine.TabStop = false;
            this.pbTopLine.Visible = false;
            this.panel4.BackColor = Color.Transparent;
            this.panel4.Controls.Add(this.DetailsLabel);
            this.panel4.Controls.Add(this.label25);
            this.panel4.Dock = DockStyle.Top;
            this.panel4.Location = new Point(6, 0);
            this.panel4.Name = "panel4";
            this.panel4.Size = new Size(362, 37);
            this.panel4.TabIndex = 0;
            this.label25.BackColor = Color.Transparent;
            this.label25.Dock = DockStyle.Left;
            this.label25.Font = new Font("Tahoma", 15.75f, FontStyle.Bold, GraphicsUnit.Point, 238);
            this.label25.Location = new Point(0, 0);
            this.label25.Name = "label25";
            this.label25.Size = new Size(109, 37);
            this.label25.TabIndex = 239;
            this.label25.Text = "Occasion";
            this.label25.TextAlign = ContentAlignment.MiddleLeft;
            this.NameTextBox.Anchor = (AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right);
            this.NameTextBox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 238);
            this.NameTextBox.ForeColor = SystemColors.WindowText;
            this.NameTextBox.Location = new Point(88, 114);
            this.NameTextBox.MaxLength = 50;
            this.NameTextBox.Name = "NameTextBox";
            this.NameTextBox.Size = new Size(299, 21);
            this.NameTextBox.TabIndex = 0;
            this.NameTextBox.TextChanged += new EventHandler(this.NameTextBox_TextChanged);
            this.DateDTP.Anchor = (AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right);
            this.DateDTP.Location = new Point(88, 141);
            this.DateDTP.Name = "DateDTP";
            this.DateDTP.Size = new Size(299, 21);
            this.DateDTP.TabIndex = 1;
            this.DateDTP.ValueChanged += new EventHandler(this.DateDTP_ValueChanged);
            this.TypeCombBox.Anchor = (AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right);
            this.TypeCombBox.FormattingEnabled = true;
            this.TypeCombBox.Items.AddRange(new object[]
            {
                "Birthdate",
                "Salary Day",
                "Rent Payment",
                "Other"
            });
            this.TypeCombBox.Location = new Point(88, 168);
            this.TypeCombBox.MaxLength = 50;
            this.TypeCombBox.Name = "TypeCombBox";
            this.TypeCombBox.Size = new Size(299, 21);
            this.TypeCombBox.TabIndex = 2;
            this.TypeCombBox.SelectedIndexChanged += new EventHandler(this.TypeCombBox_SelectedIndexChanged);
            this.pictureBox1.Anchor = (AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right);
            this.pictureBox1.BackColor = Color.DarkSlateBlue;
            this.pictureBox1.Location = new Point(65, 105);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new Size(322, 1);
            this.pictureBox1.TabIndex = 773;
            this.pictureBox1.TabStop = false;
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.White;
            base.ClientSize = new Size(400, 298);
            base.Controls.Add(this.TypeCombBox);
            base.Controls.Add(this.DateDTP);
            base.Controls.Add(this.NameTextBox);
            base.Controls.Add(this.DescriptionTextBox);
            base.Controls.Add(this.label7);
            base.Controls.Add(this.label6);
            base.Controls.Add(this.pictureBox1);
            base.Controls.Add(this.label1);
            base.Controls.Add(this.label10);
            base.Controls.Add(this.label8);
            base.Controls.Add(this.panel1);
            this.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            this.ForeColor = Color.FromArgb(0, 66, 117);
            base.FormBorderStyle = FormBorderStyle.FixedSingle;
            base.MaximizeBox = false;
            base.MinimizeBox = false;
            base.Name = "DonorOccasionsForm";
            base.Padding = new Padding(5, 5, 5, 0);
            base.ShowIcon = false;
            this.Text = "DonorOccasions";
            base.FormClosing += new FormClosingEventHandler(this.DonorOccasionsForm_FormClosing);
            this.panel1.ResumeLayout(false);
            this.kPanel1.ResumeLayout(false);
            this.flowLayoutPanel1.ResumeLayout(false);
            ((ISupportInitialize)this.pbTopLine).EndInit();
            this.panel4.ResumeLayout(false);
            ((ISupportInitialize)this.pictureBox1).EndInit();
            base.ResumeLayout(false);
            base.PerformLayout();
        }
    }
}
