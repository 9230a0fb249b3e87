/*
 * Represents a dated occasion tied to a donor and maps it to the DonorsOccasions table. An
 * instance is filled by loading a row by id or from six raw values, then edited through
 * properties. It is saved with Add, Update or Delete through the Database helper, and id 0 means
 * it has not been saved yet.
 */
using System;
using System.Data;
using Fundraising.DataLayer;

namespace Fundraising
{
    public class DonorOccasion
    {
        private int donorOccasionID;
        private string name;
        private DateTime date;
        private string type;
        private string description;
        private int donorId;

        public DonorOccasion()
        {
        }

        /// <summary>
        /// Loads one row by id, and Rows[0] is read directly, so a missing id throws. Only
        /// Description is checked for DBNull: Name and Type come through ToString unchecked, while
        /// a DBNull in Date or DonorId fails to parse.
        /// </summary>
        public DonorOccasion(int existingDonorOccasionId)
        {
            DataSet existingDonorOccasion = new DataSet();

			existingDonorOccasion.Locale = System.Globalization.CultureInfo.CurrentCulture;

            existingDonorOccasion = Database.QueryDatabase("SELECT * FROM DonorsOccasions WHERE DonorOccasionID = " + existingDonorOccasionId, "DonorsOccasions");

                this.donorOccasionID = existingDonorOccasionId;
                this.name = existingDonorOccasion.Tables["DonorsOccasions"].Rows[0]["Name"].ToString();

                // The date passes through text, and both ToString and Parse use the current
                // culture, so the value read matches the stored one to the second.
                this.date = DateTime.Parse(existingDonorOccasion.Tables["DonorsOccasions"].Rows[0]["Date"].ToString(), System.Globalization.CultureInfo.CurrentCulture);


                this.type = existingDonorOccasion.Tables["DonorsOccasions"].Rows[0]["Type"].ToString();
                
                if (existingDonorOccasion.Tables["DonorsOccasions"].Rows[0]["Description"] != DBNull.Value)

                    this.description = existingDonorOccasion.Tables["DonorsOccasions"].Rows[0]["Description"].ToString();
                
                else
                    this.description = "";

                this.donorId = Int32.Parse(existingDonorOccasion.Tables["DonorsOccasions"].Rows[0]["DonorId"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
        }

        /// <summary>
        /// If any argument is null, the constructor returns early and leaves id 0, so Update and
        /// Delete refuse the object. DBNull is not mapped here: a DBNull description becomes its
        /// ToString text, and a DBNull date fails in DateTime.Parse.
        /// </summary>
        public DonorOccasion(object occasionId, object name, object date, object type, object description, object donorId)
        {
            if (occasionId == null)
                return;

            if (name == null)
                return;

            if (date == null)
                return;

            if (type == null)
                return;

            if (description == null)
                return;

            if (donorId == null)
                return;

            this.donorOccasionID = Int32.Parse(occasionId.ToString(), System.Globalization.CultureInfo.CurrentCulture);
            this.name = name.ToString();
            this.date = DateTime.Parse(date.ToString(), System.Globalization.CultureInfo.CurrentCulture);
            this.type = type.ToString();
            this.description = description.ToString();
            this.donorId = Int32.Parse(donorId.ToString());
        }

        /// <summary>
        /// Inserts a new row and keeps the returned id; -1 from InsertRow means failure and gives
        /// false. Values are passed positionally, in the same order Update uses.
        /// </summary>
        public bool Add()
        {
            this.donorOccasionID = Database.InsertRow("DonorsOccasions", "DonorOccasionID", 0, this.name, this.date, this.type, this.description, this.donorId);

            if (this.donorOccasionID != -1)
                return true;
            else
                return false;
        }

        public bool Update()
        {
            // Id 0 marks an unsaved occasion, which cannot be updated.
            if (this.donorOccasionID == 0)
                return false;

            if (Database.UpdateRow("DonorsOccasions", "DonorOccasionID", this.donorOccasionID, this.name, this.date, this.type, this.description, this.donorId))
                return true;
            else
                return false;
        }

        /// <summary>
        /// Removes the row through DeleteRow and returns true for any nonzero id, without reporting
        /// whether a row existed.
        /// </summary>
        public bool Delete()
        {
            if (this.donorOccasionID == 0)
                return false;

            Database.DeleteRow("DonorsOccasions", "DonorOccasionID", this.donorOccasionID);

            return true;
        }

        public int DonorOccasionId
        {
            get { return this.donorOccasionID; }
            set { this.donorOccasionID = value; }
        }

        public string Name
        {
            get { return this.name; }
            set { this.name = value; }
        }

        public DateTime Date
        {
            get { return this.date; }
            set { this.date = value; }
        }

        public string Type
        {
            get { return this.type; }
            set { this.type = value; }
        }

        public string Description
        {
            get { return this.description; }
            set { this.description = value; }
        }

        public int DonorId
        {
            get { return this.donorId; }
            set { this.donorId = value; }
        }
    }
}
