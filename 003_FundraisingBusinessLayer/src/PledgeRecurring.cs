/*
 * Holds a recurring pledge: a schedule plus the pledge fields that are copied onto each Pledge it
 * generates. The schedule covers the next payment date, the interval type, the number of interval
 * units per step and, for finite schedules, the number of payments. Add stores the schedule row in
 * PledgesRecurring and then creates pledges: all of them at once for a finite schedule, or only
 * today's for an open-ended one. GeneratePledge, driven by General's daily pass, creates one
 * pledge at NextPayment and saves the following date from PledgesRecurring.GetNextDate. The row
 * must be saved first, because generated pledges carry its id and NextPayment is only written back
 * for a nonzero id.
 */
using System;
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    /// Id 0 marks a schedule that has not been saved; the loading constructor also leaves 0 when no
    /// row matches.
    /// </summary>
    public class PledgeRecurring
    {
        private int pledgeRecurringId;
        /// <summary>
        /// Date of the next pledge to create. AddPledge dates the pledge with it, and the callers
        /// advance it afterwards.
        /// </summary>
        private DateTime nextPayment;
        private bool isFinite;
        private int numberOfIntervals; //only if isFinite=true
        /// <summary>
        /// Unit of one step; GetNextDate moves the date by onceEvery of these units.
        /// </summary>
        private IntervalType intervalType;
        private int onceEvery; //X(intervalType)
        /// <summary>
        /// Copied onto every generated pledge; this class does not act on it.
        /// </summary>
        private bool autoGeneratePayment;

        //Pledge:
        private int donorId;
        private decimal value;
        private int currencyId;
        private int campaignId;
        private int organizationId;
        private int solicitorId;
        private int journalId;

        /// <summary>
        /// Reminder and overdue settings default to off and zero days, and are copied onto each
        /// generated pledge.
        /// </summary>
        private bool reminderSend = false;
        private int reminderDays = 0;
        private bool overdueSend = false;
        private int overdueDays = 0;

        /// <summary>
        /// Left null when the stored note is DBNull.
        /// </summary>
        private string pledgeNote;

        /// <summary>
        /// Audit values of the schedule row. AddPledge copies them unchanged, so generated pledges
        /// carry the schedule's creator and dates, not the time they were generated.
        /// </summary>
        private DateTime addDate;
        private int addUserID;
        private DateTime modifyDate;
        private int modifyUserID;

        /// <summary>
        /// Active flag of the schedule row only; generated pledges are always created active.
        /// </summary>
        private bool active;

        #region ctors

        public PledgeRecurring()
        {
        }

        /// <summary>
        /// Loads the schedule by id. When no row matches, every field keeps its default and the id
        /// stays 0, so Update returns false. Every column except PledgeNote is parsed without a
        /// DBNull check.
        /// </summary>
        public PledgeRecurring(int existingPledgeRecurringID)
        {
            DataSet existingPledgeRecurring = new DataSet();
			existingPledgeRecurring.Locale = System.Globalization.CultureInfo.CurrentCulture;
            existingPledgeRecurring = Database.QueryDatabase("SELECT * FROM PledgesRecurring WHERE PledgeRecurringID=" + existingPledgeRecurringID, "PledgesRecurring");

            if (existingPledgeRecurring.Tables[0].Rows.Count > 0)
            {
                this.pledgeRecurringId = existingPledgeRecurringID;
                // Dates pass through text using the current culture's format for both ToString and
                // Parse.
                this.nextPayment = DateTime.Parse(existingPledgeRecurring.Tables[0].Rows[0]["NextPayment"].ToString(), DateTimeFormatInfo.CurrentInfo);
                this.isFinite = Boolean.Parse(existingPledgeRecurring.Tables[0].Rows[0]["IsFinite"].ToString());
                this.numberOfIntervals = int.Parse(existingPledgeRecurring.Tables[0].Rows[0]["NumberOfIntervals"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                // PledgesRecurring.GetIntervalType turns the stored IntervalType text into the
                // enum.
                this.intervalType = PledgesRecurring.GetIntervalType(existingPledgeRecurring.Tables[0].Rows[0]["IntervalType"].ToString());
                this.onceEvery = int.Parse(existingPledgeRecurring.Tables[0].Rows[0]["OnceEvery"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.autoGeneratePayment = Boolean.Parse(existingPledgeRecurring.Tables[0].Rows[0]["AutoGeneratePayment"].ToString());

                this.donorId = Int32.Parse(existingPledgeRecurring.Tables[0].Rows[0]["DonorId"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.campaignId = Int32.Parse(existingPledgeRecurring.Tables[0].Rows[0]["CampaignID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.organizationId = Int32.Parse(existingPledgeRecurring.Tables[0].Rows[0]["OrganizationID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.solicitorId = Int32.Parse(existingPledgeRecurring.Tables[0].Rows[0]["SolicitorID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.journalId = Int32.Parse(existingPledgeRecurring.Tables[0].Rows[0]["JournalID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.value = Decimal.Parse(existingPledgeRecurring.Tables[0].Rows[0]["Value"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.currencyId = Int32.Parse(existingPledgeRecurring.Tables[0].Rows[0]["CurrencyID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);

                this.reminderSend = Boolean.Parse(existingPledgeRecurring.Tables[0].Rows[0]["ReminderSend"].ToString());
                this.reminderDays = int.Parse(existingPledgeRecurring.Tables[0].Rows[0]["ReminderDays"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.overdueSend = Boolean.Parse(existingPledgeRecurring.Tables[0].Rows[0]["OverdueSend"].ToString());
                this.overdueDays = int.Parse(existingPledgeRecurring.Tables[0].Rows[0]["OverdueDays"].ToString(), System.Globalization.CultureInfo.CurrentCulture);

                if (existingPledgeRecurring.Tables[0].Rows[0]["PledgeNote"] != DBNull.Value)
                    this.pledgeNote = existingPledgeRecurring.Tables[0].Rows[0]["PledgeNote"].ToString();

                this.addDate = DateTime.Parse(existingPledgeRecurring.Tables[0].Rows[0]["AddDate"].ToString(), DateTimeFormatInfo.CurrentInfo);
                this.addUserID = int.Parse(existingPledgeRecurring.Tables[0].Rows[0]["AddUserID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                this.modifyDate = DateTime.Parse(existingPledgeRecurring.Tables[0].Rows[0]["ModifyDate"].ToString(), DateTimeFormatInfo.CurrentInfo);
                this.modifyUserID = int.Parse(existingPledgeRecurring.Tables[0].Rows[0]["ModifyUserID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);

                this.active = Boolean.Parse(existingPledgeRecurring.Tables[0].Rows[0]["Active"].ToString());
            }
        }

        #endregion

        #region Business

        /// <summary>
        /// Inserts the schedule and then generates pledges. It returns true once the insert
        /// succeeds, whatever happens to pledge creation, and false when InsertRow returns -1.
        /// </summary>
        public bool Add()
        {
            //add this pledge
            this.pledgeRecurringId = Database.InsertRow("PledgesRecurring", "PledgeRecurringID", 0, this.nextPayment, this.isFinite, this.numberOfIntervals,
                                    this.intervalType, this.onceEvery, this.autoGeneratePayment,
                                    this.donorId, this.value, this.currencyId,
                                    this.campaignId, this.organizationId,
                                    this.solicitorId, this.journalId,
                                    this.reminderSend, this.reminderDays, this.overdueSend, this.overdueDays,
                                    this.pledgeNote,
                                    this.addDate, this.addUserID, this.modifyDate, this.modifyUserID,
                                    this.active);

            if (this.pledgeRecurringId != -1)
            {
                //generate all pledges if finite pledge.
                if (this.isFinite == true)
                { 
                     // Creates numberOfIntervals pledges, dating each with nextPayment before
                     // advancing it. With 3 intervals, pledges fall on the start date and on one
                     // and two steps after it. nextPayment ends three steps on in memory only; the
                     // stored row keeps the start date because this branch never calls Update. A
                     // count of 0 or less creates no pledges.
                     for (int counter = 0; counter < this.numberOfIntervals; counter++)
                     {
                         AddPledge();
                         this.nextPayment = PledgesRecurring.GetNextDate(this.nextPayment, this.intervalType, this.onceEvery);
                     }
                }
                else
                    //generate current pledge if repeating pledge (infinite)
                    if (this.nextPayment.Year == System.DateTime.Now.Year)
                        if (this.nextPayment.Month == System.DateTime.Now.Month)
                            if (this.nextPayment.Day == System.DateTime.Now.Day)
                            {
                                // Reached only when nextPayment's calendar date equals today's
                                // local date; for any other date, nothing is created until
                                // General's pass on that day.
                                AddPledge();
                                // Unlike the finite branch, this saves the advanced date, so
                                // General's pass for today no longer matches this schedule.
                                UpdateNextPayment(PledgesRecurring.GetNextDate(this.nextPayment, this.intervalType, this.onceEvery));
                            }

                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// Builds one Pledge from the schedule's current fields, linked by pledgeRecurringId and
        /// dated nextPayment, then saves it without checking the result of Pledge.Add. Callers must
        /// advance nextPayment after this call, not before, or the pledge gets the following date.
        /// </summary>
        private void AddPledge()
        {
            Pledge pledge = new Pledge();
            
            // Carries the schedule id, which is 0 if the schedule has not been saved.
            pledge.PledgeRecurringId = this.pledgeRecurringId;

            pledge.DonorId = this.donorId;
            pledge.CampaignId = this.campaignId;
            pledge.OrganizationId = this.organizationId;
            pledge.SolicitorId = this.solicitorId;
            pledge.JournalId = this.journalId;

            pledge.Date = this.nextPayment;
            pledge.Value = this.value;
            pledge.CurrencyId = this.currencyId;

            pledge.Active = true; //new pledge = active by default

            pledge.ReminderSend = this.reminderSend;
            pledge.ReminderDays = this.reminderDays;
            pledge.OverdueSend = this.overdueSend;
            pledge.OverdueDays = this.overdueDays;

            pledge.AutoGeneratePayment = this.autoGeneratePayment;

            pledge.PledgeNote = this.pledgeNote;

            pledge.AddUserId = this.addUserID;
            pledge.AddDate = this.addDate;
            pledge.ModifyUserId = this.modifyUserID;
            pledge.ModifyDate = this.modifyDate;

            pledge.Add();
        }

        /// <summary>
        /// Rewrites the whole schedule row from the fields, in the same positional order as Add; id
        /// 0 means unsaved and returns false.
        /// </summary>
        public bool Update()
        {
            if (this.pledgeRecurringId == 0)
                return false;

            if (Database.UpdateRow("PledgesRecurring", "PledgeRecurringID", this.pledgeRecurringId, this.nextPayment, this.isFinite, this.numberOfIntervals,
                                    this.intervalType, this.onceEvery, this.autoGeneratePayment,
                                    this.donorId, this.value, this.currencyId,
                                    this.campaignId, this.organizationId,
                                    this.solicitorId, this.journalId,
                                    this.reminderSend, this.reminderDays, this.overdueSend, this.overdueDays,
                                    this.pledgeNote,
                                    this.addDate, this.addUserID, this.modifyDate, this.modifyUserID,
                                    this.active))
                return true;
            else
                return false;
        }

        /// <summary>
        /// Id 0 returns false before the field changes, so an unsaved schedule keeps its old date
        /// in memory too.
        /// </summary>
        private bool UpdateNextPayment(DateTime date)
        {
            if (this.pledgeRecurringId == 0)
                return false;

            this.nextPayment = date;

            return Update();
        }

        /// <summary>
        /// Creates the pledge for the current nextPayment, then saves the next date, ignoring the
        /// result of that save. It does not check IsFinite, Active or whether the date is due; the
        /// caller, such as General's daily pass, makes that selection.
        /// </summary>
        public void GeneratePledge()
        {
            AddPledge();

            UpdateNextPayment(PledgesRecurring.GetNextDate(this.nextPayment, this.intervalType, this.onceEvery));
        }

        #endregion

        #region Properties

        public int PledgeRecurringId
        {
            get { return this.pledgeRecurringId; }
            set { this.pledgeRecurringId = value; }
        }
        
        /// <summary>
        /// Decides in Add whether all pledges are created at once or only today's pledge is
        /// created.
        /// </summary>
        public bool IsFinite
        {
            get { return this.isFinite; }
            set { this.isFinite = value; }
        }

        /// <summary>
        /// Read by Add only when IsFinite is true, as the number of pledges to create.
        /// </summary>
        public int NumberOfIntervals
        {
            get { return this.numberOfIntervals; }
            set { this.numberOfIntervals = value; }
        }

        /// <summary>
        /// Before Add, this is the date of the first pledge.
        /// </summary>
        public DateTime NextPayment
        {
            get { return this.nextPayment; }
            set { this.nextPayment = value; }
        }

        public IntervalType IntervalType
        {
            get { return this.intervalType; }
            set { this.intervalType = value; }
        }

        /// <summary>
        /// Step multiplier passed to GetNextDate together with IntervalType.
        /// </summary>
        public int OnceEvery
        {
            get { return this.onceEvery; }
            set { this.onceEvery = value; }
        }


        public bool AutoGeneratePayment
        {
            get { return this.autoGeneratePayment; }
            set { this.autoGeneratePayment = value; }
        }

        // Pledge part

        public int DonorId
        {
            get { return this.donorId; }
            set { this.donorId = value; }
        }

        public Decimal Value
        {
            get { return this.value; }
            set { this.value = value; }
        }

        public int CurrencyId
        {
            get { return this.currencyId; }
            set { this.currencyId = value; }
        }

        public int CampaignId
        {
            get { return this.campaignId; }
            set { this.campaignId = value; }
        }

        public int OrganizationId
        {
            get { return this.organizationId; }
            set { this.organizationId = value; }
        }

        public int SolicitorId
        {
            get { return this.solicitorId; }
            set { this.solicitorId = value; }
        }

        public int JournalId
        {
            get { return this.journalId; }
            set { this.journalId = value; }
        }

        public bool ReminderSend
        {
            get { return this.reminderSend; }
            set { this.reminderSend = value; }
        }

        public int ReminderDays
        {
            get { return this.reminderDays; }
            set { this.reminderDays = value; }
        }

        public bool OverdueSend
        {
            get { return this.overdueSend; }
            set { this.overdueSend = value; }
        }

        public int OverdueDays
        {
            get { return this.overdueDays; }
            set { this.overdueDays = value; }
        }

        public string PledgeNote
        {
            get { return this.pledgeNote; }
            set { this.pledgeNote = value; }
        }

        public DateTime AddDate
        {
            get { return this.addDate; }
            set { this.addDate = value; }
        }

        public int AddUserId
        {
            get { return this.addUserID; }
            set { this.addUserID = value; }
        }

        public DateTime ModifyDate
        {
            get { return this.modifyDate; }
            set { this.modifyDate = value; }
        }

        public int ModifyUserId
        {
            get { return this.modifyUserID; }
            set { this.modifyUserID = value; }
        }

        public bool Active
        {
            get { return this.active; }
            set { this.active = value; }
        }

        #endregion
    }
}
