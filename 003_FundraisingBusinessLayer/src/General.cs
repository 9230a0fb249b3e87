/*
 * Static helpers for the business layer: checks that a value parses as a number in the current
 * culture, and a dated maintenance pass that creates the pledges due from open-ended recurring
 * pledges.
 */
using System;
using System.Windows.Forms;
using Fundraising.DataLayer;
using System.Data;

namespace Fundraising.BusinessLayer
{
    public static class General
    {
        /* Set date format
         * displays date in YYYY/MM/DD
         */
        public const string DateFormat = "yyyy/MM/dd";

        /// <summary>
        /// Checks that the text parses as an Int32 in the current culture. Text that is not a number,
        /// or is outside the Int32 range, such as "3000000000", returns false.
        /// </summary>
        public static bool IsNumeric(object value)
        {
            try
            {
                if (value == null)
                    return false;

                int num = Convert.ToInt32(value.ToString(), System.Globalization.CultureInfo.CurrentCulture);
                
                return true;
            }
            catch (FormatException)
            {
                return false;
            }
            catch (OverflowException)
            {
                return false;
            }
        }

        /// <summary>
        /// Returns true when the value's text parses as a decimal in the current culture's number
        /// format; null returns false before any parsing.
        /// </summary>
        public static bool IsDecimal(object value)
        {
            try
            {
                if (value == null)
                    return false;

                decimal num = Convert.ToDecimal(value.ToString(), System.Globalization.CultureInfo.CurrentCulture);

                return true;
            }
            catch (FormatException)
            {
                return false;
            }
        }

        /// <summary>
        /// Entry point for date-driven maintenance; it runs only the recurring-pledge pass for
        /// checkDay.
        /// </summary>
        public static void ActualizeDatabase(DateTime checkDay)
        {
            UpdateRecurringPledges(checkDay);
        }

        private static void UpdateRecurringPledges(DateTime checkDay)
        {
            // Compares NextPayment by year, month and day, so the time of day is ignored. It
            // selects only infinite schedules, because Add has already created every pledge of a
            // finite one.
            string where = "SELECT PledgeRecurringID FROM PledgesRecurring WHERE YEAR(NextPayment) = " + checkDay.Year + " AND MONTH(NextPayment) = " 
                + checkDay.Month + " AND DAY(NextPayment) = " + checkDay.Day + " AND IsFinite = 0";

            DataSet results = Database.QueryDatabase(where, "PledgesRecurring");

            foreach (DataRow pledge in results.Tables["PledgesRecurring"].Rows)
            {
                // Each match is reloaded in full, and GeneratePledge creates the due pledge and
                // saves the advanced NextPayment. Once NextPayment has moved past checkDay, a
                // second run for the same day no longer selects that schedule.
                PledgeRecurring pledgeRecurring = new PledgeRecurring(int.Parse(pledge["PledgeRecurringID"].ToString(), System.Globalization.CultureInfo.CurrentCulture));
                pledgeRecurring.GeneratePledge();
            }
        }
    }
}
