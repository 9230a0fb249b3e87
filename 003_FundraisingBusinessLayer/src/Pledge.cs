/*
 * Loads one pledge row together with the total of its payments, and saves the pledge back through
 * the shared Database helper. The loading constructor runs a single query whose subselect sums
 * PledgesPayments for the same key into a read-only Paid figure. Add inserts the fields and keeps
 * the returned key; Update and Delete require that key to be non-zero. Delete flips the active
 * flag and saves rather than removing anything.
 */
using System;
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
	public class Pledge
	{
        /// <summary>
        /// Key of the Pledges row. It is 0 until the pledge is loaded or added, and it also stays 0
        /// when the loading constructor finds no row.
        /// </summary>
        private int pledgeId;
        private int pledgeRecurringId;
        private bool autoGeneratePayment;
        private int donorId;
        private DateTime date;
		/// <summary>
		/// Shares its name with the setter's implicit parameter, which is why the Value property
		/// writes this.value.
		/// </summary>
		private decimal value;
        private int currencyId;
        private int campaignId;
        private int organizationId;
        private int solicitorId;
        private int journalId;
        private bool active;
        private bool reminderSend;
        private int reminderDays;
        private bool overdueSend;
        private int overdueDays;
        private string pledgeNote;

        /// <summary>
        /// Audit values set by the caller; Add and Update write them unchanged.
        /// </summary>
        private DateTime addDate;
        private int addUserId;
        private DateTime modifyDate;
        private int modifyUserId;

        // calculated field
        private decimal paid;

        public Pledge()
        {
        }

        /// <summary>
        /// When no Pledges row matches, every field keeps its default and pledgeId stays 0. Update
        /// and Delete on that object then return false instead of writing anything.
        /// </summary>
        public Pledge(int existingPledgeID)
        {
            DataSet dataSet = new DataSet();
            dataSet.Locale = CultureInfo.CurrentCulture;
            // SUM over a pledge with no payments yields NULL, which is handled below. With
            // payments of 50 and 25, the Paid column is 75.
            dataSet = Database.QueryDatabase("SELECT Pledges.*, " +
                "(SELECT SUM(PledgesPayments.[Value]) FROM PledgesPayments WHERE PledgesPayments.PledgeID = " + existingPledgeID + ")" +
                " AS Paid FROM Pledges WHERE Pledges.PledgeID = " + existingPledgeID, "Pledges");
        
            if (dataSet.Tables["Pledges"].Rows.Count > 0)
            {
                pledgeId = existingPledgeID;
                // Non-nullable columns are parsed directly, so a NULL in any of them makes
                // int.Parse, bool.Parse or DateTime.Parse throw.
                pledgeRecurringId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["PledgeRecurringID"].ToString(), CultureInfo.CurrentCulture);
                autoGeneratePayment = bool.Parse(dataSet.Tables["Pledges"].Rows[0]["AutoGeneratePayment"].ToString());
                donorId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["DonorId"].ToString(), CultureInfo.CurrentCulture);
                date = DateTime.Parse(dataSet.Tables["Pledges"].Rows[0]["Date"].ToString(), DateTimeFormatInfo.CurrentInfo);
                value = decimal.Parse(dataSet.Tables["Pledges"].Rows[0]["Value"].ToString(), CultureInfo.CurrentCulture);
                currencyId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["CurrencyID"].ToString(), CultureInfo.CurrentCulture);
                campaignId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["CampaignID"].ToString(), CultureInfo.CurrentCulture);
                organizationId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["OrganizationID"].ToString(), CultureInfo.CurrentCulture);
                solicitorId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["SolicitorID"].ToString(), CultureInfo.CurrentCulture); 
                journalId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["JournalID"].ToString(), CultureInfo.CurrentCulture); 
                active = bool.Parse(dataSet.Tables["Pledges"].Rows[0]["Active"].ToString());
                
                // A NULL sum, meaning no payments, is stored as 0 so Paid never needs a null
                // check.
                if (dataSet.Tables["Pledges"].Rows[0]["Paid"] != System.DBNull.Value)
                {
                    paid = decimal.Parse(dataSet.Tables["Pledges"].Rows[0]["Paid"].ToString(), CultureInfo.CurrentCulture);
                }
                else
                {
                    paid = 0;
                }

                reminderSend = bool.Parse(dataSet.Tables["Pledges"].Rows[0]["ReminderSend"].ToString());
                reminderDays = int.Parse(dataSet.Tables["Pledges"].Rows[0]["ReminderDays"].ToString(), CultureInfo.CurrentCulture);
                overdueSend = bool.Parse(dataSet.Tables["Pledges"].Rows[0]["OverdueSend"].ToString());
                overdueDays = int.Parse(dataSet.Tables["Pledges"].Rows[0]["OverdueDays"].ToString(), CultureInfo.CurrentCulture);
                // PledgeNote has no DBNull test. A NULL becomes "" because DBNull's ToString
                // returns an empty string.
                pledgeNote = dataSet.Tables["Pledges"].Rows[0]["PledgeNote"].ToString();

                addDate = DateTime.Parse(dataSet.Tables["Pledges"].Rows[0]["AddDate"].ToString(), DateTimeFormatInfo.CurrentInfo);
                addUserId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["AddUserID"].ToString(), CultureInfo.CurrentCulture);
                modifyDate = DateTime.Parse(dataSet.Tables["Pledges"].Rows[0]["ModifyDate"].ToString(), DateTimeFormatInfo.CurrentInfo);
                modifyUserId = int.Parse(dataSet.Tables["Pledges"].Rows[0]["ModifyUserID"].ToString(), CultureInfo.CurrentCulture); 
            }
        }

        /// <summary>
        /// Paid is not among the inserted values; it only comes from the payments query in the
        /// loading constructor. When InsertRow reports -1, Add returns false and pledgeId is left
        /// holding -1.
        /// </summary>
        public bool Add()
        {
            pledgeId = Database.InsertRow("Pledges", "PledgeID", 0, 
                pledgeRecurringId, autoGeneratePayment, donorId, date, value, 
                currencyId, campaignId, organizationId, solicitorId, journalId,
                reminderSend, reminderDays, overdueSend, overdueDays, 
                pledgeNote, addDate, addUserId, modifyDate,
                modifyUserId, active);
        
            if(pledgeId != -1)
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Uses the same column list and order as Add, so a new field has to go into both calls.
        /// With pledgeId 0, it returns false without calling the database.
        /// </summary>
        public bool Update()
        {
            if (pledgeId == 0)
            {
                return false;
            }
            
            if (Database.UpdateRow("Pledges", "PledgeID", pledgeId, 
                pledgeRecurringId, autoGeneratePayment, donorId, date, value, 
                currencyId, campaignId, organizationId, solicitorId, journalId,
                reminderSend, reminderDays, overdueSend, overdueDays, 
                pledgeNote, addDate, addUserId, modifyDate,
                modifyUserId, active))
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Flips active and saves through Update, so a second call restores the pledge. The flag
        /// stays flipped in memory even if the save fails.
        /// </summary>
        public bool Delete()
        {
            if (pledgeId == 0)
            {
                return false;
            }
            else
            {
                active = !active;
                return Update();
            }
        }

        public int PledgeId
        {
            get { return pledgeId;}
            set { pledgeId = value;}
        }

        public int PledgeRecurringId
        {
            get { return pledgeRecurringId;}
            set { pledgeRecurringId = value;}
        }

        public bool AutoGeneratePayment
        {
            get { return autoGeneratePayment;}
            set { autoGeneratePayment = value;}
        }

        public int DonorId
        {
            get { return donorId;}
            set { donorId = value;}
        }

        public DateTime Date
        {
            get { return date;}
            set { date = value;}
        }

        /// <summary>
        /// In the getter, value names the field; in the setter it names the incoming parameter,
        /// hence this.value.
        /// </summary>
        public decimal Value
        {
            get { return value;}
            set {this.value = value;}
        }

        public int CurrencyId
        {
            get { return currencyId;}
            set { currencyId = value;}
        }

		public int CampaignId
		{
            get { return campaignId;}
            set { campaignId = value;}
		}

		public int OrganizationId
		{
            get { return organizationId;}
            set { organizationId = value;}
        }

		public int SolicitorId
		{
            get {return solicitorId;}
            set {solicitorId = value;}
		}

		public int JournalId
		{
            get {return journalId;}
            set {journalId = value;}
		}

		public bool Active
		{
            get {return active;}
            set {active = value;}
        }

        public bool ReminderSend
        {
            get { return reminderSend;}
            set { reminderSend = value;}
        }

        public int ReminderDays
        {
            get { return reminderDays;}
            set { reminderDays = value;}
        }

        public bool OverdueSend
        {
            get { return overdueSend;}
            set { overdueSend = value;}
        }

        public int OverdueDays
        {
            get { return overdueDays;}
            set { overdueDays = value;}
        }

        public string PledgeNote
        {
            get { return pledgeNote;}
            set { pledgeNote = value;}
        }

        public DateTime AddDate
        {
            get { return addDate;}
            set { addDate = value;}
        }

        public int AddUserId
        {
            get { return addUserId;}
            set { addUserId = value;}
        }

        public DateTime ModifyDate
        {
            get { return modifyDate;}
            set { modifyDate = value;}
        }

        public int ModifyUserId
        {
            get { return modifyUserId;}
            set { modifyUserId = value;}
        }

        /// <summary>
        /// Reflects payments as they stood when the pledge was loaded. Payments added later only
        /// show up once a new Pledge is constructed from the same key.
        /// </summary>
        public decimal Paid
        {
            // read-only calculated field
            get {return paid;}
        }
	}
}
