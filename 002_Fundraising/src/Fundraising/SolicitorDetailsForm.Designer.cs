using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using ImbaControls;

namespace Fundraising
{
    public partial class SolicitorDetailsForm: Form
    {
        private IContainer components;
        private Panel panel1;
        internal kPanel kPanel1;
        private FlowLayoutPanel flowLayoutPanel1;
        private kButton kSaveAndClose;
        private kButton kSaveAndNew;
        private kButton kDelete;
        private Panel panel7;
        private PictureBox pbTopLine;
        private Panel panel4;
        internal Label lblDetails;
        internal Label label25;
        internal Label label5;
        internal Label label4;
        private PictureBox pictureBox2;
        internal Label label3;
        internal TextBox LastNameTextBox;
        internal Label label13;
        internal Label label17;
        private PictureBox pictureBox1;
        internal Label label1;
        private CheckBox ActiveCheckBox;
        internal TextBox AddressTextBox;
        internal TextBox CityTextbox;
        internal Label label2;
        internal TextBox ZipTextBox;
        internal Label label6;
        internal TextBox CountryTextBox;
        internal Label label7;
        internal TextBox FirstNameTextBox;
        internal Label label8;
        internal TextBox StateTextBox;
        internal Label label9;
        private MaskedTextBox SsnTextBox;

        protected override void Dispose(bool disposing)
        {
            if ( disposing && components != null )
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager e = new System.ComponentModel.ComponentResourceManager(typeof(SolicitorDetailsForm));
            panel1 = new Panel();
            kPanel1 = new kPanel();
            flowLayoutPanel1 = new FlowLayoutPanel();
            kSaveAndClose = new kButton();
            kSaveAndNew = new kButton();
            kDelete = new kButton();
            panel7 = new Panel();
            pbTopLine = new PictureBox();
            panel4 = new Panel();
            lblDetails = new Label();
            label25 = new Label();
            label5 = new Label();
            label4 = new Label();
            pictureBox2 = new PictureBox();
            label3 = new Label();
            LastNameTextBox = new TextBox();
            label13 = new Label();
            label17 = new Label();
            pictureBox1 = new PictureBox();
            label1 = new Label();
            ActiveCheckBox = new CheckBox();
            AddressTextBox = new TextBox();
            CityTextbox = new TextBox();
            label2 = new Label();
            ZipTextBox = new TextBox();
            label6 = new Label();
            CountryTextBox = new TextBox();
            label7 = new Label();
            FirstNameTextBox = new TextBox();
            label8 = new Label();
            StateTextBox = new TextBox();
            label9 = new Label();
            SsnTextBox = new MaskedTextBox();
            panel1.SuspendLayout();
            kPanel1.SuspendLayout();
            flowLayoutPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(pbTopLine)).BeginInit();
            panel4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(pictureBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(pictureBox1)).BeginInit();
            SuspendLayout();
            // 
            // panel1
            // 
            panel1.BackColor = Color.Transparent;
            panel1.Controls.Add(kPanel1);
            panel1.Dock = DockStyle.Top;
            panel1.Location = new Point(0, 0);
            panel1.Name = "panel1";
            panel1.Padding = new System.Windows.Forms.Padding(8, 5, 8, 5);
            panel1.Size = new Size(405, 90);
            panel1.TabIndex = 735;
            // 
            // kPanel1
            // 
            kPanel1.BackColor = Color.White;
            kPanel1.BorderColor = System.Drawing.Color.FromArgb(225, 234, 245);
            kPanel1.ButtonLeft = 10f;
            kPanel1.ButtonRight = 20f;
            kPanel1.Controls.Add(flowLayoutPanel1);
            kPanel1.Controls.Add(panel7);
            kPanel1.Controls.Add(pbTopLine);
            kPanel1.Controls.Add(panel4);
            kPanel1.CornerFeather = 2;
            kPanel1.Dock = DockStyle.Fill;
            kPanel1.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            kPanel1.GradientLowerColorEnd = Color.White;
            kPanel1.GradientLowerColorStart = Color.White;
            kPanel1.GradientUpperColorEnd = Color.White;
            kPanel1.ID = 0;
            kPanel1.IsLightning = false;
            kPanel1.Location = new Point(8, 5);
            kPanel1.Name = "kPanel1";
            kPanel1.Padding = new System.Windows.Forms.Padding(6, 0, 6, 0);
            kPanel1.Size = new Size(389, 80);
            kPanel1.TabIndex = 664;
            // 
            // flowLayoutPanel1
            // 
            flowLayoutPanel1.BackColor = Color.Transparent;
            flowLayoutPanel1.Controls.Add(kSaveAndClose);
            flowLayoutPanel1.Controls.Add(kSaveAndNew);
            flowLayoutPanel1.Controls.Add(kDelete);
            flowLayoutPanel1.Dock = DockStyle.Fill;
            flowLayoutPanel1.Location = new Point(6, 39);
            flowLayoutPanel1.Name = "flowLayoutPanel1";
            flowLayoutPanel1.Size = new Size(377, 41);
            flowLayoutPanel1.TabIndex = 1;
            // 
            // kSaveAndClose
            // 
            kSaveAndClose.BackColor = Color.Transparent;
            kSaveAndClose.BorderColorInnerNormal = Color.LightYellow;
            kSaveAndClose.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
            kSaveAndClose.ButtonAlignement = TextAlignement.LEFT;
            kSaveAndClose.ButtonStyle = ImageDisplayStyle.ImageAndText;
            kSaveAndClose.CornerFeather = 1;
            kSaveAndClose.Font = new Font("Arial", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            kSaveAndClose.Image = (Bitmap)e.GetObject("kSaveAndClose.Image");
            kSaveAndClose.Location = new Point(3, 3);
            kSaveAndClose.Name = "kSaveAndClose";
            kSaveAndClose.Size = new Size(126, 36);
            kSaveAndClose.TabIndex = 0;
            kSaveAndClose.TextCtrl = "Save and close";
            kSaveAndClose.Click += kSaveAndClose_Click;
            // 
            // kSaveAndNew
            // 
            kSaveAndNew.BackColor = Color.Transparent;
            kSaveAndNew.BorderColorInnerNormal = Color.LightYellow;
            kSaveAndNew.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
            kSaveAndNew.ButtonAlignement = TextAlignement.LEFT;
            kSaveAndNew.ButtonStyle = ImageDisplayStyle.ImageAndText;
            kSaveAndNew.CornerFeather = 1;
            kSaveAndNew.Font = new Font("Arial", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            kSaveAndNew.Image = (Bitmap)e.GetObject("kSaveAndNew.Image");
            kSaveAndNew.Location = new Point(135, 3);
            kSaveAndNew.Name = "kSaveAndNew";
            kSaveAndNew.Size = new Size(121, 36);
            kSaveAndNew.TabIndex = 1;
            kSaveAndNew.TextCtrl = "Save and New";
            kSaveAndNew.Click += kSaveAndShow_Click;
            // 
            // kDelete
            // 
            kDelete.BackColor = Color.Transparent;
            kDelete.BorderColorInnerNormal = Color.LightYellow;
            kDelete.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
            kDelete.ButtonAlignement = TextAlignement.LEFT;
            kDelete.ButtonStyle = ImageDisplayStyle.ImageAndText;
            kDelete.CornerFeather = 1;
            kDelete.Font = new Font("Arial", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            kDelete.Image = (Bitmap)e.GetObject("kDelete.Image");
            kDelete.Location = new Point(262, 3);
            kDelete.Name = "kDelete";
            kDelete.Size = new Size(96, 36);
            kDelete.TabIndex = 2;
            kDelete.TextCtrl = "Delete";
            kDelete.Click += kDelete_Click;
            // 
            // panel7
            // 
            panel7.Dock = DockStyle.Top;
            panel7.Location = new Point(6, 38);
            panel7.Name = "panel7";
            panel7.Size = new Size(377, 1);
            panel7.TabIndex = 641;
            // 
            // pbTopLine
            // 
            pbTopLine.BackColor = Color.FromArgb(225, 234, 245);
            pbTopLine.Dock = DockStyle.Top;
            pbTopLine.Location = new Point(6, 37);
            pbTopLine.Name = "pbTopLine";
            pbTopLine.Size = new Size(377, 1);
            pbTopLine.TabIndex = 640;
            pbTopLine.TabStop = false;
            pbTopLine.Visible = false;
            // 
            // panel4
            // 
            panel4.BackColor = Color.Transparent;
            panel4.Controls.Add(lblDetails);
            panel4.Controls.Add(label25);
            panel4.Dock = DockStyle.Top;
            panel4.Location = new Point(6, 0);
            panel4.Name = "panel4";
            panel4.Size = new Size(377, 37);
            panel4.TabIndex = 0;
            // 
            // lblDetails
            // 
            lblDetails.BackColor = Color.Transparent;
            lblDetails.Dock = DockStyle.Fill;
            lblDetails.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            lblDetails.ForeColor = Color.DarkRed;
            lblDetails.Location = new Point(186, 0);
            lblDetails.Name = "lblDetails";
            lblDetails.Size = new Size(191, 37);
            lblDetails.TabIndex = 240;
            lblDetails.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label25
            // 
            label25.BackColor = Color.Transparent;
            label25.Dock = DockStyle.Left;
            label25.Font = new Font("Tahoma", 15.75f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(238)));
            label25.Location = new Point(0, 0);
            label25.Name = "label25";
            label25.Size = new Size(186, 37);
            label25.TabIndex = 239;
            label25.Text = "Solicitor Details";
            label25.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // label5
            // 
            label5.AutoSize = true;
            label5.BackColor = Color.Transparent;
            label5.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label5.Location = new Point(20, 356);
            label5.Name = "label5";
            label5.Size = new Size(44, 13);
            label5.TabIndex = 771;
            label5.Text = "Active :";
            // 
            // label4
            // 
            label4.AutoSize = true;
            label4.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label4.Location = new Point(20, 116);
            label4.Name = "label4";
            label4.Size = new Size(65, 13);
            label4.TabIndex = 770;
            label4.Text = "First Name :";
            label4.TextAlign = ContentAlignment.BottomLeft;
            // 
            // pictureBox2
            // 
            pictureBox2.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            pictureBox2.BackColor = Color.DarkSlateBlue;
            pictureBox2.Location = new Point(72, 207);
            pictureBox2.Name = "pictureBox2";
            pictureBox2.Size = new Size(325, 1);
            pictureBox2.TabIndex = 769;
            pictureBox2.TabStop = false;
            // 
            // label3
            // 
            label3.AutoSize = true;
            label3.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            label3.ForeColor = Color.DarkSlateBlue;
            label3.Location = new Point(5, 201);
            label3.Name = "label3";
            label3.Size = new Size(56, 13);
            label3.TabIndex = 768;
            label3.Text = "Personal";
            label3.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // LastNameTextBox
            // 
            LastNameTextBox.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            LastNameTextBox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            LastNameTextBox.ForeColor = SystemColors.WindowText;
            LastNameTextBox.Location = new Point(109, 143);
            LastNameTextBox.MaxLength = 50;
            LastNameTextBox.Name = "LastNameTextBox";
            LastNameTextBox.Size = new Size(288, 21);
            LastNameTextBox.TabIndex = 771;
            LastNameTextBox.TextChanged += textBoxLastName_TextChanged;
            // 
            // label13
            // 
            label13.AutoSize = true;
            label13.BackColor = Color.Transparent;
            label13.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label13.Location = new Point(20, 143);
            label13.Name = "label13";
            label13.Size = new Size(64, 13);
            label13.TabIndex = 766;
            label13.Text = "Last Name :";
            // 
            // label17
            // 
            label17.AutoSize = true;
            label17.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label17.Location = new Point(20, 224);
            label17.Name = "label17";
            label17.Size = new Size(53, 13);
            label17.TabIndex = 767;
            label17.Text = "Address :";
            label17.TextAlign = ContentAlignment.BottomLeft;
            // 
            // pictureBox1
            // 
            pictureBox1.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            pictureBox1.BackColor = Color.DarkSlateBlue;
            pictureBox1.Location = new Point(52, 100);
            pictureBox1.Name = "pictureBox1";
            pictureBox1.Size = new Size(345, 1);
            pictureBox1.TabIndex = 765;
            pictureBox1.TabStop = false;
            // 
            // label1
            // 
            label1.AutoSize = true;
            label1.Font = new Font("Tahoma", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            label1.ForeColor = Color.DarkSlateBlue;
            label1.Location = new Point(5, 93);
            label1.Name = "label1";
            label1.Size = new Size(39, 13);
            label1.TabIndex = 764;
            label1.Text = "Name";
            label1.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // ActiveCheckBox
            // 
            ActiveCheckBox.AutoSize = true;
            ActiveCheckBox.Checked = true;
            ActiveCheckBox.CheckState = CheckState.Checked;
            ActiveCheckBox.Font = new Font("Tahoma", 8.25f);
            ActiveCheckBox.Location = new Point(109, 356);
            ActiveCheckBox.Name = "ActiveCheckBox";
            ActiveCheckBox.Size = new Size(96, 17);
            ActiveCheckBox.TabIndex = 778;
            ActiveCheckBox.Text = "Active Solicitor";
            ActiveCheckBox.UseVisualStyleBackColor = true;
            ActiveCheckBox.CheckedChanged += ActiveCheckBox_CheckedChanged;
            // 
            // AddressTextBox
            // 
            AddressTextBox.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            AddressTextBox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            AddressTextBox.ForeColor = SystemColors.WindowText;
            AddressTextBox.Location = new Point(109, 221);
            AddressTextBox.MaxLength = 200;
            AddressTextBox.Name = "AddressTextBox";
            AddressTextBox.Size = new Size(288, 21);
            AddressTextBox.TabIndex = 773;
            AddressTextBox.TextChanged += AddressTextBox_TextChanged;
            // 
            // CityTextbox
            // 
            CityTextbox.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            CityTextbox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            CityTextbox.ForeColor = SystemColors.WindowText;
            CityTextbox.Location = new Point(109, 248);
            CityTextbox.MaxLength = 50;
            CityTextbox.Name = "CityTextbox";
            CityTextbox.Size = new Size(288, 21);
            CityTextbox.TabIndex = 774;
            CityTextbox.TextChanged += CityTextbox_TextChanged;
            // 
            // label2
            // 
            label2.AutoSize = true;
            label2.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label2.Location = new Point(20, 251);
            label2.Name = "label2";
            label2.Size = new Size(33, 13);
            label2.TabIndex = 774;
            label2.Text = "City :";
            label2.TextAlign = ContentAlignment.BottomLeft;
            // 
            // ZipTextBox
            // 
            ZipTextBox.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            ZipTextBox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            ZipTextBox.ForeColor = SystemColors.WindowText;
            ZipTextBox.Location = new Point(109, 302);
            ZipTextBox.MaxLength = 50;
            ZipTextBox.Name = "ZipTextBox";
            ZipTextBox.Size = new Size(288, 21);
            ZipTextBox.TabIndex = 776;
            ZipTextBox.TextChanged += ZipTextBox_TextChanged;
            // 
            // label6
            // 
            label6.AutoSize = true;
            label6.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label6.Location = new Point(20, 305);
            label6.Name = "label6";
            label6.Size = new Size(28, 13);
            label6.TabIndex = 776;
            label6.Text = "Zip :";
            label6.TextAlign = ContentAlignment.BottomLeft;
            // 
            // CountryTextBox
            // 
            CountryTextBox.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            CountryTextBox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            CountryTextBox.ForeColor = SystemColors.WindowText;
            CountryTextBox.Location = new Point(109, 329);
            CountryTextBox.MaxLength = 50;
            CountryTextBox.Name = "CountryTextBox";
            CountryTextBox.Size = new Size(288, 21);
            CountryTextBox.TabIndex = 777;
            CountryTextBox.TextChanged += CountryTextBox_TextChanged;
            // 
            // label7
            // 
            label7.AutoSize = true;
            label7.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label7.Location = new Point(20, 332);
            label7.Name = "label7";
            label7.Size = new Size(53, 13);
            label7.TabIndex = 778;
            label7.Text = "Country :";
            label7.TextAlign = ContentAlignment.BottomLeft;
            // 
            // FirstNameTextBox
            // 
            FirstNameTextBox.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            FirstNameTextBox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            FirstNameTextBox.ForeColor = SystemColors.WindowText;
            FirstNameTextBox.Location = new Point(109, 116);
            FirstNameTextBox.MaxLength = 50;
            FirstNameTextBox.Name = "FirstNameTextBox";
            FirstNameTextBox.Size = new Size(288, 21);
            FirstNameTextBox.TabIndex = 770;
            FirstNameTextBox.TextChanged += FirstNameTextBox_TextChanged;
            // 
            // label8
            // 
            label8.AutoSize = true;
            label8.BackColor = Color.Transparent;
            label8.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label8.Location = new Point(20, 173);
            label8.Name = "label8";
            label8.Size = new Size(83, 13);
            label8.TabIndex = 782;
            label8.Text = "Social Security :";
            // 
            // StateTextBox
            // 
            StateTextBox.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            StateTextBox.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            StateTextBox.ForeColor = SystemColors.WindowText;
            StateTextBox.Location = new Point(109, 275);
            StateTextBox.MaxLength = 50;
            StateTextBox.Name = "StateTextBox";
            StateTextBox.Size = new Size(288, 21);
            StateTextBox.TabIndex = 775;
            StateTextBox.TextChanged += StateTextBox_TextChanged;
            // 
            // label9
            // 
            label9.AutoSize = true;
            label9.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
            label9.Location = new Point(20, 278);
            label9.Name = "label9";
            label9.Size = new Size(40, 13);
            label9.TabIndex = 783;
            label9.Text = "State :";
            label9.TextAlign = ContentAlignment.BottomLeft;
            // 
            // SsnTextBox
            // 
            SsnTextBox.Culture = new System.Globalization.CultureInfo("");
            SsnTextBox.Location = new Point(109, 170);
            SsnTextBox.Mask = "000-00-0000";
            SsnTextBox.Name = "SsnTextBox";
            SsnTextBox.Size = new Size(288, 21);
            SsnTextBox.TabIndex = 784;
            SsnTextBox.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals;
            SsnTextBox.TextChanged += SsnTextBox_TextChanged;
            // 
            // SolicitorDetailsForm
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            BackColor = Color.White;
            ClientSize = new Size(405, 378);
            Controls.Add(SsnTextBox);
            Controls.Add(StateTextBox);
            Controls.Add(label9);
            Controls.Add(label8);
            Controls.Add(FirstNameTextBox);
            Controls.Add(CountryTextBox);
            Controls.Add(label7);
            Controls.Add(ZipTextBox);
            Controls.Add(label6);
            Controls.Add(CityTextbox);
            Controls.Add(label2);
            Controls.Add(AddressTextBox);
            Controls.Add(ActiveCheckBox);
            Controls.Add(label5);
            Controls.Add(label4);
            Controls.Add(pictureBox2);
            Controls.Add(label3);
            Controls.Add(LastNameTextBox);
            Controls.Add(label13);
            Controls.Add(label17);
            Controls.Add(pictureBox1);
            Controls.Add(label1);
            Controls.Add(panel1);
            Font = new Font("Tahoma", 8.25f);
            ForeColor = Color.FromArgb(0, 66, 117);
            Icon = (Icon)e.GetObject("$this.Icon");
            Name = "SolicitorDetailsForm";
            Text = "Solicitor Details";
            FormClosing += frmSolicitorDetails_FormClosing;
            panel1.ResumeLayout(false);
            kPanel1.ResumeLayout(false);
            flowLayoutPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(pbTopLine)).EndInit();
            panel4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(pictureBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(pictureBox1)).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
