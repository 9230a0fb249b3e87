/*
 * Supplies static helpers that read the Solicitors table for the UI: a paged, filtered list view,
 * a matching row count, two drop-down lists and a name lookup. The list and count queries take
 * their conditions from GetSolicitorsQueryCriteria, which turns a filter label and search text
 * into a LIKE test on one column plus an optional Active test. GetOrderByClause maps the same
 * labels to column names for sorting. Queries are built as text and run through
 * Database.QueryDatabase, whose DataSet tables are read back by the name passed in.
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
    /// Summary description for Solicitors.
    /// </summary>
    static public class Solicitors
    {
        /// <summary>
        /// Replaces the list view's items with one page of solicitors sorted by the column behind
        /// orderBy and filtered by filterBy, where and active; a null list view raises
        /// InvalidCastException.
        /// </summary>
        public static ListViewSortingEx GetListOfSolicitors(ListViewSortingEx listView, string filterBy, string where, string orderBy, CheckState active, int currentPage, int itemsPerPage)
        {
            if (listView == null)
                throw new InvalidCastException();

            // WHERE 1=1 lets every criterion start with AND, and the empty order string passed to
            // the criteria builder keeps an ORDER BY out of the numbered query.
            string queryStatement = "SELECT row_number() over (ORDER BY Solicitors.[" + GetOrderByClause(orderBy) + "]) as rownum, Solicitors.* from solicitors WHERE 1=1" + GetSolicitorsQueryCriteria(filterBy, where, "", active);

            if (currentPage < 1) currentPage = 1;


            // The outer select keeps rows numbered from (currentPage - 1) * itemsPerPage + 1 up to
            // currentPage * itemsPerPage; for page 2 with 25 per page that is rows 26 to 50.
            queryStatement = "WITH MyTable AS (" + queryStatement + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + ((currentPage - 1) * itemsPerPage + 1) + " AND " + (currentPage * itemsPerPage);


            DataSet set = Fundraising.DataLayer.Database.QueryDatabase(queryStatement, "Solicitors");
            set.Locale = CultureInfo.CurrentCulture;
            ListViewItem item;

            listView.BeginUpdate();
            listView.Items.Clear();
            // Each row becomes an item whose text is the id, followed by first name, last name,
            // SSN, address, city, state, zip and country in that order, so each field's sub-item
            // index is fixed; DBNull cells are shown as empty text.
            foreach (DataRow row in set.Tables["Solicitors"].Rows)
            {
                if (row["SolicitorID"] != DBNull.Value)
                {
                    item = listView.Items.Add(row["SolicitorID"].ToString());
                }
                else
                {
                    item = listView.Items.Add("");
                }
                if (row["FirstName"] != DBNull.Value)
                {
                    item.SubItems.Add(row["FirstName"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }
                if (row["LastName"] != DBNull.Value)
                {
                    item.SubItems.Add(row["LastName"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }
                if (row["SSN"] != DBNull.Value)
                {
                    item.SubItems.Add(row["SSN"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }
                if (row["Address"] != DBNull.Value)
                {
                    item.SubItems.Add(row["Address"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }
                if (row["City"] != DBNull.Value)
                {
                    item.SubItems.Add(row["City"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }
                if (row["State"] != DBNull.Value)
                {
                    item.SubItems.Add(row["State"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }
                if (row["Zip"] != DBNull.Value)
                {
                    item.SubItems.Add(row["Zip"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }
                if (row["Country"] != DBNull.Value)
                {
                    item.SubItems.Add(row["Country"].ToString());
                }
                else
                {
                    item.SubItems.Add("");
                }
                // The id is also stored in Tag as a string, which is empty for a DBNull id.
                item.Tag = row["SolicitorID"].ToString();
                item.UseItemStyleForSubItems = true;
            }

            listView.Select();

            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Counts the solicitors passing the same criteria as GetListOfSolicitors, or returns 0 if
        /// no row comes back; GetOrderByClause of an empty string is empty, so no ORDER BY is added
        /// to the COUNT query.
        /// </summary>
        public static int SolicitorsListCount(string filterByComboBox, string tbWhere, CheckState activeCheckBox)
        {
            string QueryStatement;
            DataSet Set;

            QueryStatement = "SELECT COUNT(SolicitorID) FROM Solicitors WHERE 1=1" + GetSolicitorsQueryCriteria(filterByComboBox, tbWhere, GetOrderByClause(""), activeCheckBox);
            // Query Database
            Set = Fundraising.DataLayer.Database.QueryDatabase(QueryStatement, "Solicitors");

            if (Set.Tables["Solicitors"].Rows.Count > 0)
                return int.Parse(Set.Tables["Solicitors"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            return 0;
        }

        /// <summary>
        /// Returns AND conditions to append after WHERE 1=1; with empty search text and an
        /// indeterminate active state the result is empty.
        /// </summary>
        private static string GetSolicitorsQueryCriteria(string filterBy, string where, string orderBy, CheckState active)
        {
            string sql = "";

            // Search text is translated as in the pledge filter: ? to _, * to %, a trailing % when
            // there is none, then quotes doubled, so Jo*n stays Jo%n and Smith becomes Smith%.
            if (where.Length > 0)
            {
                where = where.Replace("?", "_");
                where = where.Replace("*", "%");
                if (!where.Contains("%"))
                    where += "%";
                where = where.Replace("'", "''");

                // filterBy is compared with display labels; any label not listed, including null
                // or an empty string, filters on SolicitorID.
                switch (filterBy)
                {
                    case "First Name":
                        sql += " AND (FirstName LIKE '" + where + "')";
                        break;
                    case "Last Name":
                        sql += " AND (LastName LIKE '" + where + "')";
                        break;
                    case "Social Security":
                        sql += " AND (SSN LIKE '" + where + "')";
                        break;
                    case "Address":
                        sql += " AND (Address LIKE '" + where + "')";
                        break;
                    case "City":
                        sql += " AND (City LIKE '" + where + "')";
                        break;
                    case "State":
                        sql += " AND (State LIKE '" + where + "')";
                        break;
                    case "Zip":
                        sql += " AND (Zip LIKE '" + where + "')";
                        break;
                    case "Country":
                        sql += " AND (Country LIKE '" + where + "')";
                        break;
                    default:
                        sql += " AND (SolicitorID LIKE '" + where + "')";
                        break;
                }
            }

            // Indeterminate adds no Active test, so active and inactive solicitors both match.
            if (active == CheckState.Checked)
                sql += " AND (Active = 1)";

            if (active == CheckState.Unchecked)
                sql += " AND (Active = 0)";

            // Both callers in this class pass an empty order, so this branch does not run from
            // them.
            if (orderBy.Length != 0)
                sql += " ORDER BY " + orderBy;

            return sql;
        }

        /// <summary>
        /// Maps a display label to its column name; an empty label gives an empty string, and any
        /// other unknown label gives SolicitorID.
        /// </summary>
        private static string GetOrderByClause(string orderBy)
        {
            string buffer = "";

            if (orderBy.Length > 0)
            {
                switch (orderBy)
                {
                    case "First Name":
                        buffer += "FirstName";
                        break;
                    case "Last Name":
                        buffer += "LastName";
                        break;
                    case "Social Security":
                        buffer += "SSN";
                        break;
                    case "Address":
                        buffer += "Address";
                        break;
                    case "City":
                        buffer += "City";
                        break;
                    case "State":
                        buffer += "State";
                        break;
                    case "Zip":
                        buffer += "Zip";
                        break;
                    case "Country":
                        buffer += "Country";
                        break;
                    default:
                        buffer += "SolicitorID";
                        break;
                }
            }

            return buffer;
        }

        /// <summary>
        /// Binds a combo box to the active solicitors, shown as first and last name with the id as
        /// value; a null combo box is replaced by a new drop-down list box, which is what gets
        /// returned.
        /// </summary>
        public static ComboBox GetListOfSolicitorsDrop(ComboBox comboBox, int selectedId)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            string queryStatement = "SELECT SolicitorID, FirstName + ' ' + LastName AS Name " +
               "FROM Solicitors " +
                "WHERE Active = 1";

            // An inactive solicitor is still listed when it is the current selection, so an
            // existing choice can be shown.
            if (selectedId > 0)
            {
                queryStatement += " OR SolicitorID = " + selectedId;
            }

            DataSet set = Fundraising.DataLayer.Database.QueryDatabase(queryStatement, "Solicitors");

            comboBox.BeginUpdate();

            comboBox.DataSource = set.Tables["Solicitors"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "SolicitorID";

            if (selectedId > 0)
            {
                comboBox.SelectedValue = selectedId;
            }
            else
            {
                // With no id given the first row is selected; if the query returned no rows,
                // setting SelectedIndex to 0 throws ArgumentOutOfRangeException.
                comboBox.SelectedIndex = 0;
            }

            comboBox.EndUpdate();
            return comboBox;
        }

        /// <summary>
        /// Works like GetListOfSolicitorsDrop but adds a placeholder row with id 0 shown as -, so
        /// no solicitor can be chosen and an empty table still has a row to select.
        /// </summary>
        public static ComboBox GetListOfSolicitorsDropWithNull(ComboBox comboBox, int selectedId)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            string queryStatement = "SELECT SolicitorID, FirstName + ' ' + LastName AS Name " +
               "FROM Solicitors " +
                "WHERE Active = 1";

            if (selectedId > 0)
            {
                queryStatement += " OR SolicitorID = " + selectedId;
            }

            DataSet set = Fundraising.DataLayer.Database.QueryDatabase(queryStatement, "Solicitors");

            // The placeholder is appended after the query rows, so it appears at the end of the
            // list, and it is selected when selectedId is 0 or less.
            set.Tables["Solicitors"].Rows.Add(new Object[] { "0", "-" });

            comboBox.BeginUpdate();

            comboBox.DataSource = set.Tables["Solicitors"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "SolicitorID";

            if (selectedId > 0)
            {
                comboBox.SelectedValue = selectedId;
            }
            else
            {
                comboBox.SelectedValue = 0;
            }

            comboBox.EndUpdate();
            return comboBox;
        }

       /// <summary>
       /// Returns the solicitor's first and last name separated by a space, or an empty string when
       /// the id matches no row.
       /// </summary>
       public static string GetSolicitorName(int solicitorId)
       {
            string queryStatement, donorName;
            DataSet set;

            // Query Solicitors Table
            queryStatement = "SELECT FirstName, LastName " +
               "FROM Solicitors " +
               "WHERE SolicitorID = " + solicitorId;
            set = Fundraising.DataLayer.Database.QueryDatabase(queryStatement, "Solicitors");
            

            if (set.Tables["Solicitors"].Rows.Count > 0)
            {
                donorName = set.Tables["Solicitors"].Rows[0]["FirstName"].ToString() + " " + set.Tables["Solicitors"].Rows[0]["LastName"].ToString();
                return donorName;
            }
            else
            {
                return "";
            }

       }
    }
}
