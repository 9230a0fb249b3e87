namespace Fundraising.BusinessLayer
{
    using System;
    using System.Data;
    using System.Globalization;

    using Fundraising.DataLayer;

    /// <summary>
    /// Class to manage Donor tender check.
    /// </summary>
    public class DonorTenderCheck
    {
        /// <summary>
        /// The id for the tender check.
        /// </summary>
        private int donorTenderCheckId;

        /// <summary>
        /// The id for the person who gave the tender check.
        /// </summary>
        private int donorId;

        /// <summary>
        /// the tender check number.
        /// </summary>
        private string number;

        /// <summary>
        /// The value of the tender check.
        /// </summary>
        private decimal value;

        /// <summary>
        /// the currency id, so what currency this check is in.
        /// </summary>
        private int currencyId;

        /// <summary>
        /// Date what this check can be used.
        /// </summary>
        private DateTime date;

        /// <summary>
        /// The name of the account this check was written in.
        /// </summary>
        private string accountholderName;

        /// <summary>
        /// The address of the person or institution who wrote this check.
        /// </summary>
        private string address;

        /// <summary>
        /// The city of the person or institution who wrote this check.
        /// </summary>
        private string city;

        /// <summary>
        /// The state of the person or institution who wrote this check.
        /// </summary>
        private string state;

        /// <summary>
        /// The zip  of the person or institution who wrote this check.
        /// </summary>
        private string zip;

        /// <summary>
        /// The country of the person or institution who wrote this check.
        /// </summary>
        private string country;

        /// <summary>
        /// The phone of the person or institution who wrote this check.
        /// </summary>
        private string phone;

        /// <summary>
        /// The email of the person or institution who wrote this check.
        /// </summary>
        private string email;

        /// <summary>
        /// The picture of the check, we can scan it to our computer and add it to the data.
        /// </summary>
        private byte[] picture;

        /// <summary>
        /// Check the status of the check, whether it is active or not.
        /// </summary>
        private bool active;

        /// <summary>
        /// Initializes a new instance of the <see cref="DonorTenderCheck"/> class. 
        /// Empty constructor for DonorTenderCheck.
        /// </summary>
        public DonorTenderCheck()
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="DonorTenderCheck"/> class with the id of the check.
        /// Constructor with id for  DonorTenderCheck.
        /// </summary>
        /// <param name="existingDonorTenderCheckId">Id of the Donors Tender Check.</param>
        public DonorTenderCheck(int existingDonorTenderCheckId)
        {
            // The new DataSet and its Locale are replaced by the object QueryDatabase returns, so
            // the Locale set here does not apply to the data that is read.
            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            ds = Database.QueryDatabase("SELECT * FROM DonorsTendersChecks WHERE DonorTenderCheckID = " + existingDonorTenderCheckId, "DonorsTendersChecks");

            // Every read below uses Rows[0] with no row count check, so an id that matches no row
            // throws here instead of leaving an empty object.
            this.donorTenderCheckId = existingDonorTenderCheckId;
            // DonorID, Value, CurrencyID, Date and Active are parsed without a DBNull check, so a
            // null in any of them throws a FormatException.
            this.donorId = int.Parse(ds.Tables["DonorsTendersChecks"].Rows[0]["DonorID"].ToString(), CultureInfo.CurrentCulture);
            this.number = ds.Tables["DonorsTendersChecks"].Rows[0]["Number"].ToString();
            // Value goes through ToString and back with CurrentCulture, so the text and the parse
            // must use the same culture for the decimal separator to survive the round trip.
            this.value = decimal.Parse(ds.Tables["DonorsTendersChecks"].Rows[0]["Value"].ToString(), CultureInfo.CurrentCulture);
            this.currencyId = int.Parse(ds.Tables["DonorsTendersChecks"].Rows[0]["CurrencyID"].ToString(), CultureInfo.CurrentCulture);
            // Date also makes a round trip through text with the current culture, so the value
            // loses any precision below whole seconds.
            this.date = DateTime.Parse(ds.Tables["DonorsTendersChecks"].Rows[0]["Date"].ToString(), DateTimeFormatInfo.CurrentInfo);
            this.accountholderName = ds.Tables["DonorsTendersChecks"].Rows[0]["accountholderName"].ToString();

            // Nullable text columns are read as string.Empty rather than null, so callers can test
            // Length without a null check.
            if (ds.Tables["DonorsTendersChecks"].Rows[0]["Address"] != DBNull.Value)
            {
                this.address = ds.Tables["DonorsTendersChecks"].Rows[0]["Address"].ToString();
            }
            else
            {
                this.address = string.Empty;
            }

            if (ds.Tables["DonorsTendersChecks"].Rows[0]["City"] != DBNull.Value)
            {
                this.city = ds.Tables["DonorsTendersChecks"].Rows[0]["City"].ToString();
            }
            else
            {
                this.city = string.Empty;
            }

            if (ds.Tables["DonorsTendersChecks"].Rows[0]["State"] != DBNull.Value)
            {
                this.state = ds.Tables["DonorsTendersChecks"].Rows[0]["State"].ToString();
            }
            else
            {
                this.state = string.Empty;
            }

            if (ds.Tables["DonorsTendersChecks"].Rows[0]["Zip"] != DBNull.Value)
            {
                this.zip = ds.Tables["DonorsTendersChecks"].Rows[0]["Zip"].ToString();
            }
            else
            {
                this.zip = string.Empty;
            }

            if (ds.Tables["DonorsTendersChecks"].Rows[0]["Country"] != DBNull.Value)
            {
                this.country = ds.Tables["DonorsTendersChecks"].Rows[0]["Country"].ToString();
            }
            else
            {
                this.country = string.Empty;
            }

            if (ds.Tables["DonorsTendersChecks"].Rows[0]["Phone"] != DBNull.Value)
            {
                this.phone = ds.Tables["DonorsTendersChecks"].Rows[0]["Phone"].ToString();
            }
            else
            {
                this.phone = string.Empty;
            }

            if (ds.Tables["DonorsTendersChecks"].Rows[0]["Email"] != DBNull.Value)
            {
                this.email = ds.Tables["DonorsTendersChecks"].Rows[0]["Email"].ToString();
            }
            else
            {
                this.email = string.Empty;
            }

            // Picture is the only column that stays null when empty, so callers must check Picture
            // for null before using its length.
            if (ds.Tables["DonorsTendersChecks"].Rows[0]["Picture"] != DBNull.Value)
            {
                this.picture = (byte[])ds.Tables["DonorsTendersChecks"].Rows[0]["Picture"];
            }
            else
            {
                this.picture = null;
            }

            // bool.Parse only accepts "True" or "False", which is what a bit column gives through
            // ToString.
            this.active = bool.Parse(ds.Tables["DonorsTendersChecks"].Rows[0]["Active"].ToString());
        }
        
        /// <summary>
        /// Initializes a new instance of the <see cref="DonorTenderCheck"/> class with all the function that this class
        /// have. Constructor with parameters for  DonorTenderCheck
        /// </summary>
        /// <param name="donorTenderCheckId">Id of the Donors Tender Check.</param>
        /// <param name="donorId">Id of the Donor.</param>
        /// <param name="number">Nmber on the tender check.</param>
        /// <param name="value">the value on the tender check.</param>
        /// <param name="currencyId">Id of the currency, what currency is on the tender check.</param>
        /// <param name="date">What date the donor gave the tender check.</param>
        /// <param name="accountholderName">Who gave the tender check.</param>
        /// <param name="address">the address from where the donor gave the tender check.</param>
        /// <param name="city">the city from where the donor gave the tender check.</param>
        /// <param name="state">the state from where the donor gave the tender check.</param>
        /// <param name="zip">the zip where the donor gave the tender check.</param>
        /// <param name="country">the country from where the donor gave the tender check.</param>
        /// <param name="phone">the phone number of the donor who gave the tender check.</param>
        /// <param name="email">the email address of the donor who gave the tender check.</param>
        /// <param name="picture">the picture of the tender check scanned into the computer.</param>
        /// <param name="active">active  status, to see if the donor assign to his own tender check movement or transaction, expenses, fees etc.</param>
        public DonorTenderCheck(object donorTenderCheckId, object donorId, object number, object value, object currencyId, object date, object accountholderName, object address, object city, object state, object zip, object country, object phone, object email, object picture, object active)
        {
            // If any argument is null the constructor returns at once and leaves every field at
            // its default value, with id 0 and null strings. A later Update or Delete then returns
            // false because the id is 0.
            if (donorTenderCheckId == null)
            {
                // Returning early here, rather than throwing, means a half-built check is
                // indistinguishable from a new one.
                return;
            }

            if (donorId == null)
            {
                return;
            }

            if (number == null)
            {
                return;
            }

            if (value == null)
            {
                return;
            }

            if (currencyId == null)
            {
                return;
            }

            if (date == null)
            {
                return;
            }

            if (accountholderName == null)
            {
                return;
            }

            // The optional columns must be passed as DBNull.Value, not null, to be stored as empty
            // strings. A plain null makes the constructor return early instead.
            if (address == null)
            {
                return;
            }

            if (city == null)
            {
                return;
            }

            if (state == null)
            {
                return;
            }

            if (zip == null)
            {
                return;
            }

            if (country == null)
            {
                return;
            }

            if (phone == null)
            {
                return;
            }

            if (email == null)
            {
                return;
            }

            // A check with no picture has to come in as DBNull.Value. Passing null stops
            // construction before any field is set.
            if (picture == null)
            {
                return;
            }

            if (active == null)
            {
                return;
            }

            // The values are parsed from their text form with the current culture, so ids and
            // amounts may arrive as boxed numbers or as strings.
            this.donorTenderCheckId = int.Parse(donorTenderCheckId.ToString(), CultureInfo.CurrentCulture);
            this.donorId = int.Parse(donorId.ToString(), CultureInfo.CurrentCulture);
            this.number = number.ToString();
            this.value = decimal.Parse(value.ToString(), CultureInfo.CurrentCulture);
            this.currencyId = int.Parse(currencyId.ToString(), CultureInfo.CurrentCulture);
            this.date = DateTime.Parse(date.ToString(), DateTimeFormatInfo.CurrentInfo);
            this.accountholderName = accountholderName.ToString();

            if (address != DBNull.Value)
            {
                this.address = address.ToString();
            }
            else
            {
                this.address = string.Empty;
            }

            if (city != DBNull.Value)
            {
                this.city = city.ToString();
            }
            else
            {
                this.city = string.Empty;
            }

            if (state != DBNull.Value)
            {
                this.state = state.ToString();
            }
            else
            {
                this.state = string.Empty;
            }

            if (zip != DBNull.Value)
            {
                this.zip = zip.ToString();
            }
            else
            {
                this.zip = string.Empty;
            }

            if (country != DBNull.Value)
            {
                this.country = country.ToString();
            }
            else
            {
                this.country = string.Empty;
            }

            if (phone != DBNull.Value)
            {
                this.phone = phone.ToString();
            }
            else
            {
                this.phone = string.Empty;
            }

            if (email != DBNull.Value)
            {
                this.email = email.ToString();
            }
            else
            {
                this.email = string.Empty;
            }

            // When picture is DBNull the field is left at its default of null, the same result the
            // id constructor reaches explicitly.
            if (picture != DBNull.Value)
            {
                // The cast throws InvalidCastException if picture is anything but a byte array or
                // DBNull.
                this.picture = (byte[])picture;
            }

            this.active = bool.Parse(active.ToString());
        }
        
        /// <summary>
        /// Gets or sets the property to get the DonorTenderCheckId.
        /// the Id of the tender check.
        /// </summary>
        public int DonorTenderCheckId
        {
            get
            {
                return this.donorTenderCheckId;
            }

            set
            {
                this.donorTenderCheckId = value;
            }
        }

        /// <summary>
        /// Gets or sets the property to get the DonorId.
        /// Id of the donor who gave the tender check.
        /// </summary>
        public int DonorId
        {
            get
            {
                return this.donorId;
            }

            set
            {
                this.donorId = value;
            }
        }
          
        /// <summary>
        /// Gets or sets the property to get the Number.
        /// Number on the tender check.
        /// </summary>
        public string Number
        {
            get
            {
                return this.number;
            }

            set
            {
                this.number = value;
            }
        }
           
        /// <summary>
        /// Gets or sets the property to get the Value.
        /// The value on the tender check.
        /// </summary>
        public decimal Value
        {
            get
            {
                return this.value;
            }

            set
            {
                this.value = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the property to get the CurrencyId.
        /// The id of the currency, what currenc was on the tender check.
        /// </summary>
        public int CurrencyId
        {
            get
            {
                return this.currencyId;
            }

            set
            {
                this.currencyId = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the property to get the Date.
        /// What date this tender check can be used.
        /// </summary>
        public System.DateTime Date
        {
            get
            {
                return this.date;
            }

            set
            {
                this.date = value;
            }
        }
          
        /// <summary>
        /// Gets or sets the property to get the AccountholderName.
        /// Who gav the tender check, the name of the person who gave the tender check.
        /// </summary>
        public string AccountholderName
        {
            get
            {
                return this.accountholderName;
            }

            set
            {
                this.accountholderName = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the property to get the Address.
        /// The address of the tender check write from.
        /// </summary>
        public string Address
        {
            get
            {
                return this.address;
            }

            set
            {
                this.address = value;
            }
        }

        /// <summary>
        /// Gets or sets the property to get the City.
        /// The city of the tender check
        /// </summary>
        public string City
        {
            get
            {
                return this.city;
            }

            set
            {
                this.city = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the property to get the State.
        /// The state from where the tender check was written.
        /// </summary>
        public string State
        {
            get
            {
                return this.state;
            }

            set
            {
                this.state = value;
            }
        }
           
        /// <summary>
        /// Gets or sets the property to get the Zip.
        /// The Zip where the tender check was written.
        /// </summary>
        public string Zip
        {
            get
            {
                return this.zip;
            }

            set
            {
                this.zip = value;
            }
        }
           
        /// <summary>
        /// Gets or sets the property to get the Country.
        /// The Country where the tender check was written.
        /// </summary>
        public string Country
        {
            get
            {
                return this.country;
            }

            set
            {
                this.country = value;
            }
        }
           
        /// <summary>
        /// Gets or sets the property to get the Phone.
        /// The phone number of the donor who gave the tender check.
        /// </summary>
        public string Phone
        {
            get
            {
                return this.phone;
            }

            set
            {
                this.phone = value;
            }
        }
           
        /// <summary>
        /// Gets or sets the property to get the Email.
        /// The email address of the donor who gave the tender check.
        /// </summary>
        public string Email
        {
            get
            {
                return this.email;
            }

            set
            {
                this.email = value;
            }
        }
          
        /// <summary>
        /// Gets or sets the property to get the Picture, for the tender check. To be able to scan it into the computer and saved in the database.
        /// </summary>
        public byte[] Picture
        {
            get
            {
                return this.picture;
            }

            set
            {
                this.picture = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the property to get the Active. To check the status or the tender check whether it is used in the tender check movement or not.
        /// </summary>
        public bool Active
        {
            get
            {
                return this.active;
            }

            set
            {
                this.active = value;
            }
        }

        /// <summary>
        /// The add method for donor tender check.
        /// </summary>
        /// <returns>
        /// boolean. Check if the tender check is added to the databse - true or false.
        /// </returns>
        public bool Add()
        {
            // The 0 holds the place of the id column ahead of the field values. The value list
            // must follow the table's column order, since only values are passed to InsertRow.
            this.donorTenderCheckId = Database.InsertRow(
               "DonorsTendersChecks", 
               "DonorTenderCheckID", 
               0, 
               this.donorId, 
               this.number, 
               this.value, 
               this.currencyId, 
               this.date, 
               this.accountholderName, 
               this.address, 
               this.city, 
               this.state, 
               this.zip,
               this.country, 
               this.phone, 
               this.email, 
               this.picture, 
               this.active);

            // InsertRow signals failure with -1. In that case donorTenderCheckId is left as -1,
            // not 0, so a later Update still attempts a write.
            if (this.donorTenderCheckId != -1)
            {
                return true;
            }

            return false;
        }
       
        /// <summary>
        /// The update method for Donor tender check.
        /// </summary>
        /// <returns>
        /// boolean. Check if the tender check is updated to the databse to make sure it is saved in the database - true or false.
        /// </returns>
        public bool Update()
        {
            // An id of 0 marks an object that was never loaded or added, so nothing is written.
            if (this.donorTenderCheckId == 0)
            {
                return false;
            }

            // The values after the id must follow the same column order as in Add.
            if (Database.UpdateRow(
                "DonorsTendersChecks", 
                "DonorTenderCheckID", 
                this.donorTenderCheckId, 
                this.donorId, 
                this.number, 
                this.value, 
                this.currencyId, 
                this.date, 
                this.accountholderName, 
                this.address, 
                this.city, 
                this.state, 
                this.zip, 
                this.country, 
                this.phone,
                this.email, 
                this.picture, 
                this.active))
            {
                return true;
            }

            return false;
        }
        
        /// <summary>
        /// The delete method for DonorTender check. Change the status from active to nonactive
        /// </summary>
        /// <returns>
        ///  boolean. Check if the tender check is deleted to the databse to make sure it is changed from active to nonactive in the database - true or false.
        /// </returns>
        public bool Delete()
        {
            // Deleting only clears the Active flag and saves, so the row stays in the table.
            if (this.donorTenderCheckId == 0)
            {
                return false;
            }

            // The flag is cleared, not toggled, so calling Delete on an inactive check leaves it
            // inactive.
            this.active = false;
            return this.Update();
        }
    }
}
