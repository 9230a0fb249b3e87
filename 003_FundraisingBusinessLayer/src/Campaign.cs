/*
 * Holds one row of the Campaigns table in memory: the int constructor loads it by key, the
 * properties let callers read and change each value, and Add, Update and Delete write it back
 * through Database.InsertRow and Database.UpdateRow. Both writes pass the same ten values in the
 * same order, with the key first, so a change to the column list has to be made in both arrays.
 * Keys 0 and 1 are special: neither can be deleted, 0 cannot be updated, and 1 cannot be saved as
 * inactive. Delete keeps the row and only saves it with Active set to false.
 */
using System;
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    public class Campaign
    {
        /// <summary>
        /// Key of the loaded or inserted row. It stays 0 on a new object or when the load finds no
        /// row, and Update refuses to save while it is 0.
        /// </summary>
        private int campaignId;
        private string cCampaignId;
        private string name;
        private string description;
        private string note;
        private DateTime startDate;
        private DateTime endDate;
        private decimal goal;
        private bool inProgress;
        private bool active;

        public Campaign()
        {
            //new campaign
        }

        public Campaign(int existingCampaignId)
        {
            DataSet data = new DataSet();
            data.Locale = CultureInfo.CurrentCulture;
            // The id is joined into the query text. With no matching row the table is empty and no
            // field is set, so campaignId stays 0, the strings stay null rather than "", and the
            // dates keep DateTime's default.
            data = Database.QueryDatabase("SELECT * FROM Campaigns where CampaignID = " + existingCampaignId,
                "Campaigns");

            if (data.Tables[0].Rows.Count > 0)
            {
                campaignId = existingCampaignId;
                if (data.Tables["Campaigns"].Rows[0]["cCampaignID"] != System.DBNull.Value)
                {
                    cCampaignId = data.Tables["Campaigns"].Rows[0]["cCampaignID"].ToString();
                }
                else
                {
                    // Null text columns become "" so a loaded campaign never returns null from its
                    // string properties.
                    cCampaignId = "";
                }
                if (data.Tables["Campaigns"].Rows[0]["Name"] != System.DBNull.Value)
                {
                    name = data.Tables["Campaigns"].Rows[0]["Name"].ToString();
                }
                else
                {
                    name = "";
                }
                if (data.Tables["Campaigns"].Rows[0]["Description"] != System.DBNull.Value)
                {
                    description = data.Tables["Campaigns"].Rows[0]["Description"].ToString();
                }
                else
                {
                    description = "";
                }
                if (data.Tables["Campaigns"].Rows[0]["Note"] != System.DBNull.Value)
                {
                    note = data.Tables["Campaigns"].Rows[0]["Note"].ToString();
                }
                else
                {
                    note = "";
                }
                // Start and end dates have no DBNull check: the value's text is parsed back with
                // the current culture, so a null date gives "" and DateTime.Parse throws
                // FormatException.
                startDate = DateTime.Parse(data.Tables["Campaigns"].Rows[0]["StartDate"].ToString(),
                    DateTimeFormatInfo.CurrentInfo);
                endDate = DateTime.Parse(data.Tables["Campaigns"].Rows[0]["EndDate"].ToString(),
                    DateTimeFormatInfo.CurrentInfo);
                // A null goal is skipped, leaving goal at 0.
                if (data.Tables["Campaigns"].Rows[0]["Goal"] != System.DBNull.Value)
                {
                    goal = Decimal.Parse(data.Tables["Campaigns"].Rows[0]["Goal"].ToString(),
                        CultureInfo.CurrentCulture);
                }
                if (data.Tables["Campaigns"].Rows[0]["InProgress"] != System.DBNull.Value)
                {
                    inProgress = bool.Parse(data.Tables["Campaigns"].Rows[0]["InProgress"].ToString());
                }
                else
                {
                    // A null InProgress is read as true.
                    inProgress = true;
                }
                // Active has no null check; bool.Parse accepts only "True" or "False" text in any
                // case, so a null or any other value throws FormatException.
                active = bool.Parse(data.Tables["Campaigns"].Rows[0]["Active"].ToString());
            }
        }

        /// <summary>
        /// Inserts the current values as a new row. The leading 0 fills the key slot, and the key
        /// returned by InsertRow replaces campaignId; -1 means the insert failed, so true comes
        /// back for any other key.
        /// </summary>
        public bool Add()
        {
                //add to database
                campaignId = Database.InsertRow("Campaigns", "CampaignID",
                    new object[] {0, cCampaignId, name, description, note,
                    startDate, endDate, goal, inProgress, active});

                if (campaignId != -1)
                {
                    return true;
                }
                else
                {
                    return false;
                }
        }

        /// <summary>
        /// Saves every field over the row whose key is campaignId. Both guards run before any
        /// database call, so a refused update returns false without touching the row; otherwise
        /// UpdateRow's own success flag is returned.
        /// </summary>
        public bool Update()
        {
            if (campaignId == 0)
            {
                //do not allow changing of unknown campaign
                return false;
            }

            // Only the value about to be saved is checked, so campaign 1 can still be edited as
            // long as Active stays true.
            if (campaignId == 1 && active == false)
            {
                //do not allow inactivating of general campaign
                return false;
            }

                //update database
                if (Database.UpdateRow("Campaigns", "CampaignID",
                    new object[] {campaignId, cCampaignId, name, description, note,
                    startDate, endDate, goal, inProgress, active}))
                {
                    return true;
                }
                else
                {
                    return false;
                }
        }

        public bool Delete()
        {
            //do not allow deletion of unknown campaign
            if (campaignId == 0 || campaignId == 1)
            {
                return false;
            }
            // This is a soft delete: the row stays in the table and is saved with Active false
            // through Update. If Update returns false, the object still holds active = false.
            this.active = false;

            //mark inactive and update
            return Update();
        }

        #region Public Properties
        /// <summary>
        /// Read-write with no checks. Setting it points Update and Delete at a different row, and
        /// setting it to 0 makes Update refuse to save.
        /// </summary>
        public int CampaignId
        {
            get { return campaignId; }
            set { campaignId = value; }
        }
        public string CCampaignId
        {
            get { return cCampaignId; }
            set { cCampaignId = value; }
        }
        public string Name
        {
            get { return name; }
            set { name = value; }
        }
        public string Description
        {
            get { return description; }
            set { description = value; }
        }
        public string Note
        {
            get { return note; }
            set { note = value; }
        }
        public DateTime StartDate
        {
            get { return startDate; }
            set { startDate = value; }
        }
        public DateTime EndDate
        {
            get { return endDate; }
            set { endDate = value; }
        }
        public decimal Goal
        {
            get { return goal; }
            set { goal = value; }
        }
        public bool InProgress
        {
            get { return inProgress; }
            set { inProgress = value; }
        }
        public bool Active
        {
            get { return active; }
            set { active = value; }
        }
        #endregion
    }
}
