/*
 * Represents a payment batch row in Batches and reports on the Payments filed under it. Fields are
 * filled from the row by the id constructor or set through properties, then written by Add or
 * Update, which pass the same twelve values in the same order, so a new column has to be added to
 * both. BatchId gates everything: while it is 0, Update, Delete and the three query methods return
 * false or zero without touching the database. Delete keeps the row and only inverts Active before
 * saving.
 */
using System;
using System.Globalization;
using System.Data;
using Fundraising.DataLayer;
using Fundraising.BusinessLayer;

namespace Fundraising
{
	/// <summary>
	/// Summary description for Batch.
	/// </summary>
	public class Batch
	{
		private int batchId;
		private string name;
		private bool open;
		/// <summary>
		/// Stored batch amount, read and written as a column; PaymentsValue does not use it but
		/// sums the payments itself.
		/// </summary>
		private decimal value;
		private int currencyId;
		private int campaignId;
		private int organizationId;
		private int accountId;
		private int solicitorId;		
		private string paymentNote;
		private string receiptNote;
		private bool thankYouSend;
		private bool active;
		
		public Batch()
		{
			
		}

		public Batch(int existingBatchId)
		{
			DataSet ds = new DataSet();
			ds.Locale = CultureInfo.CurrentCulture;
			string sqlQuery = "SELECT * FROM Batches WHERE BatchID = " + existingBatchId;

			ds = Database.QueryDatabase(sqlQuery,"Batches");
			// With no matching row all fields keep their defaults and BatchId stays 0.
			if (ds.Tables[0].Rows.Count>0)
			{
				batchId = existingBatchId;
				name = ds.Tables["Batches"].Rows[0]["Name"].ToString();
				open = Boolean.Parse(ds.Tables["Batches"].Rows[0]["Open"].ToString());
                
				// Each nullable column falls back to a default: 0 for the amount and ids, an empty
				// string for the notes, false for TYSend and true for Active, so a row with a null
				// Active loads as active.
				if (ds.Tables["Batches"].Rows[0]["Value"]!=DBNull.Value)
					value = decimal.Parse(ds.Tables["Batches"].Rows[0]["Value"].ToString(),CultureInfo.CurrentCulture);
				else
					value = 0;

				if (ds.Tables["Batches"].Rows[0]["CurrencyID"]!=DBNull.Value)
					currencyId = int.Parse(ds.Tables["Batches"].Rows[0]["CurrencyID"].ToString(),CultureInfo.CurrentCulture);
				else
					currencyId = 0;

				if (ds.Tables["Batches"].Rows[0]["CampaignID"]!=DBNull.Value)
					campaignId = int.Parse(ds.Tables["Batches"].Rows[0]["CampaignID"].ToString(),CultureInfo.CurrentCulture);
				else
					campaignId = 0;

				if (ds.Tables["Batches"].Rows[0]["OrganizationID"]!=DBNull.Value)
					organizationId = int.Parse(ds.Tables["Batches"].Rows[0]["OrganizationID"].ToString(),CultureInfo.CurrentCulture);
				else
					organizationId = 0;

				if (ds.Tables["Batches"].Rows[0]["SolicitorID"]!=DBNull.Value)
					solicitorId = int.Parse(ds.Tables["Batches"].Rows[0]["SolicitorID"].ToString(),CultureInfo.CurrentCulture);
				else
					solicitorId = 0;

				if (ds.Tables["Batches"].Rows[0]["AccountID"]!=DBNull.Value)
					accountId = int.Parse(ds.Tables["Batches"].Rows[0]["AccountID"].ToString(),CultureInfo.CurrentCulture);
				else
					accountId = 0;

				if (ds.Tables["Batches"].Rows[0]["PaymentNote"]!=DBNull.Value)
					paymentNote = ds.Tables["Batches"].Rows[0]["PaymentNote"].ToString();
				else
					paymentNote = "";

				if (ds.Tables["Batches"].Rows[0]["ReceiptNote"]!=DBNull.Value)
					receiptNote = ds.Tables["Batches"].Rows[0]["ReceiptNote"].ToString();
				else
					receiptNote = "";

				if (ds.Tables["Batches"].Rows[0]["TYSend"]!=DBNull.Value)
					thankYouSend = Boolean.Parse(ds.Tables["Batches"].Rows[0]["TYSend"].ToString());
				else
					thankYouSend = false;

				if (ds.Tables["Batches"].Rows[0]["Active"]!=DBNull.Value)
					active = Boolean.Parse(ds.Tables["Batches"].Rows[0]["Active"].ToString());
				else
					active = true;
				
			}
			
		}

		public bool Add()
		{

			// The value order here is the same as in Update, and the two lists need to stay in
			// step. A -1 result means the insert failed; any other value is kept as the new id.
			this.batchId = Database.InsertRow("Batches", "BatchID", 0, name, open, value, currencyId, campaignId, organizationId, solicitorId, accountId, thankYouSend, paymentNote, receiptNote, active);

			if (batchId!=-1)
				return true;

			return false;
		}

		
		public bool Update()
		{
			if (batchId == 0)
				return false;

			if (Database.UpdateRow("Batches", "BatchID", batchId, name, open, value, currencyId, campaignId, organizationId, solicitorId, accountId, thankYouSend, paymentNote, receiptNote, active))
				return true;

			return false;
		}
		
		
		public bool Delete()
		{
			if (batchId == 0)
				return false;

			// The flag is inverted, not cleared, so a second call makes an inactive batch active
			// again; the change is saved through Update.
			active = !active;
			return Update();
		}


		public int PaymentsNumber()
		{
			if (batchId == 0)
				return 0;

			DataSet ds = new DataSet();
			ds.Locale = CultureInfo.CurrentCulture;
			// The count comes from the single cell of the aggregate query; a batch with no
			// payments yields 0.
			string sqlQuery = "SELECT Count(PaymentID) FROM Payments WHERE BatchID = " + batchId;
            ds = Database.QueryDatabase(sqlQuery,"Payments");

			return int.Parse(ds.Tables["Payments"].Rows[0][0].ToString(),CultureInfo.CurrentCulture);
		}

		public decimal PaymentsValue()
		{
			if (batchId == 0)
				return (decimal)0;

			DataSet ds = new DataSet();
			DataSet ds2 = new DataSet();
			ds2.Locale = CultureInfo.CurrentCulture;
			ds.Locale = CultureInfo.CurrentCulture;
			
			// The total is each payment's Value plus, per payment, the sum of its PledgesPayments
			// values. Example: payments of 50 and 30, the first with pledge parts of 20 and 10,
			// give 50 + 30 + 30 = 110.
			string sqlQuery = "SELECT PaymentID, Value FROM Payments WHERE BatchID = " + batchId;
            ds = Database.QueryDatabase(sqlQuery,"Payments");

			decimal total = 0;

			foreach(DataRow dr in ds.Tables["Payments"].Rows)
			{
				total = total + decimal.Parse(dr["Value"].ToString(),CultureInfo.CurrentCulture);
				// One extra query runs per payment; SUM gives DBNull when a payment has no pledge
				// parts, and the check below then adds nothing.
				ds2 = Database.QueryDatabase("SELECT SUM(Value) FROM PledgesPayments WHERE PaymentID = " + dr["PaymentID"].ToString(),"PledgePayments");
				if (ds2.Tables["PledgePayments"].Rows[0][0]!=DBNull.Value)
					if (General.IsDecimal(ds2.Tables["PledgePayments"].Rows[0][0]))
						total = total + decimal.Parse(ds2.Tables["PledgePayments"].Rows[0][0].ToString(),CultureInfo.CurrentCulture);
			}

			return total;
		}

		
		public bool DonorInBatch(int donorId)
		{
			if (batchId == 0)
				return false;

			DataSet ds = new DataSet();
			ds.Locale = CultureInfo.CurrentCulture;
			// True as soon as any payment in this batch belongs to the given donor.
			ds = Database.QueryDatabase("SELECT PaymentID FROM Payments WHERE BatchID = " + batchId + " AND DonorID = " + donorId,"Payments");
        
			if (ds.Tables["Payments"].Rows.Count>0)
				return true;

			return false;
		}


		public int BatchId
		{
			get{ return batchId; }
			set{ batchId = value; }
		}

		public string Name
		{
			get{ return name; }
			set{ name = value; }
		}

		public bool Open
		{
			get{ return open; }
			set{ open = value; }
		}

		public decimal Value
		{
			get{ return value; }
			set{ this.value = value; }
		}

		public int CurrencyId
		{
			get{ return currencyId; }
			set{ currencyId = value; }
		}
        
		public int CampaignId
		{
			get{ return campaignId; }
			set{ campaignId = value; }
		}

		public int OrganizationId
		{
			get{ return organizationId; }
			set{ organizationId = value; }
		}

		public int AccountId
		{
			get{ return accountId; }
			set{ accountId = value; }
		}

		public int SolicitorId
		{
			get{ return solicitorId; }
			set{ solicitorId = value; }
		}
		
		public string PaymentNote
		{
			get{ return paymentNote; }
			set{ paymentNote = value; }
		}

		public string ReceiptNote
		{
			get{ return receiptNote; }
			set{ receiptNote = value; }
		}

		public bool ThankYouSend
		{
			get{ return thankYouSend; }
			set{ thankYouSend = value; }
		}

		public bool Active
		{
			get{ return active; }
			set{ active = value; }
		}


	}
}
