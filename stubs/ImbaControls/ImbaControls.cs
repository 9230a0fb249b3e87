// A small working replacement, written for this project, for the ImbaControls library that can't be had here.
using System;
using System.Collections;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace ImbaControls
{
    public enum TextAlignement { CenterCenter, Left, LEFT }

    public enum ImageDisplayStyle { ImageAndText, ImageBeforeText, ImageOnLeft, ImageLeft }

    /// <summary>A button that shows TextCtrl beside its Image and takes a transparent background.</summary>
    public class kButton : Button
    {
        private TextAlignement alignement;

        public kButton()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            TextImageRelation = TextImageRelation.ImageBeforeText;
        }

        public string TextCtrl { get { return Text; } set { Text = value; } }

        public TextAlignement ButtonAlignement
        {
            get { return alignement; }
            set
            {
                alignement = value;
                TextAlign = ImageAlign = value == TextAlignement.CenterCenter ? ContentAlignment.MiddleCenter : ContentAlignment.MiddleLeft;
            }
        }

        /// <summary>Every style the screens use puts the image before the text.</summary>
        public ImageDisplayStyle ButtonStyle { get; set; }

        public Color BorderColorInnerNormal { get; set; }
        public Color BorderColorOuterNormal { get; set; }
        public int CornerFeather { get; set; }
    }

    /// <summary>A panel that paints its background as a gradient towards GradientLowerColorEnd, framed in BorderColor.</summary>
    public class kPanel : Panel
    {
        public kPanel() { SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.ResizeRedraw, true); }

        public Color BorderColor { get; set; }
        public Color GradientLowerColorStart { get; set; }
        public Color GradientLowerColorEnd { get; set; }
        public Color GradientUpperColorEnd { get; set; }
        public float ButtonLeft { get; set; }
        public float ButtonRight { get; set; }
        public int CornerFeather { get; set; }
        public int ID { get; set; }
        public bool IsLightning { get; set; }

        protected override void OnPaintBackground(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            if (Width < 1 || Height < 1 || GradientLowerColorEnd.IsEmpty) return;
            Color start = GradientLowerColorStart.IsEmpty ? BackColor : GradientLowerColorStart;
            using (var brush = new LinearGradientBrush(ClientRectangle, start, GradientLowerColorEnd, LinearGradientMode.Vertical))
                e.Graphics.FillRectangle(brush, ClientRectangle);
            if (!BorderColor.IsEmpty)
                using (var pen = new Pen(BorderColor))
                    e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1);
        }
    }

    /// <summary>A ListView that sorts its rows by the clicked column (again to reverse) before the form's ColumnClick handler runs.</summary>
    public class ListViewSortingEx : ListView
    {
        private int sortColumn = -1;
        private bool descending;

        /// <summary>The text of the checked items.</summary>
        public ArrayList GetCheckedItemsArray
        {
            get { return new ArrayList(CheckedItems.Cast<ListViewItem>().Select(i => i.Text).ToArray()); }
        }

        protected override void OnColumnClick(ColumnClickEventArgs e)
        {
            descending = e.Column == sortColumn && !descending;
            sortColumn = e.Column;
            ListViewItemSorter = new ColumnComparer(sortColumn, descending);
            base.OnColumnClick(e);
        }

        private sealed class ColumnComparer : IComparer
        {
            private readonly int column;
            private readonly bool descending;

            public ColumnComparer(int column, bool descending) { this.column = column; this.descending = descending; }

            public int Compare(object x, object y)
            {
                string a = Cell((ListViewItem)x), b = Cell((ListViewItem)y);
                decimal m, n;
                int result = decimal.TryParse(a.TrimEnd('%'), NumberStyles.Any, CultureInfo.CurrentCulture, out m)
                             && decimal.TryParse(b.TrimEnd('%'), NumberStyles.Any, CultureInfo.CurrentCulture, out n)
                    ? m.CompareTo(n) : string.Compare(a, b, StringComparison.CurrentCultureIgnoreCase);
                return descending ? -result : result;
            }

            private string Cell(ListViewItem item)
            {
                return column < item.SubItems.Count ? item.SubItems[column].Text : "";
            }
        }
    }
}
