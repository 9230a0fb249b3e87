/*
 * Loads one donor row and its related address, contact, credit-card, check, occasion and list-id
 * rows into memory, and writes the donor row back through the shared Database helper. The loading
 * constructor fills each scalar field from the Donors row, then calls the six Refresh methods.
 * Each Refresh replaces the contents of one cached ArrayList with the rows keyed by the current
 * donorID. Add inserts the fields as a new row and stores the returned key; Update and Delete need
 * that key to be non-zero. The Default lookups search only the cached lists, so a Refresh must run
 * before they can find anything.
 */
using System;
using System.Collections;
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    public class Donor
    {
        /// <summary>
        /// Key of the Donors row. It is 0 for a donor built with the parameterless constructor and
        /// not yet added, and Update and Delete refuse to act on 0. Add overwrites it with whatever
        /// InsertRow returns.
        /// </summary>
        private int donorID;
        private string dTitle;
        private string firstName;
        private string middleInitial;
        private string lastName;
        private string nickname;
        private string hdTitle;
        private string hFirstName;
        private string hMI;
        private string hLastName;
        private string hNickName;
        /// <summary>
        /// Held as an enum here but stored as text; Donors.GetDonorType converts it in both
        /// directions, on load and on save.
        /// </summary>
        private DonorType dType;
        /// <summary>
        /// Stored as text like dType; Donors.GetMaritalSatus converts it both ways.
        /// </summary>
        private MaritalStatus dMaritalStatus;
        private string spouse;
        private string jobTitle;
        private string company;
        private string sSN;
        private string uDonorId;
        private bool gender;
        private bool deceased;
        private bool specialDonor;
        private string misc;
        private bool active;

        /// <summary>
        /// Audit values are taken as they stand. Add and Update write whatever the caller last set,
        /// and nothing in this class stamps the current time or user.
        /// </summary>
        private DateTime addDate;
        private int addUserId;
        private DateTime modifyDate;
        private int modifyUserId;

        /// <summary>
        /// Cached child rows. Each list stays null until its Refresh runs; DefaultAddress and the
        /// contact lookups create an empty list instead. For a donor made by the parameterless
        /// constructor, the public getters can therefore return null.
        /// </summary>
        private ArrayList addresses;
        private ArrayList contacts;
        private ArrayList tendersCreditCards;
        private ArrayList tendersChecks;
        private ArrayList occasions;
        private ArrayList listIds;

        /// <summary>
        /// Leaves every field at its default: strings null, donorID 0, child lists null.
        /// </summary>
        public Donor()
        {
        }

        /// <summary>
        /// Needs an existing Donors row with this key. With no match, the first Rows[0] access
        /// below throws, after donorID has already been set.
        /// </summary>
        public Donor(int existingDonorID)
        {
            DataSet dataSet = new DataSet();
            dataSet.Locale = CultureInfo.CurrentCulture;
            dataSet = Database.QueryDatabase("SELECT * FROM Donors WHERE DonorID = " + existingDonorID, "Donors");
            donorID = existingDonorID;

            // Nullable text columns become "" rather than null, so callers can compare or
            // concatenate without null checks. The same pattern repeats for each optional column
            // below.
            if (dataSet.Tables["Donors"].Rows[0]["dTitle"] != System.DBNull.Value)
            {
                dTitle = dataSet.Tables["Donors"].Rows[0]["dTitle"].ToString();
            }
            else
            {
                dTitle = "";
            }
        
            // FirstName and LastName have no DBNull test. DBNull's ToString returns an empty
            // string, so a NULL still ends up as "".
            firstName = dataSet.Tables["Donors"].Rows[0]["FirstName"].ToString();

            if (dataSet.Tables["Donors"].Rows[0]["MiddleInitial"] != System.DBNull.Value)
            {
                middleInitial = dataSet.Tables["Donors"].Rows[0]["MiddleInitial"].ToString();
            }
            else
            {
                middleInitial = "";
            }

            lastName = dataSet.Tables["Donors"].Rows[0]["LastName"].ToString();
            
            if (dataSet.Tables["Donors"].Rows[0]["Nickname"] != System.DBNull.Value)
            {
                nickname = dataSet.Tables["Donors"].Rows[0]["Nickname"].ToString();
            }
            else
            {
                nickname = "";
            }

            if (dataSet.Tables["Donors"].Rows[0]["HdTitle"] != System.DBNull.Value)
            {
                hdTitle = dataSet.Tables["Donors"].Rows[0]["HdTitle"].ToString();
            }
            else
            {
                hdTitle = "";
            }
        
            if (dataSet.Tables["Donors"].Rows[0]["HFirstName"] != System.DBNull.Value)
            {
                hFirstName = dataSet.Tables["Donors"].Rows[0]["HFirstName"].ToString();
            }
            else
            {
                hFirstName = "";
            }

            if (dataSet.Tables["Donors"].Rows[0]["HMI"] != System.DBNull.Value)
            {
                hMI = dataSet.Tables["Donors"].Rows[0]["HMI"].ToString();
            }
            else
            {
                hMI = "";
            }

            if (dataSet.Tables["Donors"].Rows[0]["HLastName"] != System.DBNull.Value)
            {
                hLastName = dataSet.Tables["Donors"].Rows[0]["HLastName"].ToString();
            }
            else
            {
                hLastName = "";
            }
            
            if (dataSet.Tables["Donors"].Rows[0]["HNickName"] != System.DBNull.Value)
            {
                hNickName = dataSet.Tables["Donors"].Rows[0]["HNickName"].ToString();
            }
            else
            {
                hNickName = "";
            }

            if (dataSet.Tables["Donors"].Rows[0]["uDonorID"] != System.DBNull.Value)
            {
                uDonorId = dataSet.Tables["Donors"].Rows[0]["uDonorID"].ToString();
            }
            else
            {
                uDonorId = "";
            }

            if (dataSet.Tables["Donors"].Rows[0]["uDonorID"] != System.DBNull.Value)
            {
                uDonorId = dataSet.Tables["Donors"].Rows[0]["uDonorID"].ToString();
            }
            else
            {
                uDonorId = "";
            }

            // bool.Parse accepts the "True"/"False" text that a boolean column value converts to.
            // A NULL here becomes "" and makes bool.Parse throw a FormatException.
            deceased = bool.Parse(dataSet.Tables["Donors"].Rows[0]["Deceased"].ToString());
            gender = bool.Parse(dataSet.Tables["Donors"].Rows[0]["Gender"].ToString());
            specialDonor = bool.Parse(dataSet.Tables["Donors"].Rows[0]["SpecialDonor"].ToString());
            // Donors.GetDonorType maps the stored text to the enum here. Add and Update call the
            // opposite overload, so the round trip goes through one helper.
            dType = Donors.GetDonorType(dataSet.Tables["Donors"].Rows[0]["dType"].ToString()); 

            if (dataSet.Tables["Donors"].Rows[0]["Spouse"] != System.DBNull.Value)
            {
                spouse = dataSet.Tables["Donors"].Rows[0]["Spouse"].ToString();
            }
            else
            {
                spouse = "";
            }

            dMaritalStatus = Donors.GetMaritalSatus(dataSet.Tables["Donors"].Rows[0]["dMaritalStatus"].ToString()); 
            
            if (dataSet.Tables["Donors"].Rows[0]["JobTitle"] != System.DBNull.Value)
            {
                jobTitle = dataSet.Tables["Donors"].Rows[0]["JobTitle"].ToString();
            }
            else
            {
                jobTitle = "";
            }
        
            if (dataSet.Tables["Donors"].Rows[0]["Company"] != System.DBNull.Value)
            {
                company = dataSet.Tables["Donors"].Rows[0]["Company"].ToString();
            }
            else
            {
                company = "";
            }
        
            if (dataSet.Tables["Donors"].Rows[0]["SSN"] != System.DBNull.Value)
            {
                sSN = dataSet.Tables["Donors"].Rows[0]["SSN"].ToString();
            }
            else
            {
                sSN = "";
            }

            if (dataSet.Tables["Donors"].Rows[0]["Misc"] != System.DBNull.Value)
            {
                misc = dataSet.Tables["Donors"].Rows[0]["Misc"].ToString();
            }
            else
            {
                misc = "";
            }

            // Dates are turned into text and parsed back under the current culture. Both steps use
            // the same culture, so the value survives the round trip; a NULL, which gives "",
            // throws instead.
            addDate = DateTime.Parse(dataSet.Tables["Donors"].Rows[0]["AddDate"].ToString(), DateTimeFormatInfo.CurrentInfo);
            // int.Parse throws on a NULL user id for the same reason bool.Parse does above.
            addUserId = int.Parse(dataSet.Tables["Donors"].Rows[0]["AddUserID"].ToString(), CultureInfo.CurrentCulture);
            modifyDate = DateTime.Parse(dataSet.Tables["Donors"].Rows[0]["ModifyDate"].ToString(), DateTimeFormatInfo.CurrentInfo);
            modifyUserId = int.Parse(dataSet.Tables["Donors"].Rows[0]["ModifyUserID"].ToString(), CultureInfo.CurrentCulture); 
            active = bool.Parse(dataSet.Tables["Donors"].Rows[0]["Active"].ToString());

            // The child lists load only after donorID is set, because every Refresh query filters
            // on it. Loading a donor therefore issues seven queries in all: one for the row and
            // one per list.
            RefreshAddresses();
            RefreshContacts();
            RefreshTendersCreditCards();
            RefreshTendersChecks();
            RefreshOccasions();
            RefreshListIds();
        }

        /// <summary>
        /// Inserts the fields as a new Donors row, passing 0 for the key column, and keeps whatever
        /// key InsertRow returns. A return of -1 is read as failure, and donorID then holds -1.
        /// Child lists are neither written nor reloaded here.
        /// </summary>
        public bool Add()
        {
            donorID = Database.InsertRow("Donors", "DonorID", 0, dTitle,
                firstName, middleInitial, lastName, nickname, hdTitle, 
                hFirstName, hMI, hLastName, hNickName, uDonorId,
                deceased, gender, specialDonor, Donors.GetDonorType(dType),
                spouse, Donors.GetMaritalSatus(dMaritalStatus), jobTitle,
                company, sSN, misc, addDate, addUserId, modifyDate,
                modifyUserId, active);
        
            if(donorID != -1)
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Writes every field back to the row keyed by donorID, in the same argument order as Add,
        /// so adding or reordering a field means changing both calls. With donorID 0 it returns
        /// false without touching the database.
        /// </summary>
        public bool Update()
        {
            if (donorID == 0)
            {
                return false;
            }
            
            if (Database.UpdateRow("Donors", "DonorID", donorID, dTitle, 
                firstName, middleInitial, lastName, nickname, hdTitle,
                hFirstName, hMI, hLastName, hNickName, uDonorId,
                deceased, gender, specialDonor, Donors.GetDonorType(dType),
                spouse, Donors.GetMaritalSatus(dMaritalStatus), jobTitle,
                company, sSN, misc, addDate, addUserId, modifyDate,
                modifyUserId, active))
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Does not remove the row. It flips active and saves through Update, so an inactive donor
        /// becomes active again and a second call undoes the first. Because active changes before
        /// Update runs, the in-memory flag stays flipped even if the save returns false.
        /// </summary>
        public bool Delete()
        {
            if (donorID == 0)
            {
                return false;
            }
            else
            {
                active = !active;
                return Update();
            }
        }

        /// <summary>
        /// Clears and refills the same ArrayList instance, so a reference obtained earlier from
        /// Addresses sees the new contents. Each row's raw column objects, DBNull included, go
        /// unconverted to DonorAddress's constructor.
        /// </summary>
        public void RefreshAddresses()
        {
            if (addresses == null)
            {
                addresses = new ArrayList();
            }
            addresses.Clear();

            DataSet dataSet = new DataSet();
            
            dataSet.Locale = CultureInfo.CurrentCulture;
            // For a donor that has not been added, this filters on DonorID 0.
            dataSet = Database.QueryDatabase("SELECT * FROM DonorsAddresses WHERE DonorID = " + donorID, "DonorsAddresses");

            foreach (DataRow row in dataSet.Tables["DonorsAddresses"].Rows)
            {
                DonorAddress address = new DonorAddress(
                    row["DonorAddressID"], row["DonorID"], row["Address"], 
                    row["City"], row["State"], row["Zip"], row["Country"], 
                    row["Details"], row["Default"]); 

                addresses.Add(address);
            }
        }

        /// <summary>
        /// Searches only the cached list, so it finds nothing until RefreshAddresses has run.
        /// Returns the first address whose Dflt is set; with none, it returns a fresh DonorAddress
        /// instead of null, so callers need no null check.
        /// </summary>
        public DonorAddress DefaultAddress()
        {
            if (addresses == null)
            {
                addresses = new ArrayList();
            }

            DonorAddress address = new DonorAddress();

            foreach (DonorAddress temp in addresses)
            {
                if (temp.Dflt)
                {
                    return temp;
                }
            }

            return address;
        }

        /// <summary>
        /// Same refresh pattern as RefreshAddresses: the existing list is cleared, and each
        /// DonorsContacts row for donorID becomes one DonorContact built from the raw column
        /// values.
        /// </summary>
        public void RefreshContacts()
        {
            if (contacts == null)
            {
                contacts = new ArrayList();
            }
            contacts.Clear();

            DataSet dataSet = new DataSet();
            
            dataSet.Locale = CultureInfo.CurrentCulture;
            dataSet = Database.QueryDatabase("SELECT * FROM DonorsContacts WHERE DonorID = " + donorID, "DonorsContacts");

            foreach (DataRow row in dataSet.Tables["DonorsContacts"].Rows)
            {
                DonorContact contact = new DonorContact(
                    row["DonorContactID"], row["DonorID"], row["Type"],
                    row["Contact"], row["Details"], row["Default"]);

                contacts.Add(contact);
            }
        }

        /// <summary>
        /// Returns the first default home phone contact, or "" when there is none.
        /// </summary>
        public string DefaultPhoneHome()
        {
            if (contacts == null)
            {
                contacts = new ArrayList();
            }

            // Only the cached contacts are searched, in load order, so with two default home
            // phones the one loaded first wins.
            foreach (DonorContact temp in contacts)
            {
                if (temp.Dflt && temp.Type == ContactType.PhoneHome)
                {
                    return temp.Contact;
                }
            }

            return "";
        }

        /// <summary>
        /// Same search as DefaultPhoneHome but for ContactType.Email; returns "" when no default
        /// email is cached.
        /// </summary>
        public string DefaultEmail()
        {
            if (contacts == null)
            {
                contacts = new ArrayList();
            }

            foreach (DonorContact temp in contacts)
            {
                if (temp.Dflt && temp.Type == ContactType.Email)
                {
                    return temp.Contact;
                }
            }

            return "";
        }

        /// <summary>
        /// Refills the credit-card list for donorID. Column values are passed raw, in this order,
        /// to DonorTenderCreditCard's constructor, so the order here has to match its parameter
        /// list.
        /// </summary>
        public void RefreshTendersCreditCards()
        {
            if (tendersCreditCards == null)
            {
                tendersCreditCards = new ArrayList();
            }
            tendersCreditCards.Clear();

            DataSet dataSet = new DataSet();
            
            dataSet.Locale = CultureInfo.CurrentCulture;
            dataSet = Database.QueryDatabase("SELECT * FROM DonorsTendersCreditCards WHERE DonorID = " + donorID, "DonorsTendersCreditCards");

            foreach (DataRow row in dataSet.Tables["DonorsTendersCreditCards"].Rows)
            {
                DonorTenderCreditCard tenderCreditCard = new DonorTenderCreditCard(
                    row["DonorTenderCreditCardID"], row["DonorID"], 
                    row["CreditCardType"], row["CardNumber"], row["ExpirationDateMonth"],
                    row["ExpirationDateYear"], row["CVV"], row["CardholderName"],
                    row["Address"], row["City"], row["State"], row["Zip"],
                    row["Country"], row["Phone"], row["Email"], row["Active"]);

                tendersCreditCards.Add(tenderCreditCard);
            }
        }

        /// <summary>
        /// Refills the check list for donorID the same way, passing each DonorsTendersChecks row's
        /// raw values positionally to DonorTenderCheck.
        /// </summary>
        public void RefreshTendersChecks()
        {
            if (tendersChecks == null)
            {
                tendersChecks = new ArrayList();
            }
            tendersChecks.Clear();

            DataSet dataSet = new DataSet();
            
            dataSet.Locale = CultureInfo.CurrentCulture;
            dataSet = Database.QueryDatabase("SELECT * FROM DonorsTendersChecks WHERE DonorID = " + donorID, "DonorsTendersChecks");

            foreach (DataRow row in dataSet.Tables["DonorsTendersChecks"].Rows)
            {
                DonorTenderCheck tenderCheck = new DonorTenderCheck(
                    row["DonorTenderCheckID"], row["DonorID"], 
                    row["Number"], row["Value"], row["CurrencyID"], row["Date"],
                    row["AccountholderName"], row["Address"], row["City"],
                    row["State"], row["Zip"], row["Country"], row["Phone"],
                    row["Email"], row["Picture"], row["Active"]);

                tendersChecks.Add(tenderCheck);
            }
        }

        /// <summary>
        /// Refills the occasion list for donorID from DonorsOccasions.
        /// </summary>
        public void RefreshOccasions()
        {
            if (occasions == null)
            {
                occasions = new ArrayList();
            }
            occasions.Clear();

            DataSet dataSet = new DataSet();
            
            dataSet.Locale = CultureInfo.CurrentCulture;
            dataSet = Database.QueryDatabase("SELECT * FROM DonorsOccasions WHERE DonorID = " + donorID, "DonorsOccasions");

            foreach (DataRow row in dataSet.Tables["DonorsOccasions"].Rows)
            {
                // DonorOccasion takes the donor key as its last argument, unlike the other child
                // types, which take it second.
                DonorOccasion occasion = new DonorOccasion(row["DonorOccasionID"],
                    row["Name"], row["Date"], row["Type"],
                    row["Description"], row["DonorID"]);

                occasions.Add(occasion);
            }
        }

        /// <summary>
        /// Refills the list-id list with one DonorListId per DonorsListIDs row for donorID.
        /// </summary>
        public void RefreshListIds()
        {
            if (listIds == null)
            {
                listIds = new ArrayList();
            }
            listIds.Clear();

            DataSet dataSet = new DataSet();
            
            dataSet.Locale = CultureInfo.CurrentCulture;
            dataSet = Database.QueryDatabase("SELECT * FROM DonorsListIDs WHERE DonorID = " + donorID, "DonorsListIDs");

            foreach (DataRow row in dataSet.Tables["DonorsListIDs"].Rows)
            {
                DonorListId listId = new DonorListId(
                    row["DonorListID"], row["DonorID"], row["ListID"]);

                listIds.Add(listId);
            }
        }

        /// <summary>
        /// Setting this points Update, Delete and every Refresh at a different row without
        /// reloading any of the scalar fields.
        /// </summary>
        public int DonorId
        {
            get { return donorID;}
            set { donorID = value;}
        }

        public string DTitle
        {
            get { return dTitle;}
            set { dTitle = value;}
        }

        public string FirstName
        {
            get { return firstName;}
            set { firstName = value;}
        }

        public string MiddleInitial
        {
            get { return middleInitial;}
            set { middleInitial = value;}
        }

        public string LastName
        {
            get { return lastName;}
            set { lastName = value;}
        }

        public string Nickname
        {
            get { return nickname;}
            set { nickname = value;}
        }

        public string HDTitle
        {
            get { return hdTitle;}
            set { hdTitle = value;}
        }

        public string HFirstName
        {
            get { return hFirstName;}
            set { hFirstName = value;}
        }

        public string Hmi
        {
            get { return hMI;}
            set { hMI = value;}
        }

        public string HLastName
        {
            get { return hLastName;}
            set { hLastName = value;}
        }
        
        public string HNickName
        {
            get { return hNickName;}
            set { hNickName = value;}
        }
 
        public string UDonorId
        {
            get { return uDonorId;}
            set { uDonorId = value;}
        }

        public bool Deceased
        {
            get { return deceased;}
            set { deceased = value;}
        }

        public bool Gender
        {
            get { return gender;}
            set { gender = value;}
        }

        public bool SpecialDonor
        {
            get { return specialDonor;}
            set { specialDonor = value;}
        }

        public DonorType DType
        {
            get { return dType;}
            set { dType = value;}
        }

        public string Spouse
        {
            get { return spouse;}
            set { spouse = value;}
        }

        public MaritalStatus DMaritalStatus
        {
            get { return dMaritalStatus;}
            set { dMaritalStatus = value;}
        }

        public string JobTitle
        {
            get { return jobTitle;}
            set { jobTitle = value;}
        }

        public string Company
        {
            get { return company;}
            set { company = value;}
        }

        public string Ssn
        {
            get { return sSN;}
            set { sSN = value;}
        }

        public string Misc
        {
            get { return misc;}
            set { misc = value;}
        }

        public DateTime AddDate
        {
            get { return addDate;}
            set { addDate = value;}
        }

        public int AddUserId
        {
            get { return addUserId;}
            set { addUserId = value;}
        }

        public DateTime ModifyDate
        {
            get { return modifyDate;}
            set { modifyDate = value;}
        }

        public int ModifyUserId
        {
            get { return modifyUserId;}
            set { modifyUserId = value;}
        }

        public bool Active
        {
            get { return active;}
            set { active = value;}
        }

        /// <summary>
        /// Returns the cached list itself, not a copy, so changes made through it are visible to
        /// DefaultAddress until the next RefreshAddresses.
        /// </summary>
        public ArrayList Addresses
        {
            get { return addresses;}
        }

        public ArrayList Contacts
        {
            get { return contacts;}
        }

        public ArrayList TendersCreditCards
        {
            get { return tendersCreditCards;}
        }
        
        public ArrayList TendersChecks
        {
            get { return tendersChecks;}
        }

        public ArrayList Occasions
        {
            get { return occasions;}
        }

        public ArrayList ListIds
        {
            get { return listIds;}
        }
    }
}
