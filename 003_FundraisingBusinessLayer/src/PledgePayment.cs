/*
 * Represents one PledgesPayments row, linking a payment id to a pledge id with an amount.
 * Instances come from an id query, from four loose values, or from properties followed by Add.
 * Update and Delete act only once PledgePaymentId is non-zero. Batch.PaymentsValue sums this
 * table's Value column per payment.
 */
using Fundraising.DataLayer;
using System.Data;
using System.Globalization;

namespace Fundraising.BusinessLayer
{
	/// <summary>
	/// Summary description for PledgePayment.
	/// </summary>
	public class PledgePayment
	{
		private int pledgePaymentId;
		private int paymentId;
		private int pledgeId;
		private decimal value;

		public PledgePayment()
		{
		}

		public PledgePayment(int exisingPledgePaymentID)
		{
			DataSet ds = new DataSet();
			ds.Locale = CultureInfo.CurrentCulture;
			string sqlQuery = "SELECT * FROM PledgesPayments WHERE PledgePaymentID = " + exisingPledgePaymentID;

			ds = Database.QueryDatabase(sqlQuery,"PledgesPayments");

			// With no matching row the fields stay at their defaults and the id stays 0.
			if (ds.Tables["PledgesPayments"].Rows.Count>0)
			{
				pledgePaymentId = exisingPledgePaymentID;
				paymentId = int.Parse(ds.Tables["PledgesPayments"].Rows[0]["PaymentID"].ToString(),CultureInfo.CurrentCulture);
				pledgeId = int.Parse(ds.Tables["PledgesPayments"].Rows[0]["PledgeID"].ToString(),CultureInfo.CurrentCulture);
				value = decimal.Parse(ds.Tables["PledgesPayments"].Rows[0]["Value"].ToString(),CultureInfo.CurrentCulture);
			}
		}

		public PledgePayment(object exisingPledgePaymentID, object knownPaymentID, object knownPledgeID, object knownValue)
		{
			// Any null argument stops construction before parsing, leaving every field 0.
			if (exisingPledgePaymentID == null)
				return;

			if (knownPaymentID == null)
				return;

			if (knownPledgeID == null)
				return;

			if (knownValue == null)
				return;

			this.pledgePaymentId = int.Parse(exisingPledgePaymentID.ToString(),CultureInfo.CurrentCulture);
			this.paymentId = int.Parse(knownPaymentID.ToString(),CultureInfo.CurrentCulture);
			this.pledgeId = int.Parse(knownPledgeID.ToString(),CultureInfo.CurrentCulture);
			// The amount is parsed with the current culture, which is how decimal ToString formats
			// it, so a decimal passed in round-trips; a string written in another culture's format
			// may not.
			this.value = decimal.Parse(knownValue.ToString(), CultureInfo.CurrentCulture);
		}

		public bool Add()
		{
			// A -1 marks a failed insert; otherwise the returned value is the new id.
			this.pledgePaymentId = Database.InsertRow("PledgesPayments", "PledgePaymentID", 0, paymentId, pledgeId, value);

			if (pledgePaymentId != -1)
				return true;

			return false;
		}

		public bool Update()
		{
			if (pledgePaymentId == 0)
				return false;

			if (Database.UpdateRow("PledgesPayments", "PledgePaymentID", pledgePaymentId, paymentId, pledgeId, value))
				return true;

			return false;
		}

		public bool Delete()
		{
			if (pledgePaymentId == 0)
				return false;
			
			//Hard delete!
			if (Database.DeleteRow("PledgesPayments", "PledgePaymentID", pledgePaymentId))
				return true;

			return false;
		}

		public int PledgePaymentId
		{
			get{ return pledgePaymentId; }
			set{ pledgePaymentId = value; }
		}

		public int PledgeId
		{
			get{ return pledgeId; }
			set{ pledgeId = value; }
		}

		public int PaymentId
		{
			get{ return paymentId; }
			set{ paymentId = value; }
		}

		public decimal Value
		{
			get{ return value; }
			set{ this.value = value; }
		}

	}
}
