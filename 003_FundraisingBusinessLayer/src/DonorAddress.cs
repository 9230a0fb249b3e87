/*
 * Represents one postal address of a donor and moves it between the DonorsAddresses table and the
 * business layer. An instance is filled either by loading a row by its id or from nine raw column
 * values. It is then edited through plain properties and written back with Add, Update or Delete
 * through the Database helper. Whenever the saved address has the default flag set, Add and Update
 * clear that flag on the donor's other rows, so a donor has at most one default address. On a full
 * load, nullable text columns become empty strings rather than null.
 */
using System;
using System.Data;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    /// An id of 0 marks an address that has not been saved; Update and Delete refuse to act on it.
    /// </summary>
    public class DonorAddress
    {
        private int donorAddressId;
        private int donorId;
        private string address;
        private string city;
        private string state;
        private string zip;
        private string country;
        private string details;
        /// <summary>
        /// Default-address flag, stored in the [Default] column, which the SQL brackets because
        /// DEFAULT is a reserved word.
        /// </summary>
        private bool dflt;

        /// <summary>
        /// Leaves every field at its type default, including id 0, so Update and Delete return
        /// false until an id is set or Add succeeds.
        /// </summary>
        public DonorAddress()
        {
        }

        /// <summary>
        /// Loads the row whose DonorAddressId matches. Rows[0] is read directly, so an id with no
        /// row throws instead of giving an empty address.
        /// </summary>
        public DonorAddress(int existingDonorAddressId)
        {
            DataSet existingDonorAddress = new DataSet();

			existingDonorAddress.Locale = System.Globalization.CultureInfo.CurrentCulture;

            existingDonorAddress = Database.QueryDatabase("SELECT * FROM DonorsAddresses WHERE DonorAddressId = " + existingDonorAddressId, "DonorsAddresses");

                this.donorAddressId = existingDonorAddressId;
                // DonorID and Default are parsed without a DBNull check, so a null in either
                // column makes the parse throw.
                this.donorId = Int32.Parse(existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["DonorID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);

                // Each nullable text column maps DBNull to an empty string, so callers can use
                // these strings without null checks.
                if (existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Address"] != DBNull.Value)

                    this.address = existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Address"].ToString();

                else
                    this.address = "";

                if (existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["City"] != DBNull.Value)

                    this.city = existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["City"].ToString();

                else
                    this.city = "";

                if (existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["State"] != DBNull.Value)

                    this.state = existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["State"].ToString();

                else
                    this.state = "";

                if (existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Zip"] != DBNull.Value)

                    this.zip = existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Zip"].ToString();

                else
                    this.zip = "";

                if (existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Country"] != DBNull.Value)

                    this.country = existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Country"].ToString();

                else
                    this.country = "";

                if (existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Details"] != DBNull.Value)

                    this.details = existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Details"].ToString();

                else
                    this.details = "";

                // Boolean.Parse accepts the True/False text that a bit value produces through
                // ToString; a numeric text such as "1" would throw.
                this.dflt = Boolean.Parse(existingDonorAddress.Tables["DonorsAddresses"].Rows[0]["Default"].ToString());
        }

        /// <summary>
        /// Builds an address from raw column values. Here DBNull means an empty column, while a C#
        /// null stops construction.
        /// </summary>
        public DonorAddress(object donorAddressId, object donorID, object address, object city, object state, object zip, object country, object details, object dflt)
        {
            // If any argument is null, the constructor returns at once and leaves all fields at
            // their defaults with id 0, so Update and Delete on the result return false.
            if (donorAddressId == null)
                return;

            if (donorID == null)
                return;

            if (address == null)
                return;

            if (city == null)
                return;

            if (state == null)
                return;

            if (zip == null)
                return;

            if (country == null)
                return;

            if (details == null)
                return;

            if (dflt == null)
                return;

            // Ids go through ToString and Int32.Parse, so both boxed ints and numeric strings are
            // accepted.
            this.donorAddressId = Int32.Parse(donorAddressId.ToString(), System.Globalization.CultureInfo.CurrentCulture);

            this.donorId = Int32.Parse(donorID.ToString(), System.Globalization.CultureInfo.CurrentCulture);

            if (address != DBNull.Value)
                this.address = address.ToString();

            else
                this.address = "";

            if (city != DBNull.Value)
                this.city = city.ToString();

            else
                this.city = "";

            if (state != DBNull.Value)
                this.state = state.ToString();

            else
                this.state = "";

            if (zip != DBNull.Value)
                this.zip = zip.ToString();

            else
                this.zip = "";

            if (country != DBNull.Value)
                this.country = country.ToString();

            else
                this.country = "";

            if (details != DBNull.Value)
                this.details = details.ToString();

            else
                this.details = "";

            // As in the loading constructor, dflt must render as True or False text.
            this.dflt = Boolean.Parse(dflt.ToString());
        }

        /// <summary>
        /// Inserts this address and keeps the id that InsertRow returns; -1 counts as failure and
        /// gives false.
        /// </summary>
        public bool Add()
        {
            this.donorAddressId = Database.InsertRow("DonorsAddresses", "DonorAddressId", 0, this.donorId, this.address, this.city, this.state, this.zip, this.country, this.details, this.dflt);

            if (this.donorAddressId != -1)
            {
                // When this address is the default, every other address of the same donor loses
                // the flag. For example, if donor 7 has default address 10 and address 12 is added
                // as default, only 12 ends up marked. A non-default save leaves other rows
                // untouched, so a donor can end up with no default.
                if (this.dflt == true)
                    Database.ExecuteCommand("UPDATE DonorsAddresses SET [Default] = 0 WHERE DonorId = " + this.donorId + " AND DonorAddressId != " + this.donorAddressId);

                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Writes all fields back to the row with this id, passing the same positional value list
        /// as Add, so the two lists change together.
        /// </summary>
        public bool Update()
        {
            if (this.donorAddressId == 0)
                return false;

            if (Database.UpdateRow("DonorsAddresses", "DonorAddressId", this.donorAddressId, this.donorId, this.address, this.city, this.state, this.zip, this.country, this.details, this.dflt))
            {
                // After a successful write, applies the single-default rule again, as Add does.
                if (this.dflt == true)
                    Database.ExecuteCommand("UPDATE DonorsAddresses SET [Default] = 0 WHERE DonorId = " + this.donorId + " AND DonorAddressId != " + this.donorAddressId);

                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Deletes by id and returns true whenever an id is set, whether or not a row was removed.
        /// </summary>
        public bool Delete()
        {
            if (this.donorAddressId == 0)
                return false;

            Database.ExecuteCommand("DELETE FROM DonorsAddresses WHERE DonorAddressId = " + this.donorAddressId);

            return true;
        }

        /// <summary>
        /// Setting this to an existing id lets Update and Delete target that row.
        /// </summary>
        public int DonorAddressId
        {
            get { return this.donorAddressId; }
            set { this.donorAddressId = value; }
        }

        public int DonorId
        {
            get { return this.donorId; }
            set { this.donorId = value; }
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

        public string Details
        {
            get { return this.details; }
            set { this.details = value; }
        }

        /// <summary>
        /// Changing the flag affects other addresses only when Add or Update runs.
        /// </summary>
        public bool Dflt
        {
            get { return this.dflt; }
            set { this.dflt = value; }
        }
    }
}
