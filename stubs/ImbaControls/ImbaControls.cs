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
    public enum TextAlignement { CenterCenter, Left, LEFT, MiddleLeft }

    public enum ImageDisplayStyle { ImageAndText, ImageBeforeText, ImageOnLeft, ImageLeft, ImageOnly, TextOnly }

    /// <summary>A button that shows TextCtrl beside its Image and takes a transparent background.</summary>
    public class kButton : Button
    {
        private TextAlignement alignement;
        private ImageDisplayStyle style;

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

        public ImageDisplayStyle ButtonStyle
        {
            get { return style; }
            set
            {
                style = value;
                TextImageRelation = value == ImageDisplayStyle.ImageOnly || value == ImageDisplayStyle.TextOnly
                    ? TextImageRelation.Overlay : TextImageRelation.ImageBeforeText;
            }
        }

        public Color BorderColorInnerNormal { get; set; }
        public Color BorderColorOuterNormal { get; set; }
        public Color GradientLowerColorEndDefault { get; set; }
        public int CornerFeather { get; set; }
        public bool ShowBorder { get; set; }
    }

    /// <summary>A panel that paints its background as a gradient towards GradientLowerColorEnd, framed in BorderColor.</summary>
    public class kPanel : Panel
    {
        public kPanel() { SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.ResizeRedraw, true); }

        public Color BorderColor { get; set; }
        public Color GradientLowerColorStart { get; set; }
        public Color GradientLowerColorEnd { get; set; }
        public Color GradientUpperColorEnd { get; set; }
        public LinearGradientMode GradientLowerAppearence { get; set; } = LinearGradientMode.Vertical;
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
            using (var brush = new LinearGradientBrush(ClientRectangle, start, GradientLowerColorEnd, GradientLowerAppearence))
                e.Graphics.FillRectangle(brush, ClientRectangle);
            if (!BorderColor.IsEmpty)
                using (var pen = new Pen(BorderColor))
                    e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1);
        }
    }

    /// <summary>A connecting line across the control, horizontal or vertical, with a head at the ArDir end when IsArrow.</summary>
    public class Arrow : Control
    {
        public Arrow() { SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.ResizeRedraw, true); }

        public ArrowDirection ArDir { get; set; }
        public Color ArrowColor { get; set; } = Color.Black;
        public BorderStyle BorderStyle { get; set; }
        public Color Gradient_UP_UP { get; set; }
        public Color Gradient_UP_Down { get; set; }
        public Color Gradient_Down_Up { get; set; }
        public Color Gradient_Down_Down { get; set; }
        public bool IsArrow { get; set; }
        public bool IsHorisontal { get; set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            using (var pen = new Pen(ArrowColor, 2))
            {
                if (IsArrow) pen.CustomEndCap = new AdjustableArrowCap(4, 4);
                Point a = IsHorisontal ? new Point(0, Height / 2) : new Point(Width / 2, 0);
                Point b = IsHorisontal ? new Point(Width - 1, Height / 2) : new Point(Width / 2, Height - 1);
                if (ArDir == ArrowDirection.Left || ArDir == ArrowDirection.Up) { Point t = a; a = b; b = t; }
                e.Graphics.DrawLine(pen, a, b);
            }
        }
    }

    /// <summary>The header button of a tab page; the selected one is drawn bold.</summary>
    public class kTabButton : kButton
    {
        private bool selected;

        public bool IsSelected
        {
            get { return selected; }
            set { selected = value; Font = new Font(Font, value ? FontStyle.Bold : FontStyle.Regular); }
        }
    }

    /// <summary>Holds the tab pages (kPanels), which the form brings to front itself.</summary>
    public class TabControlEx : Panel
    {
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
