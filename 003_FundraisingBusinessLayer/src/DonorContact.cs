namespace Fundraising.BusinessLayer
{
    using System;
    using System.Data;
    using System.Globalization;

    using Fundraising.DataLayer;

    /// <summary>
    /// Class to handle Donor contact.
    /// </summary>
    public class DonorContact
    {
        /// <summary>
        /// The id of the donor contact.
        /// </summary>
        private int donorContactId;

        /// <summary>
        /// The id of the donor.
        /// </summary>
        private int donorId;

        /// <summary>
        /// The contact type, so what type of contact is it. (phone, email, fax etc).
        /// </summary>
        private ContactType type;

        /// <summary>
        /// the contact details.
        /// </summary>
        private string contact;

        /// <summary>
        /// Aditional detail, if any.
        /// </summary>
        private string details;

        /// <summary>
        /// Whether this is the default contact detail for the donor or not.
        /// </summary>
        private bool dflt;

        /// <summary>
        /// Initializes a new instance of the <see cref="DonorContact"/> class.
        /// empty constructor.
        /// </summary>
        public DonorContact()
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="DonorContact"/> class with the Id of the general data person or donor
        /// Constructor with id.
        /// </summary>
        /// <param name="existingDonorContactId">Id of the Donor, general data person.</param>
        public DonorContact(int existingDonorContactId)
        {
            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            // As in DonorTenderCheck, the Locale set above is lost once QueryDatabase's DataSet
            // replaces it. With no row for the id, Rows[0] below throws.
            ds = Database.QueryDatabase("SELECT * FROM DonorsContacts Where DonorContactId = " + existingDonorContactId, "DonorsContacts");

            this.donorContactId = existingDonorContactId;
            this.donorId = int.Parse(ds.Tables["DonorsContacts"].Rows[0]["DonorId"].ToString(), CultureInfo.CurrentCulture);
            // The stored Type text is mapped back to ContactType through Donors.GetContactType.
            // Add and Update write it through the overload that takes a ContactType, so the two
            // mappings must stay inverse.
            this.type = Donors.GetContactType(ds.Tables["DonorsContacts"].Rows[0]["Type"].ToString());
            this.contact = ds.Tables["DonorsContacts"].Rows[0]["Contact"].ToString();
            if (ds.Tables["DonorsContacts"].Rows[0]["Details"] != DBNull.Value)
            {
                this.details = ds.Tables["DonorsContacts"].Rows[0]["Details"].ToString();
            }
            else
            {
                this.details = string.Empty;
            }

            // The column is named Default, a reserved SQL word, which is why the UPDATE statements
            // below write it as [Default].
            this.dflt = bool.Parse(ds.Tables["DonorsContacts"].Rows[0]["Default"].ToString());
        }
        
        /// <summary>
        /// Initializes a new instance of the <see cref="DonorContact"/> class,
        /// Constructor with parameters.
        /// </summary>
        /// <param name="donorContactId">Donor contact id.</param>
        /// <param name="donorId">Donor id that was contacted</param>
        /// <param name="type">the contact type, so how the donor was contact.</param>
        /// <param name="contact">the contact detalis.</param>
        /// <param name="details">Aditional details.</param>
        /// <param name="dflt">Whether this is the default contact detail for the donor or not.</param>
        public DonorContact(object donorContactId, object donorId, object type, object contact, object details, object dflt)
        {
            // Any null argument leaves the object at its defaults with id 0. Details must be
            // DBNull.Value, not null, to mean "no details".
            if (donorContactId == null)
            {
                return;
            }

            if (donorId == null)
            {
                return;
            }

            if (type == null)
            {
                return;
            }

            if (contact == null)
            {
                return;
            }

            if (details == null)
            {
                return;
            }

            if (dflt == null)
            {
                return;
            }

            this.donorContactId = int.Parse(donorContactId.ToString(), CultureInfo.CurrentCulture);
            this.donorId = int.Parse(donorId.ToString(), CultureInfo.CurrentCulture);
            this.type = Donors.GetContactType(type.ToString());
            this.contact = contact.ToString();
            if (details != DBNull.Value)
            {
                this.details = details.ToString();
            }
            else
            {
                this.details = string.Empty;
            }
            
            this.dflt = bool.Parse(dflt.ToString());
        }
        
        /// <summary>
        /// Gets or sets the Donor contact id property to get.
        /// It is the Donor contact id.
        /// </summary>
        public int DonorContactId
        {
            get
            {
                return this.donorContactId;
            }

            set
            {
                this.donorContactId = value;
            }
        }
           
        /// <summary>
        /// Gets or sets the Donor id property to get.
        /// It is the Donor id.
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
        /// Gets or sets the Type (Donor contact type) property to get.
        /// It is the contact type, so how the donor was contact
        /// </summary>
        public ContactType Type
        {
            get
            {
                return this.type;
            }

            set
            {
                this.type = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the Contact property to get.
        /// It is the contact details.
        /// </summary>
        public string Contact
        {
            get
            {
                return this.contact;
            }

            set
            {
                this.contact = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the details of the Donor.
        /// It is the donors contact details
        /// </summary>
        public string Details
        {
            get
            {
                return this.details;
            }

            set
            {
                this.details = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the Dflt property to get.
        /// Whether this is the default contact detail for the donor or not
        /// </summary>
        public bool Dflt
        {
            get
            {
                return this.dflt;
            }

            set
            {
                this.dflt = value;
            }
        }

        /// <summary>
        /// The add donor contact method.
        /// </summary>
        /// <returns>
        /// boolean value for wheter the donor contact was added to the database successfully. true or false
        /// </returns>
        public bool Add()
        {
            // InsertRow returns -1 on failure, which the check below uses. The 0 holds the place
            // of the id column.
            this.donorContactId = Database.InsertRow("DonorsContacts", "DonorContactId", 0, this.donorId, Donors.GetContactType(this.type), this.contact, this.details, this.dflt);

            if (this.donorContactId != -1)
            {
                // Only one contact of each type per donor may be the default. After this row is
                // stored as default, the others of the same type are cleared.
                if (this.dflt)
                {
                    // The clear runs after the insert because it needs the new id to exclude this
                    // row. For example, donor 7 adding a default email with id 40 clears [Default]
                    // on donor 7's other email rows except 40.
                    Database.ExecuteCommand("UPDATE DonorsContacts SET [Default] = 0 WHERE DonorId = " + this.donorId + " AND DonorContactId != " + this.donorContactId + " AND Type = " + Donors.GetContactType(this.type));
                }

                return true;
            }

            return false;
        }
         
        /// <summary>
        /// The update donor contact method.
        /// </summary>
        /// <returns>
        /// boolean value for wheter the donor contact was updated to the database successfully. true or false
        /// </returns>
        public bool Update()
        {
            if (this.donorContactId == 0)
            {
                return false;
            }

            if (Database.UpdateRow("DonorsContacts", "DonorContactId", this.donorContactId, this.donorId, Donors.GetContactType(this.type), this.contact, this.details, this.dflt) == true)
            {
                // As in Add, the other defaults of the same type are cleared only after this row
                // saves, so a failed update leaves the old default in place.
                if (this.dflt)
                {
                    Database.ExecuteCommand("UPDATE DonorsContacts SET [Default] = 0 WHERE DonorId = " + this.donorId + " AND DonorContactId != " + this.donorContactId + " AND Type = " + Donors.GetContactType(this.type));
                }

                return true;
            }

            return false;
        }

        /// <summary>
        /// The delete donor contact method.
        /// </summary>
        /// <returns>
        /// boolean value for wheter the donor contact was deleted from the database successfully. true or false
        /// </returns>
        public bool Delete()
        {
            if (this.donorContactId == 0)
            {
                return false;
            }

            // Unlike the check and account classes, this removes the row itself. The result of
            // ExecuteCommand is not examined, so true is returned for any non-zero id.
            Database.ExecuteCommand("DELETE FROM DonorsContacts WHERE DonorContactId = " + this.donorContactId);
            return true;
        }
    }
}
