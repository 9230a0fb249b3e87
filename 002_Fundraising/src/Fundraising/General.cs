// The screens' own helpers and types.
using System.Drawing;
using System.Windows.Forms;
using Fundraising.BusinessLayer;
using ImbaControls;

namespace Fundraising
{
    public enum Mode { Add, Edit }

    public enum RegsitrationType { NotRegistered, Registered }

    public enum LicenseType { Personal, SmallBusiness, Enterprise }

    public static class General
    {
        /// <summary>The signed-in user, whose id the save paths record.</summary>
        public static User user;

        public static void OpenFreeWindow(Form form)
        {
            form.Show();
        }

        /// <summary>Stripes the rows, every second one tinted.</summary>
        public static ListViewSortingEx AlternateColorListItems(ListViewSortingEx listView)
        {
            foreach (ListViewItem item in listView.Items)
                item.BackColor = item.Index % 2 == 0 ? listView.BackColor : Color.FromArgb(240, 244, 250);
            return listView;
        }
    }

    /// <summary>Shows the log of an import run.</summary>
    public class LogForm : Form
    {
        public LogForm(string text)
        {
            Text = "Import log";
            Size = new Size(600, 400);
            Controls.Add(new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false, Dock = DockStyle.Fill, Text = text });
        }
    }
}
