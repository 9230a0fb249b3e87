/*
 * Holds one row of the DonorsTendersCreditCards table in memory and writes it back through the
 * data layer. An instance is filled in one of three ways: by loading a row by its id, by passing
 * the column values as objects, or by setting properties on an empty instance. Add then inserts
 * the row and records the new id, while Update and Delete need that id to be nonzero. Delete does
 * not remove the row: it clears Active and saves through Update. Optional text columns read as
 * DBNull become empty strings when a filling constructor copies values.
 */
using System;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    public class DonorTenderCreditCard
    {
        /// <summary>
        /// Key of the row. A value of 0 means no stored row, which makes Update and Delete return
        /// false.
        /// </summary>
        private int donorTenderCreditCardId;
        private int donorId;
        private string creditCardType;
        private string cardNumber;
        private int expirationDateMonth;
        private int expirationDateYear;
        private string cvv;
        private string cardholderName;
        private string address;
        private string city;
        private string state;
        private string zip;
        private string country;
        private string phone;
        private string email;
        private bool active;

        /// <summary>
        /// Leaves every field at its default (id 0, strings null, Active false). Set properties and
        /// call Add to store a new card.
        /// </summary>
        public DonorTenderCreditCard()
        {
        }

        /// <summary>
        /// Loads the row with this id. An id with no matching row makes Rows[0] throw instead of
        /// producing an empty object.
        /// </summary>
        public DonorTenderCreditCard(int existingDonorTenderCreditCardId)
        {
            System.Data.DataSet dataSet = new System.Data.DataSet();
            dataSet.Locale = CultureInfo.CurrentCulture;

            dataSet = Fundraising.DataLayer.Database.QueryDatabase(
                                                "SELECT * FROM DonorsTendersCreditCards WHERE DonorTenderCreditCardID = " + existingDonorTenderCreditCardId,
                                                "DonorsTendersCreditCards");

            this.donorTenderCreditCardId = existingDonorTenderCreditCardId;
            // Required columns are converted directly and must hold parseable values. The id
            // itself comes from the argument, not from the row.
            this.donorId = int.Parse(dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["DonorID"].ToString(), CultureInfo.CurrentCulture);
            this.creditCardType = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["CreditCardType"].ToString();
            this.cardNumber = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["CardNumber"].ToString();
            this.expirationDateMonth = int.Parse(dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["ExpirationDateMonth"].ToString(), CultureInfo.CurrentCulture);
            this.expirationDateYear = int.Parse(dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["ExpirationDateYear"].ToString(), CultureInfo.CurrentCulture);
            this.cvv = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["CVV"].ToString();
            this.cardholderName = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["CardholderName"].ToString();
            // Optional contact columns map DBNull to an empty string.
            if (dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Address"] != System.DBNull.Value) { this.address = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Address"].ToString(); } else { this.address = ""; }
            if (dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["City"] != System.DBNull.Value) { this.city = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["City"].ToString(); } else { this.city = ""; }
            if (dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["State"] != System.DBNull.Value) { this.state = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["State"].ToString(); } else { this.state = ""; }
            if (dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Zip"] != System.DBNull.Value) { this.zip = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Zip"].ToString(); } else { this.zip = ""; }
            if (dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Country"] != System.DBNull.Value) { this.country = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Country"].ToString(); } else { this.country = ""; }
            if (dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Phone"] != System.DBNull.Value) { this.phone = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Phone"].ToString(); } else { this.phone = ""; }
            if (dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Email"] != System.DBNull.Value) { this.email = dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Email"].ToString(); } else { this.email = ""; }
            this.active = bool.Parse(dataSet.Tables["DonorsTendersCreditCards"].Rows[0]["Active"].ToString());
        }

        /// <summary>
        /// Builds the object from raw column values given in table order. DBNull is accepted for
        /// the optional contact fields.
        /// </summary>
        public DonorTenderCreditCard(
            object donorTenderCreditCardId,
            object donorId,
            object creditCardType,
            object cardNumber,
            object expirationDateMonth,
            object expirationDateYear,
            object cvv,
            object cardholderName,
            object address,
            object city,
            object state,
            object zip,
            object country,
            object phone,
            object email,
            object active)
        {
            // Any null argument ends construction at once, before any field is set. This leaves
            // the same defaults as the empty constructor, including id 0, so Update and Delete
            // refuse the object.
            if (donorTenderCreditCardId == null) { return; }
            if (donorId == null) { return; }
            if (creditCardType == null) { return; }
            if (cardNumber == null) { return; }
            if (expirationDateMonth == null) { return; }
            if (expirationDateYear == null) { return; }
            if (cvv == null) { return; }
            if (cardholderName == null) { return; }
            if (address == null) { return; }
            if (city == null) { return; }
            if (state == null) { return; }
            if (zip == null) { return; }
            if (country == null) { return; }
            if (phone == null) { return; }
            if (email == null) { return; }
            if (active == null) { return; }

            // ToString followed by int.Parse accepts either numbers or numeric text, so boxed ints
            // and strings both work.
            this.donorTenderCreditCardId = int.Parse(donorTenderCreditCardId.ToString(), CultureInfo.CurrentCulture);
            this.donorId = int.Parse(donorId.ToString(), CultureInfo.CurrentCulture);
            this.creditCardType = creditCardType.ToString();
            this.cardNumber = cardNumber.ToString();
            this.expirationDateMonth = int.Parse(expirationDateMonth.ToString(), CultureInfo.CurrentCulture);
            this.expirationDateYear = int.Parse(expirationDateYear.ToString(), CultureInfo.CurrentCulture);
            this.cvv = cvv.ToString();
            this.cardholderName = cardholderName.ToString();
            if (address != System.DBNull.Value) { this.address = address.ToString(); } else { this.address = ""; }
            if (city != System.DBNull.Value) { this.city = city.ToString(); } else { this.city = ""; }
            if (state != System.DBNull.Value) { this.state = state.ToString(); } else { this.state = ""; }
            if (zip != System.DBNull.Value) { this.zip = zip.ToString(); } else { this.zip = ""; }
            if (country != System.DBNull.Value) { this.country = country.ToString(); } else { this.country = ""; }
            if (phone != System.DBNull.Value) { this.phone = phone.ToString(); } else { this.phone = ""; }
            if (email != System.DBNull.Value) { this.email = email.ToString(); } else { this.email = ""; }
            // Active goes through bool.Parse, so its text must read 'True' or 'False', case
            // ignored.
            this.active = bool.Parse(active.ToString());
        }

        public bool Add()
        {
            // The id slot is passed as 0, and the value InsertRow returns replaces the id. The
            // values follow the same order as in Update, so a new column should be added to both
            // at the same position.
            this.donorTenderCreditCardId = Fundraising.DataLayer.Database.InsertRow(
                "DonorsTendersCreditCards",
                "DonorTenderCreditCardID",
                0, donorId, creditCardType, cardNumber, expirationDateMonth, expirationDateYear, cvv,
                cardholderName, address, city, state, zip, country, phone, email, active);

            // A return of -1 is taken as a failed insert and yields false; any other value counts
            // as success.
            if (this.donorTenderCreditCardId != -1)
            {
                return true;
            }

            return false;
        }

        public bool Update()
        {
            // An id of 0 means the object was never loaded or stored, so nothing is written.
            if (this.donorTenderCreditCardId == 0)
            {
                return false;
            }

            // The key column name and the current id identify the row. Every field is written
            // back, not only the ones that changed.
            if (Fundraising.DataLayer.Database.UpdateRow(
                "DonorsTendersCreditCards",
                "DonorTenderCreditCardID",
                donorTenderCreditCardId, donorId, creditCardType, cardNumber, expirationDateMonth, expirationDateYear, cvv,
                cardholderName, address, city, state, zip, country, phone, email, active))
            {
                return true;
            }

            return false;
        }

        public bool Delete()
        {
            if (this.donorTenderCreditCardId == 0)
            {
                return false;
            }

            // Soft delete: Active is cleared and the full row is saved. Active stays false on this
            // object even if Update then fails.
            this.active = false;

            return (this.Update());
        }

        /// <summary>
        /// Setting a nonzero id makes Update and Delete target that row without loading it first.
        /// </summary>
        public int DonorTenderCreditCardId
        {
            get { return this.donorTenderCreditCardId; }
            set { this.donorTenderCreditCardId = value; }
        }

        public int DonorId
        {
            get { return this.donorId; }
            set { this.donorId = value; }
        }

        public string CreditCardType
        {
            get { return this.creditCardType; }
            set { this.creditCardType = value; }
        }

        public string CardNumber
        {
            get { return this.cardNumber; }
            set { this.cardNumber = value; }
        }

        public int ExpirationDateMonth
        {
            get { return this.expirationDateMonth; }
            set { this.expirationDateMonth = value; }
        }

        public int ExpirationDateYear
        {
            get { return this.expirationDateYear; }
            set { this.expirationDateYear = value; }
        }

        public string Cvv
        {
            get { return this.cvv; }
            set { this.cvv = value; }
        }

        public string CardholderName
        {
            get { return this.cardholderName; }
            set { this.cardholderName = value; }
        }

        public string Address
        {
            get { return this.address; }
            set { this.address = value; }
        }

        public string City
        {
            get { return this.city; }
            set { this.city = value; }
        }

        public string State
        {
            get { return this.state; }
            set { this.state = value; }
        }

        public string Zip
        {
            get { return this.zip; }
            set { this.zip = value; }
        }

        public string Country
        {
            get { return this.country; }
            set { this.country = value; }
        }

        public string Phone
        {
            get { return this.phone; }
            set { this.phone = value; }
        }

        public string Email
        {
            get { return this.email; }
            set { this.email = value; }
        }

        public bool Active
        {
            get { return this.active; }
            set { this.active = value; }
        }
    }
}
