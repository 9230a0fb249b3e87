/*
 * Tests the stored-code conversions: each numeric code given as a string reads as a member, that
 * member converts back to the same code, and each code shows a fixed name. It also checks
 * recurring-pledge date steps, pledge status text and colour, paid percentages, the number checks
 * and the WHERE clause built from a checked table list.
 */
using System;
using System.Drawing;
using System.Globalization;
using Fundraising.BusinessLayer;
using ImbaControls;
using Xunit;

public class BusinessLayerTests
{
    [Fact]
    public void StoredCodes_ReadAsTheirMembers_AndWriteBackTheSameCode()
    {
        for (int code = 0; code <= 3; code++)
        {
            string s = code.ToString(CultureInfo.InvariantCulture);
            // Each pair of calls goes from string to member and from member back to int, so a code
            // that reads as the wrong member fails here.
            Assert.Equal(code, Payments.GetPaymentStatus(Payments.GetPaymentStatus(s)));
            Assert.Equal(code, Payments.GetPaymentType(Payments.GetPaymentType(s)));
            Assert.Equal(code, Donors.GetContactType(Donors.GetContactType(s)));
            Assert.Equal(code, Accounts.GetAccountType(Accounts.GetAccountType(s)));
            // Intervals have three members, so code 3 reads as the member of code 2 and writes
            // back as 2.
            Assert.Equal(Math.Min(code, 2), PledgesRecurring.GetIntervalType(PledgesRecurring.GetIntervalType(s)));
        }
        for (int code = 0; code <= 5; code++)
            Assert.Equal(code, Donors.GetDonorType(Donors.GetDonorType(code.ToString(CultureInfo.InvariantCulture))));
        for (int code = 0; code <= 4; code++)
            Assert.Equal(code, Donors.GetMaritalSatus(Donors.GetMaritalSatus(code.ToString(CultureInfo.InvariantCulture))));

        // A null code reads as Deleted, and a member's own name, as with Bank, is read as well as
        // its number.
        Assert.Equal(PaymentStatus.Deleted, Payments.GetPaymentStatus((string)null));
        Assert.Equal(AccoutType.Bank, Accounts.GetAccountType("Bank"));
    }

    [Fact]
    public void StoredCodes_ShowTheirNames()
    {
        Assert.Equal(new[] { "Successful", "Pending", "Canceled", "Deleted" }, Names(Payments.GetPaymentStatus, 4));
        Assert.Equal(new[] { "CredidCard", "Check", "Cash", "Other" }, Names(Payments.GetPaymentType, 4));
        Assert.Equal(new[] { "Phone Home", "Phone Work", "Phone Mobile", "Email" }, Names(Donors.GetContactType, 4));
        Assert.Equal(new[] { "-", "Individual", "Corporation", "Organization", "Foundation", "Other" }, Names(Donors.GetDonorType, 6));
        Assert.Equal(new[] { "-", "Single", "Married", "Divorced", "Widowed" }, Names(Donors.GetMaritalSatus, 5));
        Assert.Equal(new[] { "Bank", "Cash", "Income", "Expense", "Other" }, Names(Accounts.GetAccountType, 5));
        Assert.Equal(new[] { "Day", "Week", "Month" }, Names(PledgesRecurring.GetIntervalType, 3));
        Assert.Equal(new[] { "Thank You", "Pledge Reminder", "Pledge Overdue" }, Names(Letters.GetLetterType, 3));
    }

    /// <summary>
    /// Collects the names of codes 0 to count minus one, in code order, for comparison with an
    /// expected array.
    /// </summary>
    private static string[] Names(Func<int, string> name, int count)
    {
        var names = new string[count];
        for (int i = 0; i < count; i++)
            names[i] = name(i);
        return names;
    }

    [Fact]
    public void NextDate_AddsTheIntervalTimesOnceEvery_AtLeastOnce()
    {
        var march1 = new DateTime(2024, 3, 1);

        Assert.Equal(new DateTime(2024, 3, 4), PledgesRecurring.GetNextDate(march1, IntervalType.Day, 3));
        Assert.Equal(new DateTime(2024, 3, 15), PledgesRecurring.GetNextDate(march1, IntervalType.Week, 2));
        // January 31 plus one month lands on February 29 in 2024, so the step keeps to the shorter
        // month's last day; a count of 0 still moves one whole interval.
        Assert.Equal(new DateTime(2024, 2, 29), PledgesRecurring.GetNextDate(new DateTime(2024, 1, 31), IntervalType.Month, 1));
        Assert.Equal(new DateTime(2024, 3, 8), PledgesRecurring.GetNextDate(march1, IntervalType.Week, 0));
    }

    [Fact]
    public void PledgeStatus_FollowsDeletedPaidPartialOverdueActive()
    {
        // Dates are taken relative to today, so the status tests hold on whatever day they run.
        DateTime past = DateTime.Today.AddDays(-1), future = DateTime.Today.AddDays(1);

        // Deleted comes before a fully paid pledge; with a past due date, 1 of 100 paid is
        // Partially Paid and nothing paid is Overdue, while a future date with nothing paid is
        // Active.
        Assert.Equal("Deleted", Pledges.GetPledgeStatusText(false, future, 100, 100));
        Assert.Equal("Paid", Pledges.GetPledgeStatusText(true, past, 100, 100));
        Assert.Equal("Partially Paid", Pledges.GetPledgeStatusText(true, past, 100, 1));
        Assert.Equal("Overdue", Pledges.GetPledgeStatusText(true, past, 100, 0));
        Assert.Equal("Active", Pledges.GetPledgeStatusText(true, future, 100, 0));
        Assert.Equal(new[] { Color.Red, Color.Black, Color.Blue, Color.Green }, new[]
        {
            Pledges.GetPledgeStatusColor(false, future, 100, 100), Pledges.GetPledgeStatusColor(true, past, 100, 1),
            Pledges.GetPledgeStatusColor(true, past, 100, 0), Pledges.GetPledgeStatusColor(true, future, 100, 0),
        });
    }

    [Fact]
    public void Percentage_IsPaidOverPledged_CappedAt100_AndZeroForANothingPledge()
    {
        // 50 of 200 gives 25%, 300 of 200 is capped at 100%, and a zero pledge gives 0% rather
        // than a division error.
        Assert.Equal(25m, Percent(Pledges.ComputePercentage("50", "200")));
        Assert.Equal(100m, Percent(Pledges.ComputePercentage("300", "200")));
        Assert.Equal(0m, Percent(Pledges.ComputePercentage("50", "0")));
    }

    private static decimal Percent(string text)
    {
        Assert.EndsWith("%", text);
        return decimal.Parse(text.TrimEnd('%'), CultureInfo.CurrentCulture);
    }

    [Fact]
    public void NumberChecks_TellIntegersAndDecimalsFromText()
    {
        // 1.5 is written in the current culture, so its decimal separator is the one the checks
        // parse.
        string oneAndAHalf = 1.5m.ToString(CultureInfo.CurrentCulture);

        Assert.True(General.IsNumeric("12"));
        Assert.False(General.IsNumeric(oneAndAHalf));
        Assert.False(General.IsNumeric(null));
        Assert.True(General.IsDecimal(oneAndAHalf));
        Assert.False(General.IsDecimal("abc"));
    }

    [Fact]
    public void TablesSchemaWhere_MatchesEachCheckedTable_WithQuotesDoubled()
    {
        var tables = new ListViewSortingEx { CheckBoxes = true };
        foreach (string name in new[] { "Donors", "Skipped", "O'Brien" })
            tables.Items.Add(name).Checked = name != "Skipped";

        // Only the checked tables appear, joined with or, and the apostrophe in O'Brien is doubled
        // for SQL.
        Assert.Equal("WHERE ((table_name='Donors') or (table_name='O''Brien'))", ExportedQueries.GenerateSqlForTablesSchema(tables));
    }
}
