namespace Fundraising
{
    partial class ImportPledgesForm
    {
        private System.ComponentModel.IContainer components;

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
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ImportPledgesForm));
            this.panel1 = new System.Windows.Forms.Panel();
            this.kPanel1 = new ImbaControls.kPanel();
            this.flowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
            this.OpenFileButton = new ImbaControls.kButton();
            this.ImportButton = new ImbaControls.kButton();
            this.pictureBox7 = new System.Windows.Forms.PictureBox();
            this.panel7 = new System.Windows.Forms.Panel();
            this.pbTopLine = new System.Windows.Forms.PictureBox();
            this.panel4 = new System.Windows.Forms.Panel();
            this.DetailsLabel = new System.Windows.Forms.Label();
            this.label25 = new System.Windows.Forms.Label();
            this.panel2 = new System.Windows.Forms.Panel();
            this.PreviewDataGrid = new System.Windows.Forms.DataGridView();
            this.pictureBox2 = new System.Windows.Forms.PictureBox();
            this.label5 = new System.Windows.Forms.Label();
            this.DataGridLabel = new System.Windows.Forms.Label();
            this.SeparatorComboBox = new System.Windows.Forms.ComboBox();
            this.label4 = new System.Windows.Forms.Label();
            this.StrongValidationCheckBox = new System.Windows.Forms.CheckBox();
            this.FirstRowCheckBox = new System.Windows.Forms.CheckBox();
            this.FileTextBox = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.label1 = new System.Windows.Forms.Label();
            this.RemoveLinkButton = new ImbaControls.kButton();
            this.label9 = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.AddLinkButton = new ImbaControls.kButton();
            this.label6 = new System.Windows.Forms.Label();
            this.RelationshipColumnTextBox = new System.Windows.Forms.TextBox();
            this.DatabaseColumnTextBox = new System.Windows.Forms.TextBox();
            this.FileColumnTextBox = new System.Windows.Forms.TextBox();
            this.RelationshipListView = new System.Windows.Forms.ListView();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.DatabaseListView = new System.Windows.Forms.ListView();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.FileListView = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.pictureBox3 = new System.Windows.Forms.PictureBox();
            this.label2 = new System.Windows.Forms.Label();
            this.openFileDialog = new System.Windows.Forms.OpenFileDialog();
            this.bindingSource = new System.Windows.Forms.BindingSource(this.components);
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.panel3 = new System.Windows.Forms.Panel();
            this.panel1.SuspendLayout();
            this.kPanel1.SuspendLayout();
            this.flowLayoutPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbTopLine)).BeginInit();
            this.panel4.SuspendLayout();
            this.panel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PreviewDataGrid)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bindingSource)).BeginInit();
            this.panel3.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.Color.Transparent;
            this.panel1.Controls.Add(this.kPanel1);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel1.Location = new System.Drawing.Point(5, 5);
            this.panel1.Name = "panel1";
            this.panel1.Padding = new System.Windows.Forms.Padding(8, 5, 8, 5);
            this.panel1.Size = new System.Drawing.Size(862, 90);
            this.panel1.TabIndex = 712;
            // 
            // kPanel1
            // 
            this.kPanel1.BackColor = System.Drawing.Color.White;
            this.kPanel1.BorderColor = System.Drawing.Color.FromArgb(225, 234, 245);
            this.kPanel1.ButtonLeft = 10F;
            this.kPanel1.ButtonRight = 20F;
            this.kPanel1.Controls.Add(this.flowLayoutPanel1);
            this.kPanel1.Controls.Add(this.panel7);
            this.kPanel1.Controls.Add(this.pbTopLine);
            this.kPanel1.Controls.Add(this.panel4);
            this.kPanel1.CornerFeather = 2;
            this.kPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.kPanel1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.kPanel1.GradientLowerColorEnd = System.Drawing.Color.White;
            this.kPanel1.GradientLowerColorStart = System.Drawing.Color.White;
            this.kPanel1.GradientUpperColorEnd = System.Drawing.Color.White;
            this.kPanel1.ID = 0;
            this.kPanel1.IsLightning = false;
            this.kPanel1.Location = new System.Drawing.Point(8, 5);
            this.kPanel1.Name = "kPanel1";
            this.kPanel1.Padding = new System.Windows.Forms.Padding(6, 0, 6, 0);
            this.kPanel1.Size = new System.Drawing.Size(846, 80);
            this.kPanel1.TabIndex = 664;
            // 
            // flowLayoutPanel1
            // 
            this.flowLayoutPanel1.BackColor = System.Drawing.Color.Transparent;
            this.flowLayoutPanel1.Controls.Add(this.OpenFileButton);
            this.flowLayoutPanel1.Controls.Add(this.ImportButton);
            this.flowLayoutPanel1.Controls.Add(this.pictureBox7);
            this.flowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.flowLayoutPanel1.Location = new System.Drawing.Point(6, 39);
            this.flowLayoutPanel1.Name = "flowLayoutPanel1";
            this.flowLayoutPanel1.Size = new System.Drawing.Size(834, 41);
            this.flowLayoutPanel1.TabIndex = 1;
            // 
            // OpenFileButton
            // 
            this.OpenFileButton.BackColor = System.Drawing.Color.Transparent;
            this.OpenFileButton.BorderColorInnerNormal = System.Drawing.Color.LightYellow;
            this.OpenFileButton.BorderColorOuterNormal = System.Drawing.Color.FromArgb(219, 206, 153);
            this.OpenFileButton.ButtonAlignement = ImbaControls.TextAlignement.Left;
            this.OpenFileButton.ButtonStyle = ImbaControls.ImageDisplayStyle.ImageBeforeText;
            this.OpenFileButton.CornerFeather = 1;
            this.OpenFileButton.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 238);
            this.OpenFileButton.Image = (System.Drawing.Bitmap)resources.GetObject("OpenFileButton.Image");
            this.OpenFileButton.Location = new System.Drawing.Point(3, 3);
            this.OpenFileButton.Name = "OpenFileButton";
            this.OpenFileButton.Size = new System.Drawing.Size(138, 36);
            this.OpenFileButton.TabIndex = 648;
            this.OpenFileButton.TextCtrl = "Open Import File";
            this.OpenFileButton.Click += new System.EventHandler(this.OpenFileButton_Click);
            // 
            // ImportButton
            // 
            this.ImportButton.BackColor = System.Drawing.Color.Transparent;
            this.ImportButton.BorderColorInnerNormal = System.Drawing.Color.LightYellow;
            this.ImportButton.BorderColorOuterNormal = System.Drawing.Color.FromArgb(219, 206, 153);
            this.ImportButton.ButtonAlignement = ImbaControls.TextAlignement.Left;
            this.ImportButton.ButtonStyle = ImbaControls.ImageDisplayStyle.ImageBeforeText;
            this.ImportButton.CornerFeather = 1;
            this.ImportButton.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 238);
            this.ImportButton.Image = (System.Drawing.Bitmap)resources.GetObject("ImportButton.Image");
            this.ImportButton.Location = new System.Drawing.Point(147, 3);
            this.ImportButton.Name = "ImportButton";
            this.ImportButton.Size = new System.Drawing.Size(100, 36);
            this.ImportButton.TabIndex = 647;
            this.ImportButton.TextCtrl = "Import";
            this.ImportButton.Click += new System.EventHandler(this.ImportButton_Click);
            // 
            // pictureBox7
            // 
            this.pictureBox7.BackColor = System.Drawing.Color.FromArgb(225, 234, 245);
            this.pictureBox7.Location = new System.Drawing.Point(253, 3);
            this.pictureBox7.Name = "pictureBox7";
            this.pictureBox7.Size = new System.Drawing.Size(1, 32);
            this.pictureBox7.TabIndex = 641;
            this.pictureBox7.TabStop = false;
            // 
            // panel7
            // 
            this.panel7.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel7.Location = new System.Drawing.Point(6, 38);
            this.panel7.Name = "panel7";
            this.panel7.Size = new System.Drawing.Size(834, 1);
            this.panel7.TabIndex = 641;
            // 
            // pbTopLine
            // 
            this.pbTopLine.BackColor = System.Drawing.Color.FromArgb(225, 234, 245);
            this.pbTopLine.Dock = System.Windows.Forms.DockStyle.Top;
            this.pbTopLine.Location = new System.Drawing.Point(6, 37);
            this.pbTopLine.Name = "pbTopLine";
            this.pbTopLine.Size = new System.Drawing.Size(834, 1);
            this.pbTopLine.TabIndex = 640;
            this.pbTopLine.TabStop = false;
            this.pbTopLine.Visible = false;
            // 
            // panel4
            // 
            this.panel4.BackColor = System.Drawing.Color.Transparent;
            this.panel4.Controls.Add(this.DetailsLabel);
            this.panel4.Controls.Add(this.label25);
            this.panel4.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel4.Location = new System.Drawing.Point(6, 0);
            this.panel4.Name = "panel4";
            this.panel4.Size = new System.Drawing.Size(834, 37);
            this.panel4.TabIndex = 0;
            // 
            // DetailsLabel
            // 
            this.DetailsLabel.BackColor = System.Drawing.Color.Transparent;
            this.DetailsLabel.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DetailsLabel.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.DetailsLabel.ForeColor = System.Drawing.Color.DarkRed;
            this.DetailsLabel.Location = new System.Drawing.Point(180, 0);
            this.DetailsLabel.Name = "DetailsLabel";
            this.DetailsLabel.Size = new System.Drawing.Size(654, 37);
            this.DetailsLabel.TabIndex = 240;
            this.DetailsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // label25
            // 
            this.label25.BackColor = System.Drawing.Color.Transparent;
            this.label25.Dock = System.Windows.Forms.DockStyle.Left;
            this.label25.Font = new System.Drawing.Font("Tahoma", 15.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 238);
            this.label25.Location = new System.Drawing.Point(0, 0);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(180, 37);
            this.label25.TabIndex = 239;
            this.label25.Text = "Import Pledges";
            this.label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // panel2
            // 
            this.panel2.Controls.Add(this.PreviewDataGrid);
            this.panel2.Controls.Add(this.pictureBox2);
            this.panel2.Controls.Add(this.label5);
            this.panel2.Controls.Add(this.DataGridLabel);
            this.panel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel2.Location = new System.Drawing.Point(5, 369);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(862, 224);
            this.panel2.TabIndex = 713;
            // 
            // PreviewDataGrid
            // 
            this.PreviewDataGrid.AllowUserToAddRows = false;
            this.PreviewDataGrid.AllowUserToDeleteRows = false;
            this.PreviewDataGrid.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.PreviewDataGrid.BackgroundColor = System.Drawing.Color.White;
            this.PreviewDataGrid.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.PreviewDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.PreviewDataGrid.Location = new System.Drawing.Point(8, 19);
            this.PreviewDataGrid.Name = "PreviewDataGrid";
            this.PreviewDataGrid.Size = new System.Drawing.Size(840, 202);
            this.PreviewDataGrid.TabIndex = 716;
            // 
            // pictureBox2
            // 
            this.pictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.pictureBox2.BackColor = System.Drawing.Color.DarkSlateBlue;
            this.pictureBox2.Location = new System.Drawing.Point(140, 10);
            this.pictureBox2.Name = "pictureBox2";
            this.pictureBox2.Size = new System.Drawing.Size(709, 1);
            this.pictureBox2.TabIndex = 715;
            this.pictureBox2.TabStop = false;
            // 
            // label5
            // 
            this.label5.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.label5.ForeColor = System.Drawing.Color.DarkSlateBlue;
            this.label5.Location = new System.Drawing.Point(5, 3);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(117, 13);
            this.label5.TabIndex = 714;
            this.label5.Text = "Import File Preview";
            this.label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // DataGridLabel
            // 
            this.DataGridLabel.AutoSize = true;
            this.DataGridLabel.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Italic);
            this.DataGridLabel.ForeColor = System.Drawing.Color.DarkSlateBlue;
            this.DataGridLabel.Location = new System.Drawing.Point(320, 105);
            this.DataGridLabel.Name = "DataGridLabel";
            this.DataGridLabel.Size = new System.Drawing.Size(170, 13);
            this.DataGridLabel.TabIndex = 717;
            this.DataGridLabel.Text = "Data not available. No file loaded!";
            // 
            // SeparatorComboBox
            // 
            this.SeparatorComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.SeparatorComboBox.FormattingEnabled = true;
            this.SeparatorComboBox.Items.AddRange(new object[] {
            "- Auto -",
            ",",
            ";",
            ":",
            "|",
            "TAB"});
            this.SeparatorComboBox.Location = new System.Drawing.Point(117, 49);
            this.SeparatorComboBox.Name = "SeparatorComboBox";
            this.SeparatorComboBox.Size = new System.Drawing.Size(81, 21);
            this.SeparatorComboBox.TabIndex = 721;
            this.SeparatorComboBox.SelectedIndexChanged += new System.EventHandler(this.SeparatorComboBox_SelectedIndexChanged);
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.label4.ForeColor = System.Drawing.Color.FromArgb(0, 66, 117);
            this.label4.Location = new System.Drawing.Point(11, 52);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(91, 13);
            this.label4.TabIndex = 720;
            this.label4.Text = "Fields separator :";
            this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // StrongValidationCheckBox
            // 
            this.StrongValidationCheckBox.AutoSize = true;
            this.StrongValidationCheckBox.Enabled = false;
            this.StrongValidationCheckBox.Location = new System.Drawing.Point(14, 99);
            this.StrongValidationCheckBox.Name = "StrongValidationCheckBox";
            this.StrongValidationCheckBox.Size = new System.Drawing.Size(194, 17);
            this.StrongValidationCheckBox.TabIndex = 719;
            this.StrongValidationCheckBox.Text = "Strong Validation against Database";
            this.StrongValidationCheckBox.UseVisualStyleBackColor = true;
            // 
            // FirstRowCheckBox
            // 
            this.FirstRowCheckBox.AutoSize = true;
            this.FirstRowCheckBox.Checked = true;
            this.FirstRowCheckBox.CheckState = System.Windows.Forms.CheckState.Checked;
            this.FirstRowCheckBox.Location = new System.Drawing.Point(14, 76);
            this.FirstRowCheckBox.Name = "FirstRowCheckBox";
            this.FirstRowCheckBox.Size = new System.Drawing.Size(142, 17);
            this.FirstRowCheckBox.TabIndex = 718;
            this.FirstRowCheckBox.Text = "First row is table header";
            this.FirstRowCheckBox.UseVisualStyleBackColor = true;
            this.FirstRowCheckBox.CheckedChanged += new System.EventHandler(this.FirstRowCheckBox_CheckedChanged);
            // 
            // FileTextBox
            // 
            this.FileTextBox.BackColor = System.Drawing.SystemColors.Info;
            this.FileTextBox.Location = new System.Drawing.Point(117, 24);
            this.FileTextBox.Name = "FileTextBox";
            this.FileTextBox.ReadOnly = true;
            this.FileTextBox.Size = new System.Drawing.Size(163, 21);
            this.FileTextBox.TabIndex = 717;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.label3.ForeColor = System.Drawing.Color.FromArgb(0, 66, 117);
            this.label3.Location = new System.Drawing.Point(11, 27);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(68, 13);
            this.label3.TabIndex = 716;
            this.label3.Text = "Current file :";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // pictureBox1
            // 
            this.pictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.pictureBox1.BackColor = System.Drawing.Color.DarkSlateBlue;
            this.pictureBox1.Location = new System.Drawing.Point(61, 10);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(219, 1);
            this.pictureBox1.TabIndex = 715;
            this.pictureBox1.TabStop = false;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.label1.ForeColor = System.Drawing.Color.DarkSlateBlue;
            this.label1.Location = new System.Drawing.Point(5, 3);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(50, 13);
            this.label1.TabIndex = 714;
            this.label1.Text = "Options";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // RemoveLinkButton
            // 
            this.RemoveLinkButton.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.RemoveLinkButton.BackColor = System.Drawing.Color.Transparent;
            this.RemoveLinkButton.BorderColorInnerNormal = System.Drawing.Color.LightYellow;
            this.RemoveLinkButton.BorderColorOuterNormal = System.Drawing.Color.FromArgb(219, 206, 153);
            this.RemoveLinkButton.CornerFeather = 1;
            this.RemoveLinkButton.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 238);
            this.RemoveLinkButton.Image = (System.Drawing.Bitmap)resources.GetObject("RemoveLinkButton.Image");
            this.RemoveLinkButton.Location = new System.Drawing.Point(771, 223);
            this.RemoveLinkButton.Name = "RemoveLinkButton";
            this.RemoveLinkButton.Size = new System.Drawing.Size(77, 41);
            this.RemoveLinkButton.TabIndex = 724;
            this.RemoveLinkButton.TextCtrl = "Remove Link";
            this.RemoveLinkButton.Click += new System.EventHandler(this.RelationshipListView_DoubleClick);
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 238);
            this.label9.Location = new System.Drawing.Point(633, 88);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(21, 13);
            this.label9.TabIndex = 723;
            this.label9.Text = "->";
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 238);
            this.label7.Location = new System.Drawing.Point(457, 88);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(16, 13);
            this.label7.TabIndex = 722;
            this.label7.Text = "+";
            // 
            // AddLinkButton
            // 
            this.AddLinkButton.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.AddLinkButton.BackColor = System.Drawing.Color.Transparent;
            this.AddLinkButton.BorderColorInnerNormal = System.Drawing.Color.LightYellow;
            this.AddLinkButton.BorderColorOuterNormal = System.Drawing.Color.FromArgb(219, 206, 153);
            this.AddLinkButton.CornerFeather = 1;
            this.AddLinkButton.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 238);
            this.AddLinkButton.Image = (System.Drawing.Bitmap)resources.GetObject("AddLinkButton.Image");
            this.AddLinkButton.Location = new System.Drawing.Point(694, 223);
            this.AddLinkButton.Name = "AddLinkButton";
            this.AddLinkButton.Size = new System.Drawing.Size(71, 41);
            this.AddLinkButton.TabIndex = 721;
            this.AddLinkButton.TextCtrl = "Add Link";
            this.AddLinkButton.Click += new System.EventHandler(this.AddLinkButton_Click);
            // 
            // label6
            // 
            this.label6.BackColor = System.Drawing.SystemColors.Info;
            this.label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.label6.Location = new System.Drawing.Point(313, 229);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(314, 35);
            this.label6.TabIndex = 720;
            this.label6.Text = "Select one column from the File List and one column from the Database List and click Add.";
            this.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // RelationshipColumnTextBox
            // 
            this.RelationshipColumnTextBox.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.RelationshipColumnTextBox.Location = new System.Drawing.Point(660, 201);
            this.RelationshipColumnTextBox.Name = "RelationshipColumnTextBox";
            this.RelationshipColumnTextBox.ReadOnly = true;
            this.RelationshipColumnTextBox.Size = new System.Drawing.Size(188, 21);
            this.RelationshipColumnTextBox.TabIndex = 719;
            // 
            // DatabaseColumnTextBox
            // 
            this.DatabaseColumnTextBox.Location = new System.Drawing.Point(479, 201);
            this.DatabaseColumnTextBox.Name = "DatabaseColumnTextBox";
            this.DatabaseColumnTextBox.ReadOnly = true;
            this.DatabaseColumnTextBox.Size = new System.Drawing.Size(148, 21);
            this.DatabaseColumnTextBox.TabIndex = 718;
            // 
            // FileColumnTextBox
            // 
            this.FileColumnTextBox.Location = new System.Drawing.Point(313, 201);
            this.FileColumnTextBox.Name = "FileColumnTextBox";
            this.FileColumnTextBox.ReadOnly = true;
            this.FileColumnTextBox.Size = new System.Drawing.Size(138, 21);
            this.FileColumnTextBox.TabIndex = 717;
            // 
            // RelationshipListView
            // 
            this.RelationshipListView.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.RelationshipListView.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.RelationshipListView.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader3});
            this.RelationshipListView.FullRowSelect = true;
            this.RelationshipListView.GridLines = true;
            this.RelationshipListView.Location = new System.Drawing.Point(660, 24);
            this.RelationshipListView.MultiSelect = false;
            this.RelationshipListView.Name = "RelationshipListView";
            this.RelationshipListView.Size = new System.Drawing.Size(188, 171);
            this.RelationshipListView.TabIndex = 716;
            this.toolTip1.SetToolTip(this.RelationshipListView, "DoubleClick to remove item.");
            this.RelationshipListView.UseCompatibleStateImageBehavior = false;
            this.RelationshipListView.View = System.Windows.Forms.View.Details;
            this.RelationshipListView.DoubleClick += new System.EventHandler(this.RelationshipListView_DoubleClick);
            this.RelationshipListView.SelectedIndexChanged += new System.EventHandler(this.RelationshipListView_SelectedIndexChanged);
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "Linked Column";
            this.columnHeader3.Width = 159;
            // 
            // DatabaseListView
            // 
            this.DatabaseListView.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.DatabaseListView.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader2});
            this.DatabaseListView.FullRowSelect = true;
            this.DatabaseListView.GridLines = true;
            this.DatabaseListView.Location = new System.Drawing.Point(479, 24);
            this.DatabaseListView.MultiSelect = false;
            this.DatabaseListView.Name = "DatabaseListView";
            this.DatabaseListView.Size = new System.Drawing.Size(148, 171);
            this.DatabaseListView.TabIndex = 715;
            this.DatabaseListView.UseCompatibleStateImageBehavior = false;
            this.DatabaseListView.View = System.Windows.Forms.View.Details;
            this.DatabaseListView.SelectedIndexChanged += new System.EventHandler(this.DatabaseListView_SelectedIndexChanged);
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "Database Column";
            this.columnHeader2.Width = 116;
            // 
            // FileListView
            // 
            this.FileListView.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.FileListView.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1});
            this.FileListView.FullRowSelect = true;
            this.FileListView.GridLines = true;
            this.FileListView.Location = new System.Drawing.Point(313, 24);
            this.FileListView.MultiSelect = false;
            this.FileListView.Name = "FileListView";
            this.FileListView.Size = new System.Drawing.Size(138, 171);
            this.FileListView.TabIndex = 714;
            this.FileListView.UseCompatibleStateImageBehavior = false;
            this.FileListView.View = System.Windows.Forms.View.Details;
            this.FileListView.SelectedIndexChanged += new System.EventHandler(this.FileListView_SelectedIndexChanged);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "File Column";
            this.columnHeader1.Width = 113;
            // 
            // pictureBox3
            // 
            this.pictureBox3.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.pictureBox3.BackColor = System.Drawing.Color.DarkSlateBlue;
            this.pictureBox3.Location = new System.Drawing.Point(496, 10);
            this.pictureBox3.Name = "pictureBox3";
            this.pictureBox3.Size = new System.Drawing.Size(352, 1);
            this.pictureBox3.TabIndex = 713;
            this.pictureBox3.TabStop = false;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.label2.ForeColor = System.Drawing.Color.DarkSlateBlue;
            this.label2.Location = new System.Drawing.Point(301, 3);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(189, 13);
            this.label2.TabIndex = 712;
            this.label2.Text = "Database Relationship Selection";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // openFileDialog
            // 
            this.openFileDialog.Filter = "Text files (*.txt)|*.txt|CSV files (*.csv)|*.csv|XML files (*.xml)|*.xml";
            this.openFileDialog.RestoreDirectory = true;
            this.openFileDialog.FileOk += new System.ComponentModel.CancelEventHandler(this.openFileDialog_FileOk);
            // 
            // panel3
            // 
            this.panel3.Controls.Add(this.RemoveLinkButton);
            this.panel3.Controls.Add(this.SeparatorComboBox);
            this.panel3.Controls.Add(this.label9);
            this.panel3.Controls.Add(this.label1);
            this.panel3.Controls.Add(this.label7);
            this.panel3.Controls.Add(this.label4);
            this.panel3.Controls.Add(this.AddLinkButton);
            this.panel3.Controls.Add(this.pictureBox1);
            this.panel3.Controls.Add(this.label6);
            this.panel3.Controls.Add(this.StrongValidationCheckBox);
            this.panel3.Controls.Add(this.RelationshipColumnTextBox);
            this.panel3.Controls.Add(this.label3);
            this.panel3.Controls.Add(this.DatabaseColumnTextBox);
            this.panel3.Controls.Add(this.FirstRowCheckBox);
            this.panel3.Controls.Add(this.FileColumnTextBox);
            this.panel3.Controls.Add(this.FileTextBox);
            this.panel3.Controls.Add(this.RelationshipListView);
            this.panel3.Controls.Add(this.label2);
            this.panel3.Controls.Add(this.DatabaseListView);
            this.panel3.Controls.Add(this.pictureBox3);
            this.panel3.Controls.Add(this.FileListView);
            this.panel3.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel3.Location = new System.Drawing.Point(5, 95);
            this.panel3.Name = "panel3";
            this.panel3.Size = new System.Drawing.Size(862, 274);
            this.panel3.TabIndex = 715;
            // 
            // ImportPledgesForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.White;
            this.ClientSize = new System.Drawing.Size(872, 598);
            this.Controls.Add(this.panel2);
            this.Controls.Add(this.panel3);
            this.Controls.Add(this.panel1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.ForeColor = System.Drawing.Color.FromArgb(0, 66, 117);
            this.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            this.Name = "ImportPledgesForm";
            this.Padding = new System.Windows.Forms.Padding(5);
            this.Text = "Import Pledges";
            this.panel1.ResumeLayout(false);
            this.kPanel1.ResumeLayout(false);
            this.flowLayoutPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbTopLine)).EndInit();
            this.panel4.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PreviewDataGrid)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bindingSource)).EndInit();
            this.panel3.ResumeLayout(false);
            this.panel3.PerformLayout();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.Panel panel1;
        internal ImbaControls.kPanel kPanel1;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel1;
        private ImbaControls.kButton ImportButton;
        private System.Windows.Forms.PictureBox pictureBox7;
        private System.Windows.Forms.Panel panel7;
        private System.Windows.Forms.PictureBox pbTopLine;
        private System.Windows.Forms.Panel panel4;
        internal System.Windows.Forms.Label DetailsLabel;
        internal System.Windows.Forms.Label label25;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.PictureBox pictureBox1;
        internal System.Windows.Forms.Label label1;
        private System.Windows.Forms.PictureBox pictureBox3;
        internal System.Windows.Forms.Label label2;
        private System.Windows.Forms.OpenFileDialog openFileDialog;
        private ImbaControls.kButton OpenFileButton;
        private System.Windows.Forms.TextBox FileTextBox;
        internal System.Windows.Forms.Label label3;
        private System.Windows.Forms.ComboBox SeparatorComboBox;
        internal System.Windows.Forms.Label label4;
        private System.Windows.Forms.CheckBox StrongValidationCheckBox;
        private System.Windows.Forms.CheckBox FirstRowCheckBox;
        private System.Windows.Forms.PictureBox pictureBox2;
        internal System.Windows.Forms.Label label5;
        private System.Windows.Forms.DataGridView PreviewDataGrid;
        private System.Windows.Forms.TextBox FileColumnTextBox;
        private System.Windows.Forms.ListView RelationshipListView;
        private System.Windows.Forms.ColumnHeader columnHeader3;
        private System.Windows.Forms.ListView DatabaseListView;
        private System.Windows.Forms.ColumnHeader columnHeader2;
        private System.Windows.Forms.ListView FileListView;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.TextBox RelationshipColumnTextBox;
        private System.Windows.Forms.TextBox DatabaseColumnTextBox;
        private System.Windows.Forms.Label label6;
        private ImbaControls.kButton AddLinkButton;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.BindingSource bindingSource;
        private System.Windows.Forms.ToolTip toolTip1;
        private ImbaControls.kButton RemoveLinkButton;
        private System.Windows.Forms.Label DataGridLabel;
        private System.Windows.Forms.Panel panel3;
    }
}
