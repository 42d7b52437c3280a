// Stand-in for DevExpress DevExpress.XtraBars.Ribbon: galleries (items, groups, drop-down galleries, the gallery control) on Windows Forms menus and a painted panel.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars.Ribbon
{
    public enum GallerySizeMode { None, Vertical, Both }
    public enum GalleryItemGroupCaptionAlignment { Left, Center, Right, Stretch }

    public partial class GalleryItem
    {
        public GalleryItem() { }
        public GalleryItem(Image image, string caption, string description) { Image = image; Caption = caption; Description = description; }
        internal BaseGallery Gallery;
        bool isChecked;
        public string Caption { get; set; }
        public string Description { get; set; }
        public string Hint { get; set; }
        public Image Image { get; set; }
        /// <summary>
        /// This stub keeps HoverImage but draws only Image, both on menus and in GalleryControl.
        /// DevExpress shows the hover image when the gallery's AllowHoverImages is set.
        /// </summary>
        public Image HoverImage { get; set; }
        /// <summary>
        /// ImageIndex is kept, but ItemImage draws only Image, so an item that has only an index
        /// shows no picture here. In DevExpress the index picks an image from the gallery's image
        /// list.
        /// </summary>
        public int ImageIndex { get; set; } = -1;
        public object Tag { get; set; }
        public object Value { get; set; }
        public bool Visible { get; set; } = true;
        public bool Checked { get => isChecked; set { isChecked = value; Gallery?.Changed(); } }
        /// <summary>
        /// SuperTip is stored and nothing more: menu entries built by FillMenu take Hint as their
        /// tooltip, whereas DevExpress shows the super tooltip.
        /// </summary>
        public SuperToolTip SuperTip { get; set; }
    }

    public partial class GalleryItemCollection : Collection<GalleryItem>
    {
        internal GalleryItemGroup Group;
        public void AddRange(GalleryItem[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, GalleryItem item) { base.InsertItem(index, item); item.Gallery = Group?.Gallery; Group?.Gallery?.Changed(); }
        protected override void ClearItems() { base.ClearItems(); Group?.Gallery?.Changed(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Group?.Gallery?.Changed(); }
    }

    public partial class GalleryItemGroup
    {
        internal BaseGallery Gallery;
        public GalleryItemGroup() { Items = new GalleryItemCollection { Group = this }; }
        public string Caption { get; set; }
        /// <summary>
        /// GalleryControl here draws every group caption at the left edge whatever CaptionAlignment
        /// holds, unlike DevExpress, which aligns the caption as set.
        /// </summary>
        public GalleryItemGroupCaptionAlignment CaptionAlignment { get; set; }
        public bool Visible { get; set; } = true;
        public GalleryItemCollection Items { get; }
    }

    public partial class GalleryItemGroupCollection : Collection<GalleryItemGroup>
    {
        internal BaseGallery Gallery;
        public void AddRange(GalleryItemGroup[] groups) { foreach (var g in groups) Add(g); }
        protected override void InsertItem(int index, GalleryItemGroup item)
        {
            base.InsertItem(index, item);
            item.Gallery = Gallery;
            foreach (var i in item.Items) i.Gallery = Gallery;
            Gallery?.Changed();
        }
    }

    public partial class GalleryItemCaptionAppearance
    {
        public AppearanceObject Normal { get; } = new AppearanceObject();
        public AppearanceObject Hovered { get; } = new AppearanceObject();
        public AppearanceObject Pressed { get; } = new AppearanceObject();
    }

    public partial class GalleryAppearance
    {
        public GalleryItemCaptionAppearance ItemCaptionAppearance { get; } = new GalleryItemCaptionAppearance();
        public GalleryItemCaptionAppearance ItemDescriptionAppearance { get; } = new GalleryItemCaptionAppearance();
    }

    public delegate void GalleryItemClickEventHandler(object sender, GalleryItemClickEventArgs e);
    public delegate void GalleryItemCustomDrawEventHandler(object sender, GalleryItemCustomDrawEventArgs e);

    public partial class GalleryItemClickEventArgs : EventArgs
    {
        public GalleryItemClickEventArgs(GalleryItem item, BaseGallery gallery) { Item = item; Gallery = gallery; }
        public GalleryItem Item { get; }
        public BaseGallery Gallery { get; }
    }

    public partial class GalleryItemCustomDrawEventArgs : EventArgs
    {
        public GalleryItemCustomDrawEventArgs(Graphics g, GalleryItem item, Rectangle bounds)
        { Cache = new Utils.Drawing.GraphicsCache(g); Item = item; Bounds = bounds; }
        public Utils.Drawing.GraphicsCache Cache { get; }
        public GalleryItem Item { get; }
        public Rectangle Bounds { get; }
        public bool Handled { get; set; }
    }

    /// <summary>The settings and item groups of a gallery; its owner shows it.</summary>
    public partial class BaseGallery
    {
        int updating;
        internal event EventHandler ChangedEvent;
        public BaseGallery() { Groups = new GalleryItemGroupCollection { Gallery = this }; }
        public GalleryItemGroupCollection Groups { get; }
        public int ColumnCount { get; set; }
        public int RowCount { get; set; }
        public bool FixedImageSize { get; set; } = true;
        public Size ImageSize { get; set; } = new Size(32, 32);
        public Locations ItemImageLocation { get; set; }
        public bool ShowGroupCaption { get; set; } = true;
        public bool ShowItemText { get; set; }
        public GallerySizeMode SizeMode { get; set; }
        public string FilterCaption { get; set; }
        public bool AllowHoverImages { get; set; }
        /// <summary>
        /// AllowFilter and FilterCaption change nothing in FillMenu or GalleryControl here, so no
        /// group filter is offered. DevExpress drop-down galleries show a filter caption for
        /// choosing groups.
        /// </summary>
        public bool AllowFilter { get; set; } = true;
        public GalleryAppearance Appearance { get; } = new GalleryAppearance();
        internal event GalleryItemClickEventHandler ItemClick;
        internal event GalleryItemCustomDrawEventHandler CustomDrawItemImage;

        public void BeginUpdate() => updating++;
        public void EndUpdate() { if (updating > 0) updating--; Changed(); }
        public void MakeVisible(GalleryItem item) => MadeVisible?.Invoke(item);
        internal Action<GalleryItem> MadeVisible;
        internal void Changed() { if (updating == 0) ChangedEvent?.Invoke(this, EventArgs.Empty); }

        internal IEnumerable<GalleryItem> VisibleItems()
        {
            foreach (var g in Groups) if (g.Visible) foreach (var i in g.Items) if (i.Visible) yield return i;
        }

        internal virtual void OnItemClick(GalleryItem item) => ItemClick?.Invoke(this, new GalleryItemClickEventArgs(item, this));

        /// <summary>Draws an item's image (the form may draw it itself); returns the image shown.</summary>
        internal Image ItemImage(GalleryItem item, Size size)
        {
            var bmp = new Bitmap(Math.Max(1, size.Width), Math.Max(1, size.Height));
            using (var g = Graphics.FromImage(bmp))
            {
                var e = new GalleryItemCustomDrawEventArgs(g, item, new Rectangle(Point.Empty, size));
                CustomDrawItemImage?.Invoke(this, e);
                if (!e.Handled && item.Image != null) g.DrawImage(item.Image, e.Bounds);
                if (!e.Handled && item.Image == null) { bmp.Dispose(); return null; }
            }
            return bmp;
        }

        /// <summary>Puts the gallery's groups into a menu: one entry per item, groups apart.</summary>
        internal void FillMenu(ToolStripItemCollection target, Action<GalleryItem> clicked)
        {
            foreach (var g in Groups)
            {
                if (!g.Visible) continue;
                if (target.Count > 0) target.Add(new ToolStripSeparator());
                if (ShowGroupCaption && !string.IsNullOrEmpty(g.Caption)) target.Add(new ToolStripLabel(g.Caption) { Font = new Font(Control.DefaultFont, FontStyle.Bold) });
                foreach (var item in g.Items)
                {
                    if (!item.Visible) continue;
                    var it = item;
                    var mi = new ToolStripMenuItem(item.Caption) { Checked = item.Checked, ToolTipText = item.Hint };
                    var size = FixedImageSize ? ImageSize : new Size(16, 16);
                    mi.Image = ItemImage(item, size);
                    mi.ImageScaling = ToolStripItemImageScaling.None;
                    mi.Click += (s, e) => clicked(it);
                    target.Add(mi);
                }
            }
        }
    }

    public partial class InRibbonGallery : BaseGallery { }
    public partial class GalleryDropDownGallery : BaseGallery { }
    public partial class GalleryControlGallery : BaseGallery { }

    /// <summary>A popup menu that also lists a gallery.</summary>
    public partial class GalleryDropDown : PopupMenu
    {
        public GalleryDropDown() { Gallery.ItemClick += (s, e) => GalleryItemClick?.Invoke(this, e); Gallery.CustomDrawItemImage += (s, e) => GalleryCustomDrawItemImage?.Invoke(this, e); }
        public GalleryDropDown(IContainer container) : this() { container?.Add(this); }
        public GalleryDropDownGallery Gallery { get; } = new GalleryDropDownGallery();
        public event GalleryItemClickEventHandler GalleryItemClick;
        public event GalleryItemCustomDrawEventHandler GalleryCustomDrawItemImage;
        public new void BeginUpdate() => Gallery.BeginUpdate();
        public new void EndUpdate() => Gallery.EndUpdate();

        internal override void FillMenu(ToolStripItemCollection items)
        {
            base.FillMenu(items);
            var links = new List<ToolStripItem>();
            foreach (ToolStripItem i in items) links.Add(i);
            items.Clear();
            Gallery.FillMenu(items, Gallery.OnItemClick);
            if (links.Count > 0) items.Add(new ToolStripSeparator());
            foreach (var i in links) items.Add(i);
        }
    }

}

namespace DevExpress.XtraBars
{
    using DevExpress.XtraBars.Ribbon;

    /// <summary>A gallery shown from a ribbon group; here a drop-down of its items.</summary>
    public partial class RibbonGalleryBarItem : BarItem
    {
        public RibbonGalleryBarItem() { Gallery.ItemClick += (s, e) => GalleryItemClick?.Invoke(this, e); Gallery.CustomDrawItemImage += (s, e) => GalleryCustomDrawItemImage?.Invoke(this, e); }
        public InRibbonGallery Gallery { get; } = new InRibbonGallery();
        public event GalleryItemClickEventHandler GalleryItemClick;
        public event GalleryItemCustomDrawEventHandler GalleryCustomDrawItemImage;

        internal override System.Windows.Forms.ToolStripItem CreateView(BarItemLink link, bool inMenu, bool large)
        {
            System.Windows.Forms.ToolStripDropDownItem v = inMenu ? new System.Windows.Forms.ToolStripMenuItem() : (System.Windows.Forms.ToolStripDropDownItem)new System.Windows.Forms.ToolStripDropDownButton();
            v.DropDownItems.Add(new System.Windows.Forms.ToolStripSeparator());
            v.DropDownOpening += (s, e) => { v.DropDownItems.Clear(); Gallery.FillMenu(v.DropDownItems, Gallery.OnItemClick); };
            return Register(v, large);
        }
    }
}

namespace DevExpress.XtraBars.Ribbon
{

    public partial class RibbonHitInfo
    {
        public GalleryItem GalleryItem { get; internal set; }
        public bool InGalleryItem => GalleryItem != null;
    }

    /// <summary>A scrolling panel that paints a gallery's items in rows (image above caption).</summary>
    public partial class GalleryControl : Panel, ISupportInitialize
    {
        readonly List<KeyValuePair<Rectangle, GalleryItem>> cells = new List<KeyValuePair<Rectangle, GalleryItem>>();
        public GalleryControl()
        {
            AutoScroll = true; DoubleBuffered = true; BackColor = SystemColors.Window;
            Gallery.ChangedEvent += (s, e) => Relayout();
            Gallery.MadeVisible = MakeVisible;
        }
        public GalleryControlGallery Gallery { get; } = new GalleryControlGallery();
        public int DesignGalleryGroupIndex { get; set; }
        public int DesignGalleryItemIndex { get; set; }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        public void BeginInit() { }
        public void EndInit() => Relayout();

        const int CaptionHeight = 18, Gap = 6;

        void Relayout()
        {
            cells.Clear();
            var size = Gallery.ImageSize;
            int cellW = size.Width + Gap * 2, cellH = size.Height + CaptionHeight + Gap * 2;
            int cols = Math.Max(1, Gallery.ColumnCount > 0 ? Gallery.ColumnCount : (ClientSize.Width - Gap) / cellW);
            int y = Gap, col = 0;
            foreach (var g in Gallery.Groups)
            {
                if (!g.Visible) continue;
                if (Gallery.ShowGroupCaption && !string.IsNullOrEmpty(g.Caption)) { y += CaptionHeight; }
                col = 0;
                foreach (var item in g.Items)
                {
                    if (!item.Visible) continue;
                    cells.Add(new KeyValuePair<Rectangle, GalleryItem>(new Rectangle(Gap + col * cellW, y, cellW, cellH), item));
                    if (++col == cols) { col = 0; y += cellH; }
                }
                if (col > 0) y += cellH;
            }
            AutoScrollMinSize = new Size(0, y + Gap);
            Invalidate();
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Relayout(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y);
            int y = Gap;
            foreach (var grp in Gallery.Groups)
            {
                if (!grp.Visible || !Gallery.ShowGroupCaption || string.IsNullOrEmpty(grp.Caption)) continue;
                var first = cells.Find(c => grp.Items.Contains(c.Value));
                int cy = first.Value != null ? first.Key.Top - CaptionHeight : y;
                g.DrawString(grp.Caption, new Font(Font, FontStyle.Bold), SystemBrushes.ControlText, Gap, cy);
            }
            foreach (var c in cells)
            {
                var r = c.Key; var item = c.Value;
                if (item.Checked) g.FillRectangle(SystemBrushes.Highlight, r);
                var imgRect = new Rectangle(r.X + Gap, r.Y + Gap, Gallery.ImageSize.Width, Gallery.ImageSize.Height);
                var img = Gallery.ItemImage(item, imgRect.Size);
                if (img != null) { g.DrawImage(img, imgRect); img.Dispose(); }
                var tr = new Rectangle(r.X, imgRect.Bottom, r.Width, CaptionHeight);
                // The caption is drawn under every visible item whatever ShowItemText holds. In
                // DevExpress, item text is shown only when ShowItemText is true.
                TextRenderer.DrawText(g, item.Caption ?? "", Font, tr, item.Checked ? SystemColors.HighlightText : ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.EndEllipsis);
            }
        }

        /// <summary>Finds the item under a point of the control.</summary>
        public RibbonHitInfo CalcHitInfo(Point pt)
        {
            var p = new Point(pt.X - AutoScrollPosition.X, pt.Y - AutoScrollPosition.Y);
            var hit = new RibbonHitInfo();
            foreach (var c in cells) if (c.Key.Contains(p)) { hit.GalleryItem = c.Value; break; }
            return hit;
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            var hit = CalcHitInfo(e.Location);
            if (hit.InGalleryItem) { Gallery.OnItemClick(hit.GalleryItem); Invalidate(); }
        }

        void MakeVisible(GalleryItem item)
        {
            foreach (var c in cells) if (c.Value == item) { AutoScrollPosition = new Point(0, c.Key.Top); break; }
        }
    }

    /// <summary>The designer's inner panel of a GalleryControl; the control paints its items itself.</summary>
    public partial class GalleryControlClient : Panel
    {
        public GalleryControlClient() { Visible = false; }
        public GalleryControl GalleryControl { get; set; }
    }
}
