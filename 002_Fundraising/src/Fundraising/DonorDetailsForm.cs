/*
 * Shows and edits one donor in a Windows form, either as a blank new donor or as an existing donor
 * loaded by id. The constructors choose the mode. SetMode then either clears the controls or
 * copies the loaded donor into them, and Save copies the controls back, validates them through
 * GoodToGo and calls Add or Update. A shared loading flag is raised while code fills controls, so
 * the many change handlers set changesMade only for user edits, and closing the form prompts to
 * save while that flag is set. Windows for addresses, contacts, pledges and payments are opened
 * from here, and the matching lists are rebuilt after each call returns or when the form is
 * activated again.
 */
using System;
using System.Windows.Forms;
using System.Globalization;
using Fundraising.BusinessLayer;


namespace Fundraising
{
    public partial class DonorDetailsForm : Form
    {


        /// <summary>
        /// Starts true so that change events raised while the controls are first built and filled
        /// do not count as user edits. ClearAll, FillAll, DonorDetailsForm_Activated and the two
        /// filter handlers raise it around their work and lower it again at the end.
        /// </summary>
        private bool loading = true;

        #region New and Destructors

        /// <summary>
        /// Opens the form for a new donor. This constructor does not assign donorId, so the buttons
        /// that need a saved donor refuse to act until Save has stored one.
        /// </summary>
        public DonorDetailsForm()
        {
            InitializeComponent();
            // The registration checks run before SetMode, so the pledge controls are already
            // disabled when the fields are filled.
            SetUpFormByRegistration();
            // The Hebrew name panel stays visible only when Registration.Hebrew is true.
            if (!Registration.Hebrew)
                pHebrew.Visible = false;
            SetMode(Mode.Add);
            SetUpFormInterface();
        }

        /// <summary>
        /// Opens an existing donor. donorId must be assigned before SetMode(Mode.Edit), because
        /// that call builds the Donor from this id and fills the controls from it.
        /// </summary>
        public DonorDetailsForm(int donorId)
        {
            InitializeComponent();
            SetUpFormByRegistration();
            if (!Registration.Hebrew)
                pHebrew.Visible = false;
            this.donorId = donorId;
            SetMode(Mode.Edit);
            SetUpFormInterface();
        }

        /// <summary>
        /// Brings a fixed set of panels in front of their overlapping siblings and marks tab1 as
        /// the only selected tab, so the form always opens on the first tab.
        /// </summary>
        private void SetUpFormInterface()
        {
            panel28.BringToFront();
            OccasionsKPanel.BringToFront();
            panel3.BringToFront();
            panel31.BringToFront();

            panel16.BringToFront();
            panel10.BringToFront();

            tab1.IsSelected = true;
            tab2.IsSelected = false;
            tab6.IsSelected = false;
            tab3.IsSelected = false;
            OccasionsKTAbButton.IsSelected = false;
            tab5.IsSelected = false;

            // The SSN box is re-wired so that edits are counted from TextChanged rather than from
            // MaskInputRejected; the lambda applies the same loading check as the other change
            // handlers.
            textBoxSSN.MaskInputRejected -= textBoxSSN_MaskInputRejected;
            textBoxSSN.TextChanged += (s, ev) => { if (!loading) changesMade = true; };
        }

        /// <summary>
        /// When Registration.Pledges is false, the add-pledge button and the pledges panel are
        /// disabled and the picture is greyed. The pledge list view is still filled in Edit mode by
        /// FillPledgesAndPaymentsListViews.
        /// </summary>
        private void SetUpFormByRegistration()
        {
            if (!Registration.Pledges)
            {
                kAddPledge.Enabled = false;
                pledgesPanel.Enabled = false;
                pledgesPictureBox.BackColor = System.Drawing.Color.LightGray;
            }
        }


        /// <summary>
        /// Prompts only when changesMade is true. Cancel keeps the form open, No closes it without
        /// saving, and Yes runs Save with close requested.
        /// </summary>
        private void frmDonorDetails_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (changesMade)
            {
                DialogResult dres = MessageBox.Show("Do you want to save the changes",
                Properties.Settings.Default.ApplicationName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);

                switch (dres)
                {
                    case DialogResult.Cancel:
                        e.Cancel = true;
                        break;
                    case DialogResult.Yes:
                        Save(true,false);
                        // If Save could not finish, either because validation failed or because
                        // Add or Update returned false, changesMade stays true. Closing is then
                        // cancelled so the error shown in lblDetails can be read.
                        if (changesMade)
                            e.Cancel = true;
                        break;
                }
            }
        }
        #endregion
  #region DonnorForm

        /// <summary>
        /// Runs each time the form becomes active, including when focus returns from a pledge or
        /// payment window opened here. On each run it rebuilds the filter and currency combos, the
        /// totals, the pledge and payment lists, and the letters. loading is raised first so the
        /// combo rebuilds do not trigger the SelectedIndexChanged recalculations.
        /// </summary>
        private void DonorDetailsForm_Activated(object sender, System.EventArgs e)
        {
            loading = true;
            cmbCampaign = Campaigns.GetListOfCampaignsDropWithNull(cmbCampaign, 0);
            cmbOrganization = Organizations.GetListOfOrganizationsDropWithNull(cmbOrganization, 0);
            CurrencyPledgesComboBox = Currencies.GetListOfCurrenciesDrop(CurrencyPledgesComboBox, -1);
            CurrencyPaymentsComboBox = Currencies.GetListOfCurrenciesDrop(CurrencyPaymentsComboBox, -1);
            CurrencyBalanceComboBox = Currencies.GetListOfCurrenciesDrop(CurrencyBalanceComboBox, -1);

            // A new donor has no pledges, payments or letters yet, so the totals show 0 and the
            // lists are emptied instead of being queried with an unsaved id.
            if (mode == Mode.Add)
            {
                TotalCurrencyPledgesTextBox.Text = "0";
                TotalCurrencyPaymentsTextBox.Text = "0";
                TotalCurrencyBalanceTextBox.Text = "0";
                lvPledges.Items.Clear();
                lvPayments.Items.Clear();
                lvLetters.Items.Clear();

            }
            else
            {
                FillPledgesAndPaymentsListViews();

                // Letters are fetched for donorId, and the rows are then given alternating
                // colours.
                lvLetters = Letters.GetListOfLettersByDonor(lvLetters, donorId);
                lvLetters = General.AlternateColorListItems(lvLetters);
            }
            loading = false;
        }


        /// <summary>
        /// Switches between Add and Edit. Add clears the controls, disables the delete button and
        /// starts a fresh Donor. Edit builds the Donor from donorId and fills the controls from it,
        /// so callers must set donorId before asking for Edit.
        /// </summary>
        public void SetMode(Mode mode)
        {

            this.mode = mode;
            if (mode == Mode.Add)
            {

                ClearAll();
                kDelete.Enabled = false;
                donor = new global::Fundraising.BusinessLayer.Donor();
            }

            else
            {
                kDelete.Enabled = true;
                donor = new global::Fundraising.BusinessLayer.Donor(donorId);
                FillAll();
            }


            // The label is chosen after the fields are filled, using the Active box: an active
            // donor shows Delete and an inactive one shows Restore. In Add mode ClearAll checks
            // Active, so the disabled button reads Delete.
            if (checkBoxActive.Checked) 
            kDelete.TextCtrl = "Delete";
            else
                kDelete.TextCtrl="Restore";


        }

        /// <summary>
        /// Resets the donor fields and lists to new-donor defaults while loading is raised, so none
        /// of these assignments marks the form as changed. Both title lists are rebuilt and their
        /// first entry selected; gender defaults to male and Active to checked.
        /// </summary>
        public void ClearAll()
        {
          
            loading = true;
            Cursor.Current = Cursors.WaitCursor;
            {
                lblDetails.Text = "";
                lblID.Text = "Donor ID : N/A";

                // The window caption marks a new donor; FillAll replaces it with the donor's name.
                Text = "New Donor - Donor Details";
             
                comboBoxTitle = Donors.GetListOfDonorTitlesDrop(comboBoxTitle,true);
                comboBoxTitle.SelectedIndex = 0;
                textBoxFirstName.Text = "";
                textBoxMI.Text = "";
                textBoxLastName.Text = "";
                textBoxNickname.Text = "";
             

                comboBoxHebrewTitle = Donors.GetListOfDonorTitlesDrop(comboBoxHebrewTitle, false);
                comboBoxHebrewTitle.SelectedIndex = 0;
                textBoxHebrewFirstName.Text = "";
                textBoxHebrewMI.Text = "";
                textBoxHebrewLastName.Text = "";
                textBoxHebrewNickname.Text = "";
              

                comboBoxType.SelectedIndex = 0;
                comboBoxMaritalStatus.SelectedIndex = 0;
                textBoxSpouse.Text = "";
                textBoxJobTitle.Text = "";
                textBoxCompany.Text = "";
               
                textBoxSSN.Text = "";
                radioButtonGenderM.Checked = true;
                checkBoxDeceased.Checked = false;
                checkBoxActive.Checked = true;
                checkBoxSpecialDonor.Checked = false;

                textBoxNote.Text = "";
                textBoxUDonorID.Text = "";

                lvAddresses.Items.Clear();

                lvContacts.Items.Clear();
                CreditCardsListView.Items.Clear();
                ChecksListView.Items.Clear();
                idByOrganizationListView.Items.Clear();
                listIdListView.Items.Clear();

                OccasionsListView.Items.Clear();

                lblAddedDate.Text = "";
                lblAddedUser.Text = "";
                lblModifiedDate.Text = "";
                lblModifiedUser.Text = "";




            }
            Cursor.Current = Cursors.Default;
            loading = false;

        }
       

        /// <summary>
        /// Copies the loaded donor into the controls while loading is raised. The title combos are
        /// refilled before their Text is set from the donor. The address, contact, tender,
        /// organization-id, list-id and occasion lists are rebuilt from the donor object.
        /// </summary>
        public void FillAll()
        {
           
            loading = true;
            Cursor.Current = Cursors.WaitCursor;
            {
                lblDetails.Text = "";
                lblID.Text = "Donor ID : " + donor.DonorId;

                Text = donor.FirstName +" "+ donor.LastName + " - Donor Details";
   
                comboBoxTitle=Donors.GetListOfDonorTitlesDrop(comboBoxTitle,true);               
                comboBoxTitle.Text = donor.DTitle;
                textBoxFirstName.Text = donor.FirstName;
                textBoxMI.Text = donor.MiddleInitial;
                textBoxLastName.Text = donor.LastName;
                textBoxNickname.Text = donor.Nickname;

                comboBoxHebrewTitle = Donors.GetListOfDonorTitlesDrop(comboBoxHebrewTitle, false); 
                comboBoxHebrewTitle.Text = donor.HDTitle;
                textBoxHebrewFirstName.Text = donor.HFirstName;
                textBoxHebrewMI.Text = donor.Hmi;
                textBoxHebrewLastName.Text = donor.HLastName;
                textBoxHebrewNickname.Text = donor.HNickName;

                // Here GetDonorType and GetMaritalSatus turn the stored value into a list index.
                // Save calls them with the selected index as text to get the stored value back, so
                // the list order and these mappings must stay in step.
                comboBoxType.SelectedIndex = Donors.GetDonorType(donor.DType);
                comboBoxMaritalStatus.SelectedIndex = Donors.GetMaritalSatus(donor.DMaritalStatus);
                textBoxSpouse.Text = donor.Spouse;
                textBoxJobTitle.Text = donor.JobTitle;
                textBoxCompany.Text = donor.Company;

                textBoxSSN.Text = donor.Ssn;
                // Gender is held as a single bool: true checks the male button and false checks
                // the female one.
                radioButtonGenderM.Checked = donor.Gender;
                radioButtonGenderF.Checked = !(donor.Gender);
                checkBoxDeceased.Checked = donor.Deceased;
                checkBoxActive.Checked = donor.Active;
                checkBoxSpecialDonor.Checked = donor.SpecialDonor;

                textBoxNote.Text = donor.Misc;
                textBoxUDonorID.Text = donor.UDonorId;

                lvAddresses=Donors.GetListOfDonorAddresses(lvAddresses, donor);

                lvContacts= Donors.GetListOfDonorContacts(lvContacts, donor);
                CreditCardsListView = Donors.GetListOfDonorTendersCreditCards(CreditCardsListView, donor);
                ChecksListView = Donors.GetListOfDonorTendersChecks(ChecksListView, donor);
                idByOrganizationListView=Donors.GetListOfIdsByOrganization(idByOrganizationListView, donor);
                listIdListView=Donors.GetListOfListIds(listIdListView, donor);

                OccasionsListView = Donors.GetListOfDonorOccasions(OccasionsListView, donor);

                // Dates are shown in the default format of the current culture, and the stored
                // user ids are turned into user names.
                lblAddedDate.Text = donor.AddDate.ToString();
                lblAddedUser.Text = Users.UserName(donor.AddUserId);
                lblModifiedDate.Text = donor.ModifyDate.ToString();
                lblModifiedUser.Text = Users.UserName(donor.ModifyUserId);

            }
            Cursor.Current = Cursors.Default;

            loading = false;
          
        }


        /// <summary>
        /// Selecting index 1 disables the spouse box and clears its text; any other index enables
        /// it again.
        /// </summary>
        private void comboBoxMaritalStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboBoxMaritalStatus.SelectedIndex == 1)
            {
                textBoxSpouse.Enabled = false;
                textBoxSpouse.Text = "";
            }
            else
                textBoxSpouse.Enabled = true;

        }


        /// <summary>
        /// Checks the form before saving and reports the first problem in lblDetails. A new donor
        /// (donorId 0) with no recorded edits is refused. Empty first or last names become "-" so
        /// they are never saved blank. A '_' or '%' past the first character of either name is
        /// rejected; for example, "Jo%n" returns false with "Donor First Name error".
        /// </summary>
        private bool GoodToGo()
        {
            if (changesMade==false && donorId == 0)
            {
                lblDetails.Text = "No filed was entered!";
                return false;
            }

            if (textBoxFirstName.Text.Length == 0)
                textBoxFirstName.Text = "-";
            if (textBoxLastName.Text.Length == 0)
                textBoxLastName.Text = "-";
            if (textBoxFirstName.Text.IndexOf("_") > 0)
            {
                lblDetails.Text = "Donor First Name error";
                return false;

            }
            if (textBoxFirstName.Text.IndexOf("%") > 0)
            {
                lblDetails.Text = "Donor First Name error";
                return false;

            }
            if (textBoxLastName.Text.IndexOf("_") > 0)
            {
                lblDetails.Text = "Donor Last Name error";
                return false;

            }
            if (textBoxLastName.Text.IndexOf("%") > 0)
            {
                lblDetails.Text = "Donor Last Name error";
                return false;
            }
            // The user-defined id must be unique. Single quotes are doubled before the lookup, and
            // donorId is passed along with the id.
            if (Donors.UniqueUDonorId(textBoxUDonorID.Text.Replace("'", "''"),donorId) == false)
            {
                lblDetails.Text = "Donor User Defined ID is not Unique";
                return false;
            }
            return true;
        }


        /// <summary>
        /// Validates the form, copies the controls into donor, stamps the user and time, then adds
        /// or updates. With close set, the form closes after a successful write. Otherwise showNew
        /// resets the form to a blank new donor, and with neither flag the saved donor is reloaded
        /// in Edit mode. On failure an error is shown and changesMade stays true.
        /// </summary>
        private void Save(bool close, bool showNew)
        {

            if (GoodToGo())
            {

                donor.DTitle = comboBoxTitle.Text;
                donor.FirstName = textBoxFirstName.Text;
                donor.MiddleInitial = textBoxMI.Text;
                donor.LastName = textBoxLastName.Text;
                donor.Nickname = textBoxNickname.Text;

                donor.HDTitle = comboBoxHebrewTitle.Text;
                donor.HFirstName = textBoxHebrewFirstName.Text;
                donor.Hmi = textBoxHebrewMI.Text;
                donor.HLastName = textBoxHebrewLastName.Text;
                donor.HNickName = textBoxHebrewNickname.Text;

                donor.DType = Donors.GetDonorType(comboBoxType.SelectedIndex.ToString(CultureInfo.CurrentCulture));
                donor.DMaritalStatus = Donors.GetMaritalSatus(comboBoxMaritalStatus.SelectedIndex.ToString(CultureInfo.CurrentCulture));
                donor.Spouse = textBoxSpouse.Text;
                donor.JobTitle = textBoxJobTitle.Text;
                donor.Company = textBoxCompany.Text;

                donor.Ssn = textBoxSSN.Text;
                donor.Gender = radioButtonGenderM.Checked;
                donor.Deceased = checkBoxDeceased.Checked;
                donor.Active = checkBoxActive.Checked;
                donor.SpecialDonor = checkBoxSpecialDonor.Checked;

                donor.Misc = textBoxNote.Text;
                donor.UDonorId = textBoxUDonorID.Text;
              

                // The add stamps are written only for a donor that has no id yet; the modify
                // stamps are written on every save.
                if (donorId == 0)
                {
                    donor.AddUserId = General.user.UserId;
                    donor.AddDate = DateTime.Now;
                }

                donor.ModifyUserId = General.user.UserId;
                donor.ModifyDate = DateTime.Now;

                // mode, not donorId, decides whether the record is added or updated.
                if (mode == Mode.Add)
                {
                    if (donor.Add())
                    {
                        changesMade = false;

                        if (close)
                        {
                            // changesMade was cleared just above, so the FormClosing handler does
                            // not prompt again.
                            Close();
                        }

                        else if (showNew)
                        {
                            donorId = 0;
                            SetMode(Mode.Add);

                        }
                        else
                        {
                            // The id is read back from donor so that the next SetMode(Mode.Edit)
                            // reloads this record.
                            donorId = donor.DonorId;
                            SetMode(Mode.Edit);
                        }
                       

                    }
                    else
                        lblDetails.Text = "Donor Add Error!";


                }
                else
                {
                    if (donor.Update())
                    {

                        changesMade = false;

                        if (close)
                        {
                            Close();
                        }
                        else if (showNew)
                        {
                            donorId = 0;
                            SetMode(Mode.Add);

                        }
                        else
                        {
                            donorId = donor.DonorId;
                            SetMode(Mode.Edit);
                        }

                      
                    }
                    else
                        lblDetails.Text = "Donor Update Error!";

                }

            }
        }


   


        /// <summary>
        /// Toggles the donor between active and inactive instead of removing it: an inactive donor
        /// is restored and an active one is marked inactive, then written with Update.
        /// SetMode(Mode.Edit) then reloads from donorId, which refreshes the Active box and so
        /// switches the button label between Delete and Restore. That reload also overwrites any
        /// unsaved edits in the other fields with the stored values.
        /// </summary>
        private void Delete()
        {
          

            if (donor.Active == false)
            {
                donor.Active = true;
                lblDetails.Text = "Donor Restored";
            }
            else
            {
                donor.Active = false;
                lblDetails.Text = "Donor Deleted";
            }

            donor.Update();
            changesMade = false;
            SetMode(Mode.Edit);
            

        }


        /// <summary>
        /// Saves and stays on the form, which then shows the saved donor in Edit mode.
        /// </summary>
        private void kSave_Click(object sender, EventArgs e)
        {

            Save(false,false);
        }

        /// <summary>
        /// On success the form closes without a second prompt.
        /// </summary>
        private void kSaveAndClose_Click(object sender, EventArgs e)
        {

            Save(true, false);

        }

        /// <summary>
        /// Saves, then clears the form for entering another new donor.
        /// </summary>
        private void kSaveAndNew_Click(object sender, EventArgs e)
        {

            Save(false, true);

        }

        /// <summary>
        /// The same button either deactivates or restores the donor, depending on the current
        /// Active value.
        /// </summary>
        private void kDelete_Click(object sender, EventArgs e)
        {

            Delete();

        }


        private void kPrint_Click(object sender, EventArgs e)
        {


        }


        /// <summary>
        /// Opens a new payment window for this donor and needs a saved donor (donorId above 0).
        /// With pending edits the user is asked first: Yes saves and then opens the window, and No
        /// opens nothing.
        /// </summary>
        private void kAddPayment_Click(object sender, EventArgs e)
        {

            if (donorId > 0)
            {
                if (changesMade)
                {

                    DialogResult dres = MessageBox.Show("You have pending changes. Do you want to save the donor?",
                        Properties.Settings.Default.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);

                    if (dres == DialogResult.Yes)
                    {
                        Save(false, false);
                        General.OpenFreeWindow(new PaymentDetailsForm(donorId,true));

                    }
                }
                else
                {
                    General.OpenFreeWindow(new PaymentDetailsForm(donorId,true));
                }

            }
            else
            {
                lblDetails.Text = "Save the donor first!";
            }


        }

        /// <summary>
        /// Follows the same flow as kAddPayment_Click but opens a pledge window. When
        /// Registration.Pledges is false, SetUpFormByRegistration has already disabled the button.
        /// </summary>
        private void kAddPledge_Click(object sender, EventArgs e)
        {
            if (donorId > 0)
            {
                if (changesMade)
                {
                    DialogResult dres = MessageBox.Show("You have pending changes. Do you want to save the donor?",
                        Properties.Settings.Default.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);

                    if (dres == DialogResult.Yes)
                    {
                        Save(false, false);
                        General.OpenFreeWindow(new PledgeDetailsForm(donorId, true));

                    }
                }
                else
                {
                    General.OpenFreeWindow(new PledgeDetailsForm(donorId, true));
                }

            }
            else
            {
                lblDetails.Text = "Save the donor first!";
            }

        }

        #region Address
        /// <summary>
        /// The selected row's Tag holds the address id, which is parsed as an int and passed with
        /// donorId to the address window. After the call returns, the donor's addresses are
        /// refreshed and the list is rebuilt so that changes show at once.
        /// </summary>
        private void lvAddresses_DoubleClick(object sender, EventArgs e)
        {
            if (lvAddresses.SelectedItems.Count > 0)
            {
                General.OpenFreeWindow(new DonorAddressForm(donorId, int.Parse(lvAddresses.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)), true);
                donor.RefreshAddresses();
                lvAddresses = Donors.GetListOfDonorAddresses(lvAddresses, donor);
            }

        }


        /// <summary>
        /// Adding an address needs a saved donor, because the new address is created for donorId.
        /// </summary>
        private void kAddAddress_Click(object sender, EventArgs e)
        {
            if (donorId > 0)
            {
                General.OpenFreeWindow(new DonorAddressForm(donorId), true);
                donor.RefreshAddresses();
                lvAddresses = Donors.GetListOfDonorAddresses(lvAddresses, donor);

            }
            else
            {
                lblDetails.Text = "Save the donor first!";
            }

        }

        /// <summary>
        /// Same as double-clicking a row, but it reports an error when no row is selected.
        /// </summary>
        private void kEditAddress_Click(object sender, EventArgs e)
        {
            if (lvAddresses.SelectedItems.Count > 0)
            {
                General.OpenFreeWindow(new DonorAddressForm(donorId, int.Parse(lvAddresses.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture)), true);
                donor.RefreshAddresses();
                lvAddresses = Donors.GetListOfDonorAddresses(lvAddresses, donor);

            }
            else
            {
                lblDetails.Text = "No address selected!";
            }


        }


        /// <summary>
        /// Deletes the selected address at once, with no confirmation, by loading it from the id in
        /// the row's Tag. The list is then rebuilt from the refreshed donor.
        /// </summary>
        private void kAddressDelete_Click(object sender, EventArgs e)
        {

            if (lvAddresses.SelectedItems.Count > 0)
            {

                DonorAddress da =new global::Fundraising.BusinessLayer.DonorAddress(int.Parse(lvAddresses.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture));
                da.Delete();
                donor.RefreshAddresses();
                lvAddresses = Donors.GetListOfDonorAddresses(lvAddresses, donor);
            }
            else
            {
                lblDetails.Text = "No address selected!";
            }

        }

        #endregion

        #region Contact

        /// <summary>
        /// Contacts follow the same pattern as addresses: the row's Tag holds the contact id, and
        /// the list is rebuilt after the window call returns.
        /// </summary>
        private void lvContacts_DoubleClick(object sender, EventArgs e)
        {
            if (lvContacts.SelectedItems.Count > 0)
            {
                General.OpenFreeWindow(new DonorContactForm(donorId, int.Parse(lvContacts.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture)), true);
                donor.RefreshContacts();
                lvContacts = Donors.GetListOfDonorContacts(lvContacts, donor);

            }
        }

        /// <summary>
        /// Adding a contact needs a saved donor, because the new contact is created for donorId.
        /// </summary>
        private void kContactAdd_Click(object sender, EventArgs e)
        {
            if (donorId > 0)
            {
                General.OpenFreeWindow(new DonorContactForm(donorId), true);
                donor.RefreshContacts();
                lvContacts = Donors.GetListOfDonorContacts(lvContacts, donor);
            }
            else
            {
                lblDetails.Text = "Save the donor first!";
            }
        }

        private void kContactEdit_Click(object sender, EventArgs e)
        {
            if (lvContacts.SelectedItems.Count > 0)
            {
                General.OpenFreeWindow(new DonorContactForm(donorId, int.Parse(lvContacts.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture)), true);
                donor.RefreshContacts();
                lvContacts = Donors.GetListOfDonorContacts(lvContacts, donor);

            }
            else
            {
                lblDetails.Text = "No contact selected!";
            }

        }


        /// <summary>
        /// Deletes the selected contact at once, with no confirmation, and then rebuilds the
        /// contact list.
        /// </summary>
        private void kContactDelete_Click(object sender, EventArgs e)
        {
            if (lvContacts.SelectedItems.Count > 0)
            {

                DonorContact dc = new global::Fundraising.BusinessLayer.DonorContact(int.Parse(lvContacts.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture));
                dc.Delete();
                donor.RefreshContacts();
                lvContacts = Donors.GetListOfDonorContacts(lvContacts, donor);
            }
            else
            {
                lblDetails.Text = "No contact selected!";
            }
        }

        #endregion
        #region Pledges and Payments

        /// <summary>
        /// Recomputes the pledge total for the chosen currency, filtered by the selected campaign
        /// and organization. It is skipped while loading; FillPledgesAndPaymentsListViews computes
        /// the same total during a refill.
        /// </summary>
        private void CurrencyPledgesComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!loading)
            {
                TotalCurrencyPledgesTextBox.Text = Pledges.GetDecimalOfPledgesPerDonorPerCurrency(donorId, int.Parse(CurrencyPledgesComboBox.SelectedValue.ToString(), CultureInfo.CurrentCulture),int.Parse(cmbCampaign.SelectedValue.ToString(), CultureInfo.CurrentCulture),int.Parse(cmbOrganization.SelectedValue.ToString(), CultureInfo.CurrentCulture)).ToString(CultureInfo.CurrentCulture);
            }
        }


        /// <summary>
        /// Does the same as the pledge handler, but for the payment total.
        /// </summary>
        private void CurrencyPaymentsComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!loading)
            {
                TotalCurrencyPaymentsTextBox.Text =Payments.GetDecimalOfPaymentsPerDonorPerCurrency(donorId, int.Parse(CurrencyPaymentsComboBox.SelectedValue.ToString(), CultureInfo.CurrentCulture),int.Parse(cmbCampaign.SelectedValue.ToString(),CultureInfo.CurrentCulture),int.Parse(cmbOrganization.SelectedValue.ToString(),CultureInfo.CurrentCulture)).ToString(CultureInfo.CurrentCulture);
            }
        }

        /// <summary>
        /// The balance is pledges minus payments for the chosen currency, floored at zero. For
        /// example, pledges 500 and payments 200 give 300, while pledges 500 and payments 650 give
        /// 0 rather than -150.
        /// </summary>
        private void CurrencyBalanceComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
         

            if (!loading)
            {
                   decimal pledges=Pledges.GetDecimalOfPledgesPerDonorPerCurrency(donorId, int.Parse(CurrencyBalanceComboBox.SelectedValue.ToString(), CultureInfo.CurrentCulture),int.Parse(cmbCampaign.SelectedValue.ToString(), CultureInfo.CurrentCulture),int.Parse(cmbOrganization.SelectedValue.ToString(), CultureInfo.CurrentCulture));
                       decimal payments=Payments.GetDecimalOfPaymentsPerDonorPerCurrency(donorId, int.Parse(CurrencyBalanceComboBox.SelectedValue.ToString(), CultureInfo.CurrentCulture),int.Parse(cmbCampaign.SelectedValue.ToString(),CultureInfo.CurrentCulture),int.Parse(cmbOrganization.SelectedValue.ToString(),CultureInfo.CurrentCulture));
                decimal balance=pledges-payments;
                if (balance < 0)
                    balance = 0;

                TotalCurrencyBalanceTextBox.Text = balance.ToString(CultureInfo.CurrentCulture);
                          
            }
        }

        /// <summary>
        /// The Tag holds the pledge id. The one-argument constructor opens that existing pledge,
        /// unlike the add button, which passes donorId and true.
        /// </summary>
        private void lvPledges_DoubleClick(object sender, EventArgs e)
        {
            if (lvPledges.SelectedItems.Count > 0)
            {
                General.OpenFreeWindow(new PledgeDetailsForm(int.Parse(lvPledges.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture)));
            }

        }


        /// <summary>
        /// The Tag holds the payment id, which is opened through the one-argument
        /// PaymentDetailsForm constructor.
        /// </summary>
        private void lvPayments_DoubleClick(object sender, EventArgs e)
        {
            if (lvPayments.SelectedItems.Count > 0)
            {
                General.OpenFreeWindow(new PaymentDetailsForm(int.Parse(lvPayments.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture)));
            }

        }

        /// <summary>
        /// A change of campaign filter reloads the lists and totals for an existing donor; in Add
        /// mode there is nothing to reload. loading is raised during the refill so the currency
        /// combo handlers do not recompute while it runs.
        /// </summary>
        private void cmbCampaign_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!loading)
            {
                loading = true;

                if (mode == Mode.Edit)
                {
                    FillPledgesAndPaymentsListViews();
                }
                loading = false;
            }

        }

        /// <summary>
        /// Same as the campaign filter, applied when the organization changes.
        /// </summary>
        private void cmbOrganization_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!loading)
            {
                loading = true;

                if (mode == Mode.Edit)
                {
                    FillPledgesAndPaymentsListViews();
                }
                loading = false;
            }
        }


        /// <summary>
        /// Reads the campaign and organization filter ids from SelectedValue, then rebuilds the
        /// payment and pledge lists and the three totals, each using its own currency combo. All
        /// five combos must hold a SelectedValue, because int.Parse runs on each of them.
        /// </summary>
        private void FillPledgesAndPaymentsListViews()
        {
            int campaignId = int.Parse(cmbCampaign.SelectedValue.ToString(), CultureInfo.CurrentCulture);
            int organizationId = int.Parse(cmbOrganization.SelectedValue.ToString(), CultureInfo.CurrentCulture);


            
            lvPayments = global::Fundraising.BusinessLayer.Payments.GetListOfPaymentsPerDonor(lvPayments, donorId, campaignId, organizationId);
            lvPledges = global::Fundraising.BusinessLayer.Pledges.GetListOfPledgesPerDonor(lvPledges, donorId, campaignId, organizationId);

            TotalCurrencyPledgesTextBox.Text = global::Fundraising.BusinessLayer.Pledges.GetDecimalOfPledgesPerDonorPerCurrency(donorId, int.Parse(CurrencyPledgesComboBox.SelectedValue.ToString(), CultureInfo.CurrentCulture),campaignId,organizationId).ToString(CultureInfo.CurrentCulture);
            TotalCurrencyPaymentsTextBox.Text = global::Fundraising.BusinessLayer.Payments.GetDecimalOfPaymentsPerDonorPerCurrency(donorId, int.Parse(CurrencyPaymentsComboBox.SelectedValue.ToString(), CultureInfo.CurrentCulture),campaignId,organizationId).ToString(CultureInfo.CurrentCulture);

            decimal pledges = global::Fundraising.BusinessLayer.Pledges.GetDecimalOfPledgesPerDonorPerCurrency(donorId, int.Parse(CurrencyBalanceComboBox.SelectedValue.ToString(), CultureInfo.CurrentCulture), campaignId, organizationId);
            decimal payments = global::Fundraising.BusinessLayer.Payments.GetDecimalOfPaymentsPerDonorPerCurrency(donorId, int.Parse(CurrencyBalanceComboBox.SelectedValue.ToString(), CultureInfo.CurrentCulture), campaignId, organizationId);
            // Repeats the floor-at-zero rule from CurrencyBalanceComboBox_SelectedIndexChanged.
            decimal balance = pledges - payments;
            if (balance < 0)
                balance = 0;

            TotalCurrencyBalanceTextBox.Text = balance.ToString(CultureInfo.CurrentCulture);
        }


        #endregion

        #region Changes Made
        /// <summary>
        /// Each handler in this region sets changesMade only when loading is false, so fills by
        /// ClearAll, FillAll and the Activated handler do not count as edits.
        /// </summary>
        private void comboBoxTitle_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxFirstName_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxMI_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxLastName_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxUDonorID_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void comboBoxHebrewTitle_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxHebrewFirstName_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxHebrewLastName_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxHebrewNickname_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxHebrewMI_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void radioButtonGenderM_CheckedChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void radioButtonGenderF_CheckedChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        /// <summary>
        /// This second marital status handler only flags the edit;
        /// comboBoxMaritalStatus_SelectedIndexChanged handles the spouse box.
        /// </summary>
        private void comboBoxMaritalStatus_SelectedIndexChanged_1(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        /// <summary>
        /// Matches the MaskInputRejected signature. SSN edits are tracked through TextChanged, so
        /// keystrokes refused by the mask do not count as edits.
        /// </summary>
        private void textBoxSSN_MaskInputRejected(object sender, MaskInputRejectedEventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxSpouse_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxJobTitle_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void textBoxCompany_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        /// <summary>
        /// Toggling Active here only flags an edit that Save will write. The Delete/Restore button
        /// changes Active separately, through Delete.
        /// </summary>
        private void checkBoxActive_CheckedChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void checkBoxDeceased_CheckedChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        private void checkBoxSpecialDonor_CheckedChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        /// <summary>
        /// The note text is saved into the donor's Misc field.
        /// </summary>
        private void textBoxNote_TextChanged(object sender, EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

        #endregion


        #endregion



    }
}
