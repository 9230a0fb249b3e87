/*
 * Supplies campaign data to WinForms controls: combo boxes bound to campaign names, a name lookup
 * by id, and list views filled either one page at a time or all at once. The paged list and
 * CampaignsListCount share GetCampaignsCriteria, so the count covers exactly the rows the pages
 * step through. Both list builders write the same columns in the same order and store CampaignID
 * in each item's Tag. The combo box builders include an inactive campaign only when it is the
 * current selection, and one variant appends a '-' entry with id 0.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Fundraising.DataLayer;
using ImbaControls;
using System.Globalization;

namespace Fundraising.BusinessLayer
{
    public static class Campaigns
    {
        /// <summary>
        /// Binds the combo box to active campaigns, showing Name and using CampaignID as the
        /// selected value. A null combo box is replaced by a new drop-down-list combo box, and the
        /// returned control is the one that was filled.
        /// </summary>
        public static ComboBox GetListOfCampaignsDrop(ComboBox comboBox, int selectedId)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            string sqlToGetData = "SELECT CampaignID, Name FROM Campaigns WHERE Active = 1";

            // A positive selectedId is added with OR, so a campaign that is already chosen still
            // appears and can be selected after it has been made inactive.
            if (selectedId > 0)
            {
                sqlToGetData += " OR CampaignID = " + selectedId;
            }

            DataSet resultSetDataSet = Fundraising.DataLayer.Database.QueryDatabase(sqlToGetData, "Campaigns");

            comboBox.BeginUpdate();

            // DataSource is set before DisplayMember and ValueMember. The value member names the
            // CampaignID column of the bound table, which lets SelectedValue match ids.
            comboBox.DataSource = resultSetDataSet.Tables["Campaigns"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "CampaignID";

            // With no positive id, the first campaign is preselected when any exist, so the box
            // starts blank only when the table is empty.
            if (selectedId > 0)
            {
                comboBox.SelectedValue = selectedId;
            }
            else if (comboBox.Items.Count > 0)
            {
                comboBox.SelectedIndex = 0;
            }

            comboBox.EndUpdate();

            return comboBox;
        }

        /// <summary>
        /// Uses the same binding as GetListOfCampaignsDrop, but adds a '-' entry with id 0 so the
        /// user can choose no campaign.
        /// </summary>
        public static ComboBox GetListOfCampaignsDropWithNull(ComboBox comboBox, int selectedId)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            string sqlToGetData = "SELECT CampaignID, Name FROM Campaigns WHERE Active = 1";

            if (selectedId > 0)
            {
                sqlToGetData += " OR CampaignID = " + selectedId;
            }

            DataSet resultSetDataSet = Fundraising.DataLayer.Database.QueryDatabase(sqlToGetData, "Campaigns");
            // The placeholder row is appended after the query results, so '-' is listed last. Its
            // values go in column order: CampaignID, then Name.
            resultSetDataSet.Tables["Campaigns"].Rows.Add("0", "-");

            comboBox.BeginUpdate();

            comboBox.DataSource = resultSetDataSet.Tables["Campaigns"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "CampaignID";

            if (selectedId > 0)
            {
                comboBox.SelectedValue = selectedId;
            }
            else
            {
                // Without a positive id, the placeholder is selected rather than the first
                // campaign.
                comboBox.SelectedValue = 0;
            }

            comboBox.EndUpdate();

            return comboBox;
        }

        /// <summary>
        /// Gets a campaign name
        /// </summary>
        /// <param name="campaignId">Id of the campaign</param>
        public static string GetCampaignName(int campaignId)
        {
            // Returns an empty string when no campaign has this id. Batches shows the result
            // directly as a list cell, so an unknown id appears blank there.
            string strSql = "SELECT " +
                            "Name " +
                            "FROM " +
                            "Campaigns " +
                            "WHERE " +
                            "CampaignID = " + campaignId;
            DataSet resultSetDataSet = Fundraising.DataLayer.Database.QueryDatabase(strSql, "Campaigns");

            if (resultSetDataSet.Tables["Campaigns"].Rows.Count > 0)
            {
                return resultSetDataSet.Tables["Campaigns"].Rows[0]["Name"].ToString();
            }
            else
            {
                return "";
            }
        }

        /// <summary>
        /// Gets the list of campaigns
        /// </summary>
        /// <param name="filterBy">Column of the database to filter by</param>
        /// <param name="where">Text to match</param>
        /// <param name="active">Whether campaign is active or inactive</param>
        public static ListViewSortingEx GetListOfCampaigns(ListViewSortingEx listView, string filterBy, string where, CheckState inProgress, CheckState active, int currentPage, int itemsPerPage)
        {
            // A null list view throws InvalidCastException, as in Batches.
            if (listView == null)
            {
                throw new InvalidCastException();
            }

            // Page numbers below 1 are clamped to the first page.
            if (currentPage < 1)
            {
                currentPage = 1;
            }

            // Ranking is always by CampaignID; unlike the batch list, there is no selectable sort
            // column. WHERE 1=1 lets each criterion begin with AND.
            string strSql = "SELECT row_number() over (ORDER BY " +
                            "Campaigns.CampaignID) as rownum, Campaigns.* " +
                            "FROM Campaigns WHERE 1=1" + GetCampaignsCriteria(filterBy, where, inProgress, active);
            // Keeps rownum from (currentPage - 1) * itemsPerPage + 1 to currentPage *
            // itemsPerPage. For example, page 2 at 20 per page covers rows 21 to 40.
            strSql = "WITH MyTable AS (" + strSql + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + (((currentPage - 1) * itemsPerPage) + 1) + " AND " + (currentPage * itemsPerPage);

            DataSet resulsetDataSet = Database.QueryDatabase(strSql, "Campaigns");

            resulsetDataSet.Locale = CultureInfo.CurrentCulture;

            // The list is cleared and refilled within one update block, so only the current page
            // is shown.
            listView.BeginUpdate();
            listView.Items.Clear();
            foreach (DataRow row in resulsetDataSet.Tables["Campaigns"].Rows)
            {
                ListViewItem item;

                // The first column shows cCampaignID, not the CampaignID key, and is empty when
                // cCampaignID is DBNull. The key is kept in Tag below.
                if (row["cCampaignID"] != System.DBNull.Value)
                {
                    item = listView.Items.Add(row["cCampaignID"].ToString());
                }
                else
                {
                    item = listView.Items.Add(String.Empty);
                }

                if (row["Name"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Name"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["Description"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Description"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["Note"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Note"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["StartDate"] != System.DBNull.Value)
                {
                    // Dates go through their string form, are parsed back with the current
                    // culture, and are written as year, month, day. In a custom format string the
                    // / is replaced by the current culture's date separator.
                    item.SubItems.Add(Convert.ToDateTime(row["StartDate"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", 
                        DateTimeFormatInfo.CurrentInfo));
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["EndDate"] != System.DBNull.Value)
                {
                    item.SubItems.Add(Convert.ToDateTime(row["EndDate"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString("yyyy/MM/dd", 
                        DateTimeFormatInfo.CurrentInfo));
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["Goal"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Goal"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                // InProgress appears twice among the sub-items: here as its raw text (empty for
                // DBNull), and after Active as the result of bool.Parse.
                if (row["InProgress"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["InProgress"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                // Active and InProgress are written with bool.ToString, giving 'True' or 'False',
                // unlike the Yes/No text used by the batch list.
                if (bool.Parse(row["Active"].ToString()))
                {
                    item.SubItems.Add(true.ToString());
                }
                else
                {
                    item.SubItems.Add(false.ToString());
                }

                if (bool.Parse(row["InProgress"].ToString()))
                {
                    item.SubItems.Add(true.ToString());
                }
                else
                {
                    item.SubItems.Add(false.ToString());
                }

                // Tag keeps CampaignID as a string, so a selected item can be mapped back to its
                // row even though the visible first column shows cCampaignID.
                item.Tag = row["CampaignID"].ToString();
                item.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Gets the list of campaigns
        /// </summary>
        /// <param name="active">Whether campaign is active or inactive</param>
        public static ListViewSortingEx GetListOfCampaigns(ListViewSortingEx listView, CheckState active)
        {
            // Loads every campaign matching the active state, with no paging or text filter. A
            // null list view throws InvalidCastException.
            if (listView == null)
            {
                throw new InvalidCastException();
            }

            string strSql = "SELECT * FROM Campaigns";

            // active is tri-state. Checked gives only active campaigns, Unchecked only inactive
            // ones, and Indeterminate adds no WHERE clause. Only one of the two branches can run,
            // so at most one WHERE is appended.
            if (active == CheckState.Checked)
            {
                strSql += " WHERE (Active = 1)";
            }

            if (active == CheckState.Unchecked)
            {
                strSql += " WHERE (Active = 0)";
            }
            
            // Ordered by CampaignID to match the ranking order of the paged overload.
            strSql += " ORDER BY CampaignID";

            DataSet resulsetDataSet = Database.QueryDatabase(strSql, "Campaigns");

            resulsetDataSet.Locale = CultureInfo.CurrentCulture;

            listView.BeginUpdate();
            listView.Items.Clear();
            foreach (DataRow row in resulsetDataSet.Tables["Campaigns"].Rows)
            {
                ListViewItem item;

                // The sub-items below repeat the paged overload column for column. A change to
                // either list should be made in both so the list view columns stay aligned.
                if (row["cCampaignID"] != System.DBNull.Value)
                {
                    item = listView.Items.Add(row["cCampaignID"].ToString());
                }
                else
                {
                    item = listView.Items.Add(String.Empty);
                }

                if (row["Name"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Name"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["Description"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Description"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["Note"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Note"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["StartDate"] != System.DBNull.Value)
                {
                    item.SubItems.Add(Convert.ToDateTime(row["StartDate"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString
                        ("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["EndDate"] != System.DBNull.Value)
                {
                    item.SubItems.Add(Convert.ToDateTime(row["EndDate"].ToString(), DateTimeFormatInfo.CurrentInfo).ToString
                        ("yyyy/MM/dd", DateTimeFormatInfo.CurrentInfo));
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["Goal"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["Goal"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (row["InProgress"] != System.DBNull.Value)
                {
                    item.SubItems.Add(row["InProgress"].ToString());
                }
                else
                {
                    item.SubItems.Add(String.Empty);
                }

                if (bool.Parse(row["Active"].ToString()))
                {
                    item.SubItems.Add(true.ToString());
                }
                else
                {
                    item.SubItems.Add(false.ToString());
                }

                if (bool.Parse(row["InProgress"].ToString()))
                {
                    item.SubItems.Add(true.ToString());
                }
                else
                {
                    item.SubItems.Add(false.ToString());
                }

                item.Tag = row["CampaignID"].ToString();
                item.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();

            return listView;
        }
        
        /// <summary>
        /// Builds the sql filer for the campaign sql statement
        /// </summary>
        /// <param name="filterBy">Column of the database to filter by</param>
        /// <param name="where">Text to match</param>
        /// <param name="inProgress">Whether campaign is in process or complete</param>
        /// <param name="active">Whether campaign is active or inactive</param>
        /// <returns>SQL matching criteria to append to a select statement</returns>
        private static string GetCampaignsCriteria(string filterBy, string where, CheckState inProgress, CheckState active)
        {
            // Returns criteria that each begin with AND, or an empty string when nothing is
            // filtered, ready to follow WHERE 1=1.
            string strSql = "";
            // where must not be null, since its Length is read. An empty where skips the text
            // condition and ignores filterBy. Wildcards translate as in Batches: * becomes %, ?
            // becomes _, and without any % the text becomes a prefix match, so 'Gala' becomes
            // 'Gala%'. Quotes are then doubled for the SQL literal.
            if (where.Length > 0)
            {
                where = where.Replace("?", "_");
                where = where.Replace("*", "%");

                if (!where.Contains("%"))
                {
                    where += "%";
                }

                where = where.Replace("'", "''");

                // filterBy chooses the column by its display text. Any text other than the three
                // named cases filters on Note, including an empty or null filterBy.
                switch (filterBy)
                {
                    case "Custom Campaign ID":
                        strSql += " AND (cCampaignID LIKE '" + where + "')";
                        break;
                    case "Name":
                        strSql += " AND (Name LIKE '" + where + "')";
                        break;
                    case "Description":
                        strSql += " AND (Description LIKE '" + where + "')";
                        break;
                    default:
                        strSql += " AND (Note LIKE '" + where + "')";
                        break;
                }
            }

            // Active and InProgress are independent tri-state filters: Checked requires 1,
            // Unchecked requires 0, and Indeterminate adds nothing.
            if (active == CheckState.Checked)
            {
                strSql += " AND (Active = 1)";
            }

            if (active == CheckState.Unchecked)
            {
                strSql += " AND (Active = 0)";
            }

            if (inProgress == CheckState.Checked)
            {
                strSql += " AND (InProgress = 1)";
            }

            if (inProgress == CheckState.Unchecked)
            {
                strSql += " AND (InProgress = 0)";
            }

            return strSql;
        }

        /// <summary>
        /// Gets the count of campaigns that match the filter criteria
        /// </summary>
        /// <param name="filterBy">Column of the database to filter by</param>
        /// <param name="where">Text to match</param>
        /// <param name="active">Whether campaign is active or inactive</param>
        public static int CampaignsListCount(string filterBy, string where, CheckState inProgress, CheckState active)
        {
            // Shares GetCampaignsCriteria with the paged list, so the count and the pages agree
            // for the same arguments.
            string strSql = "SELECT count(CampaignID) FROM Campaigns WHERE 1=1" + 
                GetCampaignsCriteria(filterBy, where, inProgress, active);
            DataSet resulsetDataSet = Database.QueryDatabase(strSql, "Campaigns");

            resulsetDataSet.Locale = CultureInfo.CurrentCulture;

            // The single count cell is parsed. An empty result counts as 0.
            if (resulsetDataSet.Tables["Campaigns"].Rows.Count > 0)
            {
                return int.Parse(resulsetDataSet.Tables["Campaigns"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            }
            else
            {
                return 0;
            }
        }
    }
}
