/*
 * Keeps one saved query from the ExportQueries table: a name, an optional description and the
 * statement text. The id constructor loads these fields, Add inserts them and stores the new id,
 * Update writes them back, and Delete removes the row outright through DeleteRow. All three
 * writers go through the shared Database helpers and report success as a bool.
 */
using System;
using System.Data;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    /// <summary>
    ///  Exported Query Class
    /// </summary>
    public class ExportedQuery
    {
        // Persistent Properties
        private int queryId;
        private string name;
        private string description;
        private string statement;

        // Constructors
        public ExportedQuery()
        {
            
        }

        /// <summary>
        /// When no row has this id, the text fields stay null and queryId stays 0, so Update and
        /// Delete will return false.
        /// </summary>
        public ExportedQuery(int existingID)
        {
            // Query Database
            DataSet Set = new DataSet();
            Set.Locale = CultureInfo.CurrentCulture;

            Set = Fundraising.DataLayer.Database.QueryDatabase("select * from ExportQueries where QueryID=" + existingID, "ExportQueries");

            if (Set.Tables["ExportQueries"].Rows.Count > 0)
            {
                // Populate Fields
                queryId = existingID;
                name = Set.Tables["ExportQueries"].Rows[0]["Name"].ToString();
                // Only Description is checked for DBNull and mapped to an empty string; Name and
                // Statement rely on ToString, which also yields an empty string for DBNull.
                if (Set.Tables["ExportQueries"].Rows[0]["Description"] != DBNull.Value)
                    description = Set.Tables["ExportQueries"].Rows[0]["Description"].ToString();
                else
                    description = string.Empty;
                statement = Set.Tables["ExportQueries"].Rows[0]["Statement"].ToString();
              }
        } 

        /// <summary>
        /// The value list passed here matches the one in Update; -1 from InsertRow is treated as
        /// failure and is kept in queryId.
        /// </summary>
        public bool Add()
        {
            // Insert into Database
            queryId = Fundraising.DataLayer.Database.InsertRow("ExportQueries", "queryId",
                0, name, description, statement);

            // Check we inserted Row OK
            if (queryId != -1)
                // Return Success
                return true;
            else
                // Return Failure
                return false;
        }

        public bool Update()
        {
            // An id of 0 marks an object that was never loaded or added.
            if (queryId == 0)
                // Return Failure
                return false;

            // Update Database
            if (Fundraising.DataLayer.Database.UpdateRow("ExportQueries", "queryId",
                queryId, name, description, statement))
                // Return Success
                return true;
            else
                // Return Failure
                return false;
        }

        /// <summary>
        /// Unlike Currency.Delete this removes the row rather than flagging it, and it returns
        /// DeleteRow's result unchanged.
        /// </summary>
        public bool Delete()
        {
            // Ensure valid Query Id
            if (queryId == 0)
                // Return Failure
                return false;

            // Delete from Database
            return Fundraising.DataLayer.Database.DeleteRow("ExportQueries", "queryId", queryId);
        }

        // Properties

        // Query Id
        public int QueryId
        {
            get
            {
                return queryId;
            }
            set
            {
                queryId = value;
            }
        }

        // Name
        public string Name
        {
            get
            {
                return name;
            }
            set
            {
                name = value;
            }
        }

        // Description
        public string Description
        {
            get
            {
                return description;
            }
            set
            {
                description = value;
            }
        }

        // Statement
        public string Statement
        {
            get
            {
                return statement;
            }
            set
            {
                statement = value;
            }
        }

    }
}
