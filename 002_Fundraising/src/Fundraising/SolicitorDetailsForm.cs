/*
 * Edits one solicitor record in a form that runs in either an add or an edit mode. SetMode creates
 * a blank Solicitor and clears the fields, or loads one by solicitorID and fills them. The buttons
 * route through Save and Delete, which write through the Solicitor object and then reset the mode.
 * The loading and changesMade flags are shared by every field handler, by Save and by the closing
 * prompt, so only user edits count as unsaved changes.
 */
using System;
using System.Windows.Forms;
using Fundraising.BusinessLayer;
using Fundraising.Properties;

namespace Fundraising
{
    public partial class SolicitorDetailsForm : Form
    {
        /// <summary>
        /// Set by the field handlers and cleared only after a successful save or a delete;
        /// FormClosing reads it to decide whether to prompt.
        /// </summary>
        private bool changesMade;
        /// <summary>
        /// Starts true so change events raised while the form is built are not counted as edits;
        /// ClearAll and FillAll set it to false when they finish.
        /// </summary>
        private bool loading = true;
        private Mode mode;
        private Solicitor solicitor;
        private int solicitorID;

        public SolicitorDetailsForm()
        {
            InitializeComponent();
            SetMode( Mode.Add );
        }

        /// <summary>
        /// The id is stored before SetMode because edit mode loads the Solicitor from this field.
        /// </summary>
        public SolicitorDetailsForm( int solicitorID )
        {
            InitializeComponent();
            this.solicitorID = solicitorID;
            SetMode( Mode.Edit );
        }

        /// <summary>
        /// The prompt defaults to No, which lets the form close and drops the edits. Yes saves and
        /// closes; if the save fails, changesMade is still true, so the close is cancelled and the
        /// error stays on screen. Cancel keeps the form open.
        /// </summary>
        private void frmSolicitorDetails_FormClosing( object sender,
                                                      FormClosingEventArgs e )
        {
            if ( changesMade )
            {
                var result = MessageBox.Show("Do you want to save the changes?",
                                             Settings.Default.ApplicationName, MessageBoxButtons.YesNoCancel,
                                             MessageBoxIcon.Question,
                                             MessageBoxDefaultButton.Button2);


                switch ( result )
                {
                    case DialogResult.Yes:
                        Save( true, false );
                        if ( changesMade )
                            e.Cancel = true;
                        break;
                    case DialogResult.Cancel:
                        e.Cancel = true;
                        break;
                }
            }
        }

        /// <summary>
        /// Either path replaces the solicitor object, so edits held in the old one are dropped. In
        /// edit mode the record is reloaded from storage each time, including after a save or
        /// delete.
        /// </summary>
        public void SetMode( Mode mode )
        {
            this.mode = mode;

            if ( mode == Mode.Add )
            {
                ClearAll();
                kDelete.Enabled = false;

                solicitor = new Solicitor();
            }
            else
            {
                kDelete.Enabled = true;

                solicitor = new Solicitor( solicitorID );
                FillAll();
            }

            // The delete button toggles the active flag rather than removing the row, so its
            // caption follows the checkbox. In edit mode FillAll has just set the checkbox from
            // solicitor.Active, so an inactive record shows "Restore".
            if ( ActiveCheckBox.Checked )
            {
                kDelete.TextCtrl = "Delete";
            }
            else
            {
                kDelete.TextCtrl = "Restore";
            }
        }

        /// <summary>
        /// The active checkbox is not reset here, so it keeps whatever state it had before.
        /// </summary>
        public void ClearAll()
        {
            // Raised so the TextChanged handlers fired by the assignments below do not set
            // changesMade.
            loading = true;
            using ( Cursors.WaitCursor )
            {
                lblDetails.Text = "";
                Text = "Solicitor Details";
                FirstNameTextBox.Text = "";
                LastNameTextBox.Text = "";
                SsnTextBox.Text = "";
                AddressTextBox.Text = "";
                CityTextbox.Text = "";
                StateTextBox.Text = "";
                ZipTextBox.Text = "";
                CountryTextBox.Text = "";
            }
            loading = false;
        }

        public void FillAll()
        {
            loading = true;
            using ( Cursors.WaitCursor )
            {
                lblDetails.Text = "";
                Text = solicitor.FirstName + " " + solicitor.LastName +
                            " - Solicitor Details";
                FirstNameTextBox.Text = solicitor.FirstName;
                LastNameTextBox.Text = solicitor.LastName;
                SsnTextBox.Text = solicitor.SocialSecurity;
                AddressTextBox.Text = solicitor.Address;
                CityTextbox.Text = solicitor.City;
                StateTextBox.Text = solicitor.State;
                ZipTextBox.Text = solicitor.Zip;
                CountryTextBox.Text = solicitor.Country;
                ActiveCheckBox.Checked = solicitor.Active;
            }
            loading = false;
        }

        /// <summary>
        /// Empty names are replaced with "-" before the checks run, so a blank first or last name
        /// saves as "-". A name is rejected when "_" or "%" appears after its first character; for
        /// example, "Ann_e" gives IndexOf 3, which fails. The check on SolicitorId 1 means that
        /// record can't be saved from this form.
        /// </summary>
        private bool GoodToGo()
        {

            if (FirstNameTextBox.Text.Length == 0)
            {
                FirstNameTextBox.Text = "-";
            }

            if (LastNameTextBox.Text.Length == 0)
            {
                LastNameTextBox.Text = "-";
            }

            if ( FirstNameTextBox.Text.IndexOf( "_" ) > 0 )
            {
                lblDetails.Text = "Solicitor First Name error";
                return false;
            }
            if ( FirstNameTextBox.Text.IndexOf( "%" ) > 0 )
            {
                lblDetails.Text = "Solicitor First Name error";
                return false;
            }
            if ( LastNameTextBox.Text.IndexOf( "_" ) > 0 )
            {
                lblDetails.Text = "Solicitor Last Name error";
                return false;
            }
            if ( LastNameTextBox.Text.IndexOf( "%" ) > 0 )
            {
                lblDetails.Text = "Solicitor Last Name error";
                return false;
            }
            if ( solicitor.SolicitorId == 1 )
            {
                lblDetails.Text = "Can't delete the default solicitor!";
                return false;
            }
            return true;
        }

        /// <summary>
        /// Each field is copied into the solicitor object only here, after validation passes. On
        /// success the flags decide what follows: close the form, start a blank record with id 0,
        /// or reload the saved record in edit mode. On failure only the message is shown, and
        /// changesMade is left set.
        /// </summary>
        private void Save( bool close, bool showNew )
        {
            if ( GoodToGo() )
            {
                solicitor.FirstName = FirstNameTextBox.Text;
                solicitor.LastName = LastNameTextBox.Text;
                // The mask format excludes the prompt and literals, so a displayed "123-45-6789"
                // is stored as "123456789".
                solicitor.SocialSecurity = SsnTextBox.Text;
                solicitor.Address = AddressTextBox.Text;
                solicitor.City = CityTextbox.Text;
                solicitor.Country = CountryTextBox.Text;
                solicitor.State = StateTextBox.Text;
                solicitor.Zip = ZipTextBox.Text;
                solicitor.Active = ActiveCheckBox.Checked;

                if ( mode == Mode.Add )
                {
                    if ( solicitor.Add() )
                    {
                        changesMade = false;
                        if ( close )
                        {
                            Close();
                        }
                        else if ( showNew )
                        {
                            solicitorID = 0;
                            SetMode( Mode.Add );
                        }
                        else
                        {
                            // After Add, SolicitorId is used as the key for the reload, so edit
                            // mode shows the stored record.
                            solicitorID = solicitor.SolicitorId;
                            SetMode( Mode.Edit );
                        }
                    }
                    else
                    {
                        lblDetails.Text = "Solicitor Add Error!";
                    }
                }
                else
                {
                    if ( solicitor.Update() )
                    {
                        changesMade = false;
                        if ( close )
                        {
                            Close();
                        }
                        else if ( showNew )
                        {
                            solicitorID = 0;
                            SetMode( Mode.Add );
                        }
                        else
                        {
                            solicitorID = solicitor.SolicitorId;
                            SetMode( Mode.Edit );
                        }
                    }
                    else
                    {
                        lblDetails.Text = "Solicitor Update Error!";
                    }
                }
            }
        }

        /// <summary>
        /// Flips Active and writes the object as it was last loaded, because field edits are copied
        /// only in Save. The reload that follows replaces any unsaved text in the fields and
        /// updates the button caption. Record 1 is never toggled.
        /// </summary>
        private void Delete()
        {
            if ( solicitor.SolicitorId == 1 )
            {
                lblDetails.Text = "Can't delete the default solicitor!";
                return;
            }

            if ( ! solicitor.Active )
            {
                solicitor.Active = true;
                lblDetails.Text = "Solicitor Restored";
            }
            else
            {
                solicitor.Active = false;
                lblDetails.Text = "Solicitor Deleted";
            }

            solicitor.Update();

            // Cleared before the reload so the edits it discards do not trigger the save prompt on
            // closing.
            changesMade = false;
            SetMode( Mode.Edit );
        }

        private void kSaveAndClose_Click( object sender, EventArgs e )
        {
            Save( true, false );
        }

        private void kSaveAndShow_Click( object sender, EventArgs e )
        {
            Save( false, true );
        }

        private void kDelete_Click( object sender, EventArgs e )
        {
            Delete();
        }

        /// <summary>
        /// This handler and the ones below differ only in the control they watch; each marks the
        /// form as changed unless ClearAll or FillAll is filling the fields.
        /// </summary>
        private void FirstNameTextBox_TextChanged( object sender, EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }

        private void textBoxLastName_TextChanged( object sender, EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }

        private void SsnTextBox_TextChanged( object sender, EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }

        private void AddressTextBox_TextChanged( object sender, EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }

        private void CityTextbox_TextChanged( object sender, EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }

        private void StateTextBox_TextChanged( object sender, EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }

        private void ZipTextBox_TextChanged( object sender, EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }

        private void CountryTextBox_TextChanged( object sender,
                                                 EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }

        private void ActiveCheckBox_CheckedChanged( object sender,
                                                    EventArgs e )
        {
            if ( !loading )
            changesMade = true;
        }
    }
}
