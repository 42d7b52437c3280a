/*
 * Owner-drawn ListView helpers. ListViewEx paints a chosen column's integer text as a progress bar
 * with a percentage label. ListViewExtender attaches to any ListView, paints registered columns as
 * push buttons, sends clicks on them to that column's Click event and can block width changes.
 * ListViewButtonColumn and ListViewColumnMouseEventArgs carry the column settings and the clicked
 * row and cell.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;

namespace ClientForm
{
    /// <summary>
    /// 列表：ProgressColumIndex 列的文字（0-100）画成进度条
    /// </summary>
    public class ListViewEx : ListView
    {
        public Color ProgressColor { get; set; } = Color.Blue;
        /// <summary>
        /// -1 matches no column, so by default no cell is drawn as a bar.
        /// </summary>
        public int ProgressColumIndex { get; set; } = -1;
        public Color ProgressTextColor { get; set; } = Color.Black;

        public ListViewEx()
        {
            // Owner drawing is needed for the draw overrides below to run; double buffering
            // reduces flicker when progress cells repaint often.
            OwnerDraw = true;
            DoubleBuffered = true;
        }

        protected override void OnDrawColumnHeader(DrawListViewColumnHeaderEventArgs e)
        {
            // Column headers keep the default look.
            e.DrawDefault = true;
            base.OnDrawColumnHeader(e);
        }

        protected override void OnDrawItem(DrawListViewItemEventArgs e)
        {
            // Details rows are drawn cell by cell in OnDrawSubItem.
            e.DrawDefault = View != View.Details;
            base.OnDrawItem(e);
        }

        protected override void OnDrawSubItem(DrawListViewSubItemEventArgs e)
        {
            int percent;
            // Cells outside the progress column, or whose text is not an integer (an empty cell,
            // for example), are drawn normally.
            if (e.ColumnIndex != ProgressColumIndex || !int.TryParse(e.SubItem.Text, out percent))
            {
                e.DrawDefault = true;
                base.OnDrawSubItem(e);
                return;
            }
            // Clamped to 0..100: text 130 draws a full bar labelled 100%, and -5 draws an empty
            // bar labelled 0%.
            percent = Math.Max(0, Math.Min(100, percent));
            // The bar is inset 2 pixels on each side of the cell.
            Rectangle bar = Rectangle.Inflate(e.Bounds, -2, -2);
            e.Graphics.FillRectangle(SystemBrushes.Window, e.Bounds);
            e.Graphics.DrawRectangle(SystemPens.ControlDark, bar);
            using (Brush brush = new SolidBrush(ProgressColor))
                e.Graphics.FillRectangle(brush, bar.X + 1, bar.Y + 1, (bar.Width - 1) * percent / 100, bar.Height - 1);
            // The percentage is drawn centered over the fill.
            TextRenderer.DrawText(e.Graphics, percent + "%", Font, bar, ProgressTextColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }
    }

    /// <summary>
    /// 给列表加按钮列：按钮画在列的单元格上，点击时触发该列的 Click
    /// </summary>
    public class ListViewExtender
    {
        private readonly ListView listView;
        private readonly List<ListViewButtonColumn> columns = new List<ListViewButtonColumn>();

        public ListViewExtender(ListView listView)
        {
            this.listView = listView;
            listView.OwnerDraw = true;
            listView.DrawSubItem += listView_DrawSubItem;
            listView.MouseClick += listView_MouseClick;
            listView.ColumnWidthChanging += listView_ColumnWidthChanging;
        }

        public void AddColumn(ListViewButtonColumn column)
        {
            columns.Add(column);
            listView.Invalidate();
        }

        private ListViewButtonColumn Find(int columnIndex)
        {
            // Linear search; if two columns share an index, the one added first wins.
            return columns.Find(delegate(ListViewButtonColumn c) { return c.ColumnIndex == columnIndex; });
        }

        private void listView_DrawSubItem(object sender, DrawListViewSubItemEventArgs e)
        {
            // A button cell with empty text is not drawn here, so a row can hide its button by
            // leaving that cell blank.
            if (Find(e.ColumnIndex) == null || string.IsNullOrEmpty(e.SubItem.Text))
                return;
            e.DrawDefault = false;
            e.Graphics.FillRectangle(SystemBrushes.Window, e.Bounds);
            // The button keeps the full cell height and is inset 1 pixel on the left and right.
            Rectangle button = Rectangle.Inflate(e.Bounds, -1, 0);
            ButtonRenderer.DrawButton(e.Graphics, button, PushButtonState.Normal);
            TextRenderer.DrawText(e.Graphics, e.SubItem.Text, listView.Font, button, SystemColors.ControlText,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.NoPadding);
        }

        private void listView_MouseClick(object sender, MouseEventArgs e)
        {
            ListViewHitTestInfo hit = listView.HitTest(e.Location);
            if (hit.Item == null)
                return;
            // HitTest can leave SubItem null, so the item is asked for the subitem at the click
            // point.
            ListViewItem.ListViewSubItem subItem = hit.SubItem ?? hit.Item.GetSubItemAt(e.X, e.Y);
            if (subItem == null)
                return;
            // The subitem's position in the row is taken as the column index.
            ListViewButtonColumn column = Find(hit.Item.SubItems.IndexOf(subItem));
            if (column != null)
                column.OnClick(new ListViewColumnMouseEventArgs(e, hit.Item, subItem));
        }

        private void listView_ColumnWidthChanging(object sender, ColumnWidthChangingEventArgs e)
        {
            ListViewButtonColumn column = Find(e.ColumnIndex);
            if (column != null && column.FixedWidth)
            {
                // Cancelling keeps the current width, and NewWidth is reset to it as well.
                e.Cancel = true;
                e.NewWidth = listView.Columns[e.ColumnIndex].Width;
            }
        }
    }

    /// <summary>
    /// 按钮列
    /// </summary>
    public class ListViewButtonColumn
    {
        public ListViewButtonColumn(int columnIndex)
        {
            ColumnIndex = columnIndex;
        }

        public int ColumnIndex { get; private set; }
        /// <summary>列宽不可拖动改变</summary>
        public bool FixedWidth { get; set; }
        public event EventHandler<ListViewColumnMouseEventArgs> Click;

        /// <summary>
        /// Internal, so only ListViewExtender raises Click.
        /// </summary>
        internal void OnClick(ListViewColumnMouseEventArgs e)
        {
            if (Click != null)
                Click(this, e);
        }
    }

    /// <summary>
    /// 按钮列的点击参数
    /// </summary>
    public class ListViewColumnMouseEventArgs : MouseEventArgs
    {
        /// <summary>
        /// Copies the button, click count, position and wheel delta from the original mouse event.
        /// </summary>
        public ListViewColumnMouseEventArgs(MouseEventArgs e, ListViewItem item, ListViewItem.ListViewSubItem subItem)
            : base(e.Button, e.Clicks, e.X, e.Y, e.Delta)
        {
            Item = item;
            SubItem = subItem;
        }

        public ListViewItem Item { get; private set; }
        public ListViewItem.ListViewSubItem SubItem { get; private set; }
    }
}
