/*
 * Builds pledge listings for Windows Forms controls from SQL text run through
 * Database.QueryDatabase, and works out a status, colour and paid percentage for each pledge. Each
 * list or grid method fills the control the caller passes in and returns that same control.
 * GetListOfPledges and PledgesListCount get their WHERE clauses from GetSQL_Filter, so a page and
 * the total count use the same filters. Status text and colour come from two matching methods that
 * run the same checks in the same order. ComputePercentage turns a paid amount and a pledge value
 * into a capped percentage string. Deletion removes a pledge's payment rows before the pledge row.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using ImbaControls;
using Fundraising.DataLayer;
using System.Globalization;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    /// Summary description for Pledge
    /// </summary>
    public static class Pledges
    {
        #region Getters
        /// <summary>
        /// Gets a ListViewSortingEx with a list of pledges with the corresponding pleidges columns that respond to filters.
        /// </summary>
        public static ListViewSortingEx GetListOfPledges(ListViewSortingEx listView, string donor, string campaign, int status, int orderBy,
            int currentPage, int itemsPerPage)
        {
            // A null control throws InvalidCastException before any query runs, so callers that
            // expect the null case must catch that exception type.
            if (listView == null)
            {
                throw new InvalidCastException();
            }

            // Pages are 1-based, and zero or negative pages are treated as page 1, so the row
            // range below never starts before row 1.
            if (currentPage < 1)
            {
                currentPage = 1;
            }

            String sqlQuery = "SELECT row_number() over (ORDER BY Pledges.[";
            // orderBy picks the column used to number the rows, which also decides which pledges
            // land on each page: 0 is Date, 1 is DonorId, 2 is CampaignID, 3 is Value, 4 is
            // CurrencyID, and any other value is PledgeID.
            switch (orderBy)
            {
                case 0:
                    sqlQuery += "Date";
                    break;
                case 1:
                    sqlQuery += "DonorId";
                    break;
                case 2:
                    sqlQuery += "CampaignID";
                    break;
                case 3:
                    sqlQuery += "Value";
                    break;
                case 4:
                    sqlQuery += "CurrencyID";
                    break;
                default:
                    sqlQuery += "PledgeID";
                    break;
            }
            // The correlated subquery adds up the payments for each pledge and gives NULL when a
            // pledge has none. The inner joins leave out any pledge whose donor, campaign or
            // currency row is missing.
            sqlQuery += "]) as rownum, Pledges.*, (SELECT SUM([Value]) FROM PledgesPayments WHERE PledgeID = Pledges.PledgeID) AS Paid, Donors.FirstName + ' ' + Donors.LastName as DonorName, Campaigns.Name AS CampaignName, Currencies.Name AS CurrencyName FROM Pledges, Donors, Currencies, Campaigns WHERE Pledges.CampaignID = Campaigns.CampaignID AND Pledges.DonorId = Donors.DonorId AND Pledges.CurrencyID = Currencies.CurrencyID";
            sqlQuery += GetSQL_Filter(donor, campaign, status);
            // The query is wrapped in a CTE so its row number can be filtered; for example, page 3
            // with 20 items per page keeps rownum 41 to 60.
            sqlQuery = "WITH MyTable AS (" + sqlQuery + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + ((currentPage - 1) * itemsPerPage + 1) + " AND " + (currentPage * itemsPerPage);
            DataSet dataSet = Database.QueryDatabase(sqlQuery, "Pledges");
            dataSet.Locale = CultureInfo.CurrentCulture;

            // Set UI to give the illusion that it loads fast
            listView.BeginUpdate();
            // Clearing inside BeginUpdate/EndUpdate removes the old rows in the same repaint as
            // the new ones.
            listView.Items.Clear();
            foreach (DataRow dataRow in dataSet.Tables["Pledges"].Rows)
            {
                // ListView: List of Pledges
                ListViewItem lvi = listView.Items.Add(dataRow["DonorName"].ToString());
                lvi.SubItems.Add(dataRow["CampaignName"].ToString());
                // A pledge with no payments shows the text "0,00" in the Paid column.
                if (dataRow["Paid"] != DBNull.Value)
                {
                    lvi.SubItems.Add(dataRow["Paid"].ToString());
                }
                else
                {
                    lvi.SubItems.Add("0,00");
                }
                lvi.SubItems.Add(dataRow["Value"].ToString());
                lvi.SubItems.Add(dataRow["CurrencyName"].ToString());
                // The date goes through its string form in the current culture and is shown as
                // year/month/day.
                lvi.SubItems.Add(Convert.ToDateTime(dataRow["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));
                // The paid amount is read back from the text in sub-item 2, so the "0,00"
                // placeholder is parsed too. Text and colour get the same four inputs, so they
                // always describe the same state.
                String pledgeStatus = GetPledgeStatusText(bool.Parse(dataRow["Active"].ToString()), DateTime.Parse(dataRow["Date"].ToString(), DateTimeFormatInfo.CurrentInfo),
                    decimal.Parse(dataRow["Value"].ToString(), CultureInfo.CurrentCulture), decimal.Parse(lvi.SubItems[2].Text, CultureInfo.CurrentCulture));
                Color pledgeColor = GetPledgeStatusColor(bool.Parse(dataRow["Active"].ToString()), DateTime.Parse(dataRow["Date"].ToString(), DateTimeFormatInfo.CurrentInfo),
                    decimal.Parse(dataRow["Value"].ToString(), CultureInfo.CurrentCulture), decimal.Parse(lvi.SubItems[2].Text, CultureInfo.CurrentCulture));
                lvi.SubItems.Add(pledgeStatus, pledgeColor, lvi.BackColor, lvi.Font);
                // Tag holds the pledge id as a string, so code that reads the selection can find
                // the pledge again.
                lvi.Tag = dataRow["PledgeID"].ToString();
                lvi.UseItemStyleForSubItems = true;
            }

            // Let UI handle itself
            listView.Select();
            listView.EndUpdate();
            // The dataset can be disposed here because every value has already been copied into
            // the list items as text.
            dataSet.Dispose();
            return listView;
        }

        /// <summary>
        /// User wildcards ? and * become SQL LIKE _ and %, single quotes are doubled, and text
        /// without % gets a trailing one so plain input works as a prefix match. For example, "smi"
        /// becomes "smi%", "j?n*" becomes "j_n%" and "O'Neil" becomes "O''Neil%". An empty string
        /// adds no clause.
        /// </summary>
        private static String GetSQL_Filter(string donor, string campaign, int status)
        {
            string sqlFilter = "";
            string sqlDonor, sqlCampaign;
            if (donor.Length > 0)
            {
                sqlDonor = donor.Replace('?', '_');
                sqlDonor = sqlDonor.Replace('*', '%');
                sqlDonor = sqlDonor.Replace("'", "''");
                // This check runs after * has been replaced, so input that contains * gets no
                // extra trailing %.
                if (!sqlDonor.Contains("%"))
                {
                    sqlDonor += '%';
                }
                // Donor text matches either the first name or the last name.
                sqlFilter += " AND (Donors.FirstName LIKE '" + sqlDonor + "' OR Donors.LastName LIKE '" + sqlDonor + "')";
            }
            if (campaign.Length > 0)
            {
                sqlCampaign = campaign.Replace('?', '_');
                sqlCampaign = sqlCampaign.Replace('*', '%');
                sqlCampaign = sqlCampaign.Replace("'", "''");
                if (!sqlCampaign.Contains("%"))
                {
                    sqlCampaign += '%';
                }
                sqlFilter += " AND (Campaigns.Name LIKE '" + sqlCampaign + "')";
            }

            return sqlFilter;
        }

        /// <summary>
        /// Counts pledges with the same joins and GetSQL_Filter clauses as GetListOfPledges, so the
        /// caller can work out the number of pages. Returns 0 if the query gives back no row.
        /// </summary>
        public static int PledgesListCount(string donor, string campaign, int status)
        {
            String sqlQuery = "SELECT COUNT (PledgeID) FROM Pledges, Donors, Currencies, Campaigns WHERE Pledges.CampaignID = Campaigns.CampaignID AND Pledges.DonorId = Donors.DonorId AND Pledges.CurrencyID = Currencies.CurrencyID" + GetSQL_Filter(donor, campaign, status);
            DataSet dataSet = Database.QueryDatabase(sqlQuery, "Pledges");
            if (dataSet.Tables["Pledges"].Rows.Count > 0)
            {
                return int.Parse(dataSet.Tables["Pledges"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            }
            return 0;
        }

        /// <summary>
        /// Gets a DataGridView with a list of pledges with the corresponding pleidges columns that are between a range of dates and responde to filters.
        /// </summary>
        public static DataGridView GetDataGridViewOfPledges(DataGridView dataGridView, int donorId, int campaignId, int organizationId, int currencyId, 
            int paymentId)
        {
            // A null grid throws InvalidCastException before any query runs.
            if (dataGridView == null)
            {
                throw new InvalidCastException();
            }

            // Selects the pledges that match one organization, donor, campaign and currency at
            // once. I_Pay adds up only the payment rows for paymentId, while Paid adds up every
            // payment. PledgeName joins the value, the currency name and the date in SQL Server
            // style 107 (month name, day, year).
            String sqlQuery = "SELECT Pledges.*,  Convert(nvarchar(50), Pledges.Value) + ' ' + Currencies.Name + ' - ' + convert(nvarchar(50),Pledges.Date, 107) as PledgeName,"+
                              "  (SELECT SUM([Value]) FROM PledgesPayments WHERE PledgeID = Pledges.PledgeID AND PaymentID = "+ paymentId + ") AS I_Pay," +
                              "  (SELECT SUM([Value]) FROM PledgesPayments WHERE PledgeID = Pledges.PledgeID) AS Paid," +
                              "  (Donors.FirstName + ' ' + Donors.LastName) AS DonorName," +
                              "  Campaigns.Name AS CampaignName, Organizations.Name AS OrganizationName, Currencies.Name AS CurrencyName" +
                              " FROM Pledges, Currencies, Donors, Campaigns, Organizations" +
                              " WHERE Pledges.CurrencyID = Currencies.CurrencyID AND Pledges.DonorId = Donors.DonorId AND Pledges.CampaignID = Campaigns.CampaignID AND Pledges.OrganizationID = Organizations.OrganizationID" +
                              " AND Pledges.OrganizationID = " + organizationId + " AND Pledges.DonorId = " + donorId + " AND Pledges.CampaignID = " + campaignId + " AND Pledges.CurrencyID = " + currencyId;

            DataSet dataSet = Database.QueryDatabase(sqlQuery, "Pledges");
            dataSet.Locale = CultureInfo.CurrentCulture;

            // The grid is bound to a table built in memory, so it shows computed columns rather
            // than the raw query fields.
            DataSet dataSetBind = new DataSet();
            dataSetBind.Locale = CultureInfo.CurrentCulture;

            dataSetBind.Tables.Add("PledgesBind");
            dataSetBind.Tables[0].Columns.Add("ID", typeof(String));
            dataSetBind.Tables[0].Columns.Add("Pledge", typeof(String));
            dataSetBind.Tables[0].Columns.Add("Pay", typeof(String));
            dataSetBind.Tables[0].Columns.Add("Balance", typeof(double));
            dataSetBind.Tables[0].Columns.Add("LeftBeforeIPay", typeof(double));
            dataSetBind.Tables[0].Columns.Add("PledgeValue", typeof(double));
            dataSetBind.Tables[0].Columns.Add("Full", typeof(bool));
            dataSetBind.Tables[0].Columns.Add("%", typeof(String));

            foreach (DataRow dataRow in dataSet.Tables["Pledges"].Rows)
            {

                // A NULL sum, meaning no matching payment rows, counts as 0.
                decimal howMuchIPay = new decimal(0);
                if (dataRow["I_Pay"] != DBNull.Value)
                {
                    howMuchIPay = decimal.Parse(dataRow["I_Pay"].ToString(), CultureInfo.CurrentCulture);
                }

                decimal totalValuePaid = new decimal(0);
                if (dataRow["Paid"] != DBNull.Value)
                {
                    // DataRow lookup by name ignores case when the name is unique, so "paid" and
                    // "value" find the Paid and Value columns.
                    totalValuePaid = decimal.Parse(dataRow["paid"].ToString(), CultureInfo.CurrentCulture);
                }

                decimal totalValuePledge = decimal.Parse(dataRow["value"].ToString(), CultureInfo.CurrentCulture);

                // The unpaid amount is the pledge value minus all payments, clamped at 0 when
                // overpaid; for example, value 100 and paid 120 gives 0, and Full becomes true.
                decimal totalValueUnpaidPledge = totalValuePledge - totalValuePaid;

                if (totalValueUnpaidPledge < 0)
                {
                    totalValueUnpaidPledge = new decimal(0);
                }

                bool full = (totalValueUnpaidPledge == new decimal(0));

                // LeftBeforeIPay adds this payment's share back. For example, value 100 with 60
                // paid, 20 of it under paymentId, gives Balance 40 and LeftBeforeIPay 60. The %
                // column uses only this payment's share against the pledge value.
                dataSetBind.Tables["PledgesBind"].Rows.Add(dataRow["PledgeID"].ToString(),
                    dataRow["PledgeName"].ToString(), howMuchIPay, totalValueUnpaidPledge, totalValueUnpaidPledge + howMuchIPay,
                    totalValuePledge, full, ComputePercentage(howMuchIPay.ToString(CultureInfo.CurrentCulture), totalValuePledge.ToString(CultureInfo.CurrentCulture)));
            }

            // With AllowNew off, the bound view offers no blank new row, so grid rows match the
            // filled table row for row.
            dataSetBind.Tables[0].DefaultView.AllowNew = false;

            dataGridView.DataSource = dataSetBind.Tables[0];

            // ID, LeftBeforeIPay and PledgeValue stay in the bound table but are hidden; Pay and
            // Full are the columns left editable.
            dataGridView.Columns["ID"].Visible = false;
            dataGridView.Columns["ID"].ReadOnly = true;

            dataGridView.Columns["Pledge"].Width = 160;
            dataGridView.Columns["Pledge"].ReadOnly = true;

            dataGridView.Columns["Pay"].Width = 55;

            dataGridView.Columns["Balance"].ReadOnly = true;
            dataGridView.Columns["Balance"].Width = 55;

            dataGridView.Columns["LeftBeforeIPay"].ReadOnly = true;
            dataGridView.Columns["LeftBeforeIPay"].Visible = false;

            dataGridView.Columns["PledgeValue"].Visible = false;

            dataGridView.Columns["Full"].Width = 35;

            dataGridView.Columns["%"].Width = 40;
            dataGridView.Columns["%"].ReadOnly = true;

            // Fill out tooltips
            decimal paid = new decimal(0);
            decimal iPay = new decimal(0);
            // Row i of the grid is read as row i of the query result; this holds because the bound
            // table was filled in the same order.
            for (int i = 0; i < dataGridView.Rows.Count; i++)
            {
                paid = new decimal(0);
                if (dataSet.Tables["Pledges"].Rows[i]["Paid"] != DBNull.Value)
                {
                    paid = decimal.Parse(dataSet.Tables["Pledges"].Rows[i]["Paid"].ToString(), CultureInfo.CurrentCulture);
                }
                iPay = new decimal(0);
                if (dataSet.Tables["Pledges"].Rows[i]["I_Pay"] != DBNull.Value)
                {
                    iPay = decimal.Parse(dataSet.Tables["Pledges"].Rows[i]["I_Pay"].ToString(), CultureInfo.CurrentCulture);
                }

                // The tooltip goes on the Pledge cell. Total Paid shows all payments, while
                // Percentage Paid, like the % column, uses only this payment's share.
                dataGridView.Rows[i].Cells[1].ToolTipText
                    = "Donor: "                 + dataSet.Tables["Pledges"].Rows[i]["DonorName"]
                    + "\nCampaign: "             + dataSet.Tables["Pledges"].Rows[i]["CampaignName"]
                    + "\nOrganization: "         + dataSet.Tables["Pledges"].Rows[i]["OrganizationName"]
                    + "\nTotal Value: "          + dataSet.Tables["Pledges"].Rows[i]["Value"]
                    + "\nTotal Paid: "           + paid.ToString(CultureInfo.CurrentCulture)
                    + "\nPercentage Paid: "      + ComputePercentage(iPay.ToString(CultureInfo.CurrentCulture), dataSet.Tables["Pledges"].Rows[i]["Value"].ToString())
                    + "\nCurrency: "             + dataSet.Tables["Pledges"].Rows[i]["CurrencyName"];
            }

            return dataGridView;
        }

        /// <summary>
        /// Computes the percentage paid (how much i pay) / (the value of the pledge)
        /// </summary>
        /// <param name="howMuchIPay"></param>
        /// <param name="pledgeValue"></param>
        /// <returns></returns>
        public static String ComputePercentage(String howMuchIPay, String pledgeValue)
        {
            // Both inputs are strings parsed in the current culture. A pledge value of zero gives
            // 0 instead of dividing, and the result is capped at 100. For example, 25 of 200 gives
            // 12.5, and 300 of 200 gives 100. Only DivideByZeroException is caught here; parse
            // errors reach the caller.
            try
            {
                decimal result;
                if (decimal.Parse(pledgeValue, CultureInfo.CurrentCulture) == new decimal(0))
                {
                    result = new decimal(0);
                }
                else
                {
                    result = decimal.Parse(howMuchIPay, CultureInfo.CurrentCulture) / decimal.Parse(pledgeValue, CultureInfo.CurrentCulture) * new decimal(100);
                }
                if (result > new decimal(100))
                {
                    result = new decimal(100);
                }
                return result + "%";
            }
            catch (DivideByZeroException ex)
            {
                Console.WriteLine(ex.Message);
                return "0%";
            }
        }

        /// <summary>
        /// Gets a ListView with a list of pledges per recurrence id with the corresponding pledge columns and a computed list of estimated pledges following the pledge recurring configuration.
        /// </summary>
        public static ListViewSortingEx GetListOfPledgesPerRecurrence(ListViewSortingEx listView, Boolean showEstimates, String estimatesNo, 
            PledgeRecurring pledgeRecurring)
        {
            // Both the control and the recurrence must be non-null, or InvalidCastException is
            // thrown.
            if (listView == null)
            {
                throw new InvalidCastException();
            }

            if (pledgeRecurring == null)
            {
                throw new InvalidCastException();
            }

            // Selects every pledge created from one recurring definition, along with its paid sum.
            // There is no paging or ORDER BY.
            String sqlQuery = "SELECT Pledges.*, (SELECT SUM([Value]) FROM PledgesPayments WHERE PledgeID = Pledges.PledgeID) AS Paid," +
                              " Campaigns.Name AS CampaignName, Currencies.Name AS CurrencyName" +
                              " FROM Pledges, Donors, Currencies, Campaigns" +
                              " WHERE Pledges.CampaignID = Campaigns.CampaignID AND Pledges.DonorId = Donors.DonorId AND Pledges.CurrencyID = Currencies.CurrencyID" +
                              " AND Pledges.PledgeRecurringID = " + pledgeRecurring.PledgeRecurringId;

            DataSet dataSet = Database.QueryDatabase(sqlQuery, "Pledges");

            // Set UI to give the illusion that it loads fast
            listView.BeginUpdate();
            listView.Items.Clear();

            foreach (DataRow dataRow in dataSet.Tables["Pledges"].Rows)
            {
                // ListView: List of Pledges
                ListViewItem lvi = listView.Items.Add(dataRow["CampaignName"].ToString());
                // This list has no donor column, so Paid is sub-item 1, and the status calls below
                // read index 1, not 2.
                if (dataRow["Paid"] != DBNull.Value)
                {
                    lvi.SubItems.Add(dataRow["Paid"].ToString());
                }
                else
                {
                    lvi.SubItems.Add("0,00");
                }
                lvi.SubItems.Add(dataRow["Value"].ToString());
                lvi.SubItems.Add(dataRow["CurrencyName"].ToString());
                lvi.SubItems.Add(Convert.ToDateTime(dataRow["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));
                String pledgeStatus = GetPledgeStatusText(bool.Parse(dataRow["Active"].ToString()), DateTime.Parse(dataRow["Date"].ToString(), DateTimeFormatInfo.CurrentInfo),
                    decimal.Parse(dataRow["Value"].ToString(), CultureInfo.CurrentCulture), decimal.Parse(lvi.SubItems[1].Text, CultureInfo.CurrentCulture));
                Color pledgeColor = GetPledgeStatusColor(bool.Parse(dataRow["Active"].ToString()), DateTime.Parse(dataRow["Date"].ToString(), DateTimeFormatInfo.CurrentInfo),
                    decimal.Parse(dataRow["Value"].ToString(), CultureInfo.CurrentCulture), decimal.Parse(lvi.SubItems[1].Text, CultureInfo.CurrentCulture));
                lvi.SubItems.Add(pledgeStatus, pledgeColor, lvi.BackColor, lvi.Font);
                lvi.UseItemStyleForSubItems = true;
            }

            // Estimated rows are added after the real pledges, and only when the recurrence is not
            // finite and the caller asks for them.
            if (!pledgeRecurring.IsFinite)
            {
                if (showEstimates)
                {   
                    // Estimates
                    String campaignName = Campaigns.GetCampaignName(pledgeRecurring.CampaignId);
                    String value = pledgeRecurring.Value.ToString(CultureInfo.CurrentCulture);
                    String currencyName = Currencies.GetCurrencyName(pledgeRecurring.CurrencyId);

                    // Starts at the recurrence's next payment date, so the first estimate shows
                    // NextPayment itself.
                    DateTime dateOfPledge = pledgeRecurring.NextPayment;

                    // Five rows are the default when estimatesNo is not numeric; for example, "3"
                    // gives three rows and "abc" gives five. A count of zero or less adds no rows.
                    int estimatesNoInt = 5;
                    if (General.IsNumeric(estimatesNo))
                    {
                        estimatesNoInt = int.Parse(estimatesNo, CultureInfo.CurrentCulture);
                    }
                    for (int i = 0; i < estimatesNoInt; i++)
                    {
                        ListViewItem lvi = listView.Items.Add(campaignName);
                        // Estimated rows show nothing paid, the recurring value, the fixed status
                        // "Estimate" and gray text. They carry no Tag.
                        lvi.SubItems.Add("0.00");
                        lvi.SubItems.Add(value);
                        lvi.SubItems.Add(currencyName);
                        lvi.SubItems.Add(dateOfPledge.ToString("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));

                        lvi.SubItems.Add("Estimate");
                        
                        // The date moves forward by the recurrence's interval type and OnceEvery
                        // only after the current row is written.
                        dateOfPledge = PledgesRecurring.GetNextDate(dateOfPledge, pledgeRecurring.IntervalType, pledgeRecurring.OnceEvery);

                        lvi.ForeColor = Color.Gray;
                        lvi.UseItemStyleForSubItems = true;
                    }
                }
            }

            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the pledge status text for a particular pledge.
        /// </summary>
        /// <returns></returns>
        public static String GetPledgeStatusText(bool active, DateTime pledgeDate, decimal value, decimal paid)
        {
            // The checks run in order and the first match wins: inactive is Deleted even when
            // fully paid, paid at or above the value is Paid, any payment is Partially Paid, a
            // past date with nothing paid is Overdue, and anything else is Active. Dates are
            // compared by day only, so a pledge dated today stays Active.
            if ( !active )
            {
                return "Deleted";
            }
            if (paid >= value)
            {
                return "Paid";
            }
            if ( paid > new decimal(0))
            {
                return "Partially Paid";
            }
            if (pledgeDate.Date < DateTime.Now.Date)
            {
                return "Overdue";
            }
            return "Active";
        }

        /// <summary>
        /// Gets the pledge status color for a particular pledge.
        /// </summary>
        /// <returns></returns>
        public static Color GetPledgeStatusColor(bool active, DateTime pledgeDate, decimal value, decimal paid)
        {
            // Follows the same order as GetPledgeStatusText: Deleted is red, Paid and Partially
            // Paid are black, Overdue is blue and Active is green. Changing the order in one
            // method means changing it in the other.
            if (!active)
            {
                return Color.Red;
            }
            if (paid >= value)
            {
                return Color.Black;
            }
            if (paid > new decimal(0))
            {
                return Color.Black;
            }
            if (pledgeDate.Date < DateTime.Now.Date)
            {
                return Color.Blue;
            }
            return Color.Green;
        }

        /// <summary>
        /// Gets a decimal with the value of all pledges from a donor in a paricular currency and filtered by optinal parameters organization and/or campaign.
        /// </summary>
        public static decimal GetDecimalOfPledgesPerDonorPerCurrency(int donorId, int currencyId, int organizationId, int campaignId)
        {
            // Adds up pledge values for one donor and currency. An organizationId or campaignId of
            // 0 means no filter on that column. SUM over no rows gives NULL, which is returned as
            // 0.
            String sqlQuery = "SELECT SUM(Pledges.Value) AS Value FROM Pledges" +
                              " WHERE Pledges.CurrencyID = " + currencyId + " AND Pledges.DonorId = " + donorId;
            if (organizationId != 0)
            {
                sqlQuery += " AND Pledges.OrganizationId = " + organizationId;
            }
            if (campaignId != 0)
            {
                sqlQuery += " AND Pledges.CampaignId = " + campaignId;
            }
            DataSet dataSet = Database.QueryDatabase(sqlQuery, "Pledges");
            if (dataSet.Tables["Pledges"].Rows[0][0] != DBNull.Value)
            {
                return decimal.Parse(dataSet.Tables["Pledges"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            }
            return new decimal(0);
        }

        /// <summary>
        /// Lists a donor's pledges, using the same rule that 0 means any organization or campaign.
        /// Unlike the other lists, it shows "0" for no payments, shows the raw Active value as text
        /// and adds no status colour. Tag holds the pledge id.
        /// </summary>
        public static ListViewSortingEx GetListOfPledgesPerDonor(ListViewSortingEx listView, int donorId, int organizationId, 
            int campaignId)
        {
            if (listView == null)
            {
                throw new InvalidCastException();
            }

            String sqlQuery = "SELECT Pledges.*, Campaigns.Name AS CampaignName, Currencies.Name AS CurrencyName, Organizations.Name AS OrganizationName, " +
                              " (SELECT SUM(Value) FROM PledgesPayments WHERE PledgeID = Pledges.PledgeID) AS Paid" +
                              " FROM Pledges, Donors, Currencies, Campaigns, Organizations" +
                              " WHERE Pledges.CampaignID = Campaigns.CampaignID AND Pledges.DonorId = Donors.DonorId" +
                              " AND Pledges.CurrencyID = Currencies.CurrencyID AND Pledges.OrganizationID = Organizations.OrganizationID" +
                              " AND Pledges.DonorId = " + donorId;
            if (organizationId != 0)
            {
                sqlQuery += " AND Pledges.OrganizationId = " + organizationId;
            }
            if (campaignId != 0)
            {
                sqlQuery += " AND Pledges.CampaignId = " + campaignId;
            }
            DataSet dataSet = Database.QueryDatabase(sqlQuery, "Pledges");
            listView.BeginUpdate();
            listView.Items.Clear();
            foreach (DataRow dataRow in dataSet.Tables["Pledges"].Rows)
            {
                ListViewItem lvi = listView.Items.Add(dataRow["CampaignName"].ToString());
                lvi.SubItems.Add(dataRow["OrganizationName"].ToString());
                if (dataRow["Paid"] != DBNull.Value)
                {
                    lvi.SubItems.Add(dataRow["Paid"].ToString());
                }
                else
                {
                    lvi.SubItems.Add("0");
                }
                lvi.SubItems.Add(dataRow["Value"].ToString());
                lvi.SubItems.Add(dataRow["CurrencyName"].ToString());
                lvi.SubItems.Add(Convert.ToDateTime(dataRow["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd",DateTimeFormatInfo.CurrentInfo));
                lvi.SubItems.Add(dataRow["Active"].ToString());
                lvi.Tag = dataRow["PledgeID"].ToString();
            }
            listView.EndUpdate();
            return listView;
        }
        #endregion

        #region Database Access
        /// <summary>
        /// Deletes pledge from database.
        /// </summary>
        public static bool DeletePledgeFromDatabase(int pledgeId)
        {
            // Payments are deleted before the pledge, so no PledgesPayments row is left pointing
            // at a removed pledge. The method returns true whenever both commands finish without
            // throwing, whether or not any row matched.
            String sqlQuery;

            // Remove payments associated with this pledge first
            sqlQuery = "DELETE FROM PledgesPayments WHERE PledgeID = " + pledgeId;
            Database.ExecuteCommand(sqlQuery);

            // Delete pledge from database and return
            sqlQuery = "DELETE FROM Pledges WHERE PledgeID = " + pledgeId;
            Database.ExecuteCommand(sqlQuery);

            return true;
        }
        #endregion
    }
}
