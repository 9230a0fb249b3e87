/*
 * Lists batches from the Batches table into a ListViewSortingEx one page at a time, counts the
 * batches that match the same filter, and looks up a batch name by id. GetListOfBatches and
 * BatchesListCount both append the WHERE text built by GetSqlFilter, so a page and the total count
 * apply identical name and open-state conditions. Each listed row has its currency, campaign,
 * organization, account and solicitor ids turned into names through one lookup call per id, and
 * keeps its BatchID in the item's Tag.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using Fundraising.DataLayer;
using ImbaControls;
using System.Globalization;

namespace Fundraising.BusinessLayer
{
    public static class Batches
    {
        /// <summary>
        /// Get the list of batches that match the filter criteria. The list is displayed on a list view control
        /// </summary>
        /// <param name="listView">List view control for displaying resultset</param>
        /// <param name="name">Name of the batch to filter by</param>
        /// <param name="open">Get open/active batches, closed batches or all batches</param>
        /// <param name="orderBy">Column enumerated value to order the resultset by</param>
        /// <returns>List view control with the results displayed</returns>
        public static ListViewSortingEx GetListOfBatches(ListViewSortingEx listView, string name, CheckState open, int orderBy, int currentPage, int itemsPerPage) 
        {
            // A null list view is reported with InvalidCastException rather than being replaced,
            // unlike the combo box helpers in Campaigns, which build a new control.
            if (listView == null)
            {
                throw new InvalidCastException();
            }

            // Pages are numbered from 1. Zero or negative pages are treated as the first page, so
            // the row range below never starts below 1.
            if (currentPage < 1)
            {
                currentPage = 1;
            }

            //get the criteria and order by portion of the sql statement
            string strSql = "SELECT row_number() over (ORDER BY Batches.[";
            // orderBy picks the column that row_number() ranks by, and so the order of the whole
            // paged set: 0 Name, 1 Value, 2 CurrencyID, 3 CampaignID, 4 OrganizationID, 5
            // SolicitorID, 6 AccountID, and any other value BatchID.
            switch (orderBy)
            {
                case 0:
                    strSql += "Name";
                    break;
                case 1:
                    strSql += "Value";
                    break;
                case 2:
                    strSql += "CurrencyID";
                    break;
                case 3:
                    strSql += "CampaignID";
                    break;
                case 4:
                    strSql += "OrganizationID";
                    break;
                case 5:
                    strSql += "SolicitorID";
                    break;
                case 6:
                    strSql += "AccountID";
                    break;
                default:
                    strSql += "BatchID";
                    break;
            }
            // WHERE 1=1 lets GetSqlFilter append each condition with a leading AND whether or not
            // any condition came before it.
            strSql += "]) as rownum, Batches.*  FROM Batches WHERE 1=1";
            strSql += GetSqlFilter(name, open);

            // Wraps the ranked query in a CTE and keeps only the rows of the requested page. With
            // currentPage 3 and itemsPerPage 25 the range is rownum 51 to 75, inclusive at both
            // ends.
            strSql = "WITH MyTable AS (" + strSql + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + (((currentPage - 1) * itemsPerPage) + 1) + " AND " + (currentPage * itemsPerPage);
            DataSet resulsetDataSet = Database.QueryDatabase(strSql, "Batches");
            resulsetDataSet.Locale = CultureInfo.CurrentCulture;

            // BeginUpdate and EndUpdate enclose the clear and refill so the control repaints once.
            // Existing items are removed on every call, so the list only ever shows the current
            // page.
            listView.BeginUpdate();
            listView.Items.Clear();
            foreach (DataRow row in resulsetDataSet.Tables["Batches"].Rows)
            {
                // The first column shows BatchID. Each sub-item is added by position, so their
                // order here is the column order the list view receives: name, open, value,
                // currency, campaign, organization, account, solicitor, TYSend, payment note,
                // receipt note, active.
                ListViewItem item = listView.Items.Add(row["BatchID"].ToString());

                item.SubItems.Add(row["Name"].ToString());

                // Open and Active are parsed with bool.Parse on their text and shown as Yes or No.
                // The nullable columns below show an empty string for DBNull instead.
                if (bool.Parse(row["Open"].ToString()))
                {
                    item.SubItems.Add("Yes");
                }
                else
                {
                    item.SubItems.Add("No");
                }

                if (row["Value"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Value"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }

                if (row["CurrencyID"] != System.DBNull.Value)
                {
                    // Each id column costs one extra query through the matching class, so a page
                    // of N batches can issue up to 5N lookups. Campaigns.GetCampaignName returns
                    // an empty string for an unknown id, which then shows as a blank cell.
                    item.SubItems.Add(Currencies.GetCurrencyName(int.Parse(row["CurrencyID"].ToString(), CultureInfo.CurrentCulture)));
                }
                else
                {
                    item.SubItems.Add("");
                }

                if (row["CampaignID"] != System.DBNull.Value)
                {
                    item.SubItems.Add(Campaigns.GetCampaignName(int.Parse(row["CampaignID"].ToString(), CultureInfo.CurrentCulture)));
                }
                else
                {
                    item.SubItems.Add("");
                }

                if (row["OrganizationID"] != System.DBNull.Value)
                {
                    item.SubItems.Add(Organizations.GetOrganizationName(int.Parse(row["OrganizationID"].ToString(), CultureInfo.CurrentCulture)));
                }
                else
                {
                    item.SubItems.Add("");
                }

                if (row["AccountID"] != System.DBNull.Value)
                {
                    item.SubItems.Add(Accounts.GetAccountName(int.Parse(row["AccountID"].ToString(), CultureInfo.CurrentCulture)));
                }
                else
                {
                    item.SubItems.Add("");
                }

                if (row["SolicitorID"] != System.DBNull.Value)
                {
                    item.SubItems.Add(Solicitors.GetSolicitorName(int.Parse(row["SolicitorID"].ToString(), CultureInfo.CurrentCulture)));
                }
                else
                {
                    item.SubItems.Add("");
                }

                // TYSend is tri-state in the display: Yes, No, or empty when the column is DBNull.
                if (row["TYSend"] != System.DBNull.Value)
                {
                    if (bool.Parse(row["TYSend"].ToString()))
                    {
                        item.SubItems.Add("Yes");
                    }
                    else
                    {
                        item.SubItems.Add("No");
                    }
                }
                else
                {
                    item.SubItems.Add("");
                }
                
                if (row["PaymentNote"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["PaymentNote"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }

                if (row["ReceiptNote"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["ReceiptNote"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }

                if (bool.Parse(row["Active"].ToString()))
                {
                    item.SubItems.Add("Yes");
                }
                else
                {
                    item.SubItems.Add("No");
                }
                
                // Tag keeps the BatchID as a string, separate from the displayed text, for code
                // that needs the key of a selected item.
                item.Tag = row["BatchID"].ToString();
                item.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Builds the SQL to filter a select by the values passed
        /// </summary>
        /// <param name="name">Name to filter by</param>
        /// <param name="open">State open to filter by</param>
        /// <returns>SQL filter portion</returns>
        private static string GetSqlFilter(string name, CheckState open) 
        {
            // Returns an empty string when there is nothing to filter, so callers can append the
            // result directly after WHERE 1=1.
            string strSql = "";

            // name must not be null, since its Length is read. Shell-style wildcards become SQL
            // LIKE ones: ? becomes _ and * becomes %. Without any % the text becomes a prefix
            // match, so 'Spring' gives LIKE 'Spring%', while '*Drive' gives '%Drive' and is left
            // unanchored at the end.
            if (name.Length > 0)
            {
                name = name.Replace("?", "_");
                name = name.Replace("*", "%");

                if (!name.Contains("%"))
                {
                    name += "%";
                }

                // Single quotes are doubled after the wildcard step because the value is placed
                // inside a quoted SQL literal: O'Neil becomes 'O''Neil%'.
                name = name.Replace("'", "''");

                strSql += " AND (Name LIKE '" + name + "')";
            }

            // open is tri-state. Checked keeps open batches, Unchecked keeps closed ones, and
            // Indeterminate adds no condition, so it returns both.
            if (open == CheckState.Checked)
            {
                strSql += " AND [Open] = 1";
            }

            if (open == CheckState.Unchecked)
            {
                strSql += " AND [Open] = 0";
            }

            return strSql;
        }

        /// <summary>
        /// Gets the count of batches that match the filter criteria
        /// </summary>
        /// <param name="name">Name of batch to filter by</param>
        /// <param name="open">Whether to get open/ active batches, closed batches or all batches</param>
        /// <returns>Count of batches that match the filter</returns>
        public static int BatchesListCount(string name, CheckState open)
        {
            // Uses the same filter as GetListOfBatches, so the count matches the rows that paging
            // walks through.
            string strSql = "SELECT COUNT (BatchID) FROM Batches WHERE 1=1" + GetSqlFilter(name, open);
            DataSet resulsetDataSet = Database.QueryDatabase(strSql, "Batches");

            // The first cell of the first row holds the count. An empty result yields 0.
            if (resulsetDataSet.Tables["Batches"].Rows.Count > 0)
            {
                return int.Parse(resulsetDataSet.Tables["Batches"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            }
            else
            {
                return 0;
            }
        }

        /// <summary>
        /// Gets the name of a batch at a given ID
        /// </summary>
        /// <param name="batchId">ID of the batch to get</param>
        /// <returns>Name of the batch</returns>
        public static string GetBatchName(int batchId)
        {
            string strSql = "SELECT " +
                            "Name " +
                            "FROM " +
                            "Batches " +
                            "WHERE " +
                            "BatchID = " + batchId;
            DataSet resultSetDataSet = Database.QueryDatabase(strSql, "Batches");

            if (resultSetDataSet.Tables["Batches"].Rows.Count > 0)
            {
                return resultSetDataSet.Tables["Batches"].Rows[0]["Name"].ToString();
            }
            else
            {
                // An unknown id yields '--' as a placeholder name, whereas
                // Campaigns.GetCampaignName yields an empty string.
                return "--";
            }
        }
    }
}
