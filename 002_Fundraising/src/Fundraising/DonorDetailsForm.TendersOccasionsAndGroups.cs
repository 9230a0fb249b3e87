/*
 * Handles the donor details form's events for credit card and check tenders, occasions, list ids
 * and letters, plus dirty-tracking for the type and nickname fields. Each add or edit handler
 * opens a child form through General.OpenFreeWindow, then reloads the matching collection on the
 * shared donor object and rebuilds the list view from it. Each delete handler builds a business
 * object from the id in the selected item's Tag, calls Delete, and reloads the same way. Adding
 * requires a positive donorId. Editing, deleting, verifying and charging require a selected row;
 * otherwise lblDetails shows a message.
 */
using System;
using System.Windows.Forms;
using System.Globalization;
using Fundraising.BusinessLayer;

namespace Fundraising
{
	public partial class DonorDetailsForm : System.Windows.Forms.Form
	{
		#region Events
		
		private void comboBoxType_SelectedIndexChanged(object sender, System.EventArgs e)
		{
            // The loading flag is true while the rest of the class fills the controls, so
            // programmatic changes do not mark the donor as changed; only user edits set
            // changesMade.
            if (!loading)
                changesMade = true;
		}

        private void textBoxNickname_TextChanged(object sender, System.EventArgs e)
        {
            if (!loading)
                changesMade = true;
        }

		
		//Credit Card events
		private void CreditCardsListView_DoubleClick(object sender, System.EventArgs e)
		{
			// A double-click with no selection does nothing and shows no message, unlike the Edit
			// button.
			if (CreditCardsListView.SelectedItems.Count > 0)
			{
				// The item's Tag holds the tender id as text and is parsed with the current
				// culture, for example "42" gives card 42; a Tag that is not an integer makes
				// int.Parse throw FormatException.
				General.OpenFreeWindow(new DonorTenderCreditCardForm(donorId, int.Parse(CreditCardsListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)), true);
				// The donor's card collection is reloaded before the list is rebuilt, because
				// GetListOfDonorTendersCreditCards is given the donor and builds the list from it;
				// the result is assigned back to the field.
				donor.RefreshTendersCreditCards();
				CreditCardsListView = Donors.GetListOfDonorTendersCreditCards(CreditCardsListView, donor);
			}
		}
		
		private void AddCreditCardKButton_Click(object sender, System.EventArgs e)
		{
			// A donorId of zero or less means the donor has no saved record yet, so no tender can
			// be attached to it.
			if (donorId > 0)
			{
				// This constructor takes only the donor id, with no tender id, unlike the edit
				// paths.
				General.OpenFreeWindow(new DonorTenderCreditCardForm(donorId), true);
				donor.RefreshTendersCreditCards();
				CreditCardsListView = Donors.GetListOfDonorTendersCreditCards(CreditCardsListView, donor);
			}
			else
			{
				lblDetails.Text = "Save the donor first!";
			}
		}
		
		private void EditCreditCardKButton_Click(object sender, System.EventArgs e)
		{
			if (CreditCardsListView.SelectedItems.Count > 0)
			{
				General.OpenFreeWindow(new DonorTenderCreditCardForm(donorId,int.Parse(CreditCardsListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)), true);
				donor.RefreshTendersCreditCards();
				CreditCardsListView = Donors.GetListOfDonorTendersCreditCards(CreditCardsListView, donor);
			}
			else
			{
				lblDetails.Text = "No Credit Card Selected!";
			}
		}
		
		private void DeleteCreditCardKButton_Click(object sender, System.EventArgs e)
		{
			if (CreditCardsListView.SelectedItems.Count > 0)
			{
				// The card is loaded by its id and deleted at once. The collection and list are
				// then reloaded so the removed row disappears.
				DonorTenderCreditCard dtcc = new DonorTenderCreditCard(int.Parse(CreditCardsListView.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture));
				dtcc.Delete();
				donor.RefreshTendersCreditCards();
				CreditCardsListView = Donors.GetListOfDonorTendersCreditCards(CreditCardsListView, donor);
				
			}
			else
			{
				lblDetails.Text = "No Credit Card Selected!";
			}
		}
		
		private void verifyCreditCardKButton_Click(object sender, System.EventArgs e)
		{
			if (CreditCardsListView.SelectedItems.Count > 0)
			{
				// The stored card is reloaded by id, and its fields are passed to the verify form
				// as strings. Expiration month, year and Cvv are converted with parameterless
				// ToString. The card list is not reloaded afterwards.
				DonorTenderCreditCard ccw = new DonorTenderCreditCard(int.Parse(CreditCardsListView.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture));
				General.OpenFreeWindow(new CreditCardVerifyForm(ccw.CardholderName,ccw.Address, ccw.City, ccw.State, ccw.Zip, ccw.Country, ccw.Phone, ccw.Email, ccw.CardNumber, ccw.ExpirationDateMonth.ToString(), ccw.ExpirationDateYear.ToString(), ccw.Cvv.ToString()), true);
			}
			else
			{
				lblDetails.Text = "No Credit Card Selected!";
			}
		}
		
		private void chargeCreditCardKButton_Click(object sender, System.EventArgs e)
		{
			if (CreditCardsListView.SelectedItems.Count > 0)
			{
				// Takes the same path as verify, but opens the charge form with the same twelve
				// values in the same order.
				DonorTenderCreditCard ccw = new DonorTenderCreditCard(int.Parse(CreditCardsListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture));
				General.OpenFreeWindow(new CreditCardChargeForm(ccw.CardholderName,ccw.Address, ccw.City, ccw.State, ccw.Zip, ccw.Country, ccw.Phone, ccw.Email, ccw.CardNumber, ccw.ExpirationDateMonth.ToString(), ccw.ExpirationDateYear.ToString(), ccw.Cvv.ToString()), true);
			}
			else
			{
				lblDetails.Text = "No Credit Card Selected!";
			}
		}
		
		//CheckForm
		private void ChecksListView_DoubleClick(object sender, System.EventArgs e)
		{
			if (ChecksListView.SelectedItems.Count > 0)
			{
				// Mirrors the credit card double-click, using check tenders and their own refresh
				// and list-building calls.
				General.OpenFreeWindow(new DonorTenderCheckForm(donorId,int.Parse(ChecksListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)), true);
				donor.RefreshTendersChecks();
				ChecksListView = Donors.GetListOfDonorTendersChecks(ChecksListView, donor);
			}
		}
		
		private void AddCheckKButton_Click(object sender, System.EventArgs e)
		{
			if (donorId > 0)
			{
				General.OpenFreeWindow(new DonorTenderCheckForm(donorId), true);
				donor.RefreshTendersChecks();
				ChecksListView = Donors.GetListOfDonorTendersChecks(ChecksListView, donor);
			}
			else
			{
				lblDetails.Text = "Save the donor first!";
			}
		}
		
		private void EditCheckKButton_Click(object sender, System.EventArgs e)
		{
			if (ChecksListView.SelectedItems.Count > 0)
			{
				General.OpenFreeWindow(new DonorTenderCheckForm(donorId,int.Parse(ChecksListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)), true);
				donor.RefreshTendersChecks();
				ChecksListView = Donors.GetListOfDonorTendersChecks(ChecksListView, donor);
			}
			else
			{
				lblDetails.Text = "No Check Selected!";
			}
		}
		
		private void DeleteCheckKButton_Click(object sender, System.EventArgs e)
		{
			if (ChecksListView.SelectedItems.Count > 0)
			{
				// The check is deleted by the id parsed from the selected item's Tag, and then the
				// check list is rebuilt from the reloaded donor.
				DonorTenderCheck dtc = new DonorTenderCheck(int.Parse(ChecksListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture));
				dtc.Delete();
				donor.RefreshTendersChecks();
				ChecksListView = Donors.GetListOfDonorTendersChecks(ChecksListView, donor);
			}
			else
			{
				lblDetails.Text = "No Check Selected!";
			}
		}
		
		private void chargeCheckKButton_Click(object sender, System.EventArgs e)
		{
			// The check charge form opens without a selection, donor or check data, and no list is
			// reloaded afterwards.
			General.OpenFreeWindow(new CheckChargeForm(), true);
		}
		
		//Donor Occasions Form
		private void OccasionsListView_DoubleClick(object sender, System.EventArgs e)
		{
			// Unlike the tender double-clicks, an empty selection here shows a message.
			if (OccasionsListView.SelectedItems.Count > 0)
			{
				// The occasion form receives the donor object itself rather than donorId, along
				// with the occasion id from the Tag.
				General.OpenFreeWindow(new DonorOccasionsForm(donor,int.Parse(OccasionsListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)), true);
				donor.RefreshOccasions();
				OccasionsListView = Donors.GetListOfDonorOccasions(OccasionsListView, donor);
			}
			else
			{
				lblDetails.Text = "No Occassion selected!";
			}
		}
		
		private void AddOccasionKButton_Click(object sender, System.EventArgs e)
		{
			if (donorId > 0)
			{
				// When adding, the occasion form gets only the donor, with no occasion id.
				General.OpenFreeWindow(new DonorOccasionsForm(donor), true);
				donor.RefreshOccasions();
				OccasionsListView = Donors.GetListOfDonorOccasions(OccasionsListView, donor);
			}
			else
			{
				lblDetails.Text = "Save the donor first!";
			}
		}
		
		private void EditOccasionKButton_Click(object sender, System.EventArgs e)
		{
			if (OccasionsListView.SelectedItems.Count > 0)
			{
				General.OpenFreeWindow(new DonorOccasionsForm(donor,int.Parse(OccasionsListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)), true);
				donor.RefreshOccasions();
				OccasionsListView = Donors.GetListOfDonorOccasions(OccasionsListView, donor);
			}
			else
			{
				lblDetails.Text = "No Occassion selected!";
			}
		}
		
		private void DeleteOccasionKButton_Click(object sender, System.EventArgs e)
		{
			if (OccasionsListView.SelectedItems.Count > 0)
			{
				// The occasion is deleted by id, and the donor's occasions are reloaded before the
				// list is rebuilt.
				DonorOccasion donorOccasion = new DonorOccasion( int.Parse(OccasionsListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture));
				donorOccasion.Delete();
				donor.RefreshOccasions();
				OccasionsListView = Donors.GetListOfDonorOccasions(OccasionsListView, donor);
			}
			else
			{
				lblDetails.Text = "No Occasion selected!";
			}
		}
		
		// DonorGroupsForm
		private void GroupsListView_DoubleClick(object sender, System.EventArgs e)
		{
			
		}
		
		private void AddGroupKButton_Click(object sender, System.EventArgs e)
		{

		}
		
		private void EditGroupKButton_Click(object sender, System.EventArgs e)
		{
		
		}
		
		private void DeleteGroupKButton_Click(object sender, System.EventArgs e)
		{
			
		}

		//List ID Form
		private void addListIdKButton_Click(object sender, System.EventArgs e)
		{
			if (donorId > 0)
			{
				// The list id form is given the donor object. Afterwards the donor's list ids are
				// reloaded, and the list view is rebuilt from them.
				General.OpenFreeWindow(new DonorListIDForm(donor), true);
				donor.RefreshListIds();
				listIdListView = Donors.GetListOfListIds(listIdListView, donor);
			}
			else
			{
				lblDetails.Text = "Save the donor first!";
			}
		}

		private void editListIdKButton_Click(object sender, System.EventArgs e)
		{
			if (listIdListView.SelectedItems.Count > 0)
			{
				// Edits the selected list id, whose Tag text is parsed with the current culture.
				General.OpenFreeWindow(new DonorListIDForm(donor, int.Parse(listIdListView.SelectedItems[0].Tag.ToString(),CultureInfo.CurrentCulture)), true);
				donor.RefreshListIds();
				listIdListView = Donors.GetListOfListIds(listIdListView, donor);
			}
			else
			{
				lblDetails.Text = "No List Id selected!";
			}
		}

		private void deleteListIdKButton_Click(object sender, System.EventArgs e)
		{
			if (listIdListView.SelectedItems.Count > 0)
			{
				// The list id record is deleted by id, and then the list is reloaded.
				DonorListId donorListId = new DonorListId(int.Parse(listIdListView.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture));
				donorListId.Delete();
				donor.RefreshListIds();
				listIdListView = Donors.GetListOfListIds(listIdListView, donor);
				
			}
			else
			{
				lblDetails.Text = "No List Id selected!";
			}
		}

        private void listIdListView_DoubleClick(object sender, System.EventArgs e)
        {
            // A double-click with no selection is ignored silently, as with the tender lists.
            if (listIdListView.SelectedItems.Count > 0)
            {
                General.OpenFreeWindow(new DonorListIDForm(donor, int.Parse(listIdListView.SelectedItems[0].Tag.ToString(), CultureInfo.CurrentCulture)), true);
                donor.RefreshListIds();
                listIdListView = Donors.GetListOfListIds(listIdListView, donor);
            }
        }

		// Open Letter Controller
		private void lvLetters_ColumnClick(object sender, ColumnClickEventArgs e)
		{
			// Reapplies alternating row colours after a column click, and the returned list view
			// is assigned back to the field.
			lvLetters = General.AlternateColorListItems(lvLetters);
		}
		private void lvLetters_DoubleClick(object sender, EventArgs e)
		{
			// Exactly one row must be selected, so a multi-row selection falls through to the
			// message.
			if (lvLetters.SelectedItems.Count == 1)
			{
				string tmpVal = lvLetters.SelectedItems[0].Tag.ToString();
				// The Tag has the form "kind;id", for example "0;15" opens payment 15 and "1;15"
				// opens pledge 15. Any first part other than "0" is treated as a pledge, and a Tag
				// without a ';' makes id[1] throw IndexOutOfRangeException.
				string[] id = tmpVal.Split(';');
				// These windows open with only the form argument, and no list is reloaded
				// afterwards.
				if (id[0] == "0")
				{
					// this is a payment
					General.OpenFreeWindow(new PaymentDetailsForm(int.Parse(id[1], CultureInfo.CurrentCulture)));
				}
				else
				{
					// this is a pledge
					General.OpenFreeWindow(new PledgeDetailsForm(int.Parse(id[1], CultureInfo.CurrentCulture)));
				}
			}
			else
				lblDetails.Text = "Select a Letter.";
		}

		#endregion
	}
}
