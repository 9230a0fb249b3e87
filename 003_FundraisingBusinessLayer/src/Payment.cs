using System;
using System.Data;
using System.Data.OleDb;
using System.Collections;

using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
	/// <summary>
	/// Represents a payment from a donor
	/// </summary>
	public class Payment
	{
		#region Private members

		// Database attributes
		private int paymentId;                   
		private int donorId;                    
		private DateTime date;          
		private decimal	value;                  
		private int currencyId;				
		private int campaignId;             
		private int organizationId;           
		private int accountId;            
		private int solicitorId;                
		private int journalId;             
		private int batchId;                
		private PaymentType paymentType;              
		private int tenderId;                
		private PaymentStatus status;                    
		private bool thankYouSend;                  
		private string paymentNote;             
		private string receiptNote;            
		private DateTime addDate;               
		private int addUserId;                  
		private DateTime modifyDate;            
		private int modifyUserId;                
 
		// contains all the PledgePayments corresponding to this payment
		// so that the payments can be allocated to one or more pledges
		private ArrayList pledgesPayments = new ArrayList();

		#endregion


		/// <summary>
		/// Standard constructor
		/// </summary>
		public Payment()
		{
		}

		/// <summary>
		/// Constructor that fills the object with an existing payment from the database
		/// </summary>
		public Payment(int existingPaymentId)
		{
			DataSet dataSetPayment = new DataSet();
			dataSetPayment.Locale = System.Globalization.CultureInfo.CurrentCulture;

			// select payment based on paymentId
			dataSetPayment = Database.QueryDatabase("SELECT * FROM Payments WHERE " + "PaymentID" + " = " +
				existingPaymentId, "Payments");

			// if the payment does exist, make this instance point to this payment
			if (dataSetPayment.Tables[0].Rows.Count > 0)
			{
				// Values are read from their string form and parsed with the current culture, so
				// dates and decimals only round-trip if the database text matches this machine's
				// format. For example, a Value stored as "12.50" reads back as 1250 under a
				// culture that uses the dot as a group separator.
				paymentId			= existingPaymentId;

				// convert the string values to the appropriate types
				donorId				= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["DonorId"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				date				= DateTime.Parse (dataSetPayment.Tables["Payments"].Rows[0]["Date"].ToString(), 
					System.Globalization.DateTimeFormatInfo.CurrentInfo);
				value				= decimal.Parse (dataSetPayment.Tables["Payments"].Rows[0]["Value"].ToString(), 
					System.Globalization.CultureInfo.CurrentCulture);
				currencyId			= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["CurrencyID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				campaignId			= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["CampaignID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				organizationId		= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["OrganizationID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				accountId			= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["AccountID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				solicitorId			= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["SolicitorID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				journalId			= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["JournalID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				batchId				= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["BatchID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				paymentType			= Payments.GetPaymentType(dataSetPayment.Tables["Payments"].Rows[0]["PaymentType"].ToString());
				tenderId			= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["TenderID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				status				= Payments.GetPaymentStatus(dataSetPayment.Tables["Payments"].Rows[0]["Status"].ToString());
				paymentNote			= dataSetPayment.Tables["Payments"].Rows[0]["PaymentNote"].ToString();
				receiptNote			= dataSetPayment.Tables["Payments"].Rows[0]["ReceiptNote"].ToString();
				// Boolean.Parse accepts only "True" or "False" in any case, so a TYSend stored as
				// 0 or 1 throws here.
				thankYouSend		= Boolean.Parse (dataSetPayment.Tables["Payments"].Rows[0]["TYSend"].ToString());
				addDate				= DateTime.Parse (dataSetPayment.Tables["Payments"].Rows[0]["AddDate"].ToString(), 
					System.Globalization.DateTimeFormatInfo.CurrentInfo);
				addUserId			= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["AddUserID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);
				modifyDate			= DateTime.Parse (dataSetPayment.Tables["Payments"].Rows[0]["ModifyDate"].ToString(), 
					System.Globalization.DateTimeFormatInfo.CurrentInfo);
				modifyUserId		= Int32.Parse (dataSetPayment.Tables["Payments"].Rows[0]["ModifyUserID"].ToString(),
					System.Globalization.CultureInfo.CurrentCulture);

				// Loads the pledge allocations only after paymentId is set, because
				// RefreshPledgePayments returns early while paymentId is 0. If the row is missing,
				// every field keeps its default, paymentId stays 0, and the object behaves like
				// one that was never added.
				RefreshPledgePayments();
			}
		}

		/// <summary>
		/// Adds this payment to the database
		/// </summary>
		/// <returns>Wether the payment was successfully added</returns>
		public bool Add()
		{
			// insert the object into the database, retrieving the inserted ID
			this.paymentId = Database.InsertRow ("Payments",
				"PaymentID",
				0,
				donorId,
				date,
				value,
				currencyId,
				campaignId,
				organizationId,
				accountId,
				solicitorId,
				journalId,
				batchId,
				Payments.GetPaymentType(paymentType),
				tenderId,
				Payments.GetPaymentStatus(status),
				thankYouSend,
				paymentNote,   
				receiptNote,
				addDate,
				addUserId,
				modifyDate,      
				modifyUserId);   


			// InsertRow signals failure with -1. The pledge allocations are written only after a
			// real ID exists, because each one is stamped with that ID.
			if (this.paymentId != -1) 
			{
				// The Payment has been successfully added
				// now add the allocation to different pledges
				AddPledgePayments();

				return true;
			}
			else 
			{
				return false;
			}
		}


		/// <summary>
		/// Updates a payment with the same ID
		/// </summary>
		/// <returns>Wether the update was successful</returns>
		public bool Update()
		{
			// you cannot update a payment if it's not in the database
			if (this.paymentId == 0) 
			{
				return false;
			}

			// update the object with the corresponding ID
			if (Database.UpdateRow ("Payments",
				"PaymentID",
				paymentId,
				donorId,                        
				date,			
				value,				
				currencyId,				
				campaignId,		
				organizationId,			
				accountId,
				solicitorId,              
				journalId ,                  
				batchId,               
				Payments.GetPaymentType(paymentType),                         
				tenderId,                        
				Payments.GetPaymentStatus(status),                       
				thankYouSend,                    
				paymentNote,   
				receiptNote,                   
				addDate,    
				addUserId,                      
				modifyDate,
				modifyUserId))               
			{
				// The payment has been successfully updated
				// now update the allocation to different pledges
				new Payment(paymentId).DeletePledgePayments();
				AddPledgePayments();

				// AddPledgePayments calls Add on every allocation in the list, including ones
				// loaded from the database. The stored allocations are removed first, so calling
				// Update repeatedly does not write the same allocations again.
				return true;
			}
			return false;
		}


		/// <summary>
		/// Deletes a payment from the database
		/// The payment is only flagged, not removed:
		/// a deleted payment is restored as successful,
		/// any other payment is flagged as deleted
		/// </summary>
		/// <returns>Wether the payment was successfully deleted</returns>
		public bool Delete()
		{
 			// 0 marks a payment that has never been added. A failed Add leaves paymentId at -1,
 			// not 0, so that value passes this check.
 			if (this.paymentId == 0) 
			{
				return false;
			}

			// Delete works as a toggle. Calling it twice restores the payment as Successful, and
			// this applies whatever status it had before the first call. The change is only in
			// memory until Update succeeds. If Update fails, the status stays changed on the
			// object.
			if (this.status == PaymentStatus.Deleted)
			{
				this.status = PaymentStatus.Successful;
			}
			else
			{
				this.status = PaymentStatus.Deleted;
			}

			// Persists the new status through the normal update path, which also writes the pledge
			// allocations again.
			return this.Update();
		}


		/// <summary>
		/// Deletes the list of PledgePayment associated with this payment
		/// </summary>
		public void DeletePledgePayments()
		{
			// go through the list of payments and delete each one
			foreach(PledgePayment pp in pledgesPayments)
			{
				// Each allocation is deleted from the database first. The list is cleared only
				// after the whole loop finishes, so if a Delete call throws, the entries not yet
				// deleted remain in the list.
				pp.Delete();
			}

			pledgesPayments.Clear();
		}


		/// <summary>
		/// Writes the content of PledgesPayments to the database
		/// </summary>
		public void AddPledgePayments()
		{
			// go through the list of payments and add each one
			foreach(PledgePayment pp in pledgesPayments)
			{
				// Stamps each allocation with the current ID. This covers allocations created
				// before the payment itself had an ID.
				pp.PaymentId = paymentId;
				pp.Add();
			}
		}


		/// <summary>
		/// Populates the PledgesPayments field with data from the database
		/// </summary>
		public void RefreshPledgePayments()
		{
			// Guards against a null list. The field is initialised at declaration and has no
			// setter, so this case should not occur.
			if (pledgesPayments == null) 
			{
				pledgesPayments = new ArrayList();
			}

			// if the payment hasn't been added return, the list must be empty
			if (paymentId == 0) 
			{
				// A payment that has not been added has no stored allocations. Returning here
				// keeps any allocations already queued in memory so that Add can write them.
				return;
			}

			// clear the current list
			pledgesPayments.Clear();
			
			// This DataSet and its Locale setting are replaced by the result of QueryDatabase two
			// lines below, so the Locale set here does not carry over.
			DataSet dataSetPaymentStatus = new DataSet();
			dataSetPaymentStatus.Locale = System.Globalization.CultureInfo.CurrentCulture;

			// select the pledge payments belonging to this payment
			dataSetPaymentStatus = Database.QueryDatabase ("SELECT * FROM PledgesPayments WHERE " +
				"PaymentID" + " = " + this.paymentId, "PledgesPayments");

			PledgePayment ppToAdd;
			foreach(DataRow DR in dataSetPaymentStatus.Tables["PledgesPayments"].Rows)
			{
				// The raw column values are passed through as objects. Converting them is left to
				// the PledgePayment constructor.
				ppToAdd = new PledgePayment(DR["PledgePaymentID"], 
					DR["PaymentID"], 
					DR["PledgeID"], 
					DR["Value"]);

				this.pledgesPayments.Add(ppToAdd);
			}
		}


		#region Accessors

		/// <summary>
		/// The payment's PaymentId
		/// </summary>
		public int PaymentId
		{
			// Setting PaymentId by hand changes which row Update and Delete target. It also
			// changes which allocations RefreshPledgePayments loads.
			set {this.paymentId = value;}
			get {return this.paymentId;}
		}
		
		/// <summary>
		/// The donor's donor id
		/// </summary>
		public int DonorId
		{
			set {this.donorId = value;}
			get {return this.donorId;}
		}
		
		/// <summary>
		/// The date of the payment
		/// </summary>
		public DateTime Date
		{
			set {this.date = value;}
			get {return this.date;}
		}

		/// <summary>
		/// The value of the payment
		/// </summary>
		public decimal Value
		{
			set {this.value = value;}
			get {return this.value;}
		}
		
		/// <summary>
		/// The currencyId of the payment
		/// </summary>
		public int CurrencyId
		{
			set {this.currencyId = value;}
			get {return this.currencyId;}
		}
		
		/// <summary>
		/// The campaignId of this payment
		/// </summary>
		public int CampaignId
		{
			set {this.campaignId = value;}
			get {return this.campaignId;}
		}
		
		/// <summary>
		/// The organization of this payment
		/// </summary>
		public int OrganizationId
		{
			set {this.organizationId = value;}
			get {return this.organizationId;}
		}
		
		/// <summary>
		/// The accountId of this payment
		/// </summary>
		public int AccountId
		{
			set {this.accountId = value;}
			get {return this.accountId;}
		}
		
		/// <summary>
		/// The solicitorId of this payment
		/// </summary>
		public int SolicitorId
		{
			set {this.solicitorId = value;}
			get {return this.solicitorId;}
		}
		
		/// <summary>
		/// The journalId of this payment
		/// </summary>
		public int JournalId
		{
			set {this.journalId = value;}
			get {return this.journalId;}
		}
		
		/// <summary>
		/// The batchId of this payment
		/// </summary>
		public int BatchId
		{
			set {this.batchId = value;}
			get {return this.batchId;}
		}
		
		/// <summary>
		/// The type of this payment
		/// </summary>
		public PaymentType PaymentType
		{
			set {this.paymentType = value;}
			get {return this.paymentType;}
		}
		
		/// <summary>
		/// The tenderId of this payment
		/// </summary>
		public int TenderId
		{
			set {this.tenderId = value;}
			get {return this.tenderId;}
		}
		
		/// <summary>
		/// The status of this payment
		/// </summary>
		public PaymentStatus Status
		{
			set {this.status = value;}
			get {return this.status;}
		}

		/// <summary>
		/// If the donor has been sent a Thank You for this payment
		/// </summary>
		public bool ThankYouSend
		{
			set {this.thankYouSend = value;}
			get {return this.thankYouSend;}
		}
		
		/// <summary>
		/// The note given on the payment
		/// </summary>
		public string PaymentNote
		{
			set {this.paymentNote = value;}
			get {return this.paymentNote;}
		}

		/// <summary>
		/// The note to be printed on the receipt for this payment
		/// </summary>
		public string ReceiptNote
		{
			set {this.receiptNote = value;}
			get {return this.receiptNote;}
		}
		
		/// <summary>
		/// When this payment was added to the database
		/// </summary>
		public DateTime AddDate
		{
			set {this.addDate = value;}
			get {return this.addDate;}
		}

		/// <summary>
		/// Who added this payment
		/// </summary>
		public int AddUserId
		{
			set {this.addUserId = value;}
			get {return this.addUserId;}
		}
		
		/// <summary>
		/// When the paymen was modified last
		/// </summary>
		public DateTime ModifyDate
		{
			set {this.modifyDate = value;}
			get {return this.modifyDate;}
		}
		
		/// <summary>
		/// Who modified this payment
		/// </summary>
		public int ModifyUserId
		{
			set {this.modifyUserId = value;}
			get {return this.modifyUserId;}
		}

		/// <summary>
		/// List of PledgePayment for corresponding to this payment
		/// allocating portions of this payment toward pledges
		/// </summary>
		public ArrayList PledgesPayments
		{
			// Returns the live list, not a copy. Callers add or remove allocations here before
			// calling Add or Update.
			get {return this.pledgesPayments;}
		}
		
		#endregion
	}
}
