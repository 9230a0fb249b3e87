/*
 * Declares the enumerations used across the business layer for accounts, donors, payments,
 * pledges, contacts, recurrence intervals and letters; the file holds no logic.
 */
using System;
using System.Windows.Forms;
using System.Security.Cryptography;
using System.Resources;
using System.Drawing.Printing;
using System.Data.SqlClient;
using System.Diagnostics.CodeAnalysis;
using Encrypt = Fundraising.EncryptDecrypt;

namespace Fundraising.BusinessLayer
{
    public enum AccoutType {Bank, Cash, Income, Expense, Other};
    public enum MaritalStatus {NA, Single, Married, Divorced, Widowed}
    public enum DonorType {NA, Individual, Corporation, Organization, Foundation, Other}
    public enum PaymentStatus {Successful, Pending, Canceled, Deleted}
    public enum PaymentType {CredidCard, Check, Cash, Other}
    public enum PledgeStatus {Active, Overdue, Paid, Partial, Deleted}
    public enum ContactType {PhoneHome, PhoneWork, PhoneMobile, Email}
    /// <summary>
    /// PledgesRecurring maps these to the codes 0, 1 and 2 and back, treating any unknown code as
    /// Month.
    /// </summary>
    public enum IntervalType {Day, Week, Month}
    public enum LetterInteral {Today, ThisWeek}
    public enum LetterType {ThankYou, PledgeReminder, PledgeOverdue, PledgeLetters}
}
