/*
 * Loads, inserts, updates and soft-deletes one row of the DonorsGroups table through the Database
 * helper. The id field links the calls: the loading constructor or Add sets it, and Update and
 * Delete refuse to run while it is still 0, the value a new instance starts with. Delete never
 * removes the row; it clears Active and saves through Update.
 */
using System;
using System.Data;
using Fundraising.DataLayer;
using System.Globalization;

namespace Fundraising.BusinessLayer
{
	/// <summary>
	/// Summary description for DonorGroup.
	/// </summary>
	public class DonorGroup
	{
		private int donorGroupId;
		private string name;
		private string description;
		private bool active;		

		public DonorGroup()
		{						
		}

		public DonorGroup(int existingDonorGroupId)
		{
			DataSet ds = new DataSet();
			ds.Locale = CultureInfo.CurrentCulture;
			string sqlQuery = "SELECT * FROM DonorsGroups WHERE DonorGroupID = " + existingDonorGroupId;

			ds = Database.QueryDatabase(sqlQuery,"DonorsGroups");

			// When no row matches, every field keeps its default, so DonorGroupId stays 0 and
			// later Update or Delete calls return false.
			if (ds.Tables["DonorsGroups"].Rows.Count>0)
			{
				donorGroupId = existingDonorGroupId;
				name = ds.Tables["DonorsGroups"].Rows[0]["Name"].ToString();
				description = ds.Tables["DonorsGroups"].Rows[0]["Description"].ToString();								
				active = Boolean.Parse(ds.Tables["DonorsGroups"].Rows[0]["Active"].ToString());
			}
		
		}

		public bool Add()
		{
			// A -1 from InsertRow is taken as failure; any other value becomes the id.
			this.donorGroupId = Database.InsertRow("DonorsGroups", "DonorGroupID", 0, name, description, active);			

			if (donorGroupId != -1)
				return true;

			return false;
		}

		public bool Update()
		{
			if (donorGroupId == 0)
				return false;

			if (Database.UpdateRow("DonorsGroups", "DonorGroupID", donorGroupId, name, description, active))
				return true;

			return false;
		}

		public bool Delete()
		{
			if (donorGroupId == 0)
				return false;

			active = false;
			return Update();

		}


		public int DonorGroupId
		{
			get{ return donorGroupId; }
			set{ donorGroupId = value; }
		}

		public string Name
		{
			get{ return name; }
			set{ name = value; }
		}
		
		public string Description
		{
			get{ return description; }
			set{ description = value; }
		}
		
		public bool Active
		{
			get{ return active; }
			set{ active = value; }
		}
	}



}
