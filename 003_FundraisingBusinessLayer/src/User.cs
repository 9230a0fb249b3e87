/*
 * Holds a user record identified by an integer id, which the constructor stores and the UserId
 * property reads and replaces.
 */
using System;

namespace Fundraising.BusinessLayer
{
    public class User
    {
        #region Variables
        private int userId;
        private String userName;
        private String password;
        private String details;
        private int type;
        private String rights;
        private bool active;
        #endregion

        #region Constructors
        /// <summary>
        /// Only the id is set here; the other fields keep their defaults (null strings, 0 and
        /// false).
        /// </summary>
        public User(int existingUserId)
        {
            userId = existingUserId;
        }
        #endregion

        #region Properties
        public int UserId
        {
            get { return userId; }
            set { userId = value; }
        }

        #endregion
    }
}
