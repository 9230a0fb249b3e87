/*
 * Manages the ListDonors staging table: it pages and filters rows into a list view, counts
 * matching rows, and promotes rows into the main donor records. GetListOfListDonors and
 * ListDonorsListCount share GetListDonorsQueryCriteria, which can AND together two independent
 * LIKE filters, so a page and the total count see the same rows. PromoteListDonor reads one
 * staging row, builds and saves a Donor, uses the new DonorId to save contact and address records,
 * and then deletes the staging row. PromoteAllListDonors runs that promotion for every staging row
 * ID.
 */
using System;
using System.Data;
using System.Globalization;
using System.Windows.Forms;
using Fundraising.DataLayer;
using ImbaControls;

namespace Fundraising.BusinessLayer
{
    public class ListDonors
    {
        /// <summary>
        /// Fills listView with one page of ListDonors rows ordered by ListDonorID, keeping
        /// ListDonorID in each item's Tag. A null listView throws InvalidCastException.
        /// </summary>
        public static ListViewSortingEx
            GetListOfListDonors(ListViewSortingEx listView, string filterBy, string where, string filterBy2, string where2,
                int currentPage,
                int itemsPerPage)
        {
            if (listView == null)
                throw (new System.InvalidCastException());

            // Pages are 1-based; zero or negative values show the first page.
            if (currentPage < 1)
                currentPage = 1;

            string sqlCommand =
                "SELECT row_number() over (ORDER BY ListDonors.ListDonorID) as rownum, ListDonors.* FROM ListDonors WHERE 1=1";

            sqlCommand += GetListDonorsQueryCriteria(filterBy, where, filterBy2, where2);

            // Example: currentPage 2 and itemsPerPage 50 give rownum BETWEEN 51 AND 100. Numbering
            // happens after the filters, so a page holds the Nth block of matching rows.
            sqlCommand = "WITH MyTable AS (" + sqlCommand + ") SELECT * FROM MyTable WHERE rownum BETWEEN " +
                         (((currentPage - 1) * itemsPerPage) + 1) +
                         " AND " + (currentPage * itemsPerPage);

            DataSet ds = Database.QueryDatabase(sqlCommand, "ListDonors");
            ds.Locale = CultureInfo.CurrentCulture;

            // BeginUpdate and EndUpdate bracket the refill so the control repaints once.
            listView.BeginUpdate();
            listView.Items.Clear();

            foreach (DataRow row in ds.Tables["ListDonors"].Rows)
            {
                // The item text is left blank, so the values start at the first sub-item. The 24
                // sub-items below are added in a fixed order, FirstName through Details, and every
                // branch adds exactly one sub-item, even for null, so no value shifts into a
                // neighbouring column.
                ListViewItem i = listView.Items.Add("");

                if (row["FirstName"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["FirstName"].ToString());
                }
                else
                {
                    // A null FirstName shows "-", while every other null field shows an empty
                    // string.
                    i.SubItems.Add("-");
                }

                if (row["MiddleInitial"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["MiddleInitial"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["LastName"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["LastName"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Nickname"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Nickname"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["uDonorID"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["uDonorID"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Deceased"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Deceased"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Gender"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Gender"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["SpecialDonor"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["SpecialDonor"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Spouse"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Spouse"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["dMaritalStatus"] != System.DBNull.Value)
                {
                    // The stored value is parsed as an int and passed to the int overload of
                    // Donors.GetMaritalSatus, whose result becomes the cell text; a value that is
                    // not integer text throws FormatException.
                    i.SubItems.Add(Donors.GetMaritalSatus(int.Parse(row["dMaritalStatus"].ToString(),
                        CultureInfo.CurrentCulture)));
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["JobTitle"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["JobTitle"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Company"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Company"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["SSN"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["SSN"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Misc"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Misc"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["PhoneHome"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["PhoneHome"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["PhoneMobile"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["PhoneMobile"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["PhoneWork"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["PhoneWork"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Email"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Email"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Address"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Address"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["City"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["City"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["State"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["State"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Zip"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Zip"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Country"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Country"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                if (row["Details"] != System.DBNull.Value)
                {
                    i.SubItems.Add(row["Details"].ToString());
                }
                else
                {
                    i.SubItems.Add(string.Empty);
                }

                // Tag keeps the row's ListDonorID as a string, the key a caller needs to act on a
                // selected item.
                i.Tag = row["ListDonorID"].ToString();
                i.UseItemStyleForSubItems = true;
            }

            listView.Select();
            listView.EndUpdate();

            return listView;
        }

        /// <summary>
        /// Each of the two filters is normalised the same way and added as its own AND clause; an
        /// empty string skips that filter. Each filterBy is a display label mapped to a column, for
        /// example "Phone Home" to PhoneHome. Example: ("Last Name", "sm*", "City", "Bos") gives "
        /// AND (LastName LIKE 'sm%') AND (City LIKE 'Bos%')". Both where and where2 must be
        /// non-null, since Length is read first.
        /// </summary>
        private static string GetListDonorsQueryCriteria(string filterBy, string where, string filterBy2, string where2)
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

                // Labels with spaces map to column names without them; any label not listed here,
                // including a null one, searches Details.
                switch (filterBy)
                {
                    case "First Name":
                        selection += " AND (FirstName LIKE '" + where + "')";
                        break;
                    case "Last Name":
                        selection += " AND (LastName LIKE '" + where + "')";
                        break;
                    case "Nickname":
                        selection += " AND (Nickname LIKE '" + where + "')";
                        break;
                    case "uDonorID":
                        selection += " AND (uDonorID LIKE '" + where + "')";
                        break;
                    case "Spouse":
                        selection += " AND (Spouse LIKE '" + where + "')";
                        break;
                    case "Job Title":
                        selection += " AND (JobTitle LIKE '" + where + "')";
                        break;
                    case "Company":
                        selection += " AND (Company LIKE '" + where + "')";
                        break;
                    case "Misc":
                        selection += " AND (Misc LIKE '" + where + "')";
                        break;
                    case "SSN":
                        selection += " AND (SSN LIKE '" + where + "')";
                        break;
                    case "Phone Home":
                        selection += " AND (PhoneHome LIKE '" + where + "')";
                        break;
                    case "Phone Mobile":
                        selection += " AND (PhoneMobile LIKE '" + where + "')";
                        break;
                    case "Phone Work":
                        selection += " AND (PhoneWork LIKE '" + where + "')";
                        break;
                    case "Email":
                        selection += " AND (Email LIKE '" + where + "')";
                        break;
                    case "Address":
                        selection += " AND (Address LIKE '" + where + "')";
                        break;
                    case "City":
                        selection += " AND (City LIKE '" + where + "')";
                        break;
                    case "State":
                        selection += " AND (State LIKE '" + where + "')";
                        break;
                    case "Zip":
                        selection += " AND (Zip LIKE '" + where + "')";
                        break;
                    case "Country":
                        selection += " AND (Country LIKE '" + where + "')";
                        break;
                    default:
                        selection += " AND (Details LIKE '" + where + "')";
                        break;
                }
            }


            // The second filter repeats the first one's steps, so a change to one switch must be
            // copied to the other to keep both filters matching the same columns.
            if (where2.Length > 0)
            {
                where2 = where2.Replace("'", "''");

                // replace all ? with _ and * with %
                where2 = where2.Replace("?", "_");
                where2 = where2.Replace("*", "%");

                // if theres no special char in the search string
                // then we add a % at the end of the search string
                if (!(where2.Contains("%")))
                    where2 += "%";

                // Same label-to-column map as the first switch; an unmatched label searches
                // Details.
                switch (filterBy2)
                {
                    case "First Name":
                        selection += " AND (FirstName LIKE '" + where2 + "')";
                        break;
                    case "Last Name":
                        selection += " AND (LastName LIKE '" + where2 + "')";
                        break;
                    case "Nickname":
                        selection += " AND (Nickname LIKE '" + where2 + "')";
                        break;
                    case "uDonorID":
                        selection += " AND (uDonorID LIKE '" + where2 + "')";
                        break;
                    case "Spouse":
                        selection += " AND (Spouse LIKE '" + where2 + "')";
                        break;
                    case "Job Title":
                        selection += " AND (JobTitle LIKE '" + where2 + "')";
                        break;
                    case "Company":
                        selection += " AND (Company LIKE '" + where2 + "')";
                        break;
                    case "Misc":
                        selection += " AND (Misc LIKE '" + where2 + "')";
                        break;
                    case "SSN":
                        selection += " AND (SSN LIKE '" + where2 + "')";
                        break;
                    case "Phone Home":
                        selection += " AND (PhoneHome LIKE '" + where2 + "')";
                        break;
                    case "Phone Mobile":
                        selection += " AND (PhoneMobile LIKE '" + where2 + "')";
                        break;
                    case "Phone Work":
                        selection += " AND (PhoneWork LIKE '" + where2 + "')";
                        break;
                    case "Email":
                        selection += " AND (Email LIKE '" + where2 + "')";
                        break;
                    case "Address":
                        selection += " AND (Address LIKE '" + where2 + "')";
                        break;
                    case "City":
                        selection += " AND (City LIKE '" + where2 + "')";
                        break;
                    case "State":
                        selection += " AND (State LIKE '" + where2 + "')";
                        break;
                    case "Zip":
                        selection += " AND (Zip LIKE '" + where2 + "')";
                        break;
                    case "Country":
                        selection += " AND (Country LIKE '" + where2 + "')";
                        break;
                    default:
                        selection += " AND (Details LIKE '" + where2 + "')";
                        break;
                }
            }
            return selection;
        }

        /// <summary>
        /// Uses the same two-filter criteria as GetListOfListDonors, so the count matches the rows
        /// that paging walks through.
        /// </summary>
        public static int ListDonorsListCount(string filterBy, string where, string filterBy2, string where2)
        {
            string sqlCommand = "SELECT count(ListDonorID) FROM ListDonors WHERE 1=1";

            sqlCommand += GetListDonorsQueryCriteria(filterBy, where, filterBy2, where2);

            DataSet ds = Database.QueryDatabase(sqlCommand, "ListDonors");
            ds.Locale = CultureInfo.CurrentCulture;

            if (ds.Tables["ListDonors"].Rows.Count > 0)
                return int.Parse(ds.Tables["ListDonors"].Rows[0][0].ToString(), CultureInfo.CurrentCulture);

            return 0;
        }

        /// <summary>
        /// Acts only when exactly one staging row has this ID; otherwise it does nothing. The Donor
        /// is saved first because the contacts and address need its DonorId, and the staging row is
        /// deleted last.
        /// </summary>
        public static void PromoteListDonor(int listDonorId, int userId)
        {
            // listDonorId is an int, so the concatenation writes a plain number into the SQL.
            string sqlCommand = "SELECT * FROM ListDonors WHERE ListDonorID = " + listDonorId;
            DataSet ds = Fundraising.DataLayer.Database.QueryDatabase(sqlCommand, "ListDonors");
            ds.Locale = CultureInfo.CurrentCulture;
            // Ensure that there is just one row in set
            if (ds.Tables["ListDonors"].Rows.Count == 1)
            {
                DataRow row = ds.Tables["ListDonors"].Rows[0];

                //*** Add following information from listDonors into Donor
                var d = new Donor();
                if (row["dTitle"] != System.DBNull.Value)
                {
                    // Null text fields become an empty string, except FirstName and LastName,
                    // which become "-".
                    d.DTitle = row["dTitle"].ToString();
                }
                else
                {
                    d.DTitle = "";
                }

                if (row["FirstName"] != System.DBNull.Value)
                {
                    d.FirstName = row["FirstName"].ToString();
                }
                else
                {
                    d.FirstName = "-";
                }

                if (row["MiddleInitial"] != System.DBNull.Value)
                {
                    d.MiddleInitial = row["MiddleInitial"].ToString();
                }
                else
                {
                    d.MiddleInitial = "";
                }

                if (row["LastName"] != System.DBNull.Value)
                {
                    d.LastName = row["LastName"].ToString();
                }
                else
                {
                    d.LastName = "-";
                }

                if (row["Nickname"] != System.DBNull.Value)
                {
                    d.Nickname = row["Nickname"].ToString();
                }
                else
                {
                    d.Nickname = "";
                }

                if (row["HdTitle"] != System.DBNull.Value)
                {
                    d.HDTitle = row["HdTitle"].ToString();
                }
                else
                {
                    d.HDTitle = "";
                }

                if (row["HFirstName"] != System.DBNull.Value)
                {
                    d.HFirstName = row["HFirstName"].ToString();
                }
                else
                {
                    d.HFirstName = "";
                }

                if (row["HMI"] != System.DBNull.Value)
                {
                    d.Hmi = row["HMI"].ToString();
                }
                else
                {
                    d.Hmi = "";
                }

                if (row["HLastName"] != System.DBNull.Value)
                {
                    d.HLastName = row["HLastName"].ToString();
                }
                else
                {
                    d.HLastName = "";
                }

                if (row["HNickName"] != System.DBNull.Value)
                {
                    d.HNickName = row["HNickName"].ToString();
                }
                else
                {
                    d.HNickName = "";
                }

                if (row["uDonorID"] != System.DBNull.Value)
                {
                    const int donorId = 0;
                    // The staging uDonorID is kept only if Donors.UniqueUDonorId accepts it with 0
                    // passed as the donor ID; otherwise the new donor gets an empty uDonorID. The
                    // quote-doubled text goes to the check, while the unescaped text is stored.
                    if (Donors.UniqueUDonorId(row["uDonorID"].ToString().Replace("'", "''"), donorId))
                        d.UDonorId = row["uDonorID"].ToString();
                    else
                        d.UDonorId = "";
                }
                else
                {
                    d.UDonorId = "";
                }

                if (row["Deceased"] != System.DBNull.Value)
                {
                    // bool.Parse accepts only "True" or "False" (case-insensitive, surrounding
                    // whitespace allowed); any other text throws FormatException.
                    d.Deceased = bool.Parse(row["Deceased"].ToString());
                }
                else
                {
                    d.Deceased = false;
                }

                if (row["Gender"] != System.DBNull.Value)
                {
                    d.Gender = bool.Parse(row["Gender"].ToString());
                }
                else
                {
                    // A null Gender defaults to true, while null Deceased and SpecialDonor default
                    // to false.
                    d.Gender = true;
                }

                if (row["SpecialDonor"] != System.DBNull.Value)
                {
                    d.SpecialDonor = bool.Parse(row["SpecialDonor"].ToString());
                }
                else
                {
                    d.SpecialDonor = false;
                }

                if (row["dType"] != System.DBNull.Value)
                {
                    // The stored text is mapped by Donors.GetDonorType; null becomes DonorType.NA.
                    d.DType = Donors.GetDonorType(row["dType"].ToString());
                }
                else
                {
                    d.DType = DonorType.NA;
                }

                if (row["Spouse"] != System.DBNull.Value)
                {
                    d.Spouse = row["Spouse"].ToString();
                }
                else
                {
                    d.Spouse = "";
                }

                if (row["dMaritalStatus"] != System.DBNull.Value)
                {
                    // Here the string overload of GetMaritalSatus is used, while the list view
                    // parses the same column as an int first.
                    d.DMaritalStatus = Donors.GetMaritalSatus(row["dMaritalStatus"].ToString());
                }
                else
                {
                    d.DMaritalStatus = MaritalStatus.NA;
                }

                if (row["JobTitle"] != System.DBNull.Value)
                {
                    d.JobTitle = row["JobTitle"].ToString();
                }
                else
                {
                    d.JobTitle = "";
                }

                if (row["Company"] != System.DBNull.Value)
                {
                    d.Company = row["Company"].ToString();
                }
                else
                {
                    d.Company = "";
                }

                if (row["SSN"] != System.DBNull.Value)
                {
                    d.Ssn = row["SSN"].ToString();
                }
                else
                {
                    d.Ssn = "";
                }

                if (row["Misc"] != System.DBNull.Value)
                {
                    d.Misc = row["Misc"].ToString();
                }
                else
                {
                    d.Misc = "";
                }

                // The promoted donor starts active, with add and modify stamps both set to now and
                // to the promoting userId.
                d.Active = true;
                d.AddDate = DateTime.Now;
                d.AddUserId = userId;
                d.ModifyDate = DateTime.Now;
                d.ModifyUserId = userId;

                // The contacts and address below read d.DonorId after this call, so they must stay
                // after it.
                d.Add();

                // Add Donor Contacts
                if (row["PhoneHome"] != System.DBNull.Value)
                {
                    var c = new DonorContact();
                    c.DonorId = d.DonorId;
                    // Each contact created here is marked Dflt, so a donor promoted with both a
                    // home and a mobile phone gets two default contacts.
                    c.Dflt = true;
                    c.Type = ContactType.PhoneHome;
                    c.Contact = row["PhoneHome"].ToString();
                    c.Add();
                }

                if (row["PhoneMobile"] != System.DBNull.Value)
                {
                    var c = new DonorContact();
                    c.DonorId = d.DonorId;
                    c.Dflt = true;
                    c.Type = ContactType.PhoneMobile;
                    c.Contact = row["PhoneMobile"].ToString();
                    c.Add();
                }

                if (row["PhoneWork"] != System.DBNull.Value)
                {
                    var c = new DonorContact();
                    c.DonorId = d.DonorId;
                    c.Dflt = true;
                    c.Type = ContactType.PhoneWork;
                    c.Contact = row["PhoneWork"].ToString();
                    c.Add();
                }

                if (row["Email"] != System.DBNull.Value)
                {
                    var c = new DonorContact();
                    c.DonorId = d.DonorId;
                    c.Dflt = true;
                    c.Type = ContactType.Email;
                    c.Contact = row["Email"].ToString();
                    c.Add();
                }

                // Add Donor Address
                if (row["Address"] != System.DBNull.Value || row["City"] != System.DBNull.Value ||
                    row["State"] != System.DBNull.Value || row["Zip"] != System.DBNull.Value ||
                    row["Country"] != System.DBNull.Value || row["Details"] != System.DBNull.Value)
                {
                    var a = new DonorAddress();

                    a.DonorId = d.DonorId;
                    a.Dflt = true;

                    if (row["Address"] != System.DBNull.Value)
                    {
                        a.Address = row["Address"].ToString();
                    }
                    else
                    {
                        a.Address = "";
                    }

                    if (row["City"] != System.DBNull.Value)
                    {
                        a.City = row["City"].ToString();
                    }
                    else
                    {
                        a.City = "";
                    }

                    if (row["State"] != System.DBNull.Value)
                    {
                        a.State = row["State"].ToString();
                    }
                    else
                    {
                        a.State = "";
                    }

                    if (row["Zip"] != System.DBNull.Value)
                    {
                        a.Zip = row["Zip"].ToString();
                    }
                    else
                    {
                        a.Zip = "";
                    }

                    if (row["Country"] != System.DBNull.Value)
                    {
                        a.Country = row["Country"].ToString();
                    }
                    else
                    {
                        a.Country = "";
                    }

                    if (row["Details"] != System.DBNull.Value)
                    {
                        a.Details = row["Details"].ToString();
                    }
                    else
                    {
                        a.Details = "";
                    }

                    a.Add();
                }

                // The staging row is deleted only after the donor, contacts and address have been
                // added.
                Fundraising.DataLayer.Database.DeleteRow("ListDonors", "ListDonorID", listDonorId);
            }
        }

        /// <summary>
        /// Reads all IDs first and then promotes each one. Each PromoteListDonor call queries its
        /// row again and skips it if it no longer returns exactly one row.
        /// </summary>
        public static void PromoteAllListDonors(int userId)
        {
            string sqlCommand = "SELECT ListDonorID FROM ListDonors";
            DataSet ds = Fundraising.DataLayer.Database.QueryDatabase(sqlCommand, "ListDonors");
            ds.Locale = CultureInfo.CurrentCulture;

            foreach (DataRow row in ds.Tables["ListDonors"].Rows)
            {
                // IDs are parsed from the row text with the current culture; a non-integer value
                // throws FormatException and stops the loop, and rows already promoted stay
                // promoted.
                PromoteListDonor(int.Parse(row["ListDonorID"].ToString(), CultureInfo.CurrentCulture), userId);
            }
        }
    }
}
