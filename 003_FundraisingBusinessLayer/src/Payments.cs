namespace Fundraising.BusinessLayer
{
    using System;
    using System.Data;
    using System.Globalization;
    using System.Windows.Forms;
    using Fundraising.DataLayer;
    using Fundraising.BusinessLayer;
    using ImbaControls;

    /// <summary>
    /// Maps between stored status and type codes, their enum values and their display text, and
    /// fills list views from payment queries.
    /// </summary>
    public static class Payments
    {
        #region Get Processed
        /// <summary>
        /// Stored codes are 0 Successful, 1 Pending and 2 Canceled. Any other string, including
        /// null, reads as Deleted.
        /// </summary>
        public static PaymentStatus GetPaymentStatus(string status)
        {
            switch (status)
            {
                case "0":
                    return PaymentStatus.Successful;
                case "1":
                    return PaymentStatus.Pending;
                case "2":
                    return PaymentStatus.Canceled;
                default:
                    return PaymentStatus.Deleted;

            }
        }

        /// <summary>
        /// Inverse of the string overload: any other enum value is stored as 3.
        /// </summary>
        public static int GetPaymentStatus(PaymentStatus status)
        {
            switch (status)
            {
                case PaymentStatus.Successful:
                    return 0;
                case PaymentStatus.Pending:
                    return 1;
                case PaymentStatus.Canceled:
                    return 2;
                default:
                    return 3;
            }
        }
        
        /// <summary>
        /// Display text for a stored code, used for the Status column of every list below.
        /// </summary>
        public static string GetPaymentStatus(int status)
        {
            switch (status)
            {
                case 0:
                    return "Successful";
                case 1:
                    return "Pending";
                case 2:
                    return "Canceled";
                default:
                    return "Deleted";
            }
        }

        /// <summary>
        /// Codes 0 to 2 map to specific types, and any other string becomes Other. The member name
        /// is used as spelled in the enum.
        /// </summary>
        public static PaymentType GetPaymentType(string type)
        {
            switch (type)
            {
                case "0":
                    return PaymentType.CredidCard;
                case "1":
                    return PaymentType.Check;
                case "2":
                    return PaymentType.Cash;
                default:
                    return PaymentType.Other;

            }
        }

        public static int GetPaymentType(PaymentType type)
        {
            switch (type)
            {
                case PaymentType.CredidCard:
                    return 0;
                case PaymentType.Check:
                    return 1;
                case PaymentType.Cash:
                    return 2;
                default:
                    return 3;
            }
        }
        
        /// <summary>
        /// The returned text matches the enum member names exactly, including their spelling.
        /// </summary>
        public static string GetPaymentType(int type)
        {
            switch (type)
            {
                case 0:
                    return "CredidCard";
                case 1:
                    return "Check";
                case 2:
                    return "Cash";
                default:
                    return "Other";
            }
        }
        #endregion

        #region List
        /// <summary>
        /// Get a list of Payments for the donors list
        /// </summary>
        /// <param name="listView">ListView to fill</param>
        /// <param name="donor">The donor name to search for</param>
        /// <param name="campaign">The campaign name to search for</param>
        /// <param name="status">Status of Payments 0=All 1=Successful 2=Pending 3=Canceled 4=Deleted</param>
        /// <param name="orderBy">Order by</param>
        /// <param name="currentPage">Page to show</param>
        /// <param name="itemsPerPage">Number of Payments per page</param>
        /// <returns>Returns a ListView</returns>
        public static ListViewSortingEx GetListOfPayments(ListViewSortingEx listView, string donor, string campaign, int status, int orderBy, int currentPage, int itemsPerPage)
        {
            // A null list view raises InvalidCastException, so callers that catch by exception
            // type must expect that type.
            if (listView == null) { throw new InvalidCastException(); }

            // ensure that CurrentPage is a valid number
            if (currentPage < 1)
            {
                currentPage = 1;
            }

            // extra sql to calculate the row number
            string sql = "SELECT row_number() over (ORDER BY Payments.[";
            // orderBy picks the row_number column from this fixed list only. Any unknown value
            // orders by PaymentID.
            switch (orderBy)
            {
                case 0:
                    sql += "Date";
                    break;
                case 1:
                    sql += "DonorId";
                    break;
                case 2:
                    sql += "CampaignID";
                    break;
                case 3:
                    sql += "Value";
                    break;
                case 4:
                    sql += "CurrencyID";
                    break;
                case 5:
                    sql += "Status";
                    break;
                default:
                    sql += "PaymentID";
                    break;
            }
            // Paid is the sum of this payment's PledgesPayments rows and is NULL when there are
            // none.
            sql += "]) as rownum, Payments.*, Donors.FirstName, Donors.LastName, Campaigns.Name AS CampaignName, Currencies.Name AS CurrencyName,  (SELECT SUM([Value]) FROM PledgesPayments WHERE PaymentID = Payments.PaymentID) AS Paid FROM Payments, Donors, Currencies, Campaigns WHERE Payments.CampaignID = Campaigns.CampaignID AND Payments.DonorId = Donors.DonorId AND Payments.CurrencyID = Currencies.CurrencyID";

            // filter results
            sql += BusinessLayer.Payments.GetSqlFilter(donor, campaign, status);

            // complete SQL
            sql = "WITH MyTable AS (" + sql + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + ((currentPage - 1) * itemsPerPage + 1) + " AND " + (currentPage * itemsPerPage);

            // Paging runs after filtering, so only matching rows are numbered. Page 3 with 20
            // items per page keeps rownum 41 to 60.
            DataSet PaymentsDataSet = Database.QueryDatabase(sql, "Payments");
            PaymentsDataSet.Locale = System.Globalization.CultureInfo.CurrentCulture;

            // Update ListView control:
            listView.BeginUpdate();

            // Clear ListView control of any items
            listView.Items.Clear();

            // Loop trough every Payment
            foreach (DataRow row in PaymentsDataSet.Tables["Payments"].Rows)
            {
                // Create a ListView item for every Payment
                ListViewItem item = listView.Items.Add(row["FirstName"].ToString() + " " + row["LastName"].ToString());
                item.SubItems.Add(row["CampaignName"].ToString()); // Campaign Name

                // determine total value
                decimal value = new decimal();

                // The shown amount is Value plus Paid, skipping whichever is NULL. For example,
                // Value 50 and Paid 25 shows 75.
                if (row["Paid"] != DBNull.Value)
                {
                    value += decimal.Parse(row["Paid"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                }

                if (row["Value"] != DBNull.Value)
                {
                    value += decimal.Parse(row["Value"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                }

                // add it as a subitem
                item.SubItems.Add(value.ToString(CultureInfo.CurrentCulture));
                item.SubItems.Add(row["CurrencyName"].ToString()); // Currency
                // Date is reparsed from its text and shown as yyyy/MM/dd, so sorting the column as
                // text also sorts it by date.
                item.SubItems.Add(Convert.ToDateTime(row["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo)); // Date
                item.SubItems.Add(BusinessLayer.Payments.GetPaymentStatus(int.Parse(row["Status"].ToString(), System.Globalization.CultureInfo.CurrentCulture))); // Status
                // Tag carries the PaymentID as a string so callers can find the selected payment.
                item.Tag = row["PaymentID"].ToString();
                item.UseItemStyleForSubItems = true;
            }

            // Gives the list focus before drawing resumes.
            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Create the SQL string that filteres the results
        /// </summary>
        /// <param name="donor">The donor name to filter for</param>
        /// <param name="campaign">The campaign name to filter for</param>
        /// <param name="status">Payment status; 0=All 1=Successful 2=Pending 3=Canceled 4=Deleted</param>
        /// <returns>The SQL filter</returns>
        private static string GetSqlFilter( string donor, string campaign, int status)
        {
            // A status of 0 adds no filter. Values 1 to 4 shift down by one to the stored codes,
            // so 1 gives Status = 0 (Successful) and 4 gives 3.
            string sql = "";

            // See if we need to add status
            if (status > 0)
            {
                sql += " AND Status = " + --status;
            }

            // See if we need to add the donor name
            if (donor.Length > 0)
            {
                // The user's ? becomes _ and * becomes %, and single quotes are doubled inside the
                // literal. donor must not be null.
                string searchValue = donor.Replace("?", "_");
                searchValue = searchValue.Replace("*", "%");
                searchValue = searchValue.Replace("'", "''");

                // Without a wildcard the search is a prefix match, so "Sm" becomes "Sm%".
                if (!searchValue.Contains("%"))
                {
                    searchValue = searchValue + "%";
                }

                // A match on either the first or the last name is enough.
                sql += " AND (Donors.FirstName LIKE '" + searchValue + "' OR Donors.LastName LIKE '" + searchValue + "')";
            }

            // See if we need to add the campaign
            if (campaign.Length > 0)
            {
                string searchValue = campaign.Replace("?", "_");
                searchValue = searchValue.Replace("*", "%");
                searchValue = searchValue.Replace("'", "''");

                if (!searchValue.Contains("%"))
                {
                    searchValue = searchValue + "%";
                }

                sql += " AND (Campaigns.Name LIKE '" + searchValue + "')";
            }

            return sql;
        }

        /// <summary>
        /// Get the count of how many Payments exists
        /// </summary>
        /// <param name="donor">Donor name to search for</param>
        /// <param name="campaign">Campaign name to search for</param>
        /// <param name="status">Payment status 0=All 1=Successful 2=Pending 3=Canceled 4=Deleted</param>
        /// <returns>Number of Payments</returns>
        public static int PaymentsListCount(string donor, string campaign, int status)
        {
            // Uses the same joins and filter as GetListOfPayments, so the page count agrees with
            // the rows that can be listed.
            string sql = "SELECT COUNT (PaymentID) FROM Payments, Donors, Currencies, Campaigns WHERE Payments.CampaignID = Campaigns.CampaignID AND Payments.DonorId = Donors.DonorId AND Payments.CurrencyID = Currencies.CurrencyID" + BusinessLayer.Payments.GetSqlFilter(donor, campaign, status);
            DataSet payments = Database.QueryDatabase(sql, "Payments");
            // An empty result counts as 0.
            if (payments.Tables["Payments"].Rows.Count > 0)
            {
                return int.Parse(payments.Tables["Payments"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            }

            return 0;
        }

        /// <summary>
        /// Get list of payments per batch
        /// </summary>
        /// <param name="listView">ListView to fill</param>
        /// <param name="donor">Donor name to search for</param>
        /// <param name="campaign">Campaign name to search for</param>
        /// <param name="status">Payment status 0=All 1=Successful 2=Pending 3=Canceled 4=Deleted</param>
        /// <param name="orderBy">Order by</param>
        /// <param name="batchId">Id of the batch</param>
        /// <returns>Returns a ListView</returns>
        public static ListViewSortingEx GetListOfPaymentsPerBatch(ListViewSortingEx listView, string donor, string campaign, int status, int orderBy, int batchId)
        {
            // Same columns as GetListOfPayments, but it returns every matching row of the batch
            // with no paging.
            if (listView == null) { throw new InvalidCastException(); }

            // extra sql to calculate the row number
            string sql = "SELECT row_number() over (ORDER BY Payments.[";
            switch (orderBy)
            {
                case 0:
                    sql += "Date";
                    break;
                case 1:
                    sql += "DonorId";
                    break;
                case 2:
                    sql += "CampaignID";
                    break;
                case 3:
                    sql += "Value";
                    break;
                case 4:
                    sql += "CurrencyID";
                    break;
                case 5:
                    sql += "Status";
                    break;
                default:
                    sql += "PaymentID";
                    break;
            }
            sql += "]) as rownum, Payments.*, Donors.FirstName, Donors.LastName, Campaigns.Name AS CampaignName, Currencies.Name AS CurrencyName, (SELECT SUM([Value]) FROM PledgesPayments WHERE PaymentID = Payments.PaymentID) AS Paid FROM Payments, Donors, Currencies, Campaigns WHERE Payments.CampaignID = Campaigns.CampaignID AND Payments.DonorId = Donors.DonorId AND Payments.CurrencyID = Currencies.CurrencyID AND Payments.BatchID = " + batchId;

            // filter results
            sql += BusinessLayer.Payments.GetSqlFilter(donor, campaign, status);

            DataSet PaymentsDataSet = Database.QueryDatabase(sql, "Payments");
            PaymentsDataSet.Locale = System.Globalization.CultureInfo.CurrentCulture;

            // Update ListView control:
            listView.BeginUpdate();

            // Clear ListView control of any items
            listView.Items.Clear();

            // Loop trough every Payment
            foreach (DataRow row in PaymentsDataSet.Tables["Payments"].Rows)
            {
                // Create a ListView item for every Payment
                ListViewItem item = listView.Items.Add(row["FirstName"].ToString() + " " + row["LastName"].ToString());
                item.SubItems.Add(row["CampaignName"].ToString()); // Campaign Name

                // determine total value
                decimal value = new decimal();

                if (row["Paid"] != DBNull.Value)
                {
                    value += decimal.Parse(row["Paid"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                }

                if (row["Value"] != DBNull.Value)
                {
                    value += decimal.Parse(row["Value"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                }

                // add it as a subitem
                item.SubItems.Add(value.ToString(CultureInfo.CurrentCulture));
                item.SubItems.Add(row["CurrencyName"].ToString()); // Currency
                item.SubItems.Add(Convert.ToDateTime(row["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo)); // Date
                item.SubItems.Add(BusinessLayer.Payments.GetPaymentStatus(int.Parse(row["Status"].ToString(), System.Globalization.CultureInfo.CurrentCulture))); // Status
                item.Tag = row["PaymentID"].ToString();
                item.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Get a list of Payments for the donors list
        /// </summary>
        /// <param name="listView">ListView to fill</param>
        /// <param name="donorId">Donor Id</param>
        /// <param name="organizationId">Organization to filter on (0 for all organizations)</param>
        /// <param name="campaignId">Campaign to filter on (0 for all campaigns)</param>
        /// <returns>Returns a ListView</returns>
        public static ListViewSortingEx GetListOfPaymentsPerDonor(ListViewSortingEx listView, int donorId, int organizationId, int campaignId)
        {
            // Rows appear only when the Organizations, Campaigns and Currencies joins all find a
            // match.
            if (listView == null) { throw new InvalidCastException(); }

            // Create the base SQL
            string sql = "SELECT Payments.*, Campaigns.Name AS CampaignName, Currencies.Name AS CurrencyName, Organizations.Name AS OrganizationName,  (SELECT SUM(Value) FROM PledgesPayments WHERE PaymentID = Payments.PaymentID) AS Paid  FROM Payments, Currencies, Campaigns, Organizations WHERE Payments.CampaignID = Campaigns.CampaignID AND Payments.CurrencyID = Currencies.CurrencyID AND Payments.OrganizationID = Organizations.OrganizationID AND Payments.DonorId = " + donorId;
            
            // filter results
            if (organizationId != 0)
            {
                // Passing 0 for the organization or the campaign leaves that filter off.
                sql += " AND Payments.OrganizationId = " + organizationId;
            }

            if (campaignId != 0)
            {
                sql += " AND Payments.CampaignId = " + campaignId;
            }

            DataSet PaymentsDataSet = Database.QueryDatabase(sql, "Payments");

            // Update ListView control:
            listView.BeginUpdate();

            // Clear ListView control of any items
            listView.Items.Clear();

            // Loop trough every Payment
            foreach (DataRow row in PaymentsDataSet.Tables["Payments"].Rows)
            {
                // Create a ListView item for every Payment
                ListViewItem item = listView.Items.Add(row["CampaignName"].ToString());
                item.SubItems.Add(row["OrganizationName"].ToString());
                // Value is parsed directly, so this list expects it to be non-null.
                decimal value = decimal.Parse(row["Value"].ToString(), System.Globalization.CultureInfo.CurrentCulture);

                if (row["Paid"] != DBNull.Value)
                {
                    value += decimal.Parse(row["Paid"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                }

                // Shows Value plus Paid, as in the other lists.
                item.SubItems.Add(value.ToString(CultureInfo.CurrentCulture));
                item.SubItems.Add(row["CurrencyName"].ToString()); // Currency
                item.SubItems.Add(Convert.ToDateTime(row["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo)); // Date
                item.SubItems.Add(BusinessLayer.Payments.GetPaymentStatus(int.Parse(row["Status"].ToString(), System.Globalization.CultureInfo.CurrentCulture))); // Status
                item.Tag = row["PaymentID"].ToString();
                item.UseItemStyleForSubItems = true;
            }

            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Get a total of payments
        /// </summary>
        /// <param name="donorId">Donor Id</param>
        /// <param name="currencyId">Currency Id</param>
        /// <param name="organizationId">Organization to filter on (0 for all organizations)</param>
        /// <param name="campaignId">Campaign to filter on (0 for all campaigns)</param>
        /// <returns>Total value of the payments</returns>
        public static decimal GetDecimalOfPaymentsPerDonorPerCurrency(int donorId, int currencyId, int organizationId, int campaignId)
        {
            // Create the base SQL
            string sql = "SELECT Payments.Value, (" +
                                          "SELECT SUM(PledgesPayments.Value) " +
                                          "FROM PledgesPayments where PaymentID = Payments.PaymentID" +
                ") as Paid " +
                "FROM Payments " +
                "WHERE Payments.CurrencyID = " + currencyId + " " +
                "AND Payments.DonorId = " + donorId;

            // filter results
            if (organizationId != 0)
            {
                sql += " AND Payments.OrganizationId = " + organizationId;
            }

            if (campaignId != 0)
            {
                sql += " AND Payments.CampaignId = " + campaignId;
            }

            DataSet PaymentsDataSet = Database.QueryDatabase(sql, "Payments");

            // Adds Value plus Paid over every matching payment, skipping NULLs. No rows gives 0.
            // Amounts are not converted, which is why the total is taken per currency.
            decimal value = new decimal();

            foreach (DataRow row in PaymentsDataSet.Tables["Payments"].Rows)
            {
                if (row["Paid"] != DBNull.Value)
                {
                    value += decimal.Parse(row["Paid"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                }

                if (row["Value"] != DBNull.Value)
                {
                    value += decimal.Parse(row["Value"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                }
            }

            return value;
        }

        /// <summary>
        /// Get a list of Payments associated with the given Pledge
        /// </summary>
        /// <param name="listView">ListView to modify</param>
        /// <param name="campaign">Search string for Campaign name</param>
        /// <param name="status">Payment status (0=All 1=Successful 2=Pending 3=Canceled 4=Deleted)</param>
        /// <param name="orderByComboBox">ComboBox to select order of Payments</param>
        /// <param name="pledgeId">Id of referenced Pledge</param>
        /// <returns>Returns a ListView</returns>
        public static ListViewSortingEx GetListOfPaymentsPerPledge(ListViewSortingEx listView, string campaign, int status, ComboBox orderByComboBox, int pledgeId)
        {
            // A null list view or combo box raises InvalidCastException.
            if (listView == null) { throw new InvalidCastException(); }
            if (orderByComboBox == null) { throw new InvalidCastException(); }

            // Create the base SQL
            string sql = "SELECT Payments.*, Campaigns.Name AS CampaignName, Currencies.Name AS CurrencyName, PledgesPayments.Value AS Paid FROM Payments, Currencies, Campaigns, PledgesPayments WHERE Payments.CampaignID = Campaigns.CampaignID AND Payments.CurrencyID = Currencies.CurrencyID AND PledgesPayments.PaymentID = Payments.PaymentID ";

            // filter results
            sql += BusinessLayer.Payments.GetSqlFilter("", campaign, status);
            // No donor name condition applies here, because an empty donor is passed to the
            // filter. The pledge condition is appended after it.
            sql += " AND PledgesPayments.PledgeID = " + pledgeId;

            DataSet PaymentsDataSet = Database.QueryDatabase(sql, "Payments");

            // Update ListView control:
            listView.BeginUpdate();

            // Clear ListView control of any items
            listView.Items.Clear();

            // Loop trough every Payment
            foreach (DataRow row in PaymentsDataSet.Tables["Payments"].Rows)
            {
                // Create a ListView item for every Payment
                ListViewItem item = listView.Items.Add(row["CampaignName"].ToString());
                if (row["Paid"] != DBNull.Value)
                {
                    // Paid is shown as raw database text, without culture formatting.
                    item.SubItems.Add(row["Paid"].ToString());
                }
                else
                {
                    item.SubItems.Add("0");
                }
                item.SubItems.Add(row["CurrencyName"].ToString()); // Currency
                item.SubItems.Add(Convert.ToDateTime(row["Date"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo)); // Date
                item.SubItems.Add(BusinessLayer.Payments.GetPaymentStatus(int.Parse(row["Status"].ToString(), System.Globalization.CultureInfo.CurrentCulture))); // Status
                item.Tag = row["PaymentID"].ToString();
            }

            listView.EndUpdate();

            return listView;
        }
        #endregion

        #region Delete
        /// <summary>
        /// Delete a Payment and all Pledge links associated with a Payment
        /// </summary>
        /// <param name="paymentId">Payment Id to delete</param>
        /// <returns>Returns true</returns>
        public static bool DeletePaymentFromDatabase(int paymentId)
        {
            // Links are removed before the payment so that no PledgesPayments row refers to a
            // removed payment. The method returns true in all cases.
            Database.ExecuteCommand("DELETE FROM PledgesPayments WHERE PaymentID = " + paymentId);
            Database.ExecuteCommand("DELETE FROM Payments WHERE PaymentID = " + paymentId);

            return true;
        }
        #endregion
    }
}
