/*
 * Holds one row of the Solicitors table: the int constructor loads it by key, the properties
 * expose each value, and Add, Update and Delete write it back through Database.InsertRow and
 * Database.UpdateRow. Both writes send the same ten values in the same order, key first and SSN
 * just before Active, which differs from the field order, so a column change has to be made in
 * both arrays. Key 0 can be neither updated nor deleted, and key 1 can be neither deleted nor
 * saved as inactive. Delete flips Active rather than removing the row.
 */
using System;
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    public class Solicitor
    {
        /// <summary>
        /// 0 on a new object. Add replaces it with the key returned by InsertRow, where -1 means
        /// the insert failed.
        /// </summary>
        private int solicitorId;
        private string firstName;
        private string lastName;
        private string sSN;
        private string address;
        private string city;
        private string state;
        private string zip;
        private string country;
        private bool active;

        /// <summary>
        /// New Solicitor.
        /// </summary>
        public Solicitor()
        {
            //solicitor info
        }

        /// <summary>
        /// Create solicitor from existing row in database.
        /// </summary>
        /// <param name="existingSolicitorId"></param>
        public Solicitor(int existingSolicitorId)
        {
            DataSet data = new DataSet();
            data.Locale = CultureInfo.InvariantCulture;
            // The id is joined into the query text, and the key is stored before any value is
            // read.
            data = Database.QueryDatabase("SELECT * FROM Solicitors WHERE solicitorId = " + existingSolicitorId, "Solicitors");

            this.solicitorId = existingSolicitorId;

            // Rows[0] is read with no row count check, so an id with no matching row throws
            // instead of leaving defaults. First and last name have no DBNull check; DBNull's text
            // is "", so a null name loads as an empty string.
            this.firstName = data.Tables["Solicitors"].Rows[0]["FirstName"].ToString();
            this.lastName = data.Tables["Solicitors"].Rows[0]["LastName"].ToString();
            if (data.Tables["Solicitors"].Rows[0]["SSN"] != System.DBNull.Value)
            {
                this.sSN = data.Tables["Solicitors"].Rows[0]["SSN"].ToString();
            }
            else
            {
                this.sSN = "";
            }
            // Active is parsed with Boolean.Parse, so a null value gives "" and throws
            // FormatException.
            this.active = Boolean.Parse(data.Tables["Solicitors"].Rows[0]["Active"].ToString());

            // Null address parts become "", so the properties never return null after a load.
            if (data.Tables["Solicitors"].Rows[0]["Address"] != System.DBNull.Value)
            {
                this.address = data.Tables["Solicitors"].Rows[0]["Address"].ToString();
            }
            else
            {
                this.address = "";
            }
            if (data.Tables["Solicitors"].Rows[0]["City"] != System.DBNull.Value)
            {
                this.city = data.Tables["Solicitors"].Rows[0]["City"].ToString();
            }
            else
            {
                this.city = "";
            }
            if (data.Tables["Solicitors"].Rows[0]["State"] != System.DBNull.Value)
            {
                this.state = data.Tables["Solicitors"].Rows[0]["State"].ToString();
            }
            else
            {
                this.state = "";
            }
            if (data.Tables["Solicitors"].Rows[0]["Zip"] != System.DBNull.Value)
            {
                this.zip = data.Tables["Solicitors"].Rows[0]["Zip"].ToString();
            }
            else
            {
                this.zip = "";
            }
            if (data.Tables["Solicitors"].Rows[0]["Country"] != System.DBNull.Value)
            {
                this.country = data.Tables["Solicitors"].Rows[0]["Country"].ToString();
            }
            else
            {
                this.country = "";
            }
        }

        /// <summary>
        /// Inserts the current values as a new row. The leading 0 fills the key slot, the returned
        /// key replaces solicitorId, and -1 makes Add return false.
        /// </summary>
        public bool Add()
        {
                //add to data base
                this.solicitorId = Database.InsertRow("Solicitors", "solicitorId",
                    new object[] {0, this.firstName, this.lastName, this.address, this.city,
                    this.state, this.zip, this.country, this.sSN, this.active});


                if (this.solicitorId != -1)
                {
                    return true;
                }
                else
                {
                    return false;
                }
        }
        /// <summary>
        /// Both guards run before any database call, so a refused update returns false and leaves
        /// the row as it was; otherwise UpdateRow's success flag is returned.
        /// </summary>
        public bool Update()
        {
            if (this.solicitorId == 0)
            {
                //do not allow changing of unknown solicitor
                return false;
            }

            // Only the value about to be saved is checked, so solicitor 1 can still be edited
            // while it stays active.
            if (this.solicitorId == 1 && this.active == false)
            {
                //do not allow inactivating of the first solicitor
                return false;
            }

                if (Database.UpdateRow("Solicitors", "solicitorId",
                    new object[] {this.solicitorId, this.firstName, this.lastName, this.address, this.city, 
                    this.state, this.zip, this.country, this.sSN, this.active}))
                {
                    return true;
                }
                else
                {
                    return false;
                }
        }
        /// <summary>
        /// Unlike Campaign.Delete, this flips Active, so calling it on an inactive solicitor makes
        /// it active again; the row itself is never removed. The flipped value stays on the object
        /// even when Update returns false.
        /// </summary>
        public bool Delete()
        {
            //do not allow deletion of the first two solicitors
            if (this.solicitorId == 0 || this.solicitorId == 1)
            {
                return false;
            }
            // Because the toggle comes after the key check, keys 0 and 1 are never changed here.
            // For any other key, two calls in a row leave Active as it started.
            this.active = !this.active;

            //toggle active and update
            return Update();
        }

        #region Public Properties
        public int SolicitorId
        {
            get { return this.solicitorId; }
            set { this.solicitorId = value; }
        }
        public string FirstName
        {
            get { return this.firstName; }
            set { this.firstName = value; }
        }
        public string LastName
        {
            get { return this.lastName; }
            set { this.lastName = value; }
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
        /// <summary>
        /// Reads and writes the sSN field, which is loaded from the SSN column and sent to the
        /// database just before Active. A null column loads as "".
        /// </summary>
        public string SocialSecurity
        {
            get { return this.sSN; }
            set { this.sSN = value; }
        }        
        public bool Active
        {
            get { return this.active; }
            set { this.active = value; }
        }
        #endregion
    }
}
