/*
 * Holds a donor record from ListDonors with personal, second-name, contact and address fields, and
 * moves it to and from that table through the Database helper. The id constructor reads one row,
 * turning null text columns into empty strings and converting the dType and dMaritalStatus text to
 * enums through Donors helpers. Add and Update hand the same thirty-one values back, converting
 * the enums the other way. ListDonorId links the steps: Update and Delete do nothing while it is
 * 0, and Delete removes the row rather than flagging it.
 */
using System;
using System.Data;
using Fundraising.DataLayer;
using System.Globalization;

namespace Fundraising.BusinessLayer
{
	/// <summary>
	/// Summary description for ListDonor.
	/// </summary>
	public class ListDonor
	{
		private int listDonorId;
		private string dTitle;
		private string firstName;
		private string middleInitial;
		private string lastName;
		private string nickname;
		private string hdTitle;
		private string hFirstName;
		private string hMI;
		private string hLastName;
		private string hNickname;
		/// <summary>
		/// Kept as enums in memory; the constructor turns the column text into them through
		/// Donors.GetDonorType and Donors.GetMaritalSatus, and Add and Update pass them back
		/// through the overloads that take the enum.
		/// </summary>
		private DonorType dType;
		private MaritalStatus dMaritalStatus;
		private string spouse;
		private string jobTitle;
		private string company;
		private string socialSecurity;
		/// <summary>
		/// Stored as text, unlike the integer listDonorId key.
		/// </summary>
		private string ulistDonorId;
		private bool gender;
		private bool deceased;
		private bool specialDonor;
		private string misc;
		private string address;
		private string phoneHome;
		private string phoneWork;
		private string email;
		private string phoneMobile;
		private string city;
		private string zip;
		private string state;
		private string country; 
		private string details;

		/// <summary>
		/// A new instance has listDonorId 0 and null strings until properties are set; Add then
		/// sends whatever the fields hold.
		/// </summary>
		public ListDonor()
		{
		}

		public ListDonor(int existingListDonorID)
		{
			DataSet ds = new DataSet();
			ds.Locale = CultureInfo.CurrentCulture;
			string sqlQuery = "SELECT * FROM ListDonors WHERE ListDonorId = " + existingListDonorID;

			// Rows[0] is read without a row-count check, so the id has to exist in ListDonors
			// before this constructor is called.
			ds = Database.QueryDatabase(sqlQuery,"ListDonors");
	
				// The id is taken from the argument, not from the row.
				listDonorId = existingListDonorID;

				// Each optional text column follows this pattern: DBNull becomes an empty string.
				// DBNull.ToString would also give an empty string, so FirstName and LastName, read
				// without the check, end up the same way.
				if (ds.Tables["ListDonors"].Rows[0]["dTitle"] != DBNull.Value)
					dTitle = ds.Tables["ListDonors"].Rows[0]["dTitle"].ToString();
				else
					dTitle = "";

				firstName = ds.Tables["ListDonors"].Rows[0]["FirstName"].ToString();

				if (ds.Tables["ListDonors"].Rows[0]["MiddleInitial"] != DBNull.Value)
					middleInitial = ds.Tables["ListDonors"].Rows[0]["MiddleInitial"].ToString();
				else
					middleInitial = "";

				lastName = ds.Tables["ListDonors"].Rows[0]["LastName"].ToString();

				if (ds.Tables["ListDonors"].Rows[0]["Nickname"] != DBNull.Value)
					nickname = ds.Tables["ListDonors"].Rows[0]["Nickname"].ToString();
				else
					nickname = "";

				if (ds.Tables["ListDonors"].Rows[0]["HdTitle"] != DBNull.Value)
					hdTitle = ds.Tables["ListDonors"].Rows[0]["HdTitle"].ToString();
				else
					hdTitle = "";

				if (ds.Tables["ListDonors"].Rows[0]["HFirstName"] != DBNull.Value)
					hFirstName = ds.Tables["ListDonors"].Rows[0]["HFirstName"].ToString();
				else
					hFirstName = "";

				if (ds.Tables["ListDonors"].Rows[0]["HMI"] != DBNull.Value)
					hMI = ds.Tables["ListDonors"].Rows[0]["HMI"].ToString();
				else
					hMI = "";

				if (ds.Tables["ListDonors"].Rows[0]["HLastName"] != DBNull.Value)
					hLastName = ds.Tables["ListDonors"].Rows[0]["HLastName"].ToString();
				else
					hLastName = "";

				if (ds.Tables["ListDonors"].Rows[0]["HNickName"] != DBNull.Value)
					hNickname = ds.Tables["ListDonors"].Rows[0]["HNickName"].ToString();
				else
					hNickname = "";

				if (ds.Tables["ListDonors"].Rows[0]["ulistDonorId"] != DBNull.Value)
					ulistDonorId = ds.Tables["ListDonors"].Rows[0]["ulistDonorId"].ToString();
				else
					ulistDonorId = "";

				// The three flags are parsed from their text with Boolean.Parse, so these columns
				// have to hold values that print as True or False; a null here throws.
				deceased = Boolean.Parse(ds.Tables["ListDonors"].Rows[0]["Deceased"].ToString());
				gender = Boolean.Parse(ds.Tables["ListDonors"].Rows[0]["Gender"].ToString());
				specialDonor = Boolean.Parse(ds.Tables["ListDonors"].Rows[0]["SpecialDonor"].ToString());
                // The column text is converted to a DonorType by Donors.GetDonorType; Add and
                // Update call the overload taking the enum to write it back.
                dType = Donors.GetDonorType(ds.Tables["ListDonors"].Rows[0]["dType"].ToString());
				if (ds.Tables["ListDonors"].Rows[0]["Spouse"] != DBNull.Value)
					spouse = ds.Tables["ListDonors"].Rows[0]["Spouse"].ToString();
				else
					spouse = "";

				// Marital status makes the same round trip through Donors.GetMaritalSatus.
				dMaritalStatus = Donors.GetMaritalSatus(ds.Tables["ListDonors"].Rows[0]["dMaritalStatus"].ToString());

				if (ds.Tables["ListDonors"].Rows[0]["JobTitle"] != DBNull.Value)
					jobTitle = ds.Tables["ListDonors"].Rows[0]["JobTitle"].ToString();
				else
					jobTitle = "";

				if (ds.Tables["ListDonors"].Rows[0]["Company"] != DBNull.Value)
					company = ds.Tables["ListDonors"].Rows[0]["Company"].ToString();
				else
					company = "";

				if (ds.Tables["ListDonors"].Rows[0]["socialSecurity"] != DBNull.Value)
					socialSecurity = ds.Tables["ListDonors"].Rows[0]["socialSecurity"].ToString();
				else
					socialSecurity = "";

				if (ds.Tables["ListDonors"].Rows[0]["Misc"] != DBNull.Value)
					misc = ds.Tables["ListDonors"].Rows[0]["Misc"].ToString();
				else
					misc = "";

				if (ds.Tables["ListDonors"].Rows[0]["Details"] != DBNull.Value)
					details = ds.Tables["ListDonors"].Rows[0]["Details"].ToString();
				else
					details = "";
        
				// Address, city, state, zip and country are loaded here, but in the save lists
				// they come after the contact fields. Their position in those lists, not the load
				// order, decides what reaches the helper.
				if (ds.Tables["ListDonors"].Rows[0]["Address"] != DBNull.Value)
					address = ds.Tables["ListDonors"].Rows[0]["Address"].ToString();
				else
					address = "";

				if (ds.Tables["ListDonors"].Rows[0]["City"] != DBNull.Value)
					city = ds.Tables["ListDonors"].Rows[0]["City"].ToString();
				else
					city = "";

				if (ds.Tables["ListDonors"].Rows[0]["State"] != DBNull.Value)
					state = ds.Tables["ListDonors"].Rows[0]["State"].ToString();
				else
					state = "";

				if (ds.Tables["ListDonors"].Rows[0]["Zip"] != DBNull.Value)
					zip = ds.Tables["ListDonors"].Rows[0]["Zip"].ToString();
				else
					zip = "";

				if (ds.Tables["ListDonors"].Rows[0]["Country"] != DBNull.Value)
					country = ds.Tables["ListDonors"].Rows[0]["Country"].ToString();
				else
					country = "";

				if (ds.Tables["ListDonors"].Rows[0]["Email"] != DBNull.Value)
					email = ds.Tables["ListDonors"].Rows[0]["Email"].ToString();
				else
					email = "";

				if (ds.Tables["ListDonors"].Rows[0]["PhoneWork"] != DBNull.Value)
					phoneWork = ds.Tables["ListDonors"].Rows[0]["PhoneWork"].ToString();
				else
					phoneWork = "";

				if (ds.Tables["ListDonors"].Rows[0]["PhoneMobile"] != DBNull.Value)
					phoneMobile = ds.Tables["ListDonors"].Rows[0]["PhoneMobile"].ToString();
				else
					phoneMobile = "";

				if (ds.Tables["ListDonors"].Rows[0]["PhoneHome"] != DBNull.Value)
					phoneHome = ds.Tables["ListDonors"].Rows[0]["PhoneHome"].ToString();
				else
					phoneHome = "";


		}

		public bool Add()
		{
			// The value list keeps the same order as in Update. A -1 signals a failed insert;
			// anything else becomes the new id.
			this.listDonorId = Database.InsertRow("ListDonors", "listDonorId", 0, dTitle,firstName,middleInitial,lastName,nickname,hdTitle,hFirstName,hMI,hLastName,hNickname,ulistDonorId, deceased, gender,specialDonor,Donors.GetDonorType(dType),spouse,Donors.GetMaritalSatus(dMaritalStatus),jobTitle,company,socialSecurity,misc,phoneHome,phoneMobile,phoneWork,email,address,city,state,zip,country,details);

			if (listDonorId!=-1)
				return true;

			return false;
		
		}

		public bool Update()
		{
			// An id of 0 means the record was never loaded or added.
			if (listDonorId == 0)
				return false;

			// Writes every field back to the row with this id, with the enums converted as in Add;
			// returns false when the helper reports failure.
			if (Database.UpdateRow("ListDonors", "ListDonorId", listDonorId, dTitle,firstName,middleInitial,lastName,nickname,hdTitle,hFirstName,hMI,hLastName,hNickname,ulistDonorId, deceased, gender,specialDonor,Donors.GetDonorType(dType),spouse,Donors.GetMaritalSatus(dMaritalStatus),jobTitle,company,socialSecurity,misc,phoneHome,phoneMobile,phoneWork,email,address,city,state,zip,country,details))
				return true;

			return false;
		}

		public bool Delete()
		{
			//Hard delete!
					
			if (listDonorId == 0)
				return false;
						
			// Removes the row with a direct command; the method reports true once it has run,
			// whatever the command affected.
			Database.ExecuteCommand("DELETE FROM ListDonors WHERE ListDonorId = " + listDonorId);

			return true;

		}


		public int ListDonorId
		{
			 get{ return listDonorId; }
			 set{ listDonorId = value; }
		}

		public string DTitle
		{
			 get{ return dTitle; }
			 set{ dTitle = value; }
		}
    
		public string FirstName
		{
			 get{ return firstName; }
			 set{ firstName = value; }
		}

		public string MiddleInitial
		{
			 get{ return middleInitial; }
			 set{ middleInitial = value; }
		}

		public string LastName
		{
			 get{ return lastName; }
			 set{ lastName = value; }
		}

		public string Nickname
		{
			 get{ return nickname; }
			 set{ nickname = value; }
		}

		public string HDTitle
		{
			 get{ return hdTitle; }
			 set{ hdTitle = value; }
		}

		public string HFirstName
		{
			 get{ return hFirstName; }
			 set{ hFirstName = value; }
		}

		public string HMiddleInitial
		{
			 get{ return hMI; }
			 set{ hMI = value; }
		}

		public string HLastName
		{
			 get{ return hLastName; }
			 set{ hLastName = value; }
		}

		public string HNickname
		{
			 get{ return hNickname; }
			 set{ hNickname = value; }
		}

		/// <summary>
		/// Exposes the ulistDonorId field, which is read from and saved to the ulistDonorId column.
		/// </summary>
		public string UDonorId
		{
			 get{ return ulistDonorId; }
			 set{ ulistDonorId = value; }
		}

		public bool Deceased
		{
			 get{ return deceased; }
			 set{ deceased = value; }
		}

		public bool Gender
		{
			 get{ return gender; }
			 set{ gender = value; }
		}

		public bool SpecialDonor
		{
			 get{ return specialDonor; }
			 set{ specialDonor = value; }
		}

		/// <summary>
		/// Assigning here changes what Add and Update store after conversion through
		/// Donors.GetDonorType.
		/// </summary>
		public DonorType DType
		{
			 get{ return dType; }
			 set{ dType = value; }
		}

		public string Spouse
		{
			 get{ return spouse; }
			 set{ spouse = value; }
		}

		public MaritalStatus DMaritalStatus
		{
			 get{ return dMaritalStatus; }
			 set{ dMaritalStatus = value; }
		}

		public string JobTitle
		{
			 get{ return jobTitle; }
			 set{ jobTitle = value; }
		}

		public string Company
		{
			 get{ return company; }
			 set{ company = value; }
		}

		/// <summary>
		/// Kept as plain text and saved with the rest of the row.
		/// </summary>
		public string SocialSecurity
		{
			 get{ return socialSecurity; }
			 set{ socialSecurity = value; }
		}

		public string Misc
		{
			 get{ return misc; }
			 set{ misc = value; }
		}

		public string Address
		{
			 get{ return address; }
			 set{ address = value; }
		}

		public string City
		{
			 get{ return city; }
			 set{ city = value; }
		}

		public string Zip
		{
			 get{ return zip; }
			 set{ zip = value; }
		}

		public string State
		{
			 get{ return state; }
			 set{ state = value; }
		}

		public string Country
		{
			 get{ return country; }
			 set{ country = value; }
		}

		public string PhoneWork
		{
			 get{ return phoneWork; }
			 set{ phoneWork = value; }
		}

		public string PhoneHome
		{
			 get{ return phoneHome; }
			 set{ phoneHome = value; }
		}

		public string PhoneMobile
		{
			 get{ return phoneMobile; }
			 set{ phoneMobile = value; }
		}

		public string Email
		{
			 get{ return email; }
			 set{ email = value; }
		}
        
		/// <summary>
		/// Details is the last value in the Add and Update lists; a new field added to the class
		/// needs a matching place in both.
		/// </summary>
		public string Details
		{
			 get{ return details; }
			 set{ details = value; }
		}

	}
}
