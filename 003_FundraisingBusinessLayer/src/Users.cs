/*
 * Checks sign-in credentials against the Users table and looks up a username by id.
 */
using System;
using System.Globalization;
using Fundraising.DataLayer;

namespace Fundraising.BusinessLayer
{
    public static class Users
    {
        /// <summary>
        /// Validate user with these login credentials
        /// </summary>
        /// <param name="username">Sign-in name of the user</param>
        /// <param name="password">Password of the user</param>
        public static int ValidateUser(string username, string password)
        {
            // The password is compared in the form EasyEncrypt returns for this password and
            // username, so stored values must be produced the same way. A null username or null
            // result is written as an empty string, and quotes are doubled for the SQL literals.
            string strSql = "SELECT * FROM Users WHERE Username = '" + (username ?? "").Replace("'", "''") + "' AND Password = '" +
                (EncryptDecrypt.EasyEncrypt(password, username) ?? "").Replace("'", "''") + "'";
            
            System.Data.DataSet dataSetResultSet = Database.QueryDatabase(strSql, "Users");

            dataSetResultSet.Locale = CultureInfo.CurrentCulture;

            // -2 is returned both when the credentials match no single row and when the user is
            // inactive, so callers cannot tell the two apart.
            if (dataSetResultSet.Tables["Users"].Rows.Count != 1)
            {
                return -2;
            }

            if (!bool.Parse(dataSetResultSet.Tables["Users"].Rows[0]["Active"].ToString()))
            {
                return -2;
            }

            return int.Parse(dataSetResultSet.Tables["Users"].Rows[0]["UserID"].ToString(), CultureInfo.CurrentCulture);
        }

        /// <summary>
        /// Given a user id, returns the user name
        /// </summary>
        /// <param name="id">Id of the user</param>
        public static string UserName(int id)
        {
            string strSql = "SELECT Username FROM [Users] WHERE UserID = " + id;
            System.Data.DataSet dataSetResultSet = Database.QueryDatabase(strSql, "Users");
            dataSetResultSet.Locale = CultureInfo.CurrentCulture;

            // Returns an empty string unless exactly one user has this id.
            if (dataSetResultSet.Tables["Users"].Rows.Count != 1)
            {
                return "";
            }

            return dataSetResultSet.Tables["Users"].Rows[0]["Username"].ToString();
        }
    }
}
