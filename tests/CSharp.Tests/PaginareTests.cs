/*
 * Drives a Paginare hosted on a shown form through its named child controls, typing into txtPage
 * and clicking its four buttons, and records iPage at every PageChanged. xUnit builds a new
 * instance for each test and disposes it afterwards, so the form, the pager and the recorded pages
 * never carry over between tests.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Fundraising.PaginationControl;
using Xunit;

public class PaginareTests : IDisposable
{
    private readonly Form host = new Form();
    private readonly Paginare pager = new Paginare();
    private readonly List<int> pagesRaised = new List<int>();

    public PaginareTests()
    {
        host.Controls.Add(pager);
        // Showing the form makes the buttons visible; PerformClick does nothing on a control that
        // can't be selected.
        host.Show();
        pager.PageChanged += (s, e) => pagesRaised.Add(pager.iPage);
    }

    public void Dispose() => host.Dispose();

    private Control Part(string name) => pager.Controls.Find(name, false).Single();

    private void Type(string text) => Part("txtPage").Text = text;

    private void Click(string button) => ((Button)Part(button)).PerformClick();

    [Fact]
    public void SetUp_ShowsThePage_CountsNoPagesAsOne_AndRaisesNothing()
    {
        // Zero pages count as one page, so every move button stays disabled.
        pager.SetUp(1, 0, 10);

        Assert.Equal(1, pager.iPages);
        Assert.Equal("1", Part("txtPage").Text);
        Assert.Equal("/1", Part("lblPage").Text);
        Assert.False(Part("pNext").Enabled || Part("pLast").Enabled || Part("pFirst").Enabled || Part("pBack").Enabled);
        Assert.Empty(pagesRaised);
    }

    [Fact]
    public void TypedPage_IsClampedToTheRange_RevertsWhenNotANumber_AndRaisesPageChanged()
    {
        pager.SetUp(2, 5, 10);

        Type("4");
        Assert.Equal(4, pagesRaised.Last());
        // 9 is past the 5 pages, so the page is clamped to 5, the text box rewritten and the event
        // raised with 5.
        Type("9");
        Assert.Equal(5, pager.iPage);
        Assert.Equal("5", Part("txtPage").Text);
        Assert.Equal(5, pagesRaised.Last());
        Type("0");
        Assert.Equal(1, pager.iPage);
        Assert.Equal(1, pagesRaised.Last());
        // Text that is no number puts the current page back into the box and leaves iPage at 1.
        Type("x");
        Assert.Equal("1", Part("txtPage").Text);
        Assert.Equal(1, pager.iPage);
    }

    [Fact]
    public void Buttons_MoveWithinTheBounds_RaisePageChanged_AndEnableByPosition()
    {
        pager.SetUp(1, 3, 10);

        Click("pNext");
        Assert.Equal(2, pagesRaised.Last());
        Assert.True(Part("pFirst").Enabled && Part("pBack").Enabled && Part("pNext").Enabled);
        Click("pLast");
        Assert.Equal(3, pagesRaised.Last());
        Assert.False(Part("pNext").Enabled || Part("pLast").Enabled);
        Click("pBack");
        Assert.Equal(2, pagesRaised.Last());
        Click("pFirst");
        Assert.Equal(1, pager.iPage);
        Assert.Equal(1, pagesRaised.Last());
        Assert.False(Part("pFirst").Enabled || Part("pBack").Enabled);
        Assert.Equal(new[] { 2, 3, 2, 1 }, pagesRaised);
    }
}
