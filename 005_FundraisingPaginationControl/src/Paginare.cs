/*
 * Provides a pager control: first, back, next and last buttons around a text box showing the
 * current page, plus a label showing "/" and the page count. The public fields iPage and iPages
 * hold the state that every handler reads and writes. SetUp must run before the control responds,
 * because loading starts true and every click and text handler does nothing while it is set. Each
 * move stores the new page and writes it to the text box with loading raised so TextChanged stays
 * quiet. Fire_PageChanged then refreshes the buttons and raises PageChanged once.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Fundraising.PaginationControl
{
	[DefaultEvent("PageChanged")]
	public class Paginare : System.Windows.Forms.UserControl
	{
		/// <summary> 
		/// Variable nécessaire au concepteur.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		protected override void Dispose(bool disposing )
		{
			if( disposing )
                components?.Dispose();
			base.Dispose( disposing );
		}

		#region Code généré par le Concepteur de composants
		/// <summary> 
		/// Méthode requise pour la prise en charge du concepteur - ne modifiez pas 
		/// le contenu de cette méthode avec l'éditeur de code.
		/// </summary>
		private void InitializeComponent()
		{
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Paginare));
            this.txtPage = new System.Windows.Forms.TextBox();
            this.lblPage = new System.Windows.Forms.Label();
            this.pBack = new System.Windows.Forms.Button();
            this.pFirst = new System.Windows.Forms.Button();
            this.pNext = new System.Windows.Forms.Button();
            this.pLast = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // txtPage
            // 
            this.txtPage.BackColor = System.Drawing.Color.White;
            this.txtPage.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtPage.Font = new System.Drawing.Font("Segoe UI", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.txtPage.Location = new System.Drawing.Point(59, 7);
            this.txtPage.Name = "txtPage";
            this.txtPage.Size = new System.Drawing.Size(45, 15);
            this.txtPage.TabIndex = 2;
            this.txtPage.Text = "123";
            this.txtPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtPage.Enter += new System.EventHandler(this.txtPage_Enter);
            this.txtPage.Click += new System.EventHandler(this.txtPage_Click);
            this.txtPage.TextChanged += new System.EventHandler(this.txtPage_TextChanged);
            // 
            // lblPage
            // 
            this.lblPage.Font = new System.Drawing.Font("Segoe UI", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.lblPage.Location = new System.Drawing.Point(103, 6);
            this.lblPage.Name = "lblPage";
            this.lblPage.Size = new System.Drawing.Size(49, 16);
            this.lblPage.TabIndex = 4;
            this.lblPage.Text = "/999";
            this.lblPage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // pBack
            // 
            this.pBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.pBack.Image = ((System.Drawing.Image)(resources.GetObject("pBack.Image")));
            this.pBack.Location = new System.Drawing.Point(28, 0);
            this.pBack.Name = "pBack";
            this.pBack.Size = new System.Drawing.Size(24, 24);
            this.pBack.TabIndex = 1;
            this.pBack.UseVisualStyleBackColor = true;
            this.pBack.Click += new System.EventHandler(this.pBack_Click);
            // 
            // pFirst
            // 
            this.pFirst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.pFirst.Image = ((System.Drawing.Image)(resources.GetObject("pFirst.Image")));
            this.pFirst.Location = new System.Drawing.Point(1, 0);
            this.pFirst.Name = "pFirst";
            this.pFirst.Size = new System.Drawing.Size(24, 24);
            this.pFirst.TabIndex = 0;
            this.pFirst.UseVisualStyleBackColor = true;
            this.pFirst.Click += new System.EventHandler(this.pFirst_Click);
            // 
            // pNext
            // 
            this.pNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.pNext.Image = ((System.Drawing.Image)(resources.GetObject("pNext.Image")));
            this.pNext.Location = new System.Drawing.Point(152, 0);
            this.pNext.Name = "pNext";
            this.pNext.Size = new System.Drawing.Size(24, 24);
            this.pNext.TabIndex = 3;
            this.pNext.UseVisualStyleBackColor = true;
            this.pNext.Click += new System.EventHandler(this.pNext_Click);
            // 
            // pLast
            // 
            this.pLast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.pLast.Image = ((System.Drawing.Image)(resources.GetObject("pLast.Image")));
            this.pLast.Location = new System.Drawing.Point(179, 0);
            this.pLast.Name = "pLast";
            this.pLast.Size = new System.Drawing.Size(24, 24);
            this.pLast.TabIndex = 4;
            this.pLast.UseVisualStyleBackColor = true;
            this.pLast.Click += new System.EventHandler(this.pLast_Click);
            // 
            // Paginare
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.BackColor = System.Drawing.SystemColors.Control;
            this.Controls.Add(this.pNext);
            this.Controls.Add(this.pLast);
            this.Controls.Add(this.pFirst);
            this.Controls.Add(this.pBack);
            this.Controls.Add(this.txtPage);
            this.Controls.Add(this.lblPage);
            this.MaximumSize = new System.Drawing.Size(206, 24);
            this.Name = "Paginare";
            this.Size = new System.Drawing.Size(206, 24);
            this.Load += new System.EventHandler(this.Paginare_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

		}
		#endregion
        public int iItemsPerPage = 10;
        public int iPage;
        public int iPages;
        /// <summary>
        /// True from construction until SetUp finishes, and briefly around each programmatic write
        /// to txtPage so that TextChanged ignores it.
        /// </summary>
        private bool loading = true;

        #region Objects Member
        internal TextBox txtPage;
		internal Label lblPage;
		private Button pBack;
        private Button pFirst;
        private Button pNext;
        private Button pLast;
		
		#endregion

		#region Fonctions Membres

		public Paginare()
		{
			
			SetStyle(ControlStyles.DoubleBuffer,true);
			SetStyle(ControlStyles.AllPaintingInWmPaint,true);
			SetStyle(ControlStyles.UserPaint,true);
			SetStyle(ControlStyles.SupportsTransparentBackColor,true);

			// Cet appel est requis par le Concepteur de composants Windows Forms.
			InitializeComponent();

		}

		/// <summary>
		/// Shows the given state without raising PageChanged: SetInterface is called directly, and
		/// loading hides the text write. A count of 0 becomes 1, so SetUp(1, 0, 20) shows "/1" and
		/// disables all four buttons. The page number is stored as given, without clamping.
		/// </summary>
		public void SetUp(int _iPage ,int _iPages, int _iItemsPerPage)
		{
			this.loading = true; // Temps que ca charge la control
			this.iPage = _iPage;
			if( _iPages == 0 )
			{
				_iPages = 1;
			}
			this.iPages = _iPages;
			this.iItemsPerPage = _iItemsPerPage;
			this.txtPage.Text = this.iPage.ToString();
			this.lblPage.Text = "/" +  this.iPages.ToString();
			this.SetInterface();
			this.loading = false;
		}

        public event EventHandler PageChanged;
        /// <summary>
        /// Refreshes the button states before notifying, so PageChanged handlers already see the
        /// buttons enabled for the new page.
        /// </summary>
        public void Fire_PageChanged(object sender, EventArgs e)
        {
            SetInterface();
            PageChanged?.Invoke(sender, e);
        }



        /// <summary>
        /// Compares by equality only: at page 3 of 5 all four buttons are enabled, and at page 1 of
        /// 1 all four are disabled.
        /// </summary>
        private void SetInterface()
        {
            if (iPage == 1)
            {
                pFirst.Enabled = false;
                pBack.Enabled = false;
            }
            else
            {
                pFirst.Enabled = true;
                pBack.Enabled = true;
            }
            if (iPage == iPages)
            {
                pNext.Enabled = false;
                pLast.Enabled = false;
            }
            else
            {
                pNext.Enabled = true;
                pLast.Enabled = true;
            }
        }


        private void pFirst_Click(object sender, EventArgs e)
        {
            if (!loading)
            {
                this.iPage = 1;
                this.loading = true;
                this.txtPage.Text = this.iPage.ToString();
                this.loading = false;
                // Loading is set around the text change so TextChanged does not raise PageChanged;
                // it is raised once here for the move.
                Fire_PageChanged(sender, e);
                this.pFirst.Focus();
            }
        }
        private void pBack_Click(object sender, EventArgs e)
        {
            // The bound keeps the page from dropping below 1; pNext_Click applies the matching
            // upper bound.
            if (!loading && iPage > 1)
            {
                this.iPage--;
                this.loading = true;
                this.txtPage.Text = this.iPage.ToString();
                this.loading = false;
                Fire_PageChanged(sender, e);
                this.pBack.Focus();
            }
        }
        private void pNext_Click(object sender, EventArgs e)
        {
            if (!loading && iPage < iPages)
            {
                this.iPage++;
                this.loading = true;
                this.txtPage.Text = this.iPage.ToString();
                this.loading = false;
                Fire_PageChanged(sender, e);
                this.pNext.Focus();
            }
        }
        private void pLast_Click(object sender, EventArgs e)
        {
            if (!loading)
            {
                this.iPage = iPages;
                this.loading = true;
                this.txtPage.Text = this.iPage.ToString();
                this.loading = false;
                Fire_PageChanged(sender, e);
                this.pLast.Focus();
            }
        }

		/// <summary>
		/// The rewrites of txtPage.Text here are not wrapped in loading, so they re-enter this
		/// handler. Typing 0 sets page 1; the rewrite to "1" re-enters, passes every check, and
		/// PageChanged fires for page 1. With 5 pages, typing 99 ends the same way at page 5. Empty
		/// or non-numeric text puts the current page back.
		/// </summary>
		private void txtPage_TextChanged(object sender, System.EventArgs e)
		{
			if( !loading )
			{
				if( !Paginare.IsInteger(this.txtPage.Text) )
				{
					this.txtPage.Text = this.iPage.ToString();
					return;
				}

				if(System.Convert.ToInt32(this.txtPage.Text) < 1)
				{
					this.iPage = 1;
					this.txtPage.Text = this.iPage.ToString();
					return;					
				}

				if(System.Convert.ToInt32(this.txtPage.Text) > this.iPages)
				{
					this.iPage = this.iPages;
					this.txtPage.Text = this.iPage.ToString();
					return;					
				}

				this.iPage = System.Convert.ToInt32(this.txtPage.Text);
				Fire_PageChanged(sender, e);				
			}
		}


		/// <summary>
		/// Convert.ToInt32 throws FormatException for text such as "" or "abc" and
		/// OverflowException beyond the Int32 range; both become false.
		/// </summary>
		private static bool IsInteger( string theValue )
		{
			try 
			{
				Convert.ToInt32( theValue );
				return true;
			}
			catch
			{
				return false;
			}
		}

		private void txtPage_Enter(object sender, System.EventArgs e)
		{
			this.txtPage.SelectAll();
		}

		/// <summary>
		/// Clicking also selects all, because Enter does not fire again while the box already has
		/// focus.
		/// </summary>
		private void txtPage_Click(object sender, System.EventArgs e)
		{
			this.txtPage.SelectAll();
		}

		/// <summary>
		/// Replaces the fonts set in the designer on the text box and label with the control's own
		/// Font and ForeColor, so the host's settings apply to both.
		/// </summary>
		private void Paginare_Load(object sender, System.EventArgs e)
		{
			this.txtPage.Font = this.Font;
			this.txtPage.ForeColor = this.ForeColor;
			this.lblPage.Font = this.Font;
			this.lblPage.ForeColor = this.ForeColor;
		}

		#endregion
	}
}
