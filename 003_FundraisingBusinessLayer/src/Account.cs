namespace Fundraising.BusinessLayer
{
    using System;
    using System.Windows.Forms;
    using System.Data;
    using System.Globalization;

    using Fundraising.DataLayer;

    using ImbaControls;

    /// <summary>
    /// Static helpers for account types and for filling account lists in the UI.
    /// </summary>
    public static class Accounts
    {
        /// <summary>
        /// Gets the property of an account.
        /// </summary>
        /// <param name="value"> Account value.</param>
        /// <returns>A value from the enum AccoutType </returns>
        public static AccoutType GetAccountType(string value)
        {
            // Both the stored numeric code and the display name map to the same type, so one
            // helper serves rows read from the database and "type" filter text from the UI.
            switch (value)
            {
                case "0" :
                case "Bank": return AccoutType.Bank;
                case "1" :
                case "Cash": return AccoutType.Cash;
                case "2" :
                case "Income": return AccoutType.Income;
                case "3" :
                case "Expense": return AccoutType.Expense;
                // Anything unrecognised, including null or an empty string, becomes Other.
                default: return AccoutType.Other;
            }
        }

        /// <summary>
        /// Gets the property of an account
        /// </summary>
        /// <param name="value">The AccountTypeValue</param>
        /// <returns>An integer</returns>
        public static int GetAccountType(AccoutType value)
        {
            switch (value)
            {
                case AccoutType.Bank: return 0;
                case AccoutType.Cash: return 1;
                case AccoutType.Income: return 2;
                case AccoutType.Expense: return 3;
                // Other and any unknown value are stored as 4, which GetAccountType(string) does
                // not list, so 4 reads back as Other only through its default branch.
                default: return 4;
            }
        }
        
        /// <summary>
        /// gets the Account TYpe. Returns a string.
        /// </summary>
        /// <param name="value">the account type value</param>
        /// <returns>A string </returns>
        public static string GetAccountType(int value)
        {
            switch (value)
            {
                case 0: return "Bank";
                case 1: return "Cash";
                case 2: return "Income";
                case 3: return "Expense";
                // The codes 0 to 3 match the string overload, so
                // GetAccountType(GetAccountType(name)) turns a display name into its stored code.
                default: return "Other";
            }
        }
        
        /// <summary>
        /// Gets the list of accounts and populate  combo box to choose account, list of account when expanding the combobox.
        /// </summary>
        /// <param name="comboBox">the combo box control to display list of accounts.</param>
        /// <param name="selectedId">the account id to compare to in order to view the list of accounts in the combobox.</param>
        /// <returns> ComboBox. retun a combobox control</returns>
        public static ComboBox GetListOfAccountsDrop(ComboBox comboBox, int selectedId)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            // Only active accounts are listed, plus the selected one even when it is inactive, so
            // a record tied to a deactivated account still shows its current choice.
            string query = "SELECT AccountID, Name FROM Accounts WHERE Active = 1";
            if (selectedId > 0)
            {
                query += " OR AccountID=" + selectedId;
            }

            DataSet ds = Database.QueryDatabase(query, "Accounts");

            // BeginUpdate and EndUpdate bracket the rebinding so the control redraws once.
            comboBox.BeginUpdate();
            comboBox.DataSource = ds.Tables["Accounts"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "AccountID";

            if (selectedId > 0)
            {
                comboBox.SelectedValue = selectedId;
            }
            else
            {
                // SelectedIndex 0 throws ArgumentOutOfRangeException when no active account exists
                // and nothing is selected.
                comboBox.SelectedIndex = 0;
            }

            comboBox.EndUpdate();

            return comboBox;
        }

        /// <summary>
        /// Gets the list of accounts and populate  combo box to choose account with NULL value(nothing), list of account when expanding the combobox.
        /// </summary>
        /// <param name="comboBox">the combo box control to display list of accounts with null value.</param>
        /// <param name="selectedId">the account id to compare to in order to view the list of accounts in the combobox.</param>
        /// <returns>ComboBox. retun a combobox control</returns>
        public static ComboBox GetListOfAccountsDropWithNull(ComboBox comboBox, int selectedId)
        {
            if (comboBox == null)
            {
                comboBox = new ComboBox();
                comboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            }

            string query = "SELECT AccountID, Name FROM Accounts WHERE Active = 1";
            if (selectedId > 0)
            {
                query += " OR AccountID=" + selectedId;
            }

            DataSet ds = Database.QueryDatabase(query, "Accounts");
            // A "-" row with id 0 is appended to stand for "no account". Because it is added after
            // the query, it appears last in the list.
            ds.Tables["Accounts"].Rows.Add("0", "-");

            comboBox.BeginUpdate();
            comboBox.DataSource = ds.Tables["Accounts"];
            comboBox.DisplayMember = "Name";
            comboBox.ValueMember = "AccountID";

            if (selectedId > 0)
            {
                comboBox.SelectedValue = selectedId;
            }
            else
            {
                // Selecting value 0 picks the "-" row, so a missing selection shows as no account
                // instead of the first account.
                comboBox.SelectedValue = 0;
            }

            comboBox.EndUpdate();

            return comboBox;
        }

        /// <summary>
        /// get the list of accounts, search, filter by column etc.
        /// </summary>
        /// <param name="listView">the list views control.</param>
        /// <param name="filterBy">filter by column name.</param>
        /// <param name="where">the search keyword to search for.</param>
        /// <param name="type">type of account to filter with.</param>
        /// <param name="active">to filter with status, whether account is active or not.</param>
        /// <param name="currentPage">which  page is currently viewed.</param>
        /// <param name="itemsPerPage">the total number of item per pages.</param>
        /// <returns>ListViewSortingEx - return the listView</returns>
        public static ListViewSortingEx GetListOfAccounts(ListViewSortingEx listView, string filterBy, string where, string type, CheckState active, int currentPage, int itemsPerPage)
        {
            if (listView == null)
            {
                // A null list view throws, unlike the combo box helpers which create a new
                // control.
                throw new InvalidCastException();
            }

            // Pages are numbered from 1. Smaller values are raised to 1.
            if (currentPage < 1)
            {
                currentPage = 1;
            }

            string query = "SELECT row_number() over (ORDER BY Accounts.AccountID) as rownum, Accounts.* FROM Accounts WHERE 1=1" + GetAccountsQueryCriteria(filterBy, where, type, active);
            // The rows are numbered by AccountID and one page is kept. For example, page 3 with 20
            // items per page gives rownum 41 to 60.
            query = "WITH MyTable AS (" + query + ") SELECT * FROM MyTable WHERE rownum BETWEEN " + (((currentPage - 1) * itemsPerPage) + 1) + " AND " + (currentPage * itemsPerPage);
            DataSet ds = Database.QueryDatabase(query, "Accounts");
            ds.Locale = CultureInfo.CurrentCulture;

            listView.BeginUpdate();
            listView.Items.Clear();

            foreach (DataRow item in ds.Tables["Accounts"].Rows)
            {
                ListViewItem lvItem;
                // The first column shows the type name, and each SubItem after it must match the
                // list view's column order.
                lvItem = listView.Items.Add(GetAccountType(int.Parse(item["Type"].ToString(), CultureInfo.CurrentCulture)));
                if (item["Name"] != DBNull.Value)
                {
                    lvItem.SubItems.Add(item["Name"].ToString());
                }
                else
                {
                    lvItem.SubItems.Add(string.Empty);
                }

                if (item["Description"] != DBNull.Value)
                {
                    lvItem.SubItems.Add(item["Description"].ToString());
                }
                else
                {
                    lvItem.SubItems.Add(string.Empty);
                }

                if (item["Note"] != DBNull.Value)
                {
                    lvItem.SubItems.Add(item["Note"].ToString());
                }
                else
                {
                    lvItem.SubItems.Add(string.Empty);
                }

                if (item["BankCSZ"] != DBNull.Value)
                {
                    lvItem.SubItems.Add(item["BankCSZ"].ToString());
                }
                else
                {
                    lvItem.SubItems.Add(string.Empty);
                }

                if (item["BankAddress"] != DBNull.Value)
                {
                    lvItem.SubItems.Add(item["BankAddress"].ToString());
                }
                else
                {
                    lvItem.SubItems.Add(string.Empty);
                }

                if (item["BankName"] != DBNull.Value)
                {
                    lvItem.SubItems.Add(item["BankName"].ToString());
                }
                else
                {
                    lvItem.SubItems.Add(string.Empty);
                }

                if (item["RoutingNumber"] != DBNull.Value)
                {
                    lvItem.SubItems.Add(item["RoutingNumber"].ToString());
                }
                else
                {
                    lvItem.SubItems.Add(string.Empty);
                }

                if (item["AccountNumber"] != DBNull.Value)
                {
                    lvItem.SubItems.Add(item["AccountNumber"].ToString());
                }
                else
                {
                    lvItem.SubItems.Add(string.Empty);
                }

                // Active is shown as the text True or False.
                if (bool.Parse(item["Active"].ToString()) == true)
                {
                    lvItem.SubItems.Add(true.ToString());
                }
                else
                {
                    lvItem.SubItems.Add(false.ToString());
                }

                // Tag keeps the AccountID as a string so the selected row can be traced back to
                // its record.
                lvItem.Tag = item["AccountID"].ToString();
                lvItem.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();
            return listView;
        }

        /// <summary>
        /// Gets the account query criteria.
        /// </summary>
        /// <param name="filterBy">Criteria By.</param>
        /// <param name="where">Where.</param>
        /// <param name="type">The type.</param>
        /// <param name="active">checkstate.</param>
        /// <returns>a string containing the query</returns>
        private static string GetAccountsQueryCriteria(string filterBy, string where, string type, CheckState active)
        {
            string query = string.Empty;
            // The search text must not be null, because Length is read without a check.
            if (where.Length > 0)
            {
                where = where.Replace("'", "''");
                where = where.Replace("?", "_");
                where = where.Replace("*", "%");

                // With no wildcard the search becomes a prefix match. For example, "Ban" becomes
                // "Ban%", and "B?nk*" becomes "B_nk%".
                if (!where.Contains("%"))
                {
                    where += "%";
                }

                // The cases must match the filter captions exactly, "Bank CZS" included. Any other
                // caption searches AccountNumber.
                switch (filterBy)
                {
                    case "Name":
                        query += " AND (Name LIKE '" + where + "')";
                        break;
                    case "Description":
                        query += " AND (Description LIKE '" + where + "')";
                        break;
                    case "Note":
                        query += " AND (Note LIKE '" + where + "')";
                        break;
                    case "Bank CZS":
                        query += " AND (BankCSZ LIKE '" + where + "')";
                        break;
                    case "Bank Address":
                        query += " AND (BankAddress LIKE '" + where + "')";
                        break;
                    case "Bank Name":
                        query += " AND (BankName LIKE '" + where + "')";
                        break;
                    case "Routing Number":
                        query += " AND (RoutingNumber LIKE '" + where + "')";
                        break;
                    default:
                        query += " AND (AccountNumber LIKE '" + where + "')";
                        break;
                }
            }

            // Any type other than "All" is turned into its stored code. An unknown name becomes 4.
            if (type != "All")
            {
                query += " AND (type = " + GetAccountType(GetAccountType(type)) + ")";
            }

            // CheckState.Indeterminate adds no Active condition, so both active and inactive
            // accounts are shown.
            if (active == CheckState.Checked)
            {
                query += " AND (Active = 1)";
            }

            if (active == CheckState.Unchecked)
            {
                query += " AND (Active = 0)";
            }

            return query;
        }

        /// <summary>
        /// AccountsListCount method. To get the total account lists (count account lists).
        /// </summary>
        /// <param name="filterBy">filter by column name.</param>
        /// <param name="where">the search keyword to search for.</param>
        /// <param name="type">type of account to filter with.</param>
        /// <param name="active">to filter with status, whether account is active or not.</param>
        /// <returns>Int - total account lists.</returns>
        public static int AccountsListCount(string filterBy, string where, string type, CheckState active)
        {
            // The same criteria as GetListOfAccounts are used, so the count matches the rows paged
            // there and can be used to work out the page total.
            string query = "SELECT count(AccountID) FROM accounts WHERE 1=1" + GetAccountsQueryCriteria(filterBy, where, type, active);
            DataSet ds = Database.QueryDatabase(query, "Accounts");
            ds.Locale = CultureInfo.CurrentCulture;

            if (ds.Tables["Accounts"].Rows.Count > 0)
            {
                return int.Parse(ds.Tables["Accounts"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);
            }

            return 0;
        }

        /// <summary>
        /// get the Account Name. To return the name of the account
        /// </summary>
        /// <param name="accountId">the account id, to find the name for.</param>
        /// <returns> string. We can view the name of the account.</returns>
        public static string GetAccountName(int accountId)
        {
            string query = "SELECT Name FROM Accounts WHERE AccountID = " + accountId;
            DataSet ds = Database.QueryDatabase(query, "Accounts");

            if (ds.Tables["Accounts"].Rows.Count > 0)
            {
                return ds.Tables["Accounts"].Rows[0]["Name"].ToString();
            }

            // An unknown id gives an empty name instead of throwing.
            return string.Empty;
        }
    }

    /// <summary>
    /// Class to handle account.
    /// </summary>
    public class Account
    {
        /// <summary>
        /// The account id.
        /// </summary>
        private int accountId;

        /// <summary>
        /// the account type.
        /// </summary>
        private AccoutType type;

        /// <summary>
        /// The name of the account.
        /// </summary>
        private string name;

        /// <summary>
        /// The account description.
        /// </summary>
        private string description;

        /// <summary>
        /// The account note.
        /// </summary>
        private string note;

        /// <summary>
        /// the bank city, state and zip of the account.
        /// </summary>
        private string bankCsz;

        /// <summary>
        /// the bank address of the account.
        /// </summary>
        private string bankAddress;

        /// <summary>
        /// Name of the bank.
        /// </summary>
        private string bankName;

        /// <summary>
        /// the bank routing number details.
        /// </summary>
        private string routingNumber;

        /// <summary>
        /// the bank account number details.
        /// </summary>
        private string accountNumber;

        /// <summary>
        /// To check if the account is active or not.
        /// </summary>
        private bool active;

        /// <summary>
        /// Initializes a new instance of the <see cref="Account"/> class.
        /// empty constructor.
        /// </summary>
        public Account()
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="Account"/> class from an existing account.
        /// </summary>
        /// <param name="existingAccountId">The existing account id.</param>
        public Account(int existingAccountId)
        {
            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            ds = Database.QueryDatabase("SELECT * FROM Accounts where accountID = " + existingAccountId, "Accounts");

            // Unlike the other classes, a missing id leaves a blank object with id 0, and Update
            // and Delete then refuse it.
            if (ds.Tables[0].Rows.Count > 0)
            {
                this.accountId = existingAccountId;
                this.type = Accounts.GetAccountType(ds.Tables["Accounts"].Rows[0]["Type"].ToString());

                if (ds.Tables["Accounts"].Rows[0]["Name"] != DBNull.Value)
                {
                    this.name = ds.Tables["Accounts"].Rows[0]["Name"].ToString();
                }
                else
                {
                    this.name = "";
                }

                if (ds.Tables["Accounts"].Rows[0]["Description"] != DBNull.Value)
                {
                    this.description = ds.Tables["Accounts"].Rows[0]["Description"].ToString();
                }
                else
                {
                    this.description = "";
                }

                if (ds.Tables["Accounts"].Rows[0]["Note"] != DBNull.Value)
                {
                    this.note = ds.Tables["Accounts"].Rows[0]["Note"].ToString();
                }
                else
                {
                    this.note = "";
                }

                if (ds.Tables["Accounts"].Rows[0]["BankCSZ"] != DBNull.Value)
                {
                    this.bankCsz = ds.Tables["Accounts"].Rows[0]["BankCSZ"].ToString();
                }
                else
                {
                    this.bankCsz = "";
                }

                if (ds.Tables["Accounts"].Rows[0]["BankAddress"] != DBNull.Value)
                {
                    this.bankAddress = ds.Tables["Accounts"].Rows[0]["BankAddress"].ToString();
                }
                else
                {
                    this.bankAddress = "";
                }

                if (ds.Tables["Accounts"].Rows[0]["BankName"] != DBNull.Value)
                {
                    this.bankName = ds.Tables["Accounts"].Rows[0]["BankName"].ToString();
                }
                else
                {
                    this.bankName = "";
                }

                if (ds.Tables["Accounts"].Rows[0]["RoutingNumber"] != DBNull.Value)
                {
                    this.routingNumber = ds.Tables["Accounts"].Rows[0]["RoutingNumber"].ToString();
                }
                else
                {
                    this.routingNumber = "";
                }

                if (ds.Tables["Accounts"].Rows[0]["AccountNumber"] != DBNull.Value)
                {
                    this.accountNumber = ds.Tables["Accounts"].Rows[0]["AccountNumber"].ToString();
                }
                else
                {
                    this.accountNumber = "";
                }

                this.active = bool.Parse(ds.Tables["Accounts"].Rows[0]["Active"].ToString());
            }
        }
        
        /// <summary>
        /// Gets or sets the account id property to get.
        /// It is the account id.
        /// </summary>
        public int AccountId
        {
            get
            {
                return this.accountId;
            }

            set
            {
                this.accountId = value;
            }
        }

        /// <summary>
        /// Gets or sets the account type property to get.
        /// It is the account type.
        /// </summary>
        public AccoutType Type
        {
            get
            {
                return this.type;
            }

            set
            {
                this.type = value;
            }
        }

        /// <summary>
        /// Gets or sets the account name property to get.
        /// It is the account name.
        /// </summary>
        public string Name
        {
            get
            {
                return this.name;
            }

            set
            {
                this.name = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the account description property to get.
        /// It is the account description.
        /// </summary>
        public string Description
        {
            get
            {
                return this.description;
            }

            set
            {
                this.description = value;
            }
        }
        
        /// <summary>
        /// Gets or sets the account note property to get.
        /// It is account Note.
        /// </summary>
        public string Note
        {
            get
            {
                return this.note;
            }

            set
            {
                this.note = value;
            }
        }

        /// <summary>
        /// Gets or sets the bank CSZ property to get.
        /// It is the bank CSZ.
        /// </summary>
        public string BankCsz
        {
            get
            {
               return this.bankCsz;
            }

            set
            {
               this.bankCsz = value;
            }
        }

        /// <summary>
        /// Gets or sets the bank address property to get.
        /// It is the bank address.
        /// </summary>
        public string BankAddress
        {
            get
            {
                return this.bankAddress;
            }

            set
            {
                this.bankAddress = value;
            }
        }

        /// <summary>
        /// Gets or sets the bank name property to get.
        /// It is the bank name.
        /// </summary>
        public string BankName
        {
            get
            {
                return this.bankName;
            }

            set
            {
                this.bankName = value;
            }
        }

        /// <summary>
        /// Gets or sets the bank routing number property to get.
        /// It is the bank routing number.
        /// </summary>
        public string RoutingNumber
        {
            get
            {
                return this.routingNumber;
            }

            set
            {
                this.routingNumber = value;
            }
        }

        /// <summary>
        /// Gets or sets the bank account number property to get.
        /// It is the bank account number.
        /// </summary>
        public string AccountNumber
        {
            get
            {
                return this.accountNumber;
            }

            set
            {
                this.accountNumber = value;
            }
        }

        /// <summary>
        /// Gets or sets the account active property to get.
        /// Check if the account is actite or not.
        /// </summary>
        public bool Active
        {
            get
            {
                return this.active;
            }

            set
            {
                this.active = value;
            }
        }

        /// <summary>
        /// add account method.
        /// </summary>
        /// <returns>
        /// boolean value whether the account was added to the database successfully. true or false
        /// </returns>
        public bool Add()
        {
            // The type is passed as the enum itself. How it is stored depends on InsertRow,
            // whereas the readers expect a code from 0 to 3.
            this.accountId = Database.InsertRow(
                "Accounts",
                "AccountID",
                0,
                this.type,
                this.name,
                this.description,
                this.note,
                this.bankCsz,
                this.bankAddress,
                this.bankName,
                this.routingNumber,
                this.accountNumber,
                this.active);

            if (this.accountId != -1)
            {
                return true;
            }

            return false;
        }
        
        /// <summary>
        /// update account method.
        /// </summary>
        /// <returns>
        /// boolean value whether the account was updated to the database successfully. true or false
        /// </returns>
        public bool Update()
        {
            if (this.accountId == 0)
            {
                return false;
            }

            // Account 1 must stay active, so any update that would leave it inactive is refused.
            if (this.accountId == 1 && !this.active)
            {
                return false;
            }

            if (Database.UpdateRow("Accounts", "AccountID", this.accountId, this.type, this.name, this.description, this.note, this.bankCsz, this.bankAddress, this.bankName, this.routingNumber, this.accountNumber, this.active))
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// delete account method.
        /// </summary>
        /// <returns>
        /// boolean value whether the account was changed from active to nonactive in the database. true or false
        /// </returns>
        public bool Delete()
        {
            // Account 1 can never be deleted, and an id of 0 means the account was never stored.
            if (this.accountId == 0 || this.accountId == 1)
            {
                return false;
            }

            // The account is marked inactive, so deleting an inactive account leaves it inactive.
            this.active = false;
            return this.Update();
        }
    }
}
