// Stand-in for DevExpress DevExpress.XtraEditors: TileControl, a panel of tiles (buttons) in groups; a click raises ItemClick.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraEditors
{
    public enum TileItemContentAlignment { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight, Manual }
    public enum TileItemContentShowMode { Default, Always, Hover }
    public enum TileItemSize { Default, Small, Medium, Wide, Large }
    public enum TileItemImageScaleMode { Default, NoScale, Stretch, StretchHorizontal, StretchVertical, ZoomInside, ZoomInsideCenter, ZoomOutside, Squeeze }
    public enum TileItemContentAnimationType { Default, ScrollTop, ScrollDown, ScrollLeft, ScrollRight, Fade, SegmentedFade, RandomSegmentedFade }
    public enum TileControlScrollMode { Default, ScrollBar, ScrollButtons, None }

    public partial class TileItemImageOptions
    {
        public int ImageIndex { get; set; } = -1;
        public TileItemImageScaleMode ImageScaleMode { get; set; }
        public TileItemContentAlignment ImageAlignment { get; set; }
        public int ImageToTextIndent { get; set; }
    }

    public partial class TileItemElement
    {
        public string Text { get; set; }
        public TileItemContentAlignment TextAlignment { get; set; }
        public TileItemImageOptions ImageOptions { get; } = new TileItemImageOptions();
    }

    public partial class TileItemAppearances
    {
        public AppearanceObject Normal { get; } = new AppearanceObject();
        public AppearanceObject Hovered { get; } = new AppearanceObject();
    }

    public partial class TileItem : System.ComponentModel.Component
    {
        public string Name { get; set; }
        public int Id { get; set; }
        public TileItemSize ItemSize { get; set; }
        public TileItemContentAnimationType ContentAnimation { get; set; }
        public TileItemContentShowMode TextShowMode { get; set; }
        public TileItemAppearances AppearanceItem { get; } = new TileItemAppearances();
        public Collection<TileItemElement> Elements { get; } = new Collection<TileItemElement>();
    }

    public partial class TileGroup : System.ComponentModel.Component
    {
        bool visible = true;
        internal TileControl Owner { get; set; }
        public string Name { get; set; }
        public string Text { get; set; }
        public Collection<TileItem> Items { get; } = new Collection<TileItem>();
        public bool Visible { get => visible; set { visible = value; Owner?.Arrange(); } }
    }

    public partial class TileItemEventArgs : EventArgs
    {
        public TileItemEventArgs(TileItem item) { Item = item; }
        public TileItem Item { get; }
    }
    public delegate void TileItemClickEventHandler(object sender, TileItemEventArgs e);

    public partial class TileGroupCollection : Collection<TileGroup>
    {
        readonly TileControl owner;
        internal TileGroupCollection(TileControl owner) { this.owner = owner; }
        protected override void InsertItem(int index, TileGroup item) { base.InsertItem(index, item); item.Owner = owner; owner.Arrange(); }
    }

    /// <summary>Shows the visible groups' tiles as buttons, ColumnCount to a row, ItemSize high, IndentBetweenItems apart.</summary>
    public partial class TileControl : Panel
    {
        public TileControl() { Groups = new TileGroupCollection(this); }

        public event TileItemClickEventHandler ItemClick;

        public TileGroupCollection Groups { get; }
        public ImageCollection Images { get; set; }
        public int ColumnCount { get; set; } = 4;
        /// <summary>
        /// RowCount, AllowDrag, AllowItemHover, ShowText, ScrollMode, MaxId and the animation and
        /// text-show settings are only stored in this stub, since Arrange reads none of them, while
        /// the DevExpress TileControl lays out, drags and animates its tiles by them.
        /// </summary>
        public int RowCount { get; set; }
        public int ItemSize { get; set; } = 120;
        public int IndentBetweenItems { get; set; } = 8;
        public int MaxId { get; set; }
        public bool AllowDrag { get; set; }
        public DefaultBoolean AllowHtmlText { get; set; }
        public bool AllowItemHover { get; set; }
        public bool ShowText { get; set; }
        public AppearanceObject AppearanceText { get; } = new AppearanceObject();
        public TileItemContentAnimationType ItemContentAnimation { get; set; }
        public TileItemContentShowMode ItemTextShowMode { get; set; }
        public TileControlScrollMode ScrollMode { get; set; }
        public VertAlignment VerticalContentAlignment { get; set; }

        internal void Arrange()
        {
            foreach (var b in Controls.OfType<TileButton>().ToList()) b.Dispose();
            int i = 0, cols = Math.Max(1, ColumnCount), step = ItemSize + IndentBetweenItems;
            // All visible groups share one run of rows with no caption or gap between them, unlike
            // the DevExpress control, which lays out each group as its own block.
            foreach (var g in Groups.Where(g => g.Visible))
                foreach (var item in g.Items)
                {
                    var el = item.Elements.FirstOrDefault();
                    // Wide and Large tiles both take two columns and one row here, and Small tiles
                    // take a full cell, whereas in DevExpress a Large tile is also two rows high
                    // and a Small tile is a quarter of a Medium one.
                    int w = item.ItemSize == TileItemSize.Wide || item.ItemSize == TileItemSize.Large ? 2 * ItemSize + IndentBetweenItems : ItemSize;
                    var b = new TileButton
                    {
                        Text = el?.Text ?? item.Name,
                        Bounds = new Rectangle(Padding.Left + i % cols * step, Padding.Top + i / cols * step, w, ItemSize),
                        TextImageRelation = TextImageRelation.ImageAboveText,
                        BackColor = item.AppearanceItem.Normal.BackColor,
                        ForeColor = item.AppearanceItem.Normal.ForeColor,
                    };
                    int img = el?.ImageOptions.ImageIndex ?? -1;
                    if (Images != null) b.Image = Images.Images[img];
                    b.Click += (s, e) => ItemClick?.Invoke(this, new TileItemEventArgs(item));
                    Controls.Add(b);
                    i += w > ItemSize ? 2 : 1;
                }
        }

        protected override void OnCreateControl() { base.OnCreateControl(); Arrange(); }

        sealed class TileButton : Button { }
    }
}
