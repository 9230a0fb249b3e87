/*
 * Maps one DonorsListIDs row, which pairs a donor id with a list id string, to an object that can
 * be loaded, inserted, updated or removed. An instance is built either by querying by its id or
 * from three loose values, such as cells of a row already fetched. The id field decides whether
 * Update and Delete act: both return false while it is 0.
 */
using Fundraising.DataLayer;
using System.Data;
using System.Globalization;

namespace Fundraising.BusinessLayer
{
	/// <summary>
	/// Summary description for DonorListId.
	/// </summary>
	public class DonorListId
	{
		private int donorListId;
		private int donorId;
		private string listId;

		public DonorListId()
		{									
		}

		public DonorListId(int existingDonorListId)
		{
			DataSet ds = new DataSet();
			ds.Locale = CultureInfo.CurrentCulture;
			string sqlQuery = "SELECT * FROM DonorsListIDs Where DonorListID = " + existingDonorListId;

			ds = Database.QueryDatabase(sqlQuery,"DonorsListIDs");
			donorListId = existingDonorListId;
			donorId = int.Parse(ds.Tables["DonorsListIDs"].Rows[0]["DonorID"].ToString(),CultureInfo.CurrentCulture);
			listId = ds.Tables["DonorsListIDs"].Rows[0]["ListID"].ToString();
		}

		public DonorListId(object donorListId, object donorId, object listId)
		{
			// If any argument is null the constructor returns before parsing, leaving the id 0 so
			// Update and Delete do nothing.
			if (donorListId == null)
				return;

			if (donorId == null)
				return;

			if (listId == null)
				return;

			this.donorListId = int.Parse(donorListId.ToString(), CultureInfo.CurrentCulture);
			this.donorId = int.Parse(donorId.ToString(), CultureInfo.CurrentCulture);
			this.listId = listId.ToString();
		}

		public bool Add()
		{
			this.donorListId = Database.InsertRow("DonorsListIDs", "DonorListID", 0, donorId, listId);

			if (donorListId != -1)
				return true;

			return false;
		}

		public bool Update()
		{
			if (donorListId == 0)
				return false;

			if (Database.UpdateRow("DonorsListIDs", "DonorListID", donorListId, donorId, listId))
				return true;

			return false;
		}

		public bool Delete()
		{
			//Hard delete!
			if (donorListId == 0)
				return false;

			// The row is removed outright by a direct command, and true comes back once the
			// command has been sent.
			string sqlCmd = "DELETE FROM DonorsListIDs WHERE DonorListID = " + donorListId;
			Database.ExecuteCommand(sqlCmd);

			return true;
		}

		public int DonorListIdId
		{
			get{ return donorListId; }
			set{ donorListId = value; }
		}

		public int DonorId
		{
			get { return donorId; }
			set { donorId = value; }
		}
		
		public string ListId
		{
			get{ return listId; }
			set{ listId = value; }
		}
	}
}
