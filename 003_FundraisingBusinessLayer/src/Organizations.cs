/*
 * Fills Windows Forms controls from the Organizations table. Two methods bind a ComboBox of
 * organization names keyed by OrganizationID, one returns a single name, and two overloads load a
 * ListViewSortingEx with one item per organization. Every query is built as SQL text and run
 * through Database.QueryDatabase, with each result table named "Organizations". The paged list and
 * OrganizationsListCount share GetOrganizationsCriteria, so both apply the same search text and
 * active filter, and the count matches the rows the pages cover. The two list view loaders write
 * the same fourteen columns in the same order and keep each row's key in the item's Tag.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;
using ImbaControls;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    /// This class is a Business Layer helper class for dealing with the organizations in the
    /// database.
    /// </summary>
    public static class Organizations
    {
        /// <summary>
        /// Populate a drop down combo box with all the organizations in the database.
        /// </summary>
        /// <param name="comboBox">The ComboBox object you wish to populate.</param>
        /// <param name="selectedId">What organization to preselect.</param>
        public static ComboBox GetListOfOrganizationsDrop(ComboBox comboBox, int selectedId)
        {
            // A null combo box is replaced by a new one in DropDownList style, so the user can
            // only pick listed names. In that case the caller has to use the returned control,
            // because the argument is left null.
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            string cmdText = "SELECT OrganizationID, Name FROM Organizations WHERE Active = 1";
            // Adding the selected id with OR keeps an inactive organization in the list when it is
            // the one already chosen, so preselecting it still finds a matching row.
            if (selectedId > 0)
            {
                cmdText += " OR OrganizationID = " + selectedId;
            }
            // The table is bound directly as the data source, so the combo box items are the
            // query's rows in the order the database returns them.
            DataSet data = Database.QueryDatabase(cmdText, "Organizations");

            // BeginUpdate and EndUpdate bracket the binding and selection so the control redraws
            // once instead of after each property change.
            comboBox.BeginUpdate();
            comboBox.DataSource = data.Tables["Organizations"];
            comboBox.DisplayMember = "Name";
            // The user sees Name, while SelectedValue yields the OrganizationID of the chosen row.
            comboBox.ValueMember = "OrganizationID";

            if (selectedId > 0)
            {
                // Selecting by value rather than by index finds the row whose OrganizationID
                // equals selectedId wherever it sits in the list.
                comboBox.SelectedValue = selectedId;
            }
            else
            {
                // With no id to preselect, the first row is chosen; this needs at least one row in
                // the result, since an empty list has no index 0.
                comboBox.SelectedIndex = 0;
            }

            comboBox.EndUpdate();

            // The same control is returned, filled and bound, so calls can be chained or the newly
            // created box used.
            return comboBox;
        }

        /// <summary>
        /// Populate a drop down combo box with all the organizations in the database 
        /// with null record.
        /// </summary>
        /// <param name="comboBox">The ComboBox object you wish to populate.</param>
        /// <param name="selectedId">What organization to preselect.</param>        
        public static ComboBox GetListOfOrganizationsDropWithNull(ComboBox comboBox, int selectedId)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            // Same query as GetListOfOrganizationsDrop, including the chosen organization even
            // when it is inactive.
            string cmdText = "SELECT OrganizationID, Name FROM Organizations WHERE Active = 1";
            if (selectedId > 0)
            {
                cmdText += " OR OrganizationID = " + selectedId;
            }
            DataSet data = Database.QueryDatabase(cmdText, "Organizations");

            // A placeholder row with key 0 and the name "-" is added to the result table, giving
            // the user an entry that stands for no organization.
            data.Tables["Organizations"].Rows.Add(new object[] { "0", "-" });

            comboBox.BeginUpdate();
            comboBox.DataSource = data.Tables["Organizations"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "OrganizationID";

            if (selectedId > 0)
            {
                comboBox.SelectedValue = selectedId;
            }
            else
            {
                // Selecting value 0 picks the placeholder, so with no preselection the box shows
                // "-" instead of the first organization.
                comboBox.SelectedValue = 0;
            }

            comboBox.EndUpdate();

            return comboBox;
        }

        //Return organization name
        public static string GetOrganizationName(int organizationId)
        {
            // Looks up one name by key; an unknown key returns "" rather than null.
            string cmdText = "SELECT Name FROM Organizations WHERE OrganizationID = " + organizationId;
            DataSet data = Database.QueryDatabase(cmdText, "Organizations");
            if (data.Tables["Organizations"].Rows.Count > 0)
            {
                return data.Tables["Organizations"].Rows[0]["Name"].ToString();
            }
            else
            {
                return "";
            }
        }
        
        /// <summary>
        /// Loads one page of organizations matching the search text and active filter. Rows are
        /// numbered by OrganizationID before paging, so the same page number shows the same rows
        /// between calls as long as the data does not change.
        /// </summary>
        public static ListViewSortingEx GetListOfOrganizations(ListViewSortingEx listView, string filterBy, 
            string where, CheckState active, int currentPage, int itemsPerPage)
        {
            // listView is already typed ListViewSortingEx, so this test fails only when it is
            // null; a null list view therefore throws InvalidCastException before any query runs.
            if (listView is ListViewSortingEx == false)
            {
                throw new InvalidCastException();
            }

            // Page numbers below 1 are treated as the first page, so the row range never starts
            // below 1.
            if (currentPage < 1)
            {
                currentPage = 1;
            }

            // row_number over OrganizationID gives each matching row a position from 1 upward,
            // which the paging step filters on.
            string cmdText = "SELECT row_number() over (ORDER BY Organizations.OrganizationID) as rownum, Organizations.* FROM Organizations";
            // "WHERE 1=1" lets every clause from GetOrganizationsCriteria start with AND, whether
            // or not any clause is added.
            cmdText = cmdText + " WHERE 1=1";
            cmdText = cmdText + GetOrganizationsCriteria(filterBy, where, active);

            /************************
             paging
             ****************/
            cmdText = @"WITH MyTable AS (" + cmdText + ") SELECT * FROM MyTable WHERE rownum BETWEEN "
                    + ((currentPage - 1) * itemsPerPage + 1) + " AND " + (currentPage * itemsPerPage);
            

            // The filtered, numbered rows are wrapped in a common table expression and cut to one
            // page by row number: page 3 with 20 items per page keeps rows 41 to 60. With
            // itemsPerPage 0 the range is BETWEEN 1 AND 0 on every page, so no rows come back.
            DataSet data = Database.QueryDatabase(cmdText, "Organizations");
            data.Locale = CultureInfo.CurrentCulture;

            //populate listview with items from table
            listView.BeginUpdate();
            // Existing items are cleared first, so the list view shows only this page rather than
            // adding to the last one.
            listView.Items.Clear();
            foreach (DataRow myRow in data.Tables["Organizations"].Rows)
            {
                // Note: No need for checking if column is existing in table since columns always exist, 
                // only IsDBNull check needed.
                ListViewItem item;
                if (myRow["cOrganizationID"] != System.DBNull.Value)
                {
                    // The custom id fills the item's own text, which is the first column. Every
                    // other value is added as a subitem in a fixed order, and that order decides
                    // which column each value appears in.
                    item = listView.Items.Add(myRow["cOrganizationID"].ToString());
                }
                else
                {
                    item = listView.Items.Add(string.Empty);
                }

                // Each nullable column gets an empty subitem when null rather than being skipped;
                // skipping one would shift every later value one column to the left.
                if (myRow["Name"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Name"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Details"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Details"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Prefix"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Prefix"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                // AddNumber is shown through its text form, whatever type the column stores.
                if (myRow["AddNumber"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["AddNumber"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Address"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Address"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["City"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["City"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["State"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["State"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Zip"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Zip"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Country"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Country"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Phone"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Phone"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Fax"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Fax"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Email"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Email"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                // Active has no null check: its text must parse as "True" or "False", and a null
                // or other value throws FormatException and stops the fill partway through.
                if (Boolean.Parse(myRow["Active"].ToString()))
                {
                    item.SubItems.Add(true.ToString());
                }
                else
                {
                    item.SubItems.Add(false.ToString());
                }

                // We need to store the organization id for later use.
                item.Tag = (myRow["OrganizationID"].ToString());

                // This is useful for changing the colours, otherwise all the colours will stay the
                // same for each item.
                item.UseItemStyleForSubItems = true;
            }

            // Select activates the list view once it is filled, before EndUpdate lets it redraw.
            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Produce a list of all the organizations in the database.
        /// </summary>
        /// <param name="listView">The listView where we want to display the list of organizations.</param>
        public static ListViewSortingEx GetListOfOrganizations(ListViewSortingEx listView, CheckState active)
        {
            // Same null check as the paged overload: the type test fails only for a null list
            // view.
            if (listView is ListViewSortingEx == false)
            {
                throw new InvalidCastException();
            }

            // Unpaged: every organization passing the active filter, ordered by key. No search
            // text is applied here.
            string cmdText = "SELECT * FROM Organizations";
            // Checked keeps active rows and Unchecked inactive ones. The two tests cannot both
            // pass, so at most one WHERE is added, and Indeterminate adds none, listing all rows.
            if (active == CheckState.Checked)
            {
                cmdText += " WHERE (Active = 1)";
            }
            if (active == CheckState.Unchecked)
            {
                cmdText += " WHERE (Active = 0)";
            }

            cmdText += " ORDER BY OrganizationID";

            DataSet data = Database.QueryDatabase(cmdText, "Organizations");
            data.Locale = CultureInfo.CurrentCulture;

            //populate listview with items from table
            listView.BeginUpdate();
            // Items are cleared before the refill, as in the paged overload.
            listView.Items.Clear();
            foreach (DataRow myRow in data.Tables["Organizations"].Rows)
            {
                // Note: No need for checking if column is existing in table since columns always exist, 
                // only IsDBNull check needed.
                ListViewItem item;
                if (myRow["cOrganizationID"] != System.DBNull.Value)
                {
                    // Same column order as the paged overload: custom id as the item text, then
                    // Name through Email, then Active last.
                    item = listView.Items.Add(myRow["cOrganizationID"].ToString());
                }
                else
                {
                    item = listView.Items.Add(string.Empty);
                }

                if (myRow["Name"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Name"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Details"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Details"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Prefix"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Prefix"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["AddNumber"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["AddNumber"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Address"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Address"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["City"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["City"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["State"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["State"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Zip"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Zip"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Country"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Country"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Phone"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Phone"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Fax"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Fax"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                if (myRow["Email"] != System.DBNull.Value)
                {
                    item.SubItems.Add(myRow["Email"].ToString());
                }
                else
                {
                    item.SubItems.Add(string.Empty);
                }

                // Same parse rule as the paged overload: a null or non-Boolean Active value throws
                // FormatException.
                if (Boolean.Parse(myRow["Active"].ToString()))
                {
                    item.SubItems.Add(true.ToString());
                }
                else
                {
                    item.SubItems.Add(false.ToString());
                }

                // We need to store the organization id for later use.
                item.Tag = (myRow["OrganizationID"].ToString());

                // This is useful for changing the colours, otherwise all the colours will stay the
                // same for each item.
                item.UseItemStyleForSubItems = true;
            }

            // Focuses the list view and ends the batch update, so it redraws once with the full
            // list.
            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Criteria of the organizations to show.
        /// </summary>
        private static string GetOrganizationsCriteria(string filterBy, string where, CheckState active)
        {
            // Builds only the AND clauses that follow "WHERE 1=1"; an empty string adds no
            // condition at all.
            string cmdText = "";
            // where must not be null, since its Length is read. Empty text skips the search clause
            // and leaves only the active filter.
            if (where.Length > 0)
            {
                where = where.Replace("'", "''");
                where = where.Replace("?", "_");
                where = where.Replace("*", "%");
                // By this point single quotes are doubled so the text stays inside the SQL
                // literal, and the user's ? and * wildcards have become LIKE's _ and %. Text with
                // no % gets one appended, giving a prefix match: "Sm?th" becomes "Sm_th%", while
                // "*son" becomes "%son" and is left as it is.
                if (!where.Contains("%"))
                {
                    where += "%";
                }

                // filterBy must match one of these labels exactly, including case. Any other
                // value, null among them, falls to the default and searches Email.
                switch (filterBy)
                {
                    case "Custom Organization ID":
                        cmdText += " AND (cOrganizationID LIKE '" + where + "')";
                        break;
                    case "Name":
                        cmdText += " AND (Name LIKE '" + where + "')";
                        break;
                    case "Details":
                        cmdText += " AND (Details LIKE '" + where + "')";
                        break;
                    case "Prefix":
                        cmdText += " AND (Prefix LIKE '" + where + "')";
                        break;
                    case "Address":
                        cmdText += " AND (Address LIKE '" + where + "')";
                        break;
                    case "City":
                        cmdText += " AND (City LIKE '" + where + "')";
                        break;
                    case "State":
                        cmdText += " AND (State LIKE '" + where + "')";
                        break;
                    case "Zip":
                        cmdText += " AND (Zip LIKE '" + where + "')";
                        break;
                    case "Country":
                        cmdText += " AND (Country LIKE '" + where + "')";
                        break;
                    case "Phone":
                        cmdText += " AND (Phone LIKE '" + where + "')";
                        break;
                    case "Fax":
                        cmdText += " AND (Fax LIKE '" + where + "')";
                        break;
                    default:
                        cmdText += " AND (Email LIKE '" + where + "')";
                        break;
                }
            }

            // Checked adds Active = 1 and Unchecked adds Active = 0, while Indeterminate adds
            // nothing, so both active and inactive rows match.
            if (active == CheckState.Checked)
            {
                cmdText += " AND (Active = 1)";
            }
            if (active == CheckState.Unchecked)
            {
                cmdText += " AND (Active = 0)";
            }
            return cmdText;
        }

        public static int OrganizationsListCount(string filterBy, string where, CheckState active)
        {
            // Counts rows with the same criteria the paged list uses. For example, 45 matches at
            // 20 per page span pages 1 to 3, with the last page holding rows 41 to 45.
            string cmdText = "SELECT count(OrganizationID) FROM Organizations";
            cmdText = cmdText + " WHERE 1=1";
            cmdText = cmdText + GetOrganizationsCriteria(filterBy, where, active);

            DataSet data = Database.QueryDatabase(cmdText, "Organizations");
            data.Locale = CultureInfo.CurrentCulture;
            // A COUNT query returns one row even when nothing matches, so the 0 branch applies
            // only if the result table has no row at all. The count is read from its text with the
            // current culture.
            if (data.Tables["Organizations"].Rows.Count > 0)
            {
                return Int32.Parse(data.Tables["Organizations"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            }
            else
            {
                return 0;
            }
        }
    }

}
