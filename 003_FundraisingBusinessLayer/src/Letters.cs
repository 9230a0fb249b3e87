/*
 * Builds SQL text over the Letters table and the payments and pledges that letters point at, runs
 * it through Database.QueryDatabase or QueryDataTable, and either fills a ListViewSortingEx or
 * returns the rows. Letter kind is stored in Type as 0 for thank you, 1 for reminder and 2 for
 * overdue. GetLetterType turns that value into a label, and GetSqlFilter turns a view index into a
 * Type condition shared by the paged list and its count. Each of the three kinds has a matching
 * trio: a check for letters in a period, a query for candidate payments or pledges, and a loop
 * that creates a Letter per candidate row. The paged and per-donor lists run one extra query per
 * letter to read amount, currency and names from the record FromID points at.
 */
using System;
using System.Data;
using System.Globalization;
using System.Windows.Forms;

using ImbaControls;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    public static class Letters
    {
        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the letter type.
        /// </summary>
        /// <param name="type">Letter kind.</param>
        /// <returns>The type of the letter.</returns>
        public static String GetLetterType(int type)
        {
            // Any value other than 0 or 1, including negative ones, is labelled "Pledge Overdue".
            switch (type)
            {
                case 0: return "Thank You";
                case 1: return "Pledge Reminder";
                default: return "Pledge Overdue";
            }
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the list of letters.
        /// </summary>
        /// <param name="listView"><see cref="ListViewSortingEx">ListViewSortingEx</see> to get letters.</param>
        /// <param name="filterBy">Current view index filter.</param>
        /// <param name="orderBy">Current list order.</param>
        /// <param name="currentPage">Current page number.</param>
        /// <param name="itemsPerPage">Current number of itens to show.</param>
        /// <returns>A <see cref="ListViewSortingEx">ListViewSortingEx</see> filled of letters according to the selected view and page.</returns>
        public static ListViewSortingEx GetListOfLetters(ListViewSortingEx listView, int filterBy, int orderBy, int currentPage, int itemsPerPage)
        {
            if (listView == null)
                throw new InvalidCastException();

            // Pages below 1 are treated as page 1, so the row range computed below never starts
            // under 1.
            if (currentPage < 1)
                currentPage = 1;
            
            // Row numbers follow the chosen sort column. The name is bracketed because Group and
            // Date are also SQL keywords.
            String sql = "SELECT row_number() over (ORDER BY Letters.[";

            // orderBy 0 to 3 selects LetterID, Type, Group or Date. Any other value sorts by
            // Description.
            switch (orderBy)
            {
                case 0: // Letter Id
                    sql += "LetterID";
                    break;
                case 1: // Type
                    sql += "Type";
                    break;
                case 2: // Group
                    sql += "Group";
                    break;
                case 3: // Date
                    sql += "Date";
                    break;
                default:
                    sql += "Description";
                    break;
            }

            // "WHERE 1=1" lets GetSqlFilter append either " AND ..." or nothing, without tracking
            // whether a WHERE clause is already present.
            sql += "]) as rownum, Letters.* FROM Letters WHERE 1=1";
            sql += GetSqlFilter(filterBy);
            // The CTE is needed because rownum can only be filtered in an outer query. For
            // example, page 3 with 20 items per page gives BETWEEN 41 AND 60. An itemsPerPage of 0
            // gives BETWEEN 1 AND 0, which returns no rows.
            sql = "WITH MyTable AS (" + sql + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + ((currentPage - 1) * itemsPerPage + 1) + " AND " + (currentPage * itemsPerPage);

            DataSet dt = Database.QueryDatabase(sql, "Letters");
            dt.Locale = CultureInfo.CurrentCulture;
            // dt2 is reused for each per-letter lookup, and its first instance is replaced by the
            // first query result.
            DataSet dt2 = new DataSet();
            dt2.Locale = CultureInfo.CurrentCulture;

            listView.BeginUpdate();
            listView.Items.Clear();

            // The columns per letter are id, type label, group, date and description, followed by
            // first name, last name, amount and currency of the source record.
            foreach (DataRow dr in dt.Tables["Letters"].Rows)
            {
                ListViewItem lvi = listView.Items.Add(dr["LetterID"].ToString());
                lvi.SubItems.Add(GetLetterType(int.Parse(dr["Type"].ToString(), CultureInfo.CurrentCulture)));

                if (dr["Group"] != DBNull.Value)
                    lvi.SubItems.Add(dr["Group"].ToString());
                else
                    lvi.SubItems.Add(String.Empty);

                // The date is read back from its string form with the current culture, then shown
                // as year, month and day. The "/" in the format is the culture's date separator,
                // so it may appear as another character.
                lvi.SubItems.Add(Convert.ToDateTime(dr["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString(@"yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));

                if (dr["Description"] != DBNull.Value)
                    lvi.SubItems.Add(dr["Description"].ToString());
                else
                    lvi.SubItems.Add(String.Empty);

                // Thank-you letters (Type "0") have FromID pointing at a payment. Every other type
                // points at a pledge.
                switch (dr["Type"].ToString())
                {
                    case "0":
                        // Paid sums the PledgesPayments amounts for this payment. SUM over no rows
                        // yields NULL, which is why Paid is checked for DBNull below.
                        sql = "SELECT Payments.Value, Donors.FirstName, Donors.LastName, Currencies.Name, (SELECT SUM([Value]) FROM PledgesPayments WHERE PaymentID = Payments.PaymentID) AS Paid FROM Payments INNER JOIN Donors ON Payments.DonorID = Donors.DonorID INNER JOIN Currencies ON Payments.CurrencyId = Currencies.CurrencyID WHERE Payments.PaymentID = " + dr["FromID"].ToString();
                        dt2 = Database.QueryDatabase(sql, "Payments");
                        // Only the first row is read. The inner joins return a row only when the
                        // payment, its donor and its currency all exist.
                        lvi.SubItems.Add(dt2.Tables["Payments"].Rows[0]["FirstName"].ToString());
                        lvi.SubItems.Add(dt2.Tables["Payments"].Rows[0]["LastName"].ToString());
                        // The amount shown is Paid plus Value, with a missing part counted as 0.
                        // For example, Value 50 with 30 in PledgesPayments shows 80, and Value 50
                        // with no rows shows 50.
                        decimal value = 0;
                        if (dt2.Tables["Payments"].Rows[0]["Paid"] != DBNull.Value)
                            value += decimal.Parse(dt2.Tables["Payments"].Rows[0]["Paid"].ToString(), CultureInfo.CurrentCulture);
                        if (dt2.Tables["Payments"].Rows[0]["Value"] != DBNull.Value)
                            value += decimal.Parse(dt2.Tables["Payments"].Rows[0]["Value"].ToString(), CultureInfo.CurrentCulture);
                        lvi.SubItems.Add(value.ToString(CultureInfo.CurrentCulture));
                        lvi.SubItems.Add(dt2.Tables["Payments"].Rows[0]["Name"].ToString());
                        break;

                    default:
                        sql = "SELECT Pledges.Value, Donors.FirstName, Donors.LastName, Currencies.Name FROM Pledges INNER JOIN Donors ON Pledges.DonorID = Donors.DonorID INNER JOIN Currencies ON Pledges.CurrencyId = Currencies.CurrencyID WHERE Pledges.PledgeID = " + dr["FromID"].ToString();
                        dt2 = Database.QueryDatabase(sql, "Pledges");
                        lvi.SubItems.Add(dt2.Tables["Pledges"].Rows[0]["FirstName"].ToString());
                        lvi.SubItems.Add(dt2.Tables["Pledges"].Rows[0]["LastName"].ToString());
                        // The pledge amount is shown as its stored text, whereas the payment
                        // branch formats a decimal with the current culture.
                        lvi.SubItems.Add(dt2.Tables["Pledges"].Rows[0]["Value"].ToString());
                        lvi.SubItems.Add(dt2.Tables["Pledges"].Rows[0]["Name"].ToString());
                        break;
                }

                // The Tag "type;FromID", for example "1;42", tells the caller which table the id
                // belongs to.
                lvi.Tag = dr["Type"].ToString() + ";" + dr["FromID"].ToString();
                lvi.UseItemStyleForSubItems = true;
            }
            
            listView.Select();
            listView.EndUpdate();
            
            return listView;
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the SQL filter.
        /// </summary>
        /// <param name="filterBy">Kind of letter (0 to all).</param>
        /// <returns>And statement to filter.</returns>
        private static String GetSqlFilter(int filterBy)
        {
            // filterBy is a view index: 0 adds no filter, and n above 0 means Type n-1. For
            // example, 2 gives " AND [Type] = 1". The decrement changes only the local copy.
            String sql = String.Empty;
            if (filterBy > 0)
                sql += " AND [Type] = " + (--filterBy);
            return sql;
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the letters count.
        /// </summary>
        /// <param name="filterBy">Kind of letter (0 to all).</param>
        /// <returns>Count of letters.</returns>
        public static int LettersListCount(int filterBy)
        {
            // Uses the same filter as GetListOfLetters, so the count matches the rows that the
            // paged list numbers.
            String sql = "SELECT COUNT (LetterID) FROM Letters WHERE 1=1" + GetSqlFilter(filterBy);
            DataSet dt = Database.QueryDatabase(sql, "Letters");
            // The count is the first column of the first row, parsed with the current culture. It
            // is 0 when no row comes back.
            if (dt.Tables["Letters"].Rows.Count > 0)
                return int.Parse(dt.Tables["Letters"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            return 0;
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the list of letters by type.
        /// </summary>
        /// <param name="listView"><see cref="ListViewSortingEx">ListViewSortingEx</see> to get letters by type.</param>
        /// <param name="type">Type of letter <see cref="LetterType">LetterType</see>.</param>
        /// <param name="fromId">Letters sent from ID.</param>
        /// <returns>A <see cref="ListViewSortingEx">ListViewSortingEx</see> filled of letters.</returns>
        public static ListViewSortingEx GetListOfLettersByType(ListViewSortingEx listView, LetterType type, int fromId)
        {
            if (listView == null)
                throw new InvalidCastException();
            
            String sql = "SELECT * FROM Letters WHERE FromID = " + fromId;

            // ThankYou limits the match to Type 0 and PledgeLetters to Types 1 and 2. Any other
            // value keeps only the FromID condition.
            switch (type)
            {
                case LetterType.ThankYou:
                    sql += " AND type = 0";
                    break;
                case LetterType.PledgeLetters:
                    sql += " AND (type = 1 OR type = 2)";
                    break;
                default:
                    // do nothing, because will be a list of all donor letters
                    break;
            }

            DataSet dt = Database.QueryDatabase(sql, "Letters");
            dt.Locale = CultureInfo.CurrentCulture;

            listView.BeginUpdate();
            listView.Items.Clear();

            foreach (DataRow dr in dt.Tables["Letters"].Rows)
            {
                ListViewItem lvi;

                // These labels are the short forms "Reminder" and "Overdue", not those of
                // GetLetterType. Any type other than 0 or 1 is shown as "Overdue".
                switch (int.Parse(dr["Type"].ToString(), CultureInfo.CurrentCulture))
                {
                    case 0:
                        lvi = listView.Items.Add("Thank You");
                        break;

                    case 1:
                        lvi = listView.Items.Add("Reminder");
                        break;

                    default:
                        lvi = listView.Items.Add("Overdue");
                        break;
                }

                // The columns here are label, date, group and description, with no amount or
                // currency.
                lvi.SubItems.Add(Convert.ToDateTime(dr["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString(@"yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));

                if (dr["Group"] != DBNull.Value)
                    lvi.SubItems.Add(dr["Group"].ToString());
                else
                    lvi.SubItems.Add(String.Empty);

                if (dr["Description"] != DBNull.Value)
                    lvi.SubItems.Add(dr["Description"].ToString());
                else
                    lvi.SubItems.Add(String.Empty);

                // This list tags each item with LetterID alone, unlike the paged and per-donor
                // lists, which store "type;FromID".
                lvi.Tag = dr["LetterID"].ToString();
                lvi.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();
            
            return listView;
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the list of letters by donor.
        /// </summary>
        /// <param name="listView"><see cref="ListViewSortingEx">ListViewSortingEx</see> to get letters by donor.</param>
        /// <param name="donorId">Donor ID.</param>
        /// <returns>A <see cref="ListViewSortingEx">ListViewSortingEx</see> filled of letters.</returns>
        public static ListViewSortingEx GetListOfLettersByDonor(ListViewSortingEx listView, int donorId)
        {
            if (listView == null)
                throw new InvalidCastException();
            
            // A donor's letters are found through their payments with TYSend set and their pledges
            // with either reminder or overdue flag set. A letter whose source no longer has its
            // flag set is left out, and FromID is matched together with the letter type so
            // payment ids and pledge ids stay apart.
            String sql = "SELECT * FROM Letters WHERE ([Type] = 0 AND FromID IN (SELECT PaymentID FROM Payments WHERE DonorID = " + donorId + " AND TYSend = 1)) OR (([Type] = 1 OR [Type] = 2) AND FromID IN (SELECT PledgeID FROM Pledges WHERE DonorID = " + donorId + " AND (ReminderSend = 1 OR OverdueSend = 1)))";

            DataSet dt = Database.QueryDatabase(sql, "Letters");
            dt.Locale = CultureInfo.CurrentCulture;
            DataSet dt2 = new DataSet();
            dt2.Locale = CultureInfo.CurrentCulture;

            listView.BeginUpdate();
            listView.Items.Clear();

            // The columns match GetListOfLetters but leave out donor names, since every row
            // belongs to the same donor.
            foreach (DataRow dr in dt.Tables["Letters"].Rows)
            {
                ListViewItem lvi = listView.Items.Add(dr["LetterID"].ToString());
                lvi.SubItems.Add(GetLetterType(int.Parse(dr["Type"].ToString(), CultureInfo.CurrentCulture)));

                if (dr["Group"] != DBNull.Value)
                    lvi.SubItems.Add(dr["Group"].ToString());
                else
                    lvi.SubItems.Add(String.Empty);

                lvi.SubItems.Add(Convert.ToDateTime(dr["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString(@"yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));

                if (dr["Description"] != DBNull.Value)
                    lvi.SubItems.Add(dr["Description"].ToString());
                else
                    lvi.SubItems.Add(String.Empty);

                switch (dr["Type"].ToString())
                {
                    case "0":
                        // As in the paged list, Paid is the PledgesPayments sum for the payment
                        // and may be NULL when there are none.
                        sql = "SELECT Payments.Value, Currencies.Name, (SELECT SUM([Value]) FROM PledgesPayments WHERE PaymentID = Payments.PaymentID) AS Paid FROM Payments INNER JOIN Currencies ON Payments.CurrencyId = Currencies.CurrencyID WHERE Payments.PaymentID = " + dr["FromID"].ToString();
                        dt2 = Database.QueryDatabase(sql, "Payments");
                        // The amount shown is Paid plus Value, each counted as 0 when NULL. For
                        // example, Paid 20 and Value 100 show 120.
                        decimal value = 0;
                        if (dt2.Tables["Payments"].Rows[0]["Paid"] != DBNull.Value)
                            value += decimal.Parse(dt2.Tables["Payments"].Rows[0]["Paid"].ToString(), CultureInfo.CurrentCulture);
                        if (dt2.Tables["Payments"].Rows[0]["Value"] != DBNull.Value)
                            value += decimal.Parse(dt2.Tables["Payments"].Rows[0]["Value"].ToString(), CultureInfo.CurrentCulture);
                        lvi.SubItems.Add(value.ToString(CultureInfo.CurrentCulture));
                        lvi.SubItems.Add(dt2.Tables["Payments"].Rows[0]["Name"].ToString());
                        break;

                    default:
                        sql = "SELECT Pledges.Value, Currencies.Name FROM Pledges INNER JOIN Currencies ON Pledges.CurrencyId = Currencies.CurrencyID WHERE Pledges.PledgeID = " + dr["FromID"].ToString();
                        dt2 = Database.QueryDatabase(sql, "Pledges");
                        // Pledge value and currency are read from the first row only. Like the
                        // payment branch, this needs the pledge and its currency to exist.
                        lvi.SubItems.Add(dt2.Tables["Pledges"].Rows[0]["Value"].ToString());
                        lvi.SubItems.Add(dt2.Tables["Pledges"].Rows[0]["Name"].ToString());
                        break;
                }

                // The Tag has the same "type;FromID" form as the paged list, so both views can
                // share code that reads it.
                lvi.Tag = dr["Type"].ToString() + ";" + dr["FromID"].ToString();
                lvi.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();
            
            return listView;
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Checks whether thank you letters were sent.
        /// </summary>
        /// <param name="interval">Period.</param>
        /// <returns>True if any thank you letter was sent in the period.</returns>
        public static bool ThankYouLettersSent(LetterInteral interval)
        {
            // Letters are joined to Payments on FromID, and the period is tested on the payment
            // date.
            String sql = "SELECT LetterID FROM Letters INNER JOIN Payments ON Letters.FromID = Payments.PaymentID WHERE TYSend = 1";

            // ThisWeek compares the SQL week number of the payment date with that of the server's
            // getdate(). Any other interval means today, using year, month and day from the client
            // clock.
            if (interval == LetterInteral.ThisWeek)
                sql += " AND datepart(WEEK, Payments.Date) = datepart(WEEK, getdate())";
            else
                sql += " AND YEAR(Payments.Date) = " + DateTime.Now.Year + " AND MONTH(Payments.Date) = " + DateTime.Now.Month + " AND DAY(Payments.Date) = " + DateTime.Now.Day;

            DataSet dt = Database.QueryDatabase(sql, "Letters");
            return (dt.Tables["Letters"].Rows.Count > 0);
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the list of payments thank you in a <see cref="DataTable">DataTable</see>.
        /// </summary>
        /// <param name="interval">Period.</param>
        /// <param name="includeSentLetters">Adds been sent letters.</param>
        /// <returns>Return a <see cref="DataTable">DataTable</see> filled of letter.</returns>
        public static DataTable ThankYouLettersDataTable(LetterInteral interval, bool includeSentLetters)
        {
            // Candidates are payments with TYSend set. Because the joins are inner, a payment
            // missing its donor, account, campaign, currency, organization or solicitor row is
            // left out.
            String sql = "SELECT * FROM Payments INNER JOIN Donors ON Payments.DonorID = Donors.DonorID INNER JOIN Accounts ON Payments.AccountID = Accounts.AccountID INNER JOIN Campaigns ON Payments.CampaignID = Campaigns.CampaignID INNER JOIN Currencies ON Payments.CurrencyID = Currencies.CurrencyID INNER JOIN Organizations ON Payments.OrganizationID = Organizations.OrganizationID INNER JOIN Solicitors ON Payments.SolicitorID = Solicitors.SolicitorID WHERE TYSend = 1";

            if (interval == LetterInteral.ThisWeek)
                sql += " AND datepart(WEEK, Payments.Date) = datepart(WEEK, getdate())";
            else
                sql += " AND YEAR(Payments.Date) = " + DateTime.Now.Year + " AND MONTH(Payments.Date) = " + DateTime.Now.Month + " AND DAY(Payments.Date) = " + DateTime.Now.Day;

            // Leaving out payments that already have a Type 0 letter stops a second send from
            // producing duplicates.
            if (!includeSentLetters)
                sql += " AND Payments.PaymentID NOT IN (SELECT FromID FROM Letters WHERE [Type] = 0)";

            return Database.QueryDataTable(sql);
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Sends the thank you letters.
        /// </summary>
        /// <param name="dt"><see cref="DataTable">DataTable</see> to be wrote on letters.</param>
        /// <param name="group">Letter group.</param>
        /// <param name="description">Letter description.</param>
        public static void ThankYouLettersSend(DataTable dt, String group, String description)
        {
            // Creates one Letter per row, with the row's PaymentID as its source and the current
            // time as its date. dt must therefore have a PaymentID column, as
            // ThankYouLettersDataTable's result does.
            foreach (DataRow dr in dt.Rows)
            {
                Letter l = new Letter(group, (int)LetterType.ThankYou, dr["PaymentID"], DateTime.Now, description);
                l.Add();
            }
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Checks whether pledge reminder letters were sent.
        /// </summary>
        /// <param name="interval">Period.</param>
        /// <returns>True if any pledge reminder letter was sent in the period.</returns>
        public static bool PledgeReminderLettersSent(LetterInteral interval)
        {
            // A reminder falls due ReminderDays before the pledge date. For example, a pledge
            // dated the 20th with ReminderDays 5 is matched on the 15th.
            String sql = "SELECT LetterID FROM Letters INNER JOIN Pledges ON Letters.FromID = Pledges.PledgeID WHERE ReminderSend = 1";

            if (interval == LetterInteral.ThisWeek)
                sql += " AND datepart(WEEK, dateadd(dd,-pledges.reminderdays,pledges.date)) = datepart(WEEK, getdate())";
            else
                sql += " AND YEAR(dateadd(dd,-pledges.reminderdays,pledges.date)) = " + DateTime.Now.Year + " AND MONTH(dateadd(dd,-pledges.reminderdays,pledges.date)) = " + DateTime.Now.Month + " AND DAY(dateadd(dd,-pledges.reminderdays,pledges.date)) = " + DateTime.Now.Day;

            DataSet dt = Database.QueryDatabase(sql, "Letters");
            return (dt.Tables["Letters"].Rows.Count > 0);
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the list of pledge reminder in a <see cref="DataTable">DataTable</see>.
        /// </summary>
        /// <param name="interval">Period.</param>
        /// <param name="includeSentLetters">Adds been sent letters.</param>
        /// <returns>Return a <see cref="DataTable">DataTable</see> filled of letter.</returns>
        public static DataTable PledgeReminderLettersDataTable(LetterInteral interval, bool includeSentLetters)
        {
            String sql = "SELECT * FROM Pledges INNER JOIN Donors ON Pledges.DonorID = Donors.DonorID INNER JOIN Campaigns ON Pledges.CampaignID = Campaigns.CampaignID INNER JOIN Currencies ON Pledges.CurrencyID = Currencies.CurrencyID INNER JOIN Organizations ON Pledges.OrganizationID = Organizations.OrganizationID INNER JOIN Solicitors ON Pledges.SolicitorID = Solicitors.SolicitorID WHERE ReminderSend = 1";

            // Uses the same due-date rule as PledgeReminderLettersSent, so the check and the
            // candidate list agree on the period.
            if (interval == LetterInteral.ThisWeek)
                sql += " AND datepart(WEEK, dateadd(dd,-pledges.reminderdays,pledges.date)) = datepart(WEEK, getdate())";
            else
                sql += " AND YEAR(dateadd(dd,-pledges.reminderdays,pledges.date)) = " + DateTime.Now.Year + " AND MONTH(dateadd(dd,-pledges.reminderdays,pledges.date)) = " + DateTime.Now.Month + " AND DAY(dateadd(dd,-pledges.reminderdays,pledges.date)) = " + DateTime.Now.Day;

            // Pledges that already have a Type 1 letter are excluded unless sent letters are
            // requested.
            if (!includeSentLetters)
                sql += " AND Pledges.PledgeID NOT IN (SELECT FromID FROM Letters WHERE [Type] = 1)";

            return Database.QueryDataTable(sql);
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Sends the pledge reminder letters.
        /// </summary>
        /// <param name="dt"><see cref="DataTable">DataTable</see> to be wrote on letters.</param>
        /// <param name="group">Letter group.</param>
        /// <param name="description">Letter description.</param>
        public static void PledgeReminderLettersSend(DataTable dt, String group, String description)
        {
            foreach (DataRow dr in dt.Rows)
            {
                // The column is looked up as "PledgeId". DataTable column lookup ignores case by
                // default, so it finds PledgeID.
                Letter l = new Letter(group, (int)LetterType.PledgeReminder, dr["PledgeId"], DateTime.Now, description);
                l.Add();
            }
        }
        
        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Checks whether pledge overdue letters were sent.
        /// </summary>
        /// <param name="interval">Period.</param>
        /// <returns>True if any pledge overdue letter was sent in the period.</returns>
        public static bool PledgeOverdueLettersSent(LetterInteral interval)
        {
            // Overdue falls OverdueDays after the pledge date. For example, a pledge dated the 1st
            // with OverdueDays 30 is matched on the 31st.
            String sql = "SELECT LetterID FROM Letters INNER JOIN Pledges ON Letters.FromID = Pledges.PledgeID WHERE OverdueSend = 1";

            if (interval == LetterInteral.ThisWeek)
                sql += " AND datepart(WEEK, dateadd(dd,pledges.overduedays,pledges.date)) = datepart(WEEK, getdate())";
            else
                sql += " AND YEAR(dateadd(dd,pledges.overduedays,pledges.date)) = " + DateTime.Now.Year + " AND MONTH(dateadd(dd,pledges.overduedays,pledges.date)) = " + DateTime.Now.Month + " AND DAY(dateadd(dd,pledges.overduedays,pledges.date)) = " + DateTime.Now.Day;

            DataSet dt = Database.QueryDatabase(sql, "Letters");
            return (dt.Tables["Letters"].Rows.Count > 0);
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the list of pledges overdue in a <see cref="DataTable">DataTable</see>.
        /// </summary>
        /// <param name="interval">Period.</param>
        /// <param name="includeSentLetters">Adds been sent letters.</param>
        /// <returns>Return a <see cref="DataTable">DataTable</see> filled of letter.</returns>
        public static DataTable PledgeOverdueLettersDataTable(LetterInteral interval, bool includeSentLetters)
        {
            String sql = "SELECT * FROM Pledges INNER JOIN Donors ON Pledges.DonorID = Donors.DonorID INNER JOIN Campaigns ON Pledges.CampaignID = Campaigns.CampaignID INNER JOIN Currencies ON Pledges.CurrencyID = Currencies.CurrencyID INNER JOIN Organizations ON Pledges.OrganizationID = Organizations.OrganizationID INNER JOIN Solicitors ON Pledges.SolicitorID = Solicitors.SolicitorID WHERE OverdueSend = 1";

            // Uses the same due-date rule as PledgeOverdueLettersSent, with week numbers from the
            // server clock or day fields from the client clock.
            if (interval == LetterInteral.ThisWeek)
                sql += " AND datepart(WEEK, dateadd(dd,pledges.overduedays,pledges.date)) = datepart(WEEK, getdate())";
            else
                sql += " AND YEAR(dateadd(dd,pledges.overduedays,pledges.date)) = " + DateTime.Now.Year + " AND MONTH(dateadd(dd,pledges.overduedays,pledges.date)) = " + DateTime.Now.Month + " AND DAY(dateadd(dd,pledges.overduedays,pledges.date)) = " + DateTime.Now.Day;

            // Pledges that already have a Type 2 letter are excluded unless sent letters are
            // requested.
            if (!includeSentLetters)
                sql += " AND Pledges.PledgeID NOT IN (SELECT FromID FROM Letters WHERE [Type] = 2)";

            return Database.QueryDataTable(sql);
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Sends the pledges overdue letters.
        /// </summary>
        /// <param name="dt"><see cref="DataTable">DataTable</see> to be wrote on letters.</param>
        /// <param name="group">Letter group.</param>
        /// <param name="description">Letter description.</param>
        public static void PledgeOverdueLettersSend(DataTable dt, String group, String description)
        {
            foreach (DataRow dr in dt.Rows)
            {
                // Each Letter is created with the overdue kind and the row's PledgeID as its
                // source, and Add is called for it within the loop.
                Letter l = new Letter(group, (int)LetterType.PledgeOverdue, dr["PledgeID"], DateTime.Now, description);
                l.Add();
            }
        }
    }
}
