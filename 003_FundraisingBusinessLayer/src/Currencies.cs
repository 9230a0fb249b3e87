/*
 * Fills WinForms controls with currency rows read through Database.QueryDatabase, and looks up a
 * single currency name. The two combo methods bind a ComboBox to the "Currencies" table of the
 * query result. Both list active currencies and, when a positive id is passed, that currency as
 * well, so a record whose currency has since been deactivated can still show it. The list method
 * fills a ListViewSortingEx with one item per row. The methods share no state, and each builds and
 * runs its own query.
 */
using System;
using System.Data;
using System.Globalization;
using System.Windows.Forms;

using ImbaControls;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    /// Class to provide basic interaction with <see cref="ComboBox">ComboBox</see> and <see cref="ListViewSortingEx">ListViewSortingEx</see>.
    /// </summary>
    public static class Currencies
    {
        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the list of currencies to show on a dropdown combo.
        /// </summary>
        /// <param name="comboBox"><see cref="ComboBox">ComboBox</see> to show currencies.</param>
        /// <param name="selectedId">Currency id to add to list.</param>
        /// <returns>A <see cref="ComboBox">ComboBox</see> with the descriptions of the currencies.</returns>
        public static ComboBox GetListOfCurrenciesDrop(ComboBox comboBox, int selectedId)
        {
            // A null combo is replaced by a new DropDownList box, so callers must use the returned
            // control rather than their own argument.
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            String sql = "SELECT CurrencyID, Name FROM Currencies WHERE Active = 1";

            // The OR keeps the already chosen currency in the list even if it is inactive. For
            // example, selectedId 7 gives "... WHERE Active = 1 OR CurrencyID = 7". A zero or
            // negative id adds nothing.
            if (selectedId > 0)
                sql += " OR CurrencyID = " + selectedId;

            DataSet dt = Database.QueryDatabase(sql, "Currencies");

            // Binding and selection happen between BeginUpdate and EndUpdate, so the box repaints
            // once with its final contents.
            comboBox.BeginUpdate();
            comboBox.DataSource = dt.Tables["Currencies"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "CurrencyID";

            // A positive id selects by value. Otherwise the first row is chosen, which needs the
            // query to return at least one row.
            if (selectedId > 0)
                comboBox.SelectedValue = selectedId;
            else
                comboBox.SelectedIndex = 0;

            comboBox.EndUpdate();

            return comboBox;
        }

        public static ComboBox GetListOfCurrenciesDropWithNull(ComboBox comboBox, int selectedId)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }
            
            String sql = "SELECT CurrencyID, Name FROM Currencies WHERE Active = 1";

            if (selectedId > 0)
                sql += " OR CurrencyID = " + selectedId;

            DataSet dt = Database.QueryDatabase(sql, "Currencies");
            // The placeholder row with id 0 and name "-" is added after the query, so it appears
            // last in the list and stands for no currency.
            dt.Tables["Currencies"].Rows.Add(new Object[] { "0", "-" });

            comboBox.BeginUpdate();
            comboBox.DataSource = dt.Tables["Currencies"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "CurrencyID";

            // With no positive id, SelectedValue 0 picks the "-" placeholder row added above.
            if (selectedId > 0)
                comboBox.SelectedValue = selectedId;
            else
                comboBox.SelectedValue = 0;

            comboBox.EndUpdate();

            return comboBox;
        }

        /// <summary>
        /// Returns the Name of the first matching row, or an empty string when the id matches no
        /// currency.
        /// </summary>
        public static String GetCurrencyName(int currencyId)
        {
            String sql = "SELECT Name FROM Currencies WHERE CurrencyID = " + currencyId;
            DataSet dt = Database.QueryDatabase(sql, "Currencies");

            if (dt.Tables["Currencies"].Rows.Count > 0)
                return dt.Tables["Currencies"].Rows[0]["Name"].ToString();

            return "";
        }

        //////////////////////////////////////////////////////////////////////
        /// <summary>
        /// Gets the list of currencies.
        /// </summary>
        /// <param name="listView"><see cref="ListView">ListView</see> to show currencies.</param>
        /// <param name="active"><see cref="CheckState">CheckState</see> to get in. <see cref="CheckState.Checked">Checked</see> to list active, <see cref="CheckState.Unchecked">Unchecked</see> to inactive, or <see cref="CheckState.Indeterminate">Indeterminate</see> to all.</param>
        /// <returns>A <see cref="ListViewSortingEx">ListViewSortingEx</see> filled of currencies according the state.</returns>
        public static ListViewSortingEx GetListOfCurrencies(ListViewSortingEx listView, CheckState active)
        {
            // Unlike the combo methods, a null list view is not replaced: it raises
            // InvalidCastException.
            if (listView == null)
                throw new InvalidCastException();
            
            String sql = "SELECT * FROM Currencies";

            // Checked adds Active = 1 and Unchecked adds Active = 0. Indeterminate adds no WHERE
            // clause, so every currency is listed. All three are ordered by id.
            if (active == CheckState.Checked)
                sql += " WHERE (Active = 1)";

            if (active == CheckState.Unchecked)
                sql += " WHERE (Active = 0)";

            sql += " ORDER BY CurrencyId";

            DataSet dt = Database.QueryDatabase(sql, "Currencies");
            dt.Locale = CultureInfo.CurrentCulture;

            listView.BeginUpdate();
            // Clearing first makes repeated calls replace the items instead of appending to them.
            listView.Items.Clear();

            foreach (DataRow dr in dt.Tables["Currencies"].Rows)
            {
                ListViewItem lvi;

                // A DBNull Name or Abbreviation becomes an empty string, so every item keeps its
                // columns in the order Name, Abbreviation, Active.
                if (dr["Name"] != DBNull.Value)
                    lvi = listView.Items.Add(dr["Name"].ToString());
                else
                    lvi = listView.Items.Add(String.Empty);

                if (dr["Abbreviation"] != DBNull.Value)
                    lvi.SubItems.Add(dr["Abbreviation"].ToString());
                else
                    lvi.SubItems.Add(String.Empty);

                // Active is parsed from its string form and written back as the text of true or
                // false.
                if (bool.Parse(dr["Active"].ToString()))
                    lvi.SubItems.Add(true.ToString());
                else
                    lvi.SubItems.Add(false.ToString());

                // The Tag holds the currency id as text, so a selected item can be mapped back to
                // its row.
                lvi.Tag = dr["CurrencyID"].ToString();
                lvi.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();

            return listView;
        }
    }
}
