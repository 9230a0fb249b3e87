/*
 * Keeps one row of the Organizations table in memory and reads and writes it through the Database
 * helper: load by id or start empty, change fields through properties, then Add, Update or Delete.
 * Deleting is soft, because Delete clears the active flag and saves the row through Update rather
 * than removing it. The organization with id 1 is guarded in two places, so it can neither be
 * deleted nor saved as inactive. An id of 0 marks an object that has no row yet.
 */
namespace Fundraising.BusinessLayer
{
    using System;
    using System.Data;
    using System.Globalization;
    using System.Windows.Forms;
    using Fundraising.DataLayer;

    /// <summary>
    /// Class Organization
    /// </summary>
    public class Organization
    {
        #region Fields
        /// <summary>
        /// Stays 0 until a row is loaded or Add stores the new id, and becomes -1 after a failed
        /// Add. The value 1 gets special handling in Update and Delete.
        /// </summary>
        private int organizationId;
        private string cOrganizationId;
        private string name;
        private string details;
        private string prefix;
        private int addNumber;
        private string address;
        private string city;
        private string state;
        private string zip;
        private string country;
        private string phone;
        private string fax;
        private string email;
        /// <summary>
        /// False marks a soft-deleted organization; Delete sets it and Update saves it.
        /// </summary>
        private bool active;
        #endregion

        #region Initialization
        public Organization()
        {
        }

        /// <summary>
        /// When no row matches, the fields keep their defaults and organizationId stays 0, so
        /// Update and Delete on this object later return false.
        /// </summary>
        public Organization(int existingOrganizationId)
        {
            DataSet organizations = new DataSet();
            organizations.Locale = System.Globalization.CultureInfo.CurrentCulture;

            organizations = Database.QueryDatabase("SELECT * FROM Organizations where OrganizationID = " + existingOrganizationId, "Organizations");

            if (organizations.Tables[0].Rows.Count > 0)
            {
                organizationId = existingOrganizationId;

                if (organizations.Tables["Organizations"].Rows[0]["cOrganizationId"] != DBNull.Value)
                {
                    cOrganizationId = organizations.Tables["Organizations"].Rows[0]["cOrganizationId"].ToString();
                }
                else
                {
                    cOrganizationId = "";
                }

                // Name and Prefix skip the DBNull check that the optional columns below get. A
                // database null still becomes an empty string here, because DBNull converts to
                // String.Empty through ToString.
                name = organizations.Tables["Organizations"].Rows[0]["Name"].ToString();
                prefix = organizations.Tables["Organizations"].Rows[0]["Prefix"].ToString();
                // AddNumber is parsed as an integer with no null check, so a null or non-numeric
                // value in the row makes the constructor throw.
                addNumber = int.Parse(organizations.Tables["Organizations"].Rows[0]["AddNumber"].ToString(), System.Globalization.CultureInfo.CurrentCulture);

                if (organizations.Tables["Organizations"].Rows[0]["Details"] != DBNull.Value)
                {
                    details = organizations.Tables["Organizations"].Rows[0]["Details"].ToString();
                }
                else
                {
                    details = "";
                }

                if (organizations.Tables["Organizations"].Rows[0]["Address"] != DBNull.Value)
                {
                    address = organizations.Tables["Organizations"].Rows[0]["Address"].ToString();
                }
                else
                {
                    address = "";
                }

                if (organizations.Tables["Organizations"].Rows[0]["City"] != DBNull.Value)
                {
                    city = organizations.Tables["Organizations"].Rows[0]["City"].ToString();
                }
                else
                {
                    city = "";
                }

                if (organizations.Tables["Organizations"].Rows[0]["State"] != DBNull.Value)
                {
                    state = organizations.Tables["Organizations"].Rows[0]["State"].ToString();
                }
                else
                {
                    state = "";
                }

                if (organizations.Tables["Organizations"].Rows[0]["Zip"] != DBNull.Value)
                {
                    zip = organizations.Tables["Organizations"].Rows[0]["Zip"].ToString();
                }
                else
                {
                    zip = "";
                }

                if (organizations.Tables["Organizations"].Rows[0]["Country"] != DBNull.Value)
                {
                    country = organizations.Tables["Organizations"].Rows[0]["Country"].ToString();
                }
                else
                {
                    country = "";
                }


                if (organizations.Tables["Organizations"].Rows[0]["Phone"] != DBNull.Value)
                {
                    phone = organizations.Tables["Organizations"].Rows[0]["Phone"].ToString();
                }
                else
                {
                    phone = "";
                }

                if (organizations.Tables["Organizations"].Rows[0]["Fax"] != DBNull.Value)
                {
                    fax = organizations.Tables["Organizations"].Rows[0]["Fax"].ToString();
                }
                else
                {
                    fax = "";
                }

                if (organizations.Tables["Organizations"].Rows[0]["Email"] != DBNull.Value)
                {
                    email = organizations.Tables["Organizations"].Rows[0]["Email"].ToString();
                }
                else
                {
                    email = "";
                }
                
                // bool.Parse accepts the "True"/"False" text of a bit column in any letter case.
                // An empty value from a database null makes it throw, so every row read here must
                // carry an Active value.
                active = bool.Parse(organizations.Tables["Organizations"].Rows[0]["Active"].ToString());
            }
        }

        public bool Add()
        {
            // The leading 0 fills the OrganizationID slot in the value list. The id that is kept
            // is the one InsertRow returns, and -1 is read as failure.
            organizationId = Database.InsertRow(
                "Organizations",
                "OrganizationID",
                new object[] { 0, this.cOrganizationId, this.name, this.details, this.prefix, this.addNumber, this.address, this.city, this.state, this.zip, this.country, this.phone, this.fax, this.email, this.active });

            if (this.organizationId != -1)
            {
                return true;
            }
            
            return false;
        }

        public bool Update()
        {
            if (this.organizationId == 0)
            {
                return false;
            }

            // Refusing to save organization 1 while it is inactive also stops a soft delete of it
            // from reaching the database through Active = false followed by Update.
            if (this.organizationId == 1 && !this.active)
            {
                // No more deleting of default organization
                return false;
            }

            if (Database.UpdateRow(
                "Organizations",
                "OrganizationID",
                new object[] { this.organizationId, this.cOrganizationId, this.name, this.details, this.prefix, this.addNumber, this.address, this.city, this.state, this.zip, this.country, this.phone, this.fax, this.email, this.active }))
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// Example: an active organization with id 5 is marked inactive and Update writes the whole
        /// row with Active false. Ids 0 and 1 return false without changing the object.
        /// </summary>
        public bool Delete()
        {
            if (this.organizationId == 0 || this.organizationId == 1)
            {
                return false;
            }

            // The flag changes in memory before Update runs. If Update then returns false, the
            // object still reads as inactive while the stored row does not.
            this.active = false;

            return this.Update();
        }
        #endregion

        #region Properties
        /// <summary>
        /// Setting this to 0 makes Update and Delete refuse to run. Setting it to 1 brings the
        /// default-organization rules in Update and Delete into force.
        /// </summary>
        public int OrganizationId
        {
            get { return this.organizationId; }
            set { this.organizationId = value; }
        }

        public string COrganizationId
        {
            get { return this.cOrganizationId; }
            set { this.cOrganizationId = value; }
        }

        public string Name
        {
            get { return this.name; }
            set { this.name = value; }
        }

        public string Details
        {
            get { return this.details; }
            set { this.details = value; }
        }

        public string Prefix
        {
            get { return this.prefix; }
            set { this.prefix = value; }
        }

        public int AddNumber
        {
            get { return this.addNumber; }
            set { this.addNumber = value; }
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

        public string Fax
        {
            get { return this.fax; }
            set { this.fax = value; }
        }

        public string Email
        {
            get { return this.email; }
            set { this.email = value; }
        }

        /// <summary>
        /// Setting this to false and calling Update has the same effect as Delete, except for id 1,
        /// which Update refuses to save while it is inactive.
        /// </summary>
        public bool Active
        {
            get { return this.active; }
            set { this.active = value; }
        }
        #endregion
    }
}
