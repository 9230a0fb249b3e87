/*
 * Holds one row of the Letters table in memory and moves it to and from the database through the
 * Database helper. An instance is loaded from an existing row by id, built from loose values, or
 * built empty and filled through its properties. Add, Update and Delete then write it back. The
 * letterId field ties these together: it stays 0 until a row is loaded or Add stores the id the
 * insert returns, and Update and Delete refuse to run while it is 0.
 */
namespace Fundraising.BusinessLayer
{
    using System;
    using System.Data;
    using System.Globalization;
    using Fundraising.DataLayer;

    /// <summary>
    /// Class Letter
    /// </summary>
    public class Letter
    {
        #region Fields
        /// <summary>
        /// Zero means no row is linked yet. Add sets it from the insert result, which is -1 when
        /// the insert fails.
        /// </summary>
        private int letterId;
        private string group;
        private int type;
        private int fromId;
        private DateTime date;
        private string description;
        #endregion

        #region Initialization
        public Letter()
        {
        }

        /// <summary>
        /// If no row matches, every field keeps its default and letterId stays 0, so Update and
        /// Delete on this object return false.
        /// </summary>
        public Letter(int existingLetterId)
        {
            DataSet letters = new DataSet();
            letters.Locale = System.Globalization.CultureInfo.CurrentCulture;

            letters = Database.QueryDatabase("SELECT * FROM Letters where LetterID = " + existingLetterId, "Letters");

            if (letters.Tables[0].Rows.Count > 0)
            {
                letterId = existingLetterId;

                if (letters.Tables["Letters"].Rows[0]["Group"] != DBNull.Value)
                {
                    group = letters.Tables["Letters"].Rows[0]["Group"].ToString();
                }
                else
                {
                    group = "";
                }

                // Type, FromID and Date are read without a DBNull check, so a null or non-numeric
                // value makes the parse throw. The date is turned into text and parsed back under
                // the current culture, so both steps use the same format.
                type = int.Parse(letters.Tables["Letters"].Rows[0]["Type"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                fromId = int.Parse(letters.Tables["Letters"].Rows[0]["FromID"].ToString(), System.Globalization.CultureInfo.CurrentCulture);
                date = DateTime.Parse(letters.Tables["Letters"].Rows[0]["Date"].ToString(), DateTimeFormatInfo.CurrentInfo);

                if (letters.Tables["Letters"].Rows[0]["Description"] != DBNull.Value)
                {
                    description = letters.Tables["Letters"].Rows[0]["Description"].ToString();
                }
                else
                {
                    description = "";
                }
            }
        }

        /// <summary>
        /// Any null argument returns at once, leaving every field at its default (null strings, 0,
        /// DateTime.MinValue) rather than half set. Each value goes through ToString first, so
        /// either a string such as "3" or a boxed int works for type and fromId.
        /// </summary>
        public Letter(
            object group,
            object type,
            object fromId,
            object date,
            object description)
        {
            if (group == null) { return; }
            if (type == null) { return; }
            if (fromId == null) { return; }
            if (date == null) { return; }
            if (description == null) { return; }

            this.group = group.ToString();
            this.type = int.Parse(type.ToString(), System.Globalization.CultureInfo.CurrentCulture);
            this.fromId = int.Parse(fromId.ToString(), System.Globalization.CultureInfo.CurrentCulture);
            this.date = DateTime.Parse(date.ToString(), DateTimeFormatInfo.CurrentInfo);
            this.description = description.ToString();
        }

        public bool Add()
        {
            // The leading 0 fills the LetterID slot in the value list. The id that is kept is the
            // one InsertRow returns, and -1 is read as failure.
            letterId = Database.InsertRow(
                "Letters",
                "LetterID",
                new object[] { 0, this.group, this.type , this.fromId , this.date , this.description });

            if (this.letterId != -1)
            {
                return true;
            }
            
            return false;
        }

        public bool Update()
        {
            if (this.letterId == 0)
            {
                return false;
            }

            if (Database.UpdateRow(
                "Letters",
                "LetterID",
                new object[] { this.letterId, this.group, this.type, this.fromId, this.date, this.description }))
            {
                return true;
            }

            return false;
        }

        public bool Delete()
        {
            if (this.letterId == 0)
            {
                return false;
            }

            // The result of DeleteRow is not examined, so returning true only means the delete was
            // issued. letterId keeps its old value afterwards.
            Database.DeleteRow("Letters", "LetterID", this.letterId);

            return true;
        }
        #endregion

        #region Properties
        public int LetterId
        {
            get { return this.letterId; }
            set { this.letterId = value; }
        }

        public string Group
        {
            get { return this.group; }
            set { this.group = value; }
        }

        public int Type
        {
            get { return this.type; }
            set { this.type = value; }
        }

        public int FromId
        {
            get { return this.fromId; }
            set { this.fromId = value; }
        }

        public DateTime Date
        {
            get { return this.date; }
            set { this.date = value; }
        }

        public string Description
        {
            get { return this.description; }
            set { this.description = value; }
        }
        #endregion
    }
}
