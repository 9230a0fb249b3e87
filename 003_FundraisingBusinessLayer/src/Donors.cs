/*
 * Converts the stored codes for donor type, marital status and contact type between query strings,
 * enum values, integers and display text. It also fills WinForms list views and combo boxes,
 * either from SQL run through Database.QueryDatabase or from the in-memory collections of a Donor
 * object. The paged donor list and DonorsListCount both append the caller's WHERE fragment after
 * "WHERE 1=1", so a caller that passes both the same fragment gets a count that matches the paged
 * rows. Merging moves a donor's child rows onto the kept donor first and only then calls the
 * delete routine. That routine removes child rows, payments, pledges and recurring pledges before
 * the donor row itself.
 */
using System;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Globalization;
using System.Windows.Forms;
using Fundraising.DataLayer;
using ImbaControls;

namespace Fundraising.BusinessLayer
{
    ///<summary>
    /// Common donor methods, coded as static. 
    ///</summary>
    public static class Donors
    {
        /// <summary>
        /// Gets the type of the donor.
        /// </summary>
        /// <param name="type">The donor type number</param>
        /// <returns>Returns the DonorType Enumeration value for the input number.</returns>
        public static DonorType GetDonorType(string type)
        {
            // Each stored code string maps to one enum value. Any string other than "0" to "4",
            // including null and "5", falls to the default and yields Other.
            switch (type)
            {
                case "0":
                    return DonorType.NA;
                case "1":
                    return DonorType.Individual;
                case "2":
                    return DonorType.Corporation;
                case "3":
                    return DonorType.Organization;
                case "4":
                    return DonorType.Foundation;
                default:
                    return DonorType.Other;
            }
        }

        /// <summary>
        /// Gets the donor type value.
        /// </summary>
        /// <param name="type">The donor type.</param>
        /// <returns>Returns the donor type value number.</returns>
        public static int GetDonorType(DonorType type)
        {
            // This is the inverse of the string overload and gives the number stored for each enum
            // value. Other and any undefined enum value both give 5, and the string overload maps
            // "5" back to Other through its default branch, so a round trip stays consistent.
            switch (type)
            {
                case DonorType.NA:
                    return 0;
                case DonorType.Individual:
                    return 1;
                case DonorType.Corporation:
                    return 2;
                case DonorType.Organization:
                    return 3;
                case DonorType.Foundation:
                    return 4;
                case DonorType.Other:
                    return 5;
                default:
                    return 5;
            }
        }

        /// <summary>
        /// Gets the donor type display text.
        /// </summary>
        /// <param name="type">The donor type.</param>
        /// <returns>returns the donor type display text.</returns>
        public static string GetDonorType(int type)
        {
            // Produces the label shown in the donor list's type column. 0 shows a dash, and 5 or
            // any number outside 0 to 4, negatives included, shows "Other".
            switch (type)
            {
                case 0:
                    return "-";
                case 1:
                    return "Individual";
                case 2:
                    return "Corporation";
                case 3:
                    return "Organization";
                case 4:
                    return "Foundation";
                default:
                    return "Other";
            }
        }

        /// <summary>
        /// Gets the marital status.
        /// </summary>
        /// <param name="status">The marital status.</param>
        /// <returns>Returns the MaritalStatus Enumeration value for the input status.</returns>
        public static MaritalStatus GetMaritalSatus(string status)
        {
            // Only "0" to "3" have explicit cases. "4", null and every other string fall to the
            // default and yield Widowed.
            switch (status)
            {
                case "0":
                    return MaritalStatus.NA;
                case "1":
                    return MaritalStatus.Single;
                case "2":
                    return MaritalStatus.Married;
                case "3":
                    return MaritalStatus.Divorced;
                default:
                    return MaritalStatus.Widowed;
            }
        }

        /// <summary>
        /// Gets the marital status value number.
        /// </summary>
        /// <param name="status">The marital status.</param>
        /// <returns>Returns the marital status value for the input status.</returns>
        public static int GetMaritalSatus(MaritalStatus status)
        {
            // Widowed and any undefined enum value both give 4, which the string overload maps
            // back to Widowed.
            switch (status)
            {
                case MaritalStatus.NA:
                    return 0;
                case MaritalStatus.Single:
                    return 1;
                case MaritalStatus.Married:
                    return 2;
                case MaritalStatus.Divorced:
                    return 3;
                case MaritalStatus.Widowed:
                    return 4;
                default:
                    return 4;
            }
        }

        /// <summary>
        /// Gets the marital status display text.
        /// </summary>
        /// <param name="status">The marital status.</param>
        /// <returns>Returns the marital status name for the input status.</returns>
        public static string GetMaritalSatus(int status)
        {
            // 0 shows a dash. Any number other than 0 to 3, including 4 and negatives, shows
            // "Widowed".
            switch (status)
            {
                case 0:
                    return "-";
                case 1:
                    return "Single";
                case 2:
                    return "Married";
                case 3:
                    return "Divorced";
                default:
                    return "Widowed";
            }
        }

        /// <summary>
        /// Gets the type of the contact.
        /// </summary>
        /// <param name="contact">The contact type.</param>
        /// <returns>Returns the ContactType Enumeration value for the input contact.</returns>
        public static ContactType GetContactType(string contact)
        {
            // "0" to "2" map to the three phone kinds. "3", null and any other string yield Email.
            switch (contact)
            {
                case "0":
                    return ContactType.PhoneHome;
                case "1":
                    return ContactType.PhoneWork;
                case "2":
                    return ContactType.PhoneMobile;
                default:
                    return ContactType.Email;
            }
        }

        /// <summary>
        /// Gets the type of the contact in number value.
        /// </summary>
        /// <param name="contact">The contact type.</param>
        /// <returns>Returns the contact type value number.</returns>
        public static int GetContactType(ContactType contact)
        {
            // These numbers match the [Type] values that GetListOfDonors uses in its contact
            // subqueries: 0 home, 1 work, 2 mobile, 3 email. Undefined enum values also give 3.
            switch (contact)
            {
                case ContactType.PhoneHome:
                    return 0;
                case ContactType.PhoneWork:
                    return 1;
                case ContactType.PhoneMobile:
                    return 2;
                case ContactType.Email:
                    return 3;
                default:
                    return 3;
            }
        }

        /// <summary>
        /// Gets the type of the contact display text.
        /// </summary>
        /// <param name="contact">The contact type.</param>
        /// <returns>Returns the contact name for the input contact type.</returns>
        public static string GetContactType(int contact)
        {
            // GetListOfDonorContacts chains this with the enum overload to turn a stored enum into
            // a label. For example, PhoneWork becomes 1, and 1 becomes "Phone Work".
            switch (contact)
            {
                case 0:
                    return "Phone Home";
                case 1:
                    return "Phone Work";
                case 2:
                    return "Phone Mobile";
                default:
                    return "Email";
            }
        }

        /// <summary>
        /// Gets the list of donors.
        /// </summary>
        /// <param name="listView">The listView to populate</param>
        /// <param name="currentPage">The current page.</param>
        /// <param name="itemsPerPage">The items per page.</param>
        /// <param name="sqlQuery">The SQL query.</param>
        /// <param name="order">The orderby fieldname.</param>
        /// <param name="hebrewAvailable">if set to <c>true</c> [hebrew available].</param>
        /// <param name="hebrewFirst">if set to <c>true</c> [hebrew first].</param>
        /// <returns>Returns the listView populated with donors.</returns>
        public static ListViewSortingEx GetListOfDonors(ListViewSortingEx listView, int currentPage, int itemsPerPage, string sqlQuery, 
            string order, bool hebrewAvailable, bool hebrewFirst)
        {
            // A null list view is rejected before any query runs.
            if (listView == null)
                throw new InvalidCastException();

            // row_number numbers every matching donor in order of the chosen column. The name is
            // bracketed with each "]" doubled so it stays a single identifier, and a null order is
            // treated as empty. Each scalar subquery takes the first default address part, or the
            // first default contact of one type, so a donor without a default gets NULL there. The
            // fragment is concatenated straight after "WHERE 1=1", so it needs a leading space and
            // a connector, as in " AND Active = 1".
            string sql =
                "SELECT row_number() over (ORDER BY Donors.[" + (order ?? string.Empty).Replace("]", "]]") + "]) as rownum, Donors.*, " +
                "(SELECT TOP 1 Address FROM DonorsAddresses WHERE DonorId = Donors.DonorId AND [Default] = 1) AS Address, " +
                "(SELECT TOP 1 City FROM DonorsAddresses WHERE DonorId = Donors.DonorId AND [Default] = 1) AS City, " +
                "(SELECT TOP 1 State FROM DonorsAddresses WHERE DonorId = Donors.DonorId AND [Default] = 1) AS State, " +
                "(SELECT TOP 1 Zip FROM DonorsAddresses WHERE DonorId = Donors.DonorId AND [Default] = 1) AS Zip, " +
                "(SELECT TOP 1 Country FROM DonorsAddresses WHERE DonorId = Donors.DonorId AND [Default] = 1) AS Country, " +
                "(SELECT TOP 1 Contact FROM DonorsContacts WHERE DonorId = Donors.DonorId AND [Type] = 0 AND [Default] = 1) AS PhoneHome, " +
                "(SELECT TOP 1 Contact FROM DonorsContacts WHERE DonorId = Donors.DonorId AND [Type] = 1 AND [Default] = 1) AS PhoneWork, " +
                "(SELECT TOP 1 Contact FROM DonorsContacts WHERE DonorId = Donors.DonorId AND [Type] = 2 AND [Default] = 1) AS PhoneMobile, " +
                "(SELECT TOP 1 Contact FROM DonorsContacts WHERE DonorId = Donors.DonorId AND [Type] = 3 AND [Default] = 1) AS Email " +
                "from donors WHERE 1=1" + sqlQuery;

            // Page numbers below 1 are clamped to the first page, so the row range never starts
            // below row 1.
            if (currentPage < 1)
                currentPage = 1;

            // The inner query becomes a CTE, and only rows numbered from
            // (currentPage-1)*itemsPerPage+1 to currentPage*itemsPerPage are kept. Page 3 at 20
            // per page keeps rows 41 to 60. An itemsPerPage of 0 gives a range whose upper bound
            // lies below its lower bound, so no rows come back.
            sql = "WITH MyTable AS (" + sql + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + (((currentPage - 1) * itemsPerPage) + 1) + " AND " + (currentPage * itemsPerPage);

            // The result table is named "Donors", and the loop below looks it up by that name.
            DataSet ds = Database.QueryDatabase(sql, "Donors");
            ds.Locale = CultureInfo.CurrentCulture;
            // BeginUpdate suspends repainting until EndUpdate, so clearing and refilling many rows
            // draws only once.
            listView.BeginUpdate();
            listView.Items.Clear();

            // Change lvwDonors.Columns[x].Text for HebrewFirst view.
            SetHebrewFirst(ref listView, hebrewAvailable, hebrewFirst);

            // Each result row becomes one item. Subitems are appended in a fixed order that must
            // line up with the column indexes SetHebrewFirst relabels: 0 user id, 1-5 names, 6
            // type, 7 gender, 8 company, 9 email, 10-12 phones, 13-17 default address, 18-22 names
            // in the other language.
            foreach (DataRow dataRow in ds.Tables["Donors"].Rows )
            {
                ListViewItem lstItem;
                // The item text is the user-defined donor id, or an empty string when that column
                // is NULL.
                if (dataRow["uDonorID"] != DBNull.Value)
                    lstItem = listView.Items.Add(dataRow["uDonorID"].ToString());
                else
                    lstItem = listView.Items.Add(string.Empty);

                // With hebrewFirst set, the Hebrew name fields fill columns 1-5 and the English
                // fields are added later into columns 18-22. Otherwise the English fields come
                // first.
                if (hebrewFirst)
                {
                    if (dataRow["HdTitle"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HdTitle"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["HFirstName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HFirstName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["HMI"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HMI"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["HLastName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HLastName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["HNickName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HNickName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);
                }
                else
                {
                    if (dataRow["dTitle"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["dTitle"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["FirstName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["FirstName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["MiddleInitial"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["MiddleInitial"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["LastName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["LastName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["NickName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["NickName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);
                }

                // The stored type number is parsed and turned into its label through
                // GetDonorType(int), so 0 shows a dash and 5 shows "Other".
                lstItem.SubItems.Add(GetDonorType(int.Parse(dataRow["dType"].ToString(), CultureInfo.CurrentCulture)));

                // Gender is read as a boolean through its string form, which for a bit value is
                // "True" or "False". True displays "M" and false displays "F".
                if (bool.Parse(dataRow["Gender"].ToString()))
                    lstItem.SubItems.Add("M");
                else
                    lstItem.SubItems.Add("F");

                // Company is optional. A NULL value becomes an empty cell so the later subitems
                // keep their column positions.
                if (dataRow["Company"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["Company"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                // Home Default Contacts.
                if (dataRow["Email"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["Email"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                // The phone values come from the per-type subqueries and are NULL when the donor
                // has no default contact of that type, which leaves the cell blank.
                if (dataRow["PhoneHome"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["PhoneHome"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                if (dataRow["PhoneWork"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["PhoneWork"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                if (dataRow["PhoneMobile"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["PhoneMobile"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                // Default Address
                if (dataRow["Address"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["Address"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                // The address parts all come from subqueries with the same DonorId and [Default]
                // filter, but each one uses its own TOP 1.
                if (dataRow["City"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["City"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                if (dataRow["State"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["State"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                if (dataRow["Zip"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["Zip"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                if (dataRow["Country"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["Country"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                // English Values.
                if (hebrewFirst)
                {
                    // In Hebrew-first mode the English name fields go into columns 18-22,
                    // mirroring the swap made for columns 1-5.
                    if (dataRow["dTitle"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["dTitle"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["FirstName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["FirstName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["MiddleInitial"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["MiddleInitial"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["LastName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["LastName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["NickName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["NickName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);
                }
                else if (hebrewAvailable)
                {
                    // When Hebrew is available but not first, the Hebrew names go into columns
                    // 18-22. When neither flag is set, nothing is added past column 17, so those
                    // columns stay empty for every row.
                    if (dataRow["HdTitle"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HdTitle"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["HFirstName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HFirstName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["HMI"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HMI"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["HLastName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HLastName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);

                    if (dataRow["HNickName"] != DBNull.Value)
                        lstItem.SubItems.Add(dataRow["HNickName"].ToString());
                    else
                        lstItem.SubItems.Add(string.Empty);
                }

                // The Tag holds the internal DonorId as a string, separate from the user-defined
                // id shown as the item text. Callers can read it to find the selected donor.
                lstItem.Tag = dataRow["DonorId"].ToString();

                // Subitems take the item's font and colours, so a whole row is styled as one.
                lstItem.UseItemStyleForSubItems = true;
            }

            // Gives the list focus before repainting resumes.
            listView.Select();
            listView.EndUpdate();
            // Returns the same instance that was passed in, now filled.
            return listView;
        }

        /// <summary>
        /// Sets the hebrew first.
        /// </summary>
        /// <param name="lv">The lv.</param>
        /// <param name="hebrewAvailable">if set to <c>true</c> [hebrew available].</param>
        /// <param name="HebrewFirst">if set to <c>true</c> [hebrew first].</param>
        private static void SetHebrewFirst(ref ListViewSortingEx lv, bool hebrewAvailable, bool HebrewFirst)
        {
            // Relabels columns 1-5 and 18-22 so the headers match the data GetListOfDonors places
            // in them. The list view must already have at least 23 columns, because index 22 is
            // written directly.
            if (HebrewFirst)
            {
                // English Rows.
                lv.Columns[1].Text = "Title";
                // Hebrew text sits right-aligned in the first name block when Hebrew comes first.
                lv.Columns[1].TextAlign = HorizontalAlignment.Right;
                lv.Columns[2].Text = "Hebrew First Name";
                lv.Columns[2].TextAlign = HorizontalAlignment.Right;
                lv.Columns[3].Text = "MI";
                lv.Columns[3].TextAlign = HorizontalAlignment.Right;
                lv.Columns[4].Text = "Hebrew Last Name";
                lv.Columns[4].TextAlign = HorizontalAlignment.Right;
                lv.Columns[5].Text = "Hebrew Nickname";
                lv.Columns[5].TextAlign = HorizontalAlignment.Right;
                // Hebrew Rows.
                lv.Columns[18].Text = "Title";
                // In Hebrew-first mode the English names move to columns 18-22 and are
                // left-aligned.
                lv.Columns[18].TextAlign = HorizontalAlignment.Left;
                lv.Columns[19].Text = "First Name";
                lv.Columns[19].TextAlign = HorizontalAlignment.Left;
                lv.Columns[20].Text = "MI";
                lv.Columns[20].TextAlign = HorizontalAlignment.Left;
                lv.Columns[21].Text = "Last Name";
                lv.Columns[21].TextAlign = HorizontalAlignment.Left;
                lv.Columns[22].Text = "Nickname";
                lv.Columns[22].TextAlign = HorizontalAlignment.Left;
            }
            else
            {
                // English Rows.
                lv.Columns[1].Text = "Title";
                // English names are first by default and left-aligned in columns 1-5.
                lv.Columns[1].TextAlign = HorizontalAlignment.Left;
                lv.Columns[2].Text = "First Name";
                lv.Columns[2].TextAlign = HorizontalAlignment.Left;
                lv.Columns[3].Text = "MI";
                lv.Columns[3].TextAlign = HorizontalAlignment.Left;
                lv.Columns[4].Text = "Last Name";
                lv.Columns[4].TextAlign = HorizontalAlignment.Left;
                lv.Columns[5].Text = "Nickname";
                lv.Columns[5].TextAlign = HorizontalAlignment.Left;
                // Hebrew Rows.
                if (hebrewAvailable)
                {
                    // These headers are set only when Hebrew is available. Without it, columns
                    // 18-22 keep whatever headers they already had, matching the rows, which add
                    // nothing past column 17.
                    lv.Columns[18].Text = "Title";
                    lv.Columns[18].TextAlign = HorizontalAlignment.Right;
                    lv.Columns[19].Text = "Hebrew First Name";
                    lv.Columns[19].TextAlign = HorizontalAlignment.Right;
                    lv.Columns[20].Text = "MI";
                    lv.Columns[20].TextAlign = HorizontalAlignment.Right;
                    lv.Columns[21].Text = "Hebrew Last Name";
                    lv.Columns[21].TextAlign = HorizontalAlignment.Right;
                    lv.Columns[22].Text = "Hebrew Nickname";
                    lv.Columns[22].TextAlign = HorizontalAlignment.Right;
                }
            }
        }

        /// <summary>
        /// Gets the number of donors listed.
        /// </summary>
        /// <param name="sqlQuery">The SQL query.</param>
        /// <returns>Returns the number of donors listed.</returns>
        public static int DonorsListCount(string sqlQuery)
        {
            // Uses the same "WHERE 1=1" plus fragment scheme as GetListOfDonors, so the same
            // fragment gives the total for paging. For example, 45 donors at 20 per page need 3
            // pages.
            string sql = "SELECT COUNT(DonorId) FROM Donors WHERE 1=1" + sqlQuery;
            DataSet ds = Database.QueryDatabase(sql, "Donors");

            // COUNT returns a single row. The guard returns 0 if the table comes back without
            // rows.
            if (ds.Tables["Donors"].Rows.Count > 0)
                return int.Parse(ds.Tables["Donors"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);

            return 0;
        }

        /// <summary>
        /// Gets the list of donors drop.
        /// </summary>
        /// <param name="comboBox">The combo box.</param>
        /// <param name="selectedId">The selected id.</param>
        /// <returns>Returns a combobox with donors as items.</returns>
        public static ComboBox GetListOfDonorsDrop(ComboBox comboBox, int selectedId)
        {
            // When no combo box is supplied, a new editable drop-down is created and returned.
            if (comboBox == null)
            {
                comboBox = new ComboBox {DropDownStyle = ComboBoxStyle.DropDown};
            }

            // Lists active donors with a "first last" display name. In SQL Server's default null
            // handling, a NULL in either part leaves Name NULL.
            string sql = "SELECT DonorId, FirstName + ' ' + LastName as Name FROM Donors WHERE Active = 1";

            if (selectedId > 0)
            {
                // A positive selectedId also pulls in that donor even when inactive, so an
                // existing selection still appears in the list.
                sql += " OR DonorID=" + selectedId;
            }

            DataSet ds = Database.QueryDatabase(sql, "Donors");
            // Appends a placeholder row with id 0 and text "-". Because it is added after the
            // query, it ends up last in the bound table.
            ds.Tables["Donors"].Rows.Add(new[] { "0", "-" });

            comboBox.BeginUpdate();
            // Binding to the table means the combo items are the table rows, and selection works
            // through ValueMember.
            comboBox.DataSource = ds.Tables["Donors"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "DonorID";

            // Selects the requested donor, or the "-" placeholder when no positive id was given.
            if (selectedId > 0)
                comboBox.SelectedValue = selectedId;
            else
                comboBox.SelectedValue = 0;

            comboBox.EndUpdate();
            return comboBox;
        }

        /// <summary>
        /// Uniques the UDonorId.
        /// </summary>
        /// <param name="userDefinedDonorId">The user defined donor id.</param>
        /// <param name="donorId">The donor id.</param>
        /// <returns>Returns true if the user id does not exist on the database.</returns>
        public static bool UniqueUDonorId(string userDefinedDonorId, int donorId)
        {
            // A null user-defined id counts as unique, so donors without one never conflict.
            if (userDefinedDonorId == null)
            {
                return true;
            }
            
            // An empty id is likewise treated as unique.
            if (userDefinedDonorId.Length == 0)
            {
                return true;
            }

            // Single quotes in the id are doubled so the value stays one string literal.
            string sql = "SELECT DonorID FROM Donors WHERE uDonorID = '" + userDefinedDonorId.Replace("'", "''") + "'";

            // When checking an existing donor (positive id), its own row is excluded so keeping
            // its current id is not reported as a clash. A new donor passes 0 and is checked
            // against all rows.
            if (donorId > 0)
                sql += " AND NOT (DonorID = " + donorId + ")";

            DataSet ds = Database.QueryDatabase(sql, "Donors");
            ds.Locale = System.Globalization.CultureInfo.CurrentCulture;

            // Any other row with the same id means the id is already taken.
            if (ds.Tables["Donors"].Rows.Count > 0)
                return false;
            return true;
        }

        /// <summary>
        /// Donor ID (Int) from the user defined DonorID (String).
        /// </summary>
        /// <param name="userDefinedDonorId">The user defined donor id.</param>
        /// <returns>Returns the donor's integer identification number.</returns>
        public static int DonorIdFromUDonorId(string userDefinedDonorId)
        {
            // First looks for an exact match on the stored user-defined id. A null argument is
            // treated as empty for this query.
            string sql = "SELECT DonorID FROM Donors WHERE uDonorID = '" + (userDefinedDonorId ?? string.Empty).Replace("'", "''") + "'";
            DataSet ds = Database.QueryDatabase(sql, "Donors");
            ds.Locale = System.Globalization.CultureInfo.CurrentCulture;

            int donorId;

            // Exactly one match returns its DonorId. No match or several matches fall through to
            // decoding organization-prefixed ids.
            if (ds.Tables["Donors"].Rows.Count == 1)
                return int.Parse(ds.Tables["Donors"].Rows[0]["DonorID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);

            // Only active organizations are tried. Each has a prefix and an AddNumber offset, the
            // same pair GetListOfIdsByOrganization uses to build ids.
            ds = Database.QueryDatabase("SELECT Prefix, AddNumber FROM Organizations WHERE Active = 1", "Organizations");
            
            foreach (DataRow dataRow in ds.Tables["Organizations"].Rows )
            {
                string prefix = dataRow["Prefix"].ToString();

                // The length check keeps Substring within bounds. The prefix is compared after
                // upper-casing both sides, so letter case does not matter.
                if (userDefinedDonorId.Length >= prefix.Length && userDefinedDonorId.Substring(0, prefix.Length).ToUpper() == prefix.ToUpper())
                {
                    // For prefix "AB" with AddNumber 1000, the input "ab1042" leaves "1042". That
                    // becomes 1042 - 1000 = 42, and donor 42 is then looked up.
                    string num = userDefinedDonorId.Remove(0, prefix.Length);
                    
                    // Only a remainder that General.IsNumeric accepts is parsed and decoded.
                    if (General.IsNumeric(num))
                    {
                        donorId = int.Parse(num, System.Globalization.CultureInfo.CurrentCulture);
                        donorId = donorId - int.Parse(dataRow["AddNumber"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                        
                        // Confirms that the decoded id belongs to an existing donor before
                        // returning it.
                        DataSet ds2 = Database.QueryDatabase("SELECT DonorID FROM Donors WHERE DonorID = " + donorId, "Donors");
                        ds2.Locale = System.Globalization.CultureInfo.CurrentCulture;

                        // The first organization whose decoding hits an existing donor wins, and
                        // later organizations are not tried.
                        if (ds2.Tables["Donors"].Rows.Count == 1)
                        {
                            return int.Parse(ds2.Tables["Donors"].Rows[0]["DonorID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                        }
                            
                    }
                }
            }
            // Returns 0 when nothing matches, the same value the drop-down lists use for their "-"
            // placeholder.
            return 0;
        }


        /// <summary>
        /// Donorses the duplicates.
        /// </summary>
        /// <param name="orderColumns">The order columns.</param>
        /// <param name="searchDeleted">if set to <c>true</c> [search deleted].</param>
        /// <param name="listDonors">if set to <c>true</c> [list donors].</param>
        /// <returns>Returns a dataSet containing DonorDuplicates.</returns>
        public static DataSet DonorsDuplicates(ListView.ListViewItemCollection orderColumns, bool searchDeleted, bool listDonors)
        {
            // This initial DataSet is replaced by the query result before being returned.
            DataSet ds = new DataSet {Locale = System.Globalization.CultureInfo.CurrentCulture};

            // Unless searchDeleted is set, only active donors are returned.
            string sql = "SELECT * FROM Donors WHERE 1=1";

            if (!searchDeleted)
            {
                sql += " AND Active = 1";
            }
                
            sql += " ORDER BY ";

            // Each item's Text is appended as an ORDER BY column followed by a comma, so rows
            // sharing values in those columns end up next to each other.
            foreach (ListViewItem lvItem in orderColumns )
            {
                sql = sql + " " + lvItem.Text + ",";
            }

            // Drops the final character, which is the comma after the last column. The collection
            // therefore needs at least one item for the ORDER BY to be complete.
            sql = sql.Remove(sql.Length - 1, 1);
            // The result comes back in a table named "DonorDuplicates".
            ds = Database.QueryDatabase(sql, "DonorDuplicates");

            return ds;
        }

        /// <summary>
        /// Merges the donors.
        /// </summary>
        /// <param name="donorIdToDelete">The donor id to delete.</param>
        /// <param name="donorIdToRemain">The donor id to remain.</param>
        /// <returns>Returns true if donors were merged.</returns>
        public static bool MergeDonors(int donorIdToDelete, int donorIdToRemain)
        {
        	// Every child table's rows are repointed to the kept donor before the delete runs. The
        	// delete then finds no addresses, contacts, tenders, payments or pledges left under
        	// the old id, so all of that history stays with the kept donor. The updates run as
        	// separate commands, one table at a time.
        	Database.ExecuteCommand("UPDATE DonorsAddresses SET DonorID = " + donorIdToRemain + " WHERE DonorID = " + donorIdToDelete);
            Database.ExecuteCommand("UPDATE DonorsContacts SET DonorID = " + donorIdToRemain + " WHERE DonorID = " + donorIdToDelete);
            Database.ExecuteCommand("UPDATE DonorsOrganizationDetails SET DonorID = " + donorIdToRemain + " WHERE DonorID = " + donorIdToDelete);
            Database.ExecuteCommand("UPDATE DonorsTendersCreditCards SET DonorID = " + donorIdToRemain + " WHERE DonorID = " + donorIdToDelete);
            Database.ExecuteCommand("UPDATE DonorsTendersChecks SET DonorID = " + donorIdToRemain + " WHERE DonorID = " + donorIdToDelete);
            Database.ExecuteCommand("UPDATE Payments SET DonorID = " + donorIdToRemain + " WHERE DonorID = " + donorIdToDelete);
            Database.ExecuteCommand("UPDATE Pledges SET DonorID = " + donorIdToRemain + " WHERE DonorID = " + donorIdToDelete);
            Database.ExecuteCommand("UPDATE PledgesRecurring SET DonorID = " + donorIdToRemain + " WHERE DonorID = " + donorIdToDelete);
            // DeleteDonorFromDatabase returns true whenever it completes, so a merge that reaches
            // this point reports true.
            if (DeleteDonorFromDatabase(donorIdToDelete))
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Deletes the donor.
        /// </summary>
        /// <param name="donorId">The donor id.</param>
        /// <returns>Returns true if donor was deleted.</returns>
        public static bool DeleteDonorFromDatabase(int donorId)
        {
            // Address, contact, organization-detail and tender rows are removed with plain DELETE
            // statements keyed on DonorID.
            Database.ExecuteCommand("DELETE FROM DonorsAddresses WHERE DonorID = " + donorId);
            Database.ExecuteCommand("DELETE FROM DonorsContacts WHERE DonorID = " + donorId);
            Database.ExecuteCommand("DELETE FROM DonorsOrganizationDetails WHERE DonorID = " + donorId);
            Database.ExecuteCommand("DELETE FROM DonorsTendersCreditCards WHERE DonorID = " + donorId);
            Database.ExecuteCommand("DELETE FROM DonorsTendersChecks WHERE DonorID = " + donorId);
            
            // This empty DataSet is overwritten by each of the three queries below.
            DataSet ds = new DataSet {Locale = System.Globalization.CultureInfo.CurrentCulture};

            // Payments are removed one id at a time through Payments.DeletePaymentFromDatabase
            // rather than with a single DELETE.
            ds = Database.QueryDatabase("SELECT PaymentID FROM Payments WHERE DonorID = " + donorId, "Payments");
            
                foreach (DataRow dataRow in ds.Tables["Payments"].Rows )
                {
                    Payments.DeletePaymentFromDatabase(int.Parse(dataRow["PaymentID"].ToString(), CultureInfo.CurrentCulture));
                }
            
            // Pledges are removed the same way, each through Pledges.DeletePledgeFromDatabase.
            ds = Database.QueryDatabase("SELECT PledgeID FROM Pledges WHERE DonorID = " + donorId, "Pledges");
            
                foreach (DataRow dataRow in ds.Tables["Pledges"].Rows)
                {
                    Pledges.DeletePledgeFromDatabase(int.Parse(dataRow["PledgeID"].ToString(), CultureInfo.CurrentCulture));
                }
            
            // Recurring pledges are removed each through
            // PledgesRecurring.DeleteRecurringPledgeFromDatabase.
            ds = Database.QueryDatabase("SELECT PledgeRecurringID FROM PledgesRecurring WHERE DonorID = " + donorId, "PledgesRecurring");
            
                foreach (DataRow dataRow in ds.Tables["PledgesRecurring"].Rows)
                {
                    PledgesRecurring.DeleteRecurringPledgeFromDatabase(int.Parse(dataRow["PledgeRecurringID"].ToString(), CultureInfo.CurrentCulture));
                }
                        
            // The donor row goes last, after every table shown here that references its id has
            // been cleared.
            Database.ExecuteCommand("DELETE FROM Donors WHERE DonorID = " + donorId);
            
            // No exception is caught in this method, so any failure from a Database call
            // propagates, and otherwise the result is true.
            return true;
        }

        /// <summary>
        /// Makes the donor inactive.
        /// </summary>
        /// <param name="donorId">The donor id.</param>
        /// <returns>Returns true if the donor was made inactive.</returns>
        public static bool MakeDonorInactive(int donorId)
        {
            // Marks the donor inactive but keeps all its data. GetListOfDonorsDrop shows only
            // active donors, and DonorsDuplicates does too unless searchDeleted is set. Returns
            // true whenever the command completes.
            Database.ExecuteCommand("UPDATE Donors SET Active = 0 WHERE DonorID = " + donorId);
            return true;
        }

        /// <summary>
        /// Gets the list of donor tenders credit cards.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="donor">The donor.</param>
        /// <returns>Returns a list of donor tenders credit cards.</returns>
        public static ListViewSortingEx GetListOfDonorTendersCreditCards(ListViewSortingEx listView, Donor donor)
        {
            // Both the list view and the donor are required, and either one being null is rejected
            // before anything is cleared.
            if (listView == null)
                throw new InvalidCastException();

            if (donor == null)
                throw new InvalidCastException();

            listView.BeginUpdate();
            listView.Items.Clear();
            // Rows come from the donor's in-memory TendersCreditCards collection, with no query.
            foreach (DonorTenderCreditCard donorTenderCreditCard in donor.TendersCreditCards)
            {
                ListViewItem lstItem;
                lstItem = listView.Items.Add(donorTenderCreditCard.CreditCardType);
                lstItem.SubItems.Add(donorTenderCreditCard.CardNumber);

                // Single-digit months are zero-padded, so month 3 shows as "03/" followed by the
                // stored year. Months 10 to 12 print as they are.
                if (donorTenderCreditCard.ExpirationDateMonth < 10)
                    lstItem.SubItems.Add("0" + donorTenderCreditCard.ExpirationDateMonth.ToString(System.Globalization.CultureInfo.CurrentCulture) + "/" + donorTenderCreditCard.ExpirationDateYear.ToString(System.Globalization.CultureInfo.CurrentCulture));
                else
                    lstItem.SubItems.Add(donorTenderCreditCard.ExpirationDateMonth.ToString(System.Globalization.CultureInfo.CurrentCulture) + "/" + donorTenderCreditCard.ExpirationDateYear.ToString(System.Globalization.CultureInfo.CurrentCulture));

                // Cvv is formatted with the current culture.
                lstItem.SubItems.Add(donorTenderCreditCard.Cvv.ToString(System.Globalization.CultureInfo.CurrentCulture));
                lstItem.SubItems.Add(donorTenderCreditCard.CardholderName);
                lstItem.SubItems.Add(donorTenderCreditCard.Address);
                lstItem.SubItems.Add(donorTenderCreditCard.City);
                lstItem.SubItems.Add(donorTenderCreditCard.State);
                lstItem.SubItems.Add(donorTenderCreditCard.Zip);
                lstItem.SubItems.Add(donorTenderCreditCard.Country);
                lstItem.SubItems.Add(donorTenderCreditCard.Phone);
                lstItem.SubItems.Add(donorTenderCreditCard.Email);
                // The Tag holds the tender's id so the selected row can be mapped back to its
                // record.
                lstItem.Tag = donorTenderCreditCard.DonorTenderCreditCardId;
            }
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of donor tenders checks.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="donor">The donor.</param>
        /// <returns>Returns a list of donor tenders checks.</returns>
        public static ListViewSortingEx GetListOfDonorTendersChecks(ListViewSortingEx listView, Donor donor)
        {
            if (listView == null)
                throw new InvalidCastException();

            if (donor == null)
                throw new InvalidCastException();

            listView.BeginUpdate();
            listView.Items.Clear();
            // Rows come from the donor's in-memory TendersChecks collection.
            foreach (DonorTenderCheck donorTenderCheck in donor.TendersChecks)
            {
                ListViewItem lstItem;
                lstItem = listView.Items.Add(donorTenderCheck.Number);
                lstItem.SubItems.Add(donorTenderCheck.Value.ToString(System.Globalization.CultureInfo.CurrentCulture));
                // The currency column shows a name looked up from the check's CurrencyId through
                // Currencies.GetCurrencyName.
                lstItem.SubItems.Add(Currencies.GetCurrencyName(donorTenderCheck.CurrencyId));
                // In this custom format "/" is the date separator placeholder, so the current
                // culture's separator is printed in its place.
                lstItem.SubItems.Add(donorTenderCheck.Date.ToString("yyyy/MM/dd", System.Globalization.DateTimeFormatInfo.CurrentInfo));
                lstItem.SubItems.Add(donorTenderCheck.AccountholderName);
                lstItem.SubItems.Add(donorTenderCheck.Address);
                lstItem.SubItems.Add(donorTenderCheck.City);
                lstItem.SubItems.Add(donorTenderCheck.State);
                lstItem.SubItems.Add(donorTenderCheck.Zip);
                lstItem.SubItems.Add(donorTenderCheck.Country);
                lstItem.SubItems.Add(donorTenderCheck.Phone);
                lstItem.SubItems.Add(donorTenderCheck.Email);
                // The Tag holds the check tender's id.
                lstItem.Tag = donorTenderCheck.DonorTenderCheckId;
            }
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of tenders for donor.
        /// </summary>
        /// <param name="comboBox">The combo box.</param>
        /// <param name="donorId">The donor id.</param>
        /// <param name="paymentType">Type of the payment.</param>
        /// <param name="selectedId">The selected id.</param>
        /// <returns>Returns a combo with tenders selected.</returns>
        public static ComboBox GetListOfTendersForDonor(ComboBox comboBox, int donorId, PaymentType paymentType, int selectedId)
        {
            // When no combo box is supplied, a new editable drop-down is created.
            if (comboBox == null)
            {
                comboBox = new ComboBox { DropDownStyle = ComboBoxStyle.DropDown };
            }

            // Cash and Other payments have no stored tenders, so the combo is returned without
            // binding any rows.
            if (paymentType == PaymentType.Cash || paymentType == PaymentType.Other)
                return comboBox;

            comboBox.BeginUpdate();
            string sql;

            // Check payments list stored checks. Every other payment type lists stored credit
            // cards.
            if (paymentType == PaymentType.Check)
            {
                // Each check shows as its value cast to text, a dash, and the currency name. The
                // inner join leaves out checks whose CurrencyID has no Currencies row.
                sql = "SELECT DonorTenderCheckID as ID, cast([Value] as nvarchar) + ' - ' + Currencies.Name as Name FROM DonorsTendersChecks INNER JOIN Currencies ON Currencies.CurrencyID = DonorsTendersChecks.CurrencyID WHERE DonorID = " + donorId;

                if (selectedId > 0)
                {
                    // The OR keeps the currently selected check in the list even when it does not
                    // match the DonorID filter.
                    sql += " OR DonorTenderCheckID = " + selectedId;
                }
            }
            else
            {
                // Each card shows as its number followed by its type.
                sql = "SELECT DonorTenderCreditCardID as ID, CardNumber + ' ' + CreditCardType as Name FROM DonorsTendersCreditCards WHERE DonorID = " + donorId;

                if (selectedId > 0)
                {
                    // As with checks, the selected card is kept in the list through the OR.
                    sql += " OR DonorTenderCreditCardID = " + selectedId;
                }
            }
                
            DataSet ds = Database.QueryDatabase(sql, "Tenders");
            // Appends the id 0 "-" placeholder after the query rows.
            ds.Tables["Tenders"].Rows.Add(new[] { "0", "-" });

            comboBox.DataSource = ds.Tables["Tenders"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "ID";

            // Selects the given tender, or the placeholder when no positive id was given.
            if (selectedId > 0)
                comboBox.SelectedValue = selectedId;
            else
                comboBox.SelectedValue = 0;

            comboBox.EndUpdate();
            return comboBox;
        }

        /// <summary>
        /// Gets the list of donor addresses.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="donor">The donor.</param>
        /// <returns>Returns a list of donor addresses.</returns>
        public static ListViewSortingEx GetListOfDonorAddresses(ListViewSortingEx listView, Donor donor)
        {
            if (listView == null)
                throw new InvalidCastException();

            if (donor == null)
                throw new InvalidCastException();

            listView.BeginUpdate();
            listView.Items.Clear();
            foreach (DonorAddress donorAddress in donor.Addresses)
            {
                ListViewItem lstItem;

                // Default entries show "True" in the first column, and all others leave it blank.
                if (donorAddress.Dflt)
                    lstItem = listView.Items.Add(donorAddress.Dflt.ToString());
                else
                    lstItem = listView.Items.Add(string.Empty);

                lstItem.SubItems.Add(donorAddress.Address);
                lstItem.SubItems.Add(donorAddress.City);
                lstItem.SubItems.Add(donorAddress.State);
                lstItem.SubItems.Add(donorAddress.Zip);
                lstItem.SubItems.Add(donorAddress.Country);
                lstItem.SubItems.Add(donorAddress.Details);
                // The Tag holds the address id.
                lstItem.Tag = donorAddress.DonorAddressId;
            }
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of donor contacts.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="donor">The donor.</param>
        /// <returns>Returns a list of donor contacts.</returns>
        public static ListViewSortingEx GetListOfDonorContacts(ListViewSortingEx listView, Donor donor)
        {
            if (listView == null)
                throw new InvalidCastException();

            if (donor == null)
                throw new InvalidCastException();

            listView.BeginUpdate();
            listView.Items.Clear();
            foreach (DonorContact donorContact in donor.Contacts)
            {
                ListViewItem lstItem;

                // Default contacts show "True" in the first column, and all others leave it blank.
                if (donorContact.Dflt)
                    lstItem = listView.Items.Add(donorContact.Dflt.ToString());
                else
                    lstItem = listView.Items.Add(string.Empty);

                // The enum is first converted to its stored number and then to a label, for
                // example PhoneMobile to 2 to "Phone Mobile".
                lstItem.SubItems.Add(GetContactType(GetContactType(donorContact.Type)));
                lstItem.SubItems.Add(donorContact.Contact);
                lstItem.SubItems.Add(donorContact.Details);
                // The Tag holds the contact id.
                lstItem.Tag = donorContact.DonorContactId;
            }
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of donor occasions.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="donor">The donor.</param>
        /// <returns>Returns a list of donor occasions.</returns>
        public static ListViewSortingEx GetListOfDonorOccasions(ListViewSortingEx listView, Donor donor)
        {
            if (listView == null)
                throw new InvalidCastException();

            if (donor == null)
                throw new InvalidCastException();

            listView.BeginUpdate();
            listView.Items.Clear();
            // Rows come from the donor's in-memory Occasions collection.
            foreach (DonorOccasion donorOccasion in donor.Occasions)
            {
                ListViewItem lstItem;
                lstItem = listView.Items.Add(donorOccasion.Name);
                // The occasion date is formatted with the current culture's default pattern.
                lstItem.SubItems.Add(donorOccasion.Date.ToString(System.Globalization.CultureInfo.CurrentCulture));
                lstItem.SubItems.Add(donorOccasion.Type.ToString(System.Globalization.CultureInfo.CurrentCulture));
                lstItem.SubItems.Add(donorOccasion.Description.ToString(System.Globalization.CultureInfo.CurrentCulture));
                lstItem.SubItems.Add(donorOccasion.Description.ToString(System.Globalization.CultureInfo.CurrentCulture));
                // The Tag holds the occasion id.
                lstItem.Tag = donorOccasion.DonorOccasionId;
            }
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of donor groups.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="showActive">if set to <c>true</c> [show active].</param>
        /// <returns>Returns a list of donor groups.</returns>
        public static ListViewSortingEx GetListOfDonorGroups(ListViewSortingEx listView, CheckState showActive)
        {
            if (listView == null)
                throw new InvalidCastException();

            // Checked lists only active groups and Unchecked lists only inactive ones.
            // Indeterminate adds no filter and lists every group.
            string sql = "SELECT * FROM DonorsGroups";

            if (showActive == CheckState.Checked)
            {
                sql += " WHERE Active = 1";
            }
                
            if (showActive == CheckState.Unchecked)
            {
                sql += " WHERE Active = 0";
            }

            DataSet ds = Database.QueryDatabase(sql, "DonorsGroups");
            ds.Locale = System.Globalization.CultureInfo.CurrentCulture;
            listView.BeginUpdate();
            listView.Items.Clear();

            foreach (DataRow dataRow in ds.Tables["DonorsGroups"].Rows)
            {
                ListViewItem lstItem;
                lstItem = listView.Items.Add(dataRow["Name"].ToString());
                // A NULL description becomes an empty cell.
                if (dataRow["Description"] != DBNull.Value)
                    lstItem.SubItems.Add(dataRow["Description"].ToString());
                else
                    lstItem.SubItems.Add(string.Empty);

                // The Active flag is parsed from its string form and shown as "True" or "False".
                if (bool.Parse(dataRow["Active"].ToString()))
                    lstItem.SubItems.Add(true.ToString());
                else
                    lstItem.SubItems.Add(false.ToString());

                // The Tag holds the group id as a string.
                lstItem.Tag = dataRow["DonorGroupID"].ToString();

                lstItem.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of ids by organization.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="donor">The donor.</param>
        /// <returns>Returns a list of ids by organization.</returns>
        public static ListViewSortingEx GetListOfIdsByOrganization(ListViewSortingEx listView, Donor donor)
        {
            if (listView == null)
                throw new InvalidCastException();

            if (donor == null)
                throw new InvalidCastException();

            listView.BeginUpdate();
            listView.Items.Clear();

            // This lists every organization, inactive ones included, while DonorIdFromUDonorId
            // decodes only ids built from active organizations.
            DataSet ds = Database.QueryDatabase("SELECT Name, AddNumber, Prefix FROM Organizations", "Organizations");
            ds.Locale = System.Globalization.CultureInfo.CurrentCulture;
            foreach (DataRow dataRow in ds.Tables["Organizations"].Rows)
            {
                ListViewItem lstItem;
                lstItem = listView.Items.Add(dataRow["Name"].ToString());
                // The displayed id is the prefix followed by DonorId plus AddNumber. For donor 42
                // with prefix "AB" and AddNumber 1000 this gives "AB1042", which
                // DonorIdFromUDonorId turns back into 42.
                var num = int.Parse(dataRow["AddNumber"].ToString(), System.Globalization.CultureInfo.CurrentCulture) + donor.DonorId;
                lstItem.SubItems.Add(dataRow["Prefix"].ToString() + num);
            }
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of list ids.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="donor">The donor.</param>
        /// <returns>Returns a list of ids used on the program's lists.</returns>
        public static ListViewSortingEx GetListOfListIds(ListViewSortingEx listView, Donor donor)
        {
            if (listView == null)
                throw new InvalidCastException();

            if (donor == null)
                throw new InvalidCastException();

            listView.BeginUpdate();
            listView.Items.Clear();
            // Rows come from the donor's in-memory ListIds collection, one item per list id.
            foreach (DonorListId donorListId in donor.ListIds)
            {
                ListViewItem lstItem;
 
                lstItem = listView.Items.Add(donorListId.ListId);
                // The Tag holds the record id of the list-id entry.
                lstItem.Tag = donorListId.DonorListIdId;
            }
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of donor titles.
        /// </summary>
        /// <param name="listView">The list view.</param>
        /// <param name="showEnglish">if set to <c>true</c> [show english].</param>
        /// <returns>Returns a list of donor titles.</returns>
        public static ListViewSortingEx GetListOfDonorTitles(ListViewSortingEx listView, CheckState showEnglish)
        {
            if (listView == null)
                throw new InvalidCastException();

            // Checked keeps only English titles (Hebrew = 0) and Unchecked keeps only Hebrew
            // titles (Hebrew = 1). Indeterminate adds no filter and lists both.
            string sql = "SELECT * FROM DonorsTitles";

            if (showEnglish == CheckState.Checked)
            {
                sql += " WHERE Hebrew = 0";
            }
                
            if (showEnglish == CheckState.Unchecked)
            {
                sql += " WHERE Hebrew = 1";
            }

            DataSet ds = Database.QueryDatabase(sql, "DonorsTitles");
            ds.Locale = System.Globalization.CultureInfo.CurrentCulture;
            listView.BeginUpdate();
            listView.Items.Clear();

            foreach (DataRow dataRow in ds.Tables["DonorsTitles"].Rows)
            {
                ListViewItem lstItem;
                // A row's Hebrew flag decides which column supplies the item text, HebrewTitle or
                // Title.
                if (bool.Parse(dataRow["Hebrew"].ToString()))
                {
                    // DBNull.Value.ToString() yields an empty string, so a NULL title shows as a
                    // blank item.
                    if (dataRow["HebrewTitle"] != null)
                        lstItem = listView.Items.Add(dataRow["HebrewTitle"].ToString());
                    else
                        lstItem = listView.Items.Add("");
                }
                else
                {
                    if (dataRow["Title"] != null)
                        lstItem = listView.Items.Add(dataRow["Title"].ToString());
                    else
                        lstItem = listView.Items.Add("");
                }
                // The description fills the second column, and a NULL shows blank for the same
                // reason.
                if (dataRow["Description"] != null)
                    lstItem.SubItems.Add(dataRow["Description"].ToString());
                else
                    lstItem.SubItems.Add("");

                // The Tag holds the title id as a string.
                lstItem.Tag = dataRow["TitleID"].ToString();

                lstItem.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the list of donor titles drop.
        /// </summary>
        /// <param name="comboBox">The combo box.</param>
        /// <param name="englishTitles">if set to <c>true</c> [english titles].</param>
        /// <returns>Returns a combo with donor titles either in english or hebrew.</returns>
        public static ComboBox GetListOfDonorTitlesDrop(ComboBox comboBox, bool englishTitles)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox { DropDownStyle = ComboBoxStyle.DropDown };
            }

            // The englishTitles flag picks Hebrew = 0 or Hebrew = 1, so the list never mixes the
            // two kinds.
            string sql = "SELECT TitleID, Title, HebrewTitle FROM DonorsTitles WHERE Hebrew = ";

            if (englishTitles)
                sql += "0";
            else
                sql += "1";

            DataSet ds = Database.QueryDatabase(sql, "DonorsTitles");

            // Two placeholder rows with TitleID 0 are appended after the query rows, one showing
            // "-" and one showing an empty string, in both the Title and HebrewTitle columns.
            ds.Tables["DonorsTitles"].Rows.Add(new [] {"0", "-", "-"});
            ds.Tables["DonorsTitles"].Rows.Add(new[] { "0", "", "" });

            comboBox.BeginUpdate();
            comboBox.DataSource = ds.Tables["DonorsTitles"];

            // The display column matches the kind of title queried, either Title or HebrewTitle.
            if (englishTitles)
                comboBox.DisplayMember = "Title";
            else
                comboBox.DisplayMember = "HebrewTitle";

            // The value is the title id, so a placeholder selection reads as 0.
            comboBox.ValueMember = "TitleID";

            comboBox.EndUpdate();
            return comboBox;
        }
    }
}
