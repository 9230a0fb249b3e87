/*
 * Edits one donor's list-id assignment. The constructor picks Add or Edit mode, and SetMode
 * creates or loads the DonorListId record and resets the combo box. The three buttons route into
 * Save or Delete, which call the record's Add, Update or Delete and then either close the form or
 * reset it to Add mode. The loading flag stops change tracking while code sets the combo box, so
 * changesMade reflects only user picks. The closing handler uses changesMade to offer a save, and
 * any failure leaves the form open with a message in DetailsLabel.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using ImbaControls;
using Fundraising.BusinessLayer;

namespace Fundraising
{
	public class DonorListIDForm : Form
	{
		/// <summary>
		/// Chooses the branch in SetMode and Save: Mode.Add calls the record's Add, and every other
		/// mode calls Update.
		/// </summary>
		private Mode mode;
		private DonorListId donorListId;
		/// <summary>
		/// Key of the record loaded in Edit mode; it is set back to 0 after Save-and-New so the
		/// form no longer points at the saved record.
		/// </summary>
		private int donorListIdId;
		private Donor donor;
		/// <summary>
		/// Set only by a user change of the combo box and cleared by a successful save or delete.
		/// </summary>
		private bool changesMade;

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.Panel panel1;
		internal ImbaControls.kPanel kPanel1;
		private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel1;
		private ImbaControls.kButton kSaveAndClose;
		private ImbaControls.kButton kSaveAndNew;
		private ImbaControls.kButton kDelete;
		private System.Windows.Forms.Panel panel7;
		private System.Windows.Forms.PictureBox pbTopLine;
		private System.Windows.Forms.Panel panel4;
		internal System.Windows.Forms.Label DetailsLabel;
		internal System.Windows.Forms.Label label25;
		private System.Windows.Forms.PictureBox pictureBox2;
		internal System.Windows.Forms.Label label3;
		internal System.Windows.Forms.Label label13;
		private System.Windows.Forms.PictureBox pictureBox1;
		internal System.Windows.Forms.Label label1;
		internal System.Windows.Forms.Label label4;
        internal System.Windows.Forms.ComboBox listIdComboBox;
		private System.Windows.Forms.Label donorNameLabel;
	
		/// <summary>
		/// Add mode: Delete stays disabled and an empty DonorListId is created.
		/// </summary>
		public DonorListIDForm(Donor donor)
		{
			InitializeComponent();
			this.donor = donor;

			donorNameLabel.Text = donor.FirstName + " " + donor.LastName;

			SetMode(Mode.Add);
		}

        /// <summary>
        /// The key must be stored before SetMode, because Edit mode builds the record from
        /// donorListIdId.
        /// </summary>
        public DonorListIDForm(Donor donor, int donorListId)
        {
            InitializeComponent();
            this.donorListIdId = donorListId;
            this.donor = donor;

			donorNameLabel.Text = donor.FirstName + " " + donor.LastName;

            SetMode(Mode.Edit);
        }

		/// <summary>
		/// Yes saves and closes. No discards the edits. Cancel, or closing the dialog box, keeps
		/// the form open.
		/// </summary>
		private void DonorListIDForm_FormClosing(object sender, FormClosingEventArgs e)
		{
			if (changesMade)
			{
				DialogResult res;

				res = MessageBox.Show("Do you want to save the changes", Properties.Settings.Default.ApplicationName,
                                       MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, 
									   MessageBoxDefaultButton.Button1);
				switch (res)
				{
					case DialogResult.Yes:
						Save(true, false);
						// Save clears changesMade only on success, so a flag that is still set
						// means the save failed and the form stays open to show the error.
						if (changesMade)
							e.Cancel = true;
						break;
					case DialogResult.No:
						break;
					default:
						e.Cancel = true;
						break;
				}
			}
		}

		/// <summary>
		/// ClearAll runs first, so an Edit load starts from a blank form before FillAll shows the
		/// stored list id.
		/// </summary>
		public void SetMode(Mode mode)
		{
			this.mode = mode;
			ClearAll();

			switch (mode)
			{
				case Mode.Add:
					kDelete.Enabled = false;
					donorListId = new DonorListId();
					break;
				default:
					kDelete.Enabled = true;
                    donorListId = new DonorListId(donorListIdId);
					FillAll();
					break;
			}
		}

		/// <summary>
		/// Runs with loading set, so selecting index 0 does not count as a user change.
		/// </summary>
		public void ClearAll()
		{
			loading = true;
			Cursor.Current = Cursors.WaitCursor;
			{
				DetailsLabel.Text = "";
				listIdComboBox.SelectedIndex = 0;
			}
			Cursor.Current = Cursors.Default;
			loading = false;
		}

		public void FillAll()
		{
			loading = true;
			Cursor.Current = Cursors.WaitCursor;
			{
                DetailsLabel.Text = "";
                // Assigning Text rather than an index also shows a stored value that is not one of
                // the five preset items.
                listIdComboBox.Text = donorListId.ListId;
			}
			Cursor.Current = Cursors.Default;
			loading = false;
		}

		/// <summary>
		/// The record always takes the donor's id and the current combo text before saving. On
		/// failure nothing is closed or reset.
		/// </summary>
		private void Save(bool close, bool showNew)
		{
            donorListId.DonorId = donor.DonorId;
            donorListId.ListId = listIdComboBox.Text;

			switch (mode)
			{
				case Mode.Add:
                    if (donorListId.Add())
					{
						changesMade = false;

						if (close)
							Close();

						if (showNew)
						{
                            // Clearing the key and switching to Add mode makes the next save
                            // insert a new record instead of updating this one.
                            donorListIdId = 0;

							SetMode(Mode.Add);
						}
					}
					else
					{
                        DetailsLabel.Text = "Donor List Id Add Error!";
					}
					break;
				default:
                    if (donorListId.Update())
					{
						changesMade = false;

						if (close)
							Close();

						if (showNew)						
						{
                            donorListIdId = 0;
							SetMode(Mode.Add);
						}
					}
					else
					{
                        DetailsLabel.Text = "Donor List Id Update Error!";
					}
					break;
			}
		}

		/// <summary>
		/// Reachable only in Edit mode, since SetMode disables the button for Add.
		/// </summary>
		private void Delete()
		{
            if (donorListId.Delete())
			{
				changesMade = false;
				Close();
			}
			else
			{
                DetailsLabel.Text = "Donor List Id Delete Error!";
			}
		}

		private void kSaveAndClose_Click(object sender, EventArgs e)
		{
			Save(true, false);			
		}

		private void kSaveAndNew_Click(object sender, EventArgs e)
		{
			Save(false, true);	
		}

		private void kDelete_Click(object sender, EventArgs e)
		{
			Delete();
		}

		/// <summary>
		/// Starts true so that combo box events raised during InitializeComponent are ignored.
		/// </summary>
		private bool loading = true;

		private void listIdComboBox_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if(!loading)
			{
				changesMade = true;
			}
		}


        #region Windows Form Designer generated code
        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
					components.Dispose();
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DonorListIDForm));
			this.panel1 = new System.Windows.Forms.Panel();
			this.kPanel1 = new ImbaControls.kPanel();
			this.flowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
			this.kSaveAndClose = new ImbaControls.kButton();
			this.kSaveAndNew = new ImbaControls.kButton();
			this.kDelete = new ImbaControls.kButton();
			this.panel7 = new System.Windows.Forms.Panel();
			this.pbTopLine = new System.Windows.Forms.PictureBox();
			this.panel4 = new System.Windows.Forms.Panel();
			this.DetailsLabel = new System.Windows.Forms.Label();
			this.label25 = new System.Windows.Forms.Label();
			this.pictureBox2 = new System.Windows.Forms.PictureBox();
			this.label3 = new System.Windows.Forms.Label();
			this.label13 = new System.Windows.Forms.Label();
			this.pictureBox1 = new System.Windows.Forms.PictureBox();
			this.label1 = new System.Windows.Forms.Label();
			this.label4 = new System.Windows.Forms.Label();
			this.listIdComboBox = new System.Windows.Forms.ComboBox();
			this.donorNameLabel = new System.Windows.Forms.Label();
			this.panel1.SuspendLayout();
			this.kPanel1.SuspendLayout();
			this.flowLayoutPanel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pbTopLine)).BeginInit();
			this.panel4.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pictureBox2)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
			this.SuspendLayout();
			// 
			// panel1
			// 
			this.panel1.BackColor = System.Drawing.Color.Transparent;
			this.panel1.Controls.Add(this.kPanel1);
			this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
			this.panel1.Location = new System.Drawing.Point(0, 0);
			this.panel1.Name = "panel1";
			this.panel1.Padding = new System.Windows.Forms.Padding(8, 5, 8, 5);
			this.panel1.Size = new System.Drawing.Size(389, 90);
			this.panel1.TabIndex = 735;
			// 
			// kPanel1
			// 
			this.kPanel1.BackColor = System.Drawing.Color.White;
			this.kPanel1.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(225)), ((System.Byte)(234)), ((System.Byte)(245)));
			this.kPanel1.ButtonLeft = 10F;
			this.kPanel1.ButtonRight = 20F;
			this.kPanel1.Controls.Add(this.flowLayoutPanel1);
			this.kPanel1.Controls.Add(this.panel7);
			this.kPanel1.Controls.Add(this.pbTopLine);
			this.kPanel1.Controls.Add(this.panel4);
			this.kPanel1.CornerFeather = 2;
			this.kPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.kPanel1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.kPanel1.GradientLowerColorEnd = System.Drawing.Color.White;
			this.kPanel1.GradientLowerColorStart = System.Drawing.Color.White;
			this.kPanel1.GradientUpperColorEnd = System.Drawing.Color.White;
			this.kPanel1.ID = 0;
			this.kPanel1.IsLightning = false;
			this.kPanel1.Location = new System.Drawing.Point(8, 5);
			this.kPanel1.Name = "kPanel1";
			this.kPanel1.Padding = new System.Windows.Forms.Padding(6, 0, 6, 0);
			this.kPanel1.Size = new System.Drawing.Size(373, 80);
			this.kPanel1.TabIndex = 664;
			// 
			// flowLayoutPanel1
			// 
			this.flowLayoutPanel1.BackColor = System.Drawing.Color.Transparent;
			this.flowLayoutPanel1.Controls.Add(this.kSaveAndClose);
			this.flowLayoutPanel1.Controls.Add(this.kSaveAndNew);
			this.flowLayoutPanel1.Controls.Add(this.kDelete);
			this.flowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.flowLayoutPanel1.Location = new System.Drawing.Point(6, 39);
			this.flowLayoutPanel1.Name = "flowLayoutPanel1";
			this.flowLayoutPanel1.Size = new System.Drawing.Size(361, 41);
			this.flowLayoutPanel1.TabIndex = 1;
			// 
			// kSaveAndClose
			// 
			this.kSaveAndClose.BackColor = System.Drawing.Color.Transparent;
			this.kSaveAndClose.BorderColorInnerNormal = System.Drawing.Color.LightYellow;
			this.kSaveAndClose.BorderColorOuterNormal = System.Drawing.Color.FromArgb(((System.Byte)(219)), ((System.Byte)(206)), ((System.Byte)(153)));
			this.kSaveAndClose.ButtonAlignement = ImbaControls.TextAlignement.CenterCenter;
			this.kSaveAndClose.ButtonStyle = ImbaControls.ImageDisplayStyle.ImageBeforeText;
			this.kSaveAndClose.CornerFeather = 1;
			this.kSaveAndClose.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(238)));
			this.kSaveAndClose.Image = ((System.Drawing.Bitmap)(resources.GetObject("kSaveAndClose.Image")));
			this.kSaveAndClose.Location = new System.Drawing.Point(3, 3);
			this.kSaveAndClose.Name = "kSaveAndClose";
			this.kSaveAndClose.Size = new System.Drawing.Size(126, 36);
			this.kSaveAndClose.TabIndex = 0;
			this.kSaveAndClose.TextCtrl = "Save and close";
			this.kSaveAndClose.Click += new System.EventHandler(this.kSaveAndClose_Click);
			// 
			// kSaveAndNew
			// 
			this.kSaveAndNew.BackColor = System.Drawing.Color.Transparent;
			this.kSaveAndNew.BorderColorInnerNormal = System.Drawing.Color.LightYellow;
			this.kSaveAndNew.BorderColorOuterNormal = System.Drawing.Color.FromArgb(((System.Byte)(219)), ((System.Byte)(206)), ((System.Byte)(153)));
			this.kSaveAndNew.ButtonAlignement = ImbaControls.TextAlignement.CenterCenter;
			this.kSaveAndNew.ButtonStyle = ImbaControls.ImageDisplayStyle.ImageBeforeText;
			this.kSaveAndNew.CornerFeather = 1;
			this.kSaveAndNew.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(238)));
			this.kSaveAndNew.Image = ((System.Drawing.Bitmap)(resources.GetObject("kSaveAndNew.Image")));
			this.kSaveAndNew.Location = new System.Drawing.Point(135, 3);
			this.kSaveAndNew.Name = "kSaveAndNew";
			this.kSaveAndNew.Size = new System.Drawing.Size(121, 36);
			this.kSaveAndNew.TabIndex = 1;
			this.kSaveAndNew.TextCtrl = "Save and New";
			this.kSaveAndNew.Click += new System.EventHandler(this.kSaveAndNew_Click);
			// 
			// kDelete
			// 
			this.kDelete.BackColor = System.Drawing.Color.Transparent;
			this.kDelete.BorderColorInnerNormal = System.Drawing.Color.LightYellow;
			this.kDelete.BorderColorOuterNormal = System.Drawing.Color.FromArgb(((System.Byte)(219)), ((System.Byte)(206)), ((System.Byte)(153)));
			this.kDelete.ButtonAlignement = ImbaControls.TextAlignement.CenterCenter;
			this.kDelete.ButtonStyle = ImbaControls.ImageDisplayStyle.ImageBeforeText;
			this.kDelete.CornerFeather = 1;
			this.kDelete.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(238)));
			this.kDelete.Image = ((System.Drawing.Bitmap)(resources.GetObject("kDelete.Image")));
			this.kDelete.Location = new System.Drawing.Point(262, 3);
			this.kDelete.Name = "kDelete";
			this.kDelete.Size = new System.Drawing.Size(96, 36);
			this.kDelete.TabIndex = 2;
			this.kDelete.TextCtrl = "Delete";
			this.kDelete.Click += new System.EventHandler(this.kDelete_Click);
			// 
			// panel7
			// 
			this.panel7.Dock = System.Windows.Forms.DockStyle.Top;
			this.panel7.Location = new System.Drawing.Point(6, 38);
			this.panel7.Name = "panel7";
			this.panel7.Size = new System.Drawing.Size(361, 1);
			this.panel7.TabIndex = 641;
			// 
			// pbTopLine
			// 
			this.pbTopLine.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(225)), ((System.Byte)(234)), ((System.Byte)(245)));
			this.pbTopLine.Dock = System.Windows.Forms.DockStyle.Top;
			this.pbTopLine.Location = new System.Drawing.Point(6, 37);
			this.pbTopLine.Name = "pbTopLine";
			this.pbTopLine.Size = new System.Drawing.Size(361, 1);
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
			this.panel4.Size = new System.Drawing.Size(361, 37);
			this.panel4.TabIndex = 0;
			// 
			// DetailsLabel
			// 
			this.DetailsLabel.BackColor = System.Drawing.Color.Transparent;
			this.DetailsLabel.Dock = System.Windows.Forms.DockStyle.Fill;
			this.DetailsLabel.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.DetailsLabel.ForeColor = System.Drawing.Color.DarkRed;
			this.DetailsLabel.Location = new System.Drawing.Point(174, 0);
			this.DetailsLabel.Name = "DetailsLabel";
			this.DetailsLabel.Size = new System.Drawing.Size(187, 37);
			this.DetailsLabel.TabIndex = 240;
			this.DetailsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// label25
			// 
			this.label25.BackColor = System.Drawing.Color.Transparent;
			this.label25.Dock = System.Windows.Forms.DockStyle.Left;
			this.label25.Font = new System.Drawing.Font("Tahoma", 15.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(238)));
			this.label25.Location = new System.Drawing.Point(0, 0);
			this.label25.Name = "label25";
			this.label25.Size = new System.Drawing.Size(174, 37);
			this.label25.TabIndex = 239;
			this.label25.Text = "Donor List Id";
			this.label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// 
			// pictureBox2
			// 
			this.pictureBox2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			this.pictureBox2.BackColor = System.Drawing.Color.DarkSlateBlue;
			this.pictureBox2.Location = new System.Drawing.Point(57, 144);
			this.pictureBox2.Name = "pictureBox2";
			this.pictureBox2.Size = new System.Drawing.Size(324, 1);
			this.pictureBox2.TabIndex = 769;
			this.pictureBox2.TabStop = false;
			// 
			// label3
			// 
			this.label3.AutoSize = true;
			this.label3.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label3.ForeColor = System.Drawing.Color.DarkSlateBlue;
			this.label3.Location = new System.Drawing.Point(5, 137);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(43, 13);
			this.label3.TabIndex = 768;
			this.label3.Text = "List ID";
			this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// 
			// label13
			// 
			this.label13.AutoSize = true;
			this.label13.BackColor = System.Drawing.Color.Transparent;
			this.label13.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(238)));
			this.label13.Location = new System.Drawing.Point(20, 113);
			this.label13.Name = "label13";
			this.label13.Size = new System.Drawing.Size(43, 13);
			this.label13.TabIndex = 766;
			this.label13.Text = "Donor :";
			// 
			// pictureBox1
			// 
			this.pictureBox1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			this.pictureBox1.BackColor = System.Drawing.Color.DarkSlateBlue;
			this.pictureBox1.Location = new System.Drawing.Point(64, 100);
			this.pictureBox1.Name = "pictureBox1";
			this.pictureBox1.Size = new System.Drawing.Size(317, 1);
			this.pictureBox1.TabIndex = 765;
			this.pictureBox1.TabStop = false;
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label1.ForeColor = System.Drawing.Color.DarkSlateBlue;
			this.label1.Location = new System.Drawing.Point(5, 93);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(41, 13);
			this.label1.TabIndex = 764;
			this.label1.Text = "Donor";
			this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// 
			// label4
			// 
			this.label4.AutoSize = true;
			this.label4.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(238)));
			this.label4.Location = new System.Drawing.Point(20, 156);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(43, 13);
			this.label4.TabIndex = 770;
			this.label4.Text = "List Id :";
			this.label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
			// 
			// listIdComboBox
			// 
			this.listIdComboBox.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			this.listIdComboBox.DropDownWidth = 100;
			this.listIdComboBox.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(238)));
			this.listIdComboBox.Items.AddRange(new object[] {
            "H",
            "A",
            "J",
            "K",
            "Pledger"});
			this.listIdComboBox.Location = new System.Drawing.Point(104, 156);
			this.listIdComboBox.Name = "listIdComboBox";
			this.listIdComboBox.Size = new System.Drawing.Size(277, 21);
			this.listIdComboBox.TabIndex = 772;
			this.listIdComboBox.SelectedIndexChanged += new System.EventHandler(this.listIdComboBox_SelectedIndexChanged);
			// 
			// donorNameLabel
			// 
			this.donorNameLabel.AutoSize = true;
			this.donorNameLabel.Location = new System.Drawing.Point(101, 113);
			this.donorNameLabel.Name = "donorNameLabel";
			this.donorNameLabel.Size = new System.Drawing.Size(35, 13);
			this.donorNameLabel.TabIndex = 773;
			this.donorNameLabel.Text = "label2";
			// 
			// DonorListIDForm
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.Color.White;
			this.ClientSize = new System.Drawing.Size(389, 185);
			this.Controls.Add(this.donorNameLabel);
			this.Controls.Add(this.listIdComboBox);
			this.Controls.Add(this.label4);
			this.Controls.Add(this.pictureBox2);
			this.Controls.Add(this.label3);
			this.Controls.Add(this.label13);
			this.Controls.Add(this.pictureBox1);
			this.Controls.Add(this.label1);
			this.Controls.Add(this.panel1);
			this.Font = new System.Drawing.Font("Tahoma", 8.25F);
			this.ForeColor = System.Drawing.Color.FromArgb(((System.Byte)(0)), ((System.Byte)(66)), ((System.Byte)(117)));
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "DonorListIDForm";
			this.ShowIcon = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Donor List ID";
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.DonorListIDForm_FormClosing);
			this.panel1.ResumeLayout(false);
			this.kPanel1.ResumeLayout(false);
			this.flowLayoutPanel1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.pbTopLine)).EndInit();
			this.panel4.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.pictureBox2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();

		}
		#endregion
		#endregion
	}
}
