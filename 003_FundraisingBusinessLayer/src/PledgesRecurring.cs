/*
 * Provides static helpers for recurring pledges: converting interval codes, filling a sortable
 * list view with one page of pledges, counting matches for paging, working out the next payment
 * date and deleting a pledge. The list and count queries join pledges to donors, currencies and
 * campaigns and share one filter builder, so a page count derived from PledgesListCount agrees
 * with the rows shown only when it gets the same donor, campaign and check box as
 * GetListOfPledgesRecurring.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using System.Globalization;
using Fundraising.DataLayer;
using ImbaControls;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    /// Summary description for PledgesRecurring.
    /// </summary>
    static public class PledgesRecurring
    {
        /// <summary>
        /// Turns a stored interval code into an IntervalType: "0" is Day, "1" is Week, and anything
        /// else, including null or "2", becomes Month.
        /// </summary>
        static public IntervalType GetIntervalType(string type)
        {
            switch (type)
            {
                case "0":
                    return IntervalType.Day;
                case "1":
                    return IntervalType.Week;
                default:
                    return IntervalType.Month;
            }
        }

        /// <summary>
        /// Inverse of the string overload, returning 0, 1 or 2; an undefined enum value also yields
        /// 2.
        /// </summary>
        static public int GetIntervalType(IntervalType type)
        {
            switch (type)
            {
                case IntervalType.Day:
                    return 0;
                case IntervalType.Week:
                    return 1;
                default:
                    return 2;
            }
        }

        /// <summary>
        /// Gives the display word for a numeric code, with every value other than 0 and 1 shown as
        /// Month.
        /// </summary>
        static public string GetIntervalType(int type)
        {
            switch (type)
            {
                case 0:
                    return "Day";
                case 1:
                    return "Week";
                default:
                    return "Month";
            }
        }

        /// <summary>
        /// Replaces the list view's items with one page of pledges, sorted by the column orderBy
        /// selects (0 next payment through 5 active, anything else the pledge id). A null list view
        /// raises InvalidCastException.
        /// </summary>
        static public ListViewSortingEx GetListOfPledgesRecurring(ListViewSortingEx listView, string donor, string campaign, CheckBox active, int orderBy, int currentPage, int itemsPerPage)
        {
            if (listView == null)
                throw new InvalidCastException();

            if (currentPage < 1)
                currentPage = 1;

            string QueryStatement;
            DataSet set;
            ListViewItem item;

            QueryStatement = "SELECT row_number() over (ORDER BY PledgesRecurring.[";

            switch (orderBy)
            {
                case 0:
                    QueryStatement += "NextPayment";
                    break;
                case 1:
                    QueryStatement += "DonorId";
                    break;
                case 2:
                    QueryStatement += "CampaignID";
                    break;
                case 3:
                    QueryStatement += "Value";
                    break;
                case 4:
                    QueryStatement += "CurrencyID";
                    break;
                case 5:
                    QueryStatement += "Active";
                    break;
                default:
                    QueryStatement += "PledgeRecurringID";
                    break;
            }

            QueryStatement += "]) as rownum, PledgesRecurring.*, Donors.FirstName, Donors.LastName, Campaigns.Name AS CampaignName, Currencies.Name AS CurrencyName FROM PledgesRecurring, Donors, Currencies, Campaigns WHERE PledgesRecurring.CampaignID = Campaigns.CampaignID AND PledgesRecurring.DonorId = Donors.DonorId AND PledgesRecurring.CurrencyID = Currencies.CurrencyID";

            QueryStatement += GetSQL_Filter(donor, campaign, active);

            // The inner query numbers every matching row and the outer select keeps one page; with
            // currentPage 3 and itemsPerPage 20 the window is rows 41 to 60.
            QueryStatement = "WITH MyTable AS (" + QueryStatement + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + ((currentPage - 1) * itemsPerPage + 1) + " AND " + (currentPage * itemsPerPage);

            // Query database
            set = Fundraising.DataLayer.Database.QueryDatabase(QueryStatement, "PledgesRecurring");

            // Populate the given ListView
            listView.BeginUpdate();
            listView.Items.Clear();

            foreach (DataRow row in set.Tables["PledgesRecurring"].Rows)
            {
                item = listView.Items.Add(row["FirstName"].ToString() + " " + row["LastName"].ToString());
                item.SubItems.Add(row["CampaignName"].ToString());
                item.SubItems.Add(row["Value"].ToString());
                item.SubItems.Add(row["CurrencyName"].ToString());
                // The format is applied with the current culture, so each slash becomes that
                // culture's date separator.
                item.SubItems.Add(Convert.ToDateTime(row["NextPayment"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));
                item.SubItems.Add(bool.Parse(row["Active"].ToString()).ToString());
                item.Tag = row["PledgeRecurringID"].ToString();

                item.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Builds the AND conditions shared by the list and count queries; an indeterminate check
        /// box adds no Active condition, so active and inactive pledges both show.
        /// </summary>
        static private string GetSQL_Filter(string donor, string campaign, CheckBox active)
        {
            string whereClause = "";

            if (active.CheckState == CheckState.Unchecked)
            {
                whereClause += " AND PledgesRecurring.Active = 0";
            }
            else if (active.CheckState == CheckState.Checked)
            {
                whereClause += " AND PledgesRecurring.Active = 1";
            }

            string temp;

            if (donor.Length > 0)
            {
                // Wildcards ? and * become SQL _ and %, a % is appended when none is present so
                // plain text matches as a prefix, and single quotes are doubled; Sm?th becomes
                // Sm_th% and O'Br becomes O''Br%.
                temp = donor.Replace("?", "_");
                temp = temp.Replace("*", "%");
                if (!temp.Contains("%"))
                    temp += "%";
                temp = temp.Replace("'", "''");

                // The donor text matches either the first or the last name.
                whereClause += " AND (Donors.FirstName LIKE '" + temp + "' OR Donors.LastName LIKE '" + temp + "')";
            }

            if (campaign.Length > 0)
            {
                temp = campaign.Replace("?", "_");
                temp = temp.Replace("*", "%");
                if (!temp.Contains("%"))
                    temp += "%";
                temp = temp.Replace("'", "''");

                whereClause += " AND (Campaigns.Name LIKE '" + temp + "')";
            }

            return whereClause;
        }

        /// <summary>
        /// Counts pledges under the same joins and filter as the list query, returning 0 if no row
        /// comes back; the DataSet table name given to QueryDatabase must match the one read below.
        /// </summary>
        static public int PledgesListCount(string donor, string campaign, CheckBox active)
        {
            string QueryStatement;
            DataSet Set;

            QueryStatement =
                "SELECT COUNT (PledgeRecurringID) FROM PledgesRecurring, Donors, Currencies, Campaigns WHERE PledgesRecurring.CampaignID = Campaigns.CampaignID AND PledgesRecurring.DonorId = Donors.DonorId AND PledgesRecurring.CurrencyID = Currencies.CurrencyID" + GetSQL_Filter(donor, campaign, active);
            // Query Database
            Set = Fundraising.DataLayer.Database.QueryDatabase(QueryStatement, "PledgesRecuring");

            if (Set.Tables["PledgesRecuring"].Rows.Count > 0)
                return int.Parse(Set.Tables["PledgesRecuring"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            return 0;
        }

        static public DateTime GetNextDate(int pledgeRecurringId)
        {
            PledgeRecurring pledge = new PledgeRecurring(pledgeRecurringId);
            return GetNextDate(pledge.NextPayment, pledge.IntervalType, pledge.OnceEvery);
        }

        /// <summary>
        /// Adds one interval to the given date, with onceEvery below 1 treated as 1; weeks count as
        /// seven days, and AddMonths clamps to the month's last day, so January 31 plus one month
        /// gives February 28 or 29.
        /// </summary>
        static public DateTime GetNextDate(DateTime lastPayment, IntervalType intervalType, int onceEvery)
        {
            DateTime nextDate;

            nextDate = lastPayment;

            if (onceEvery < 1)
                onceEvery = 1;

            switch (intervalType)
            {
                case IntervalType.Day:
                    return nextDate.AddDays(onceEvery);
                case IntervalType.Week:
                    return nextDate.AddDays(onceEvery * 7);
                default:
                    return nextDate.AddMonths(onceEvery);
            }
        }

        /// <summary>
        /// Deletes the row outright; the result is true whenever ExecuteCommand returns without an
        /// exception.
        /// </summary>
        static public bool DeleteRecurringPledgeFromDatabase(int pledgeRecurringId)
        {
            Fundraising.DataLayer.Database.ExecuteCommand("DELETE FROM PledgesRecurring WHERE PledgeRecurringID = " + pledgeRecurringId);

            return true;
        }
    }
}
