/*
 * Builds SQL text for schema browsing and for the saved export queries, and runs it through the
 * data layer's Database class. GetTablesName, GetTablesColumns, GetTablesPrimaryKey and
 * GetTablePrmaryKey read INFORMATION_SCHEMA views to list base tables, their columns and their
 * primary-key columns. GenerateSqlForTablesSchema turns the checked list view items into an
 * OR-joined WHERE clause on table_name. GetListOfExportedQueries and ExportQueriesListCount share
 * GetExportQueriesCriteria, so one page of rows and the total count are filtered by the same LIKE
 * condition and a caller can work out the page count from them. Every method is static and no
 * state is kept between calls.
 */
using System;
using System.Collections;
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;
using ImbaControls;

namespace Fundraising.BusinessLayer
{
    public class ExportedQueries
    {
        /// <summary>
        /// Returns the base table names as an ArrayList; if the query yields null or no rows, the
        /// list comes back empty.
        /// </summary>
        public static ArrayList GetTablesName()
        {
            ArrayList Tables = new ArrayList();
            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            string query =
                "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = 'BASE TABLE' ORDER BY TABLE_TYPE";
            ds = Fundraising.DataLayer.Database.QueryDatabase(query, "Information");

            if (ds != null && ds.Tables[0].Rows.Count > 0)
            {
                for (int i = 0; i < ds.Tables[0].Rows.Count; i++)
                {
                    // Column 0 is the only selected column, TABLE_NAME.
                    Tables.Add(ds.Tables[0].Rows[i][0]);
                }
            }

            // Every row has the same TABLE_TYPE, so the ORDER BY does not fix the order; this
            // in-memory Sort is what gives the list its order.
            Tables.Sort();
            return Tables;
        }

        /// <summary>
        /// Example: checked items Donors and O'Neil give "WHERE ((table_name='Donors') or
        /// (table_name='O''Neil'))"; with nothing checked the result is "WHERE ()".
        /// </summary>
        public static string GenerateSqlForTablesSchema(ListViewSortingEx TablesListView)
        {
            ArrayList CheckedItems = TablesListView.GetCheckedItemsArray;
            string where;
            where = "WHERE (";
            for (int i = 0; i < CheckedItems.Count; i++)
            {
                // Doubling each single quote keeps a name with an apostrophe inside its SQL string
                // literal.
                string tableName = Convert.ToString(CheckedItems[i], CultureInfo.CurrentCulture).Replace("'", "''");
                if (i == 0)
                {
                    where += "(table_name='" + tableName + "')";
                }
                else
                {
                    where += " or (table_name='" + tableName + "')";
                }

            }

            where += ")";
            return where;



        }

        /// <summary>
        /// Returns whatever Database.QueryDatabase returns for the query, with TableName as the
        /// name of the result table.
        /// </summary>
        public static DataSet QueryDatabase(string query, string TableName)
        {
            DataSet res = new DataSet();
            res.Locale = CultureInfo.CurrentCulture;
            res = Database.QueryDatabase(query, TableName);
            return (res);

        }

        /// <summary>
        /// Expects column name in column 0 and table name in column 1, as GetTablesColumns returns
        /// ordered by TABLE_NAME. Compares case-insensitively and stops at the first non-matching
        /// row after a match, so it relies on one table's rows being contiguous. Example: rows (Id,
        /// Donors), (Name, Donors), (Id, Gifts) with "donors" give [Id, Name]. If no row matches,
        /// the list is empty.
        /// </summary>
        public static ArrayList GetTableColumns(string TableName, DataTable dt)
        {
            ArrayList select = new ArrayList();

            for (int i = 0; i < dt.Rows.Count; i++)
            {
                if (TableName.ToLower() == dt.Rows[i][1].ToString().ToLower())
                {
                    select.Add(dt.Rows[i][0]);
                    // Checking i + 1 first keeps the look-ahead inside the table when the match is
                    // the last row.
                    if (((i + 1) < dt.Rows.Count) && TableName.ToLower() != dt.Rows[i + 1][1].ToString().ToLower())
                        break;
                }

            }
            return select;
        }

        /// <summary>
        /// Returns only the column in the first result row, or an empty string when the table has
        /// no primary key or the query returns nothing.
        /// </summary>
        public static string GetTablePrmaryKey(string TableName)
        {
            DataSet dsKeys = new DataSet();
            dsKeys.Locale = CultureInfo.CurrentCulture;
            string PrimaryKey = string.Empty;

            string query = "select \tc.COLUMN_NAME" +
                " from \tINFORMATION_SCHEMA.TABLE_CONSTRAINTS pk ,INFORMATION_SCHEMA.KEY_COLUMN_USAGE c" +
                " where " +
                "\tpk.TABLE_NAME = '" + (TableName == null ? null : TableName.Replace("'", "''")) + "'and" +
                "\tCONSTRAINT_TYPE = 'PRIMARY KEY' and" +
                "\tc.TABLE_NAME = pk.TABLE_NAME and" +
                "\tc.CONSTRAINT_NAME = pk.CONSTRAINT_NAME";

            dsKeys = Database.QueryDatabase(query, "Table");
            if (dsKeys != null && dsKeys.Tables[0].Rows.Count > 0)
            {
                PrimaryKey = dsKeys.Tables[0].Rows[0][0].ToString();
            }

            return PrimaryKey;


        }

        /// <summary>
        /// Yields one parenthesised condition that pairs a table's PRIMARY KEY constraint with its
        /// key columns, ready to be OR-joined in GetTablesPrimaryKey.
        /// </summary>
        private static string GenerateWhereStatement(string tableName)
        {
            string where = "(pk.TABLE_NAME = '" + (tableName == null ? null : tableName.Replace("'", "''")) + "'" +
                "and\tCONSTRAINT_TYPE = 'PRIMARY KEY' and\tc.TABLE_NAME = pk.TABLE_NAME and\tc.CONSTRAINT_NAME = pk.CONSTRAINT_NAME)";
            return where;
        }

        /// <summary>
        /// Returns key column names ordered by table name. A table with no primary key adds nothing
        /// and a multi-column key adds several entries, so positions in the result need not match
        /// positions in tables.
        /// </summary>
        public static ArrayList GetTablesPrimaryKey(ArrayList tables)
        {
            ArrayList Keys = new ArrayList();
            string query = "select \tc.COLUMN_NAME" +
                " from \tINFORMATION_SCHEMA.TABLE_CONSTRAINTS pk ,INFORMATION_SCHEMA.KEY_COLUMN_USAGE c" +
                " where \t";
            for (int i = 0; i < tables.Count; i++)
            {
                // The first condition follows "where" directly; each later one is prefixed with "
                // or ".
                if (i > 0)
                {
                    query += " or " + GenerateWhereStatement(tables[i].ToString());
                }
                else
                {
                    query += GenerateWhereStatement(tables[i].ToString());
                }
            }

            query += " order by pk.TABLE_NAME ";
            DataTable dt = Database.QueryDataTable(query);
            if (dt != null && dt.Rows.Count > 0)
            {
                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    Keys.Add(dt.Rows[i][0]);
                }
            }
            return Keys;
        }

        /// <summary>
        /// All but the last name get a trailing "or" in the loop and the last is added after it, so
        /// tables must hold at least one entry; an empty list makes tables[-1] throw
        /// ArgumentOutOfRangeException.
        /// </summary>
        public static DataTable GetTablesColumns(ArrayList tables)
        {
            string sqlCommand = "SELECT COLUMN_NAME, TABLE_NAME FROM INFORMATION_SCHEMA.columns WHERE ";

            for (int i = 0; i < tables.Count - 1; i++)
            {
                sqlCommand += "(TABLE_name = '" + Convert.ToString(tables[i], CultureInfo.CurrentCulture).Replace("'", "''") + "') or";
            }
            sqlCommand += "(TABLE_name = '" + Convert.ToString(tables[tables.Count - 1], CultureInfo.CurrentCulture).Replace("'", "''") + "')";

            // Ordering by TABLE_NAME keeps each table's rows together, which GetTableColumns
            // depends on.
            sqlCommand += " ORDER BY TABLE_NAME";
            return Database.QueryDataTable(sqlCommand);

        }

        /// <summary>
        /// Fills listView with one page of ExportQueries rows: Name as item text, then Description
        /// and Statement as sub-items, with QueryId kept in Tag. A null listView throws
        /// InvalidCastException.
        /// </summary>
        public static ListViewSortingEx
            GetListOfExportedQueries(ListViewSortingEx listView, string filterBy, string where, int currentPage,
                int itemsPerPage)
        {
            if (listView == null)
                throw (new System.InvalidCastException());

            // Pages are 1-based; zero or negative values show the first page.
            if (currentPage < 1)
                currentPage = 1;

            string sqlCommand =
                "SELECT row_number() over (ORDER BY ExportQueries.QueryId) as rownum, ExportQueries.* FROM ExportQueries WHERE 1=1";

            sqlCommand += GetExportQueriesCriteria(filterBy, where);

            // Example: currentPage 3 and itemsPerPage 20 give rownum BETWEEN 41 AND 60. Rows are
            // numbered by QueryId after the filter is applied, so pages follow QueryId order.
            sqlCommand = "WITH MyTable AS (" + sqlCommand + ") SELECT * FROM MyTable WHERE rownum BETWEEN " +
                         (((currentPage - 1) * itemsPerPage) + 1) +
                         " AND " + (currentPage * itemsPerPage);

            DataSet ds = Database.QueryDatabase(sqlCommand, "ExportQueries");
            ds.Locale = System.Globalization.CultureInfo.CurrentCulture;

            // BeginUpdate and EndUpdate bracket the clear and refill so the control repaints once.
            listView.BeginUpdate();
            listView.Items.Clear();

            foreach (DataRow row in ds.Tables["ExportQueries"].Rows)
            {
                var i = listView.Items.Add(row["Name"].ToString());

                if (row["Description"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Description"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Statement"] != System.DBNull.Value)
                {
                    // Line breaks are turned into spaces so a multi-line statement fits one list
                    // row.
                    string strSql = row["Statement"].ToString().Replace("\r\n", " ");
                    i.SubItems.Add(strSql);
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                i.Tag = row["QueryId"].ToString();
                i.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Empty where adds no filter. Example: "jo?n" becomes "jo_n%", "smi*" stays "smi%", "ann"
        /// becomes "ann%". A user-typed % also counts as a wildcard, so no trailing % is added
        /// then. where must not be null, since Length is read first.
        /// </summary>
        private static string GetExportQueriesCriteria(string filterBy, string where)
        {
            string selection = "";

            if (where.Length > 0)
            {
                where = where.Replace("'", "''");

                // replace all ? with _ and * with %
                where = where.Replace("?", "_");
                where = where.Replace("*", "%");

                // if theres no special char in the search string
                // then we add a % at the end of the search string
                if (!(where.Contains("%")))
                    where += "%";

                switch (filterBy)
                {
                    case "Name":
                        selection += " AND (Name LIKE '" + where + "')";
                        break;
                    case "Description":
                        selection += " AND (Description LIKE '" + where + "')";
                        break;
                    // Any filterBy other than Name or Description searches the Statement column.
                    default:
                        selection += " AND (Statement LIKE '" + where + "')";
                        break;
                }
            }

            return selection;
        }

        /// <summary>
        /// Uses the same criteria as GetListOfExportedQueries, so the count matches the rows that
        /// paging walks through.
        /// </summary>
        public static int ExportQueriesListCount(string filterBy, string where)
        {
            string sqlCommand = "SELECT count(QueryId) FROM ExportQueries WHERE 1=1";

            sqlCommand += GetExportQueriesCriteria(filterBy, where);

            DataSet ds = Database.QueryDatabase(sqlCommand, "ExportQueries");
            ds.Locale = System.Globalization.CultureInfo.CurrentCulture;

            if (ds.Tables["ExportQueries"].Rows.Count > 0)
                return int.Parse(ds.Tables["ExportQueries"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);

            return 0;
        }
    }
}
