/*
 * Loads, inserts, updates and soft-deletes one row of the Currencies table, holding its values in
 * private fields exposed through read-write properties. The id constructor fills the fields from
 * the database, Add stores a new row and records the returned id, and Update writes the fields
 * back by id. Delete never removes a row: it clears the active flag and goes through Update, so
 * both share the same guards. Currency id 1 can be edited but never deactivated or deleted.
 */
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    /// Summary description for Currency.
    /// </summary>
    
    public class Currency
    {
        #region Properties

        private int currencyId;
        private string name;
        private string abbreviation;
        private bool active;

        #endregion

        public Currency()
        {
        }

        /// <summary>
        /// If no row matches, every field keeps its default, so currencyId stays 0 and a later
        /// Update or Delete returns false.
        /// </summary>
        public Currency(int existingID)
        {
            // Query Database
            DataSet Set = new DataSet();
            Set.Locale = CultureInfo.CurrentCulture;                                    
                

            Set = Fundraising.DataLayer.Database.QueryDatabase("select * from Currencies where CurrencyId=" + existingID, "Currencies");

            if (Set.Tables["Currencies"].Rows.Count > 0)
            {
                // Populate Fields
                currencyId = existingID;
                name = Set.Tables["Currencies"].Rows[0]["Name"].ToString();
                abbreviation = Set.Tables["Currencies"].Rows[0]["Abbreviation"].ToString();
                // bool.Parse needs the text True or False; a DBNull Active value becomes an empty
                // string and throws FormatException.
                active = bool.Parse(Set.Tables["Currencies"].Rows[0]["Active"].ToString());
            }
        }

        public bool Add()
        {
            // InsertRow's result replaces currencyId and -1 is treated as failure, so after a
            // failed Add the object holds -1 rather than its earlier id.
            currencyId = Fundraising.DataLayer.Database.InsertRow("Currencies", "CurrencyId",
                    0, name, abbreviation, active);

            // Check we inserted Row OK
            if (currencyId != -1)
                // Return Success
                return true;
            else
                // Return Failure
                return false;
        }

        public bool Update()
        {
            // An id of 0 is the default of an object that was never loaded or added, so there is
            // no row to update.
            if (currencyId == 0)
                // Return Failure
                return false;

            // Currency 1 may be edited but never set inactive, whether through the Active property
            // or through Delete.
            if (currencyId == 1 &&
                active == false)
                // Return Failure
                return false;

            // Update Database
            if (Fundraising.DataLayer.Database.UpdateRow("Currencies", "CurrencyId",
                    currencyId, name, abbreviation, active))
                // Return Success
                return true;
            else
                // Return Failure
                return false;
        }

        public bool Delete()
        {
            // Ensure valid Currency Id and not the default currency
            if (currencyId == 0 ||
                currencyId == 1)
                // Return Failure
                return false;
            else
                // Deactivate and Update
                active = false;
                return this.Update(); 
        }

        #region Property Accessors

        public int CurrencyId
        {
            get
            {
                return currencyId;
            }
            set
            {
                currencyId = value;
            }
        }

        public string Name
        {
            get
            {
                return name;
            }
            set
            {
                name = value;
            }
        }

        public string Abbreviation
        {
            get
            {
                return abbreviation;
            }
            set
            {
                abbreviation = value;
            }
        }

        public bool Active
        {
            get
            {
                return active;
            }
            set
            {
                active = value;
            }
        }

        #endregion
    }
}
