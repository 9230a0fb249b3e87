/*
 * Holds one donor-to-organization link with its three contact opt-out flags (exchange, mail, call)
 * as plain read-write properties. It is filled either by reading the DonorOrganizationDetails row
 * with a given id or by parsing six loosely typed values, each taken through its ToString text.
 * The class has no save or delete of its own; it only carries values read from the table or
 * supplied by a caller.
 */
using System.Data;
using System.Data.SqlClient;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    /// Summary description for DonorOrganizationDetails.
    /// </summary>
    public class DonorOrganizationDetails
    {
        #region Fields
        private int donorOrganizationId;
        private int donorId;
        private int organizationId;
        private bool noExchange;
        private bool noMail;
        private bool noCall;
        #endregion

        public DonorOrganizationDetails()
        {
        }

        /// <summary>
        /// Unlike the Currency constructor, this one checks no row count: if the id matches
        /// nothing, Rows[0] throws IndexOutOfRangeException instead of leaving defaults.
        /// </summary>
        public DonorOrganizationDetails(int existingDonorOrganizationId)
        {
            // query database
            DataSet set = new DataSet();
            set.Locale = CultureInfo.CurrentCulture;
            set = Fundraising.DataLayer.Database.QueryDatabase("SELECT * FROM DonorOrganizationDetails WHERE DonorOrganizationID = " + existingDonorOrganizationId, "DonorOrganizationDetails");
            this.donorOrganizationId = existingDonorOrganizationId;
            // Ids are parsed from their text with the current culture and the flags with
            // bool.Parse, so a DBNull cell becomes an empty string and throws FormatException.
            this.donorId = int.Parse(set.Tables["DonorOrganizationDetails"].Rows[0]["DonorID"].ToString(), CultureInfo.CurrentCulture);
            this.organizationId = int.Parse(set.Tables["DonorOrganizationDetails"].Rows[0]["OrganizationID"].ToString(), CultureInfo.CurrentCulture);
            this.noExchange = bool.Parse(set.Tables["DonorOrganizationDetails"].Rows[0]["noexchange"].ToString());
            this.noMail = bool.Parse(set.Tables["DonorOrganizationDetails"].Rows[0]["nomail"].ToString());
            this.noCall = bool.Parse(set.Tables["DonorOrganizationDetails"].Rows[0]["nocall"].ToString());
        }

        /// <summary>
        /// A null in any of the six arguments makes the constructor return at once, leaving every
        /// field at 0 or false with no error; DBNull.Value is not null, so it passes these checks
        /// and fails later in Parse.
        /// </summary>
        public DonorOrganizationDetails(object donorOrganizationId, object donorID, 
            object organizationID, object noexchange, object nomail, object nocall)
        {
            if (donorOrganizationId == null)
                return;

            if (donorID == null)
                return;

            if (organizationID == null)
                return;

            if (noexchange == null)
                return;

            if (nomail == null)
                return;

            if (nocall == null)
                return;

            // Each value goes through ToString and Parse, so boxed ints and bools work as well as
            // strings like "12" or "True"; text such as "1" for a flag throws FormatException.
            this.donorOrganizationId = int.Parse(donorOrganizationId.ToString(), CultureInfo.CurrentCulture);
            this.donorId = int.Parse(donorID.ToString(), CultureInfo.CurrentCulture);
            this.organizationId = int.Parse(organizationID.ToString(), CultureInfo.CurrentCulture);
            this.noExchange = bool.Parse(noexchange.ToString());
            this.noMail = bool.Parse(nomail.ToString());
            this.noCall = bool.Parse(nocall.ToString());
        }

        #region Properties
        public int DonorOrganizationId
        {
            get
            {
                return donorOrganizationId;
            }
            set
            {
                donorOrganizationId = value;
            }
        }

        public int DonorId
        {
            get
            {
                return donorId;
            }
            set
            {
                donorId = value;
            }
        }

        public int OrganizationId
        {
            get
            {
                return organizationId;
            }
            set
            {
                organizationId = value;
            }
        }

        public bool NoExchange
        {
            get
            {
                return noExchange;
            }
            set
            {
                noExchange = value;
            }
        }

        public bool NoMail
        {
            get
            {
                return noMail;
            }
            set
            {
                noMail = value;
            }
        }

        public bool NoCall
        {
            get
            {
                return noCall;
            }
            set
            {
                noCall = value;
            }
        }
        #endregion
    }
}
