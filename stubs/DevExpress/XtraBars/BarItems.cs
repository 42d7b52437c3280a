// Stand-in for DevExpress DevExpress.XtraBars: bar items, their links and click events, shown as Windows Forms ToolStrip items.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars
{
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum BarStaticItemSize { None, Content, Spring }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public partial class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }

    public partial class BarShortcut
    {
        public BarShortcut(Keys key) { Key = key; }
        public Keys Key { get; }
        public override string ToString() => Key == Keys.None ? "" : new KeysConverter().ConvertToString(Key);
    }

    public partial class BarManagerCategory
    {
        public BarManagerCategory() { }
        public BarManagerCategory(string name, Guid guid) { Name = name; Guid = guid; }
        public string Name { get; set; }
        public Guid Guid { get; set; }
    }

    public partial class BarItemImageOptions
    {
        internal BarItem Owner;
        Image image, largeImage;
        int imageIndex = -1, largeImageIndex = -1;
        public Image Image { get => image; set { image = value; Owner?.UpdateViews(); } }
        public Image LargeImage { get => largeImage; set { largeImage = value; Owner?.UpdateViews(); } }
        public int ImageIndex { get => imageIndex; set { imageIndex = value; Owner?.UpdateViews(); } }
        public int LargeImageIndex { get => largeImageIndex; set { largeImageIndex = value; Owner?.UpdateViews(); } }
    }

    public partial class BarItemAppearances
    {
        public AppearanceObject Normal { get; } = new AppearanceObject();
        public AppearanceObject Hovered { get; } = new AppearanceObject();
        public AppearanceObject Pressed { get; } = new AppearanceObject();
        public AppearanceObject Disabled { get; } = new AppearanceObject();
    }

    /// <summary>One place where an item shows: in a bar, a sub menu, a ribbon group or a popup menu.</summary>
    public partial class BarItemLink
    {
        internal BarItemLink(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; }
        public bool BeginGroup { get; set; }
        public string Caption => Item.Caption;
        public bool Visible => Item.IsVisible;
    }

    public partial class BarItemLinkCollection : IEnumerable<BarItemLink>
    {
        readonly List<BarItemLink> list = new List<BarItemLink>();
        internal event EventHandler Changed;
        void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
        public int Count => list.Count;
        public BarItemLink this[int index] => list[index];
        public BarItemLink Add(BarItem item) => Add(item, false);
        public BarItemLink Add(BarItem item, bool beginGroup)
        {
            var link = new BarItemLink(item, beginGroup);
            list.Add(link); item.links.Add(link); OnChanged();
            return link;
        }
        public BarItemLink Insert(int index, BarItem item)
        {
            var link = new BarItemLink(item, false);
            list.Insert(index, link); item.links.Add(link); OnChanged();
            return link;
        }
        public void AddRange(BarItem[] items) { foreach (var i in items) { var l = new BarItemLink(i, false); list.Add(l); i.links.Add(l); } OnChanged(); }
        public void Remove(BarItemLink link) { if (list.Remove(link)) { link.Item.links.Remove(link); OnChanged(); } }
        public void RemoveAt(int index) => Remove(list[index]);
        public void Clear() { foreach (var l in list) l.Item.links.Remove(l); list.Clear(); OnChanged(); }
        public IEnumerator<BarItemLink> GetEnumerator() => list.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public partial class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) : this(item, false) { }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; set; }
        public bool BeginGroup { get; set; }
    }

    /// <summary>The designer's list of links: each entry added also becomes a link of the owner.</summary>
    public partial class LinksInfo : Collection<LinkPersistInfo>
    {
        readonly BarItemLinkCollection links;
        internal LinksInfo(BarItemLinkCollection links) { this.links = links; }
        public void AddRange(LinkPersistInfo[] infos) { foreach (var i in infos) Add(i); }
        protected override void InsertItem(int index, LinkPersistInfo item)
        {
            base.InsertItem(index, item);
            if (item?.Item != null) links.Add(item.Item, item.BeginGroup);
        }
    }

    public partial class BarItems : Collection<BarItem>
    {
        internal IBarItemOwner Owner;
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, BarItem item)
        {
            base.InsertItem(index, item);
            if (item != null && Owner != null) item.Owner = Owner;
        }
    }

    /// <summary>What owns items: a BarManager or a RibbonControl (images and the manager-wide ItemClick).</summary>
    internal interface IBarItemOwner
    {
        object Images { get; }
        object LargeImages { get; }
        /// <summary>True between the designer's BeginInit and EndInit: items raise no change events then.</summary>
        bool Initializing { get; }
        void RaiseItemClick(ItemClickEventArgs e);
    }

    public partial class BarItem : Component
    {
        internal readonly List<BarItemLink> links = new List<BarItemLink>();
        internal readonly List<ToolStripItem> views = new List<ToolStripItem>();
        internal IBarItemOwner Owner;
        /// <summary>Views shown in a disabled ribbon group.</summary>
        internal static readonly HashSet<ToolStripItem> GroupDisabled = new HashSet<ToolStripItem>();
        string caption = "", hint;
        bool enabled = true;
        BarItemVisibility visibility = BarItemVisibility.Always;
        BarShortcut shortcut;

        public BarItem() { ImageOptions = new BarItemImageOptions { Owner = this }; }

        public event ItemClickEventHandler ItemClick;
        public event ItemClickEventHandler ItemPress;

        public string Name { get; set; }
        public int Id { get; set; }
        public object Tag { get; set; }
        public string Description { get; set; }
        public Guid CategoryGuid { get; set; }
        public BarManagerCategory Category { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; }
        public Ribbon.RibbonItemStyles RibbonStyle { get; set; } = Ribbon.RibbonItemStyles.All;
        public BarItemLinkAlignment Alignment { get; set; }
        public XtraEditors.Controls.BorderStyles Border { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public BarItemAppearances ItemAppearance { get; } = new BarItemAppearances();
        public BarItemImageOptions ImageOptions { get; }
        public IList<BarItemLink> Links => links.AsReadOnly();
        public BarManager Manager { get => Owner as BarManager; set => Owner = value; }

        public virtual string Caption { get => caption; set { caption = value ?? ""; UpdateViews(); } }
        public string Hint { get => hint; set { hint = value; UpdateViews(); } }
        public bool Enabled { get => enabled; set { enabled = value; UpdateViews(); } }
        public BarItemVisibility Visibility { get => visibility; set { visibility = value; UpdateViews(); } }
        public BarShortcut ItemShortcut { get => shortcut; set { shortcut = value; UpdateViews(); } }
        public Image Glyph { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public Image LargeGlyph { get => ImageOptions.LargeImage; set => ImageOptions.LargeImage = value; }
        public int ImageIndex { get => ImageOptions.ImageIndex; set => ImageOptions.ImageIndex = value; }
        public int LargeImageIndex { get => ImageOptions.LargeImageIndex; set => ImageOptions.LargeImageIndex = value; }

        internal bool Initializing => Owner != null && Owner.Initializing;

        internal bool IsVisible => visibility == BarItemVisibility.Always || visibility == BarItemVisibility.OnlyInRuntime;

        /// <summary>Clicks the item as the user does: raises the item's ItemClick, then its manager's.</summary>
        public void PerformClick() => PerformClick(links.Count > 0 ? links[0] : null);

        internal virtual void PerformClick(BarItemLink link)
        {
            if (!enabled) return;
            var e = new ItemClickEventArgs(this, link);
            ItemPress?.Invoke(this, e);
            OnClick(e);
            ItemClick?.Invoke(this, e);
            Owner?.RaiseItemClick(e);
        }

        protected virtual void OnClick(ItemClickEventArgs e) { }

        internal Image SmallImage => ImageOptions.Image ?? BarImages.Get(Owner?.Images, ImageOptions.ImageIndex);
        internal Image BigImage => ImageOptions.LargeImage ?? BarImages.Get(Owner?.LargeImages, ImageOptions.LargeImageIndex) ?? SmallImage;

        /// <summary>The Windows Forms items that show one link of this item (an editor adds its caption).</summary>
        internal virtual IEnumerable<ToolStripItem> CreateViews(BarItemLink link, bool inMenu, bool large) { yield return CreateView(link, inMenu, large); }

        /// <summary>Makes the Windows Forms item that shows one link of this item.</summary>
        internal virtual ToolStripItem CreateView(BarItemLink link, bool inMenu, bool large)
        {
            ToolStripItem v = inMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripButton();
            v.Click += (s, e) => PerformClick(link);
            return Register(v, large);
        }

        internal ToolStripItem Register(ToolStripItem v, bool large)
        {
            v.Tag = this;
            v.ImageScaling = ToolStripItemImageScaling.None;
            if (large) v.TextImageRelation = TextImageRelation.ImageAboveText;
            views.Add(v);
            v.Disposed += (s, e) => { views.Remove(v); GroupDisabled.Remove(v); };
            UpdateView(v);
            return v;
        }

        internal void UpdateViews() { foreach (var v in views.ToArray()) UpdateView(v); }

        internal virtual void UpdateView(ToolStripItem v)
        {
            if (!(v is ToolStripControlHost)) v.Text = caption;
            else if (v is ToolStripControlHost) { v.ToolTipText = hint; v.Enabled = enabled && !GroupDisabled.Contains(v); v.Visible = IsVisible; return; }
            // SuperTip is not shown here: the tool tip is the Hint, or else the caption.
            // DevExpress shows an item's SuperTip as its tool tip.
            v.ToolTipText = string.IsNullOrEmpty(hint) ? caption : hint;
            v.Enabled = enabled && !GroupDisabled.Contains(v);
            v.Visible = IsVisible;
            bool large = v.TextImageRelation == TextImageRelation.ImageAboveText;
            v.Image = large ? BigImage : SmallImage;
            if (v is ToolStripMenuItem m && shortcut != null) m.ShortcutKeyDisplayString = shortcut.ToString();
            if (Alignment == BarItemLinkAlignment.Right) v.Alignment = ToolStripItemAlignment.Right;
            // Only the Normal appearance is applied, and only once, to each view. The Hovered,
            // Pressed and Disabled appearances are never used here, whereas DevExpress paints an
            // item in them while it is hovered, pressed or disabled.
            var look = ItemAppearance.Normal;
            if (look.Options.UseFont) v.Font = look.Font;
            if (look.Options.UseForeColor) v.ForeColor = look.ForeColor;
            bool imageOnly = Owner is Ribbon.RibbonControl ? RibbonStyle == Ribbon.RibbonItemStyles.SmallWithoutText
                : !(v is ToolStripMenuItem) && PaintStyle == BarItemPaintStyle.Standard && !(this is BarSubItem);
            v.DisplayStyle = PaintStyle == BarItemPaintStyle.Caption || v.Image == null ? ToolStripItemDisplayStyle.Text
                : !large && imageOnly ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.ImageAndText;
        }

        /// <summary>Runs the item's shortcut: true when the key was this item's.</summary>
        internal bool ProcessShortcut(Keys keyData)
        {
            if (shortcut == null || shortcut.Key == Keys.None || shortcut.Key != keyData || !enabled || !IsVisible) return false;
            PerformClick();
            return true;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) foreach (var v in views.ToArray()) v.Dispose();
            base.Dispose(disposing);
        }
    }

    public partial class BarButtonItem : BarItem
    {
        bool down;
        public BarButtonItem() { }
        public BarButtonItem(BarManager manager, string caption) { Caption = caption; manager?.Items.Add(this); }
        public event ItemClickEventHandler DownChanged;
        public BarButtonStyle ButtonStyle { get; set; }
        public bool ActAsDropDown { get; set; }
        public int GroupIndex { get; set; }
        public Component DropDownControl { get; set; }
        public bool Down
        {
            get => down;
            set
            {
                if (down == value) return;
                down = value; UpdateViews();
                if (!Initializing) DownChanged?.Invoke(this, new ItemClickEventArgs(this, null));
            }
        }

        protected override void OnClick(ItemClickEventArgs e)
        {
            // With a nonzero GroupIndex, a click only presses this button; the other buttons with
            // that GroupIndex stay down. In DevExpress, buttons that share a GroupIndex act as
            // radio buttons, so pressing one releases the others.
            if (ButtonStyle == BarButtonStyle.Check || ButtonStyle == BarButtonStyle.CheckDropDown) Down = GroupIndex == 0 ? !Down : true;
        }

        internal override ToolStripItem CreateView(BarItemLink link, bool inMenu, bool large)
        {
            var popup = DropDownControl as PopupMenu;
            if (DropDownControl is PopupControlContainer pcc)
            {
                var b = base.CreateView(link, inMenu, large);
                b.Click += (s, e) => pcc.ShowPopup(b.Owner != null ? b.Owner.PointToScreen(new Point(b.Bounds.Left, b.Bounds.Bottom)) : Control.MousePosition);
                return b;
            }
            if (popup == null || ButtonStyle != BarButtonStyle.DropDown) return base.CreateView(link, inMenu, large);
            ToolStripDropDownItem v;
            if (inMenu) v = new ToolStripMenuItem();
            else if (ActAsDropDown) v = new ToolStripDropDownButton();
            else v = new ToolStripSplitButton();
            if (v is ToolStripSplitButton sb) sb.ButtonClick += (s, e) => PerformClick(link);
            v.DropDownItems.Add(new ToolStripSeparator());
            v.DropDownOpening += (s, e) => popup.FillMenu(v.DropDownItems);
            return Register(v, large);
        }

        internal override void UpdateView(ToolStripItem v)
        {
            base.UpdateView(v);
            if (v is ToolStripButton b) b.Checked = down;
            else if (v is ToolStripMenuItem m) m.Checked = down;
        }
    }

    public partial class BarLargeButtonItem : BarButtonItem { }

    public partial class BarCheckItem : BarItem
    {
        bool isChecked;
        public event ItemClickEventHandler CheckedChanged;
        public bool BindableChecked { get => Checked; set => Checked = value; }
        /// <summary>
        /// GroupIndex is kept but not used: a click always toggles Checked, whatever the other
        /// items in the same group are. In DevExpress, checking one item of a group unchecks the
        /// others.
        /// </summary>
        public int GroupIndex { get; set; }
        public bool Checked
        {
            get => isChecked;
            set
            {
                if (isChecked == value) return;
                isChecked = value; UpdateViews();
                if (!Initializing) CheckedChanged?.Invoke(this, new ItemClickEventArgs(this, null));
            }
        }

        protected override void OnClick(ItemClickEventArgs e) => Checked = !Checked;

        internal override void UpdateView(ToolStripItem v)
        {
            base.UpdateView(v);
            if (v is ToolStripButton b) b.Checked = isChecked;
            else if (v is ToolStripMenuItem m) m.Checked = isChecked;
        }
    }

    public partial class BarStaticItem : BarItem
    {
        public BarStaticItemSize AutoSize { get; set; } = BarStaticItemSize.Content;
        public StringAlignment TextAlignment { get; set; }
        public int Width { get; set; }
        public System.Drawing.Size Size { get; set; }
        public int LeftIndent { get; set; }

        internal override ToolStripItem CreateView(BarItemLink link, bool inMenu, bool large)
        {
            // TextAlignment, Width, Size and LeftIndent are not applied to the label here.
            // DevExpress sizes a static item by its Width when AutoSize is None, and aligns its
            // text by TextAlignment.
            var v = new ToolStripLabel();
            if (AutoSize == BarStaticItemSize.Spring && v is ToolStripStatusLabel s) s.Spring = true;
            v.Click += (s, e) => PerformClick(link);
            return Register(v, large);
        }
    }

    /// <summary>A sub menu: its links open as a drop-down that is filled each time it opens.</summary>
    public partial class BarSubItem : BarItem
    {
        public BarSubItem() { LinksPersistInfo = new LinksInfo(ItemLinks); }
        public BarSubItem(BarManager manager, string caption) : this() { Caption = caption; manager?.Items.Add(this); }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinksInfo LinksPersistInfo { get; }
        public event EventHandler Popup;

        internal override ToolStripItem CreateView(BarItemLink link, bool inMenu, bool large)
        {
            ToolStripDropDownItem v = inMenu ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            v.DropDownItems.Add(new ToolStripSeparator());
            v.DropDownOpening += (s, e) =>
            {
                Popup?.Invoke(this, EventArgs.Empty);
                BarLayout.Fill(v.DropDownItems, ItemLinks, true);
            };
            return Register(v, large);
        }

        internal override void PerformClick(BarItemLink link) { }
    }


    /// <summary>Buttons kept together in a ribbon group; shown as its links side by side.</summary>
    public partial class BarButtonGroup : BarItem
    {
        public BarButtonGroup() { LinksPersistInfo = new LinksInfo(ItemLinks); }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinksInfo LinksPersistInfo { get; }
    }

    /// <summary>The list of a manager's bars, each of which can be shown or hidden.</summary>
    public partial class BarToolbarsListItem : BarItem
    {
        internal override ToolStripItem CreateView(BarItemLink link, bool inMenu, bool large)
        {
            ToolStripDropDownItem v = inMenu ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            v.DropDownItems.Add(new ToolStripSeparator());
            v.DropDownOpening += (s, e) =>
            {
                v.DropDownItems.Clear();
                if (Manager == null) return;
                foreach (var bar in Manager.Bars)
                {
                    var b = bar;
                    var mi = new ToolStripMenuItem(b.Text ?? b.BarName) { Checked = b.Visible };
                    mi.Click += (s2, e2) => b.Visible = !b.Visible;
                    v.DropDownItems.Add(mi);
                }
            };
            return Register(v, large);
        }
    }

    /// <summary>An item with an editor (the RepositoryItem in Edit): check boxes, combo boxes and text fields.</summary>
    public partial class BarEditItem : BarItem
    {
        object editValue;
        XtraEditors.Repository.RepositoryItem edit;
        public event EventHandler EditValueChanged;
        public XtraEditors.Repository.RepositoryItem Edit { get => edit; set { edit = value; UpdateViews(); } }
        public int EditWidth { get; set; } = 100;
        public int Width { get => EditWidth; set => EditWidth = value; }
        public bool AutoHideEdit { get; set; } = true;
        public bool CanOpenEdit { get; set; } = true;
        public HorzAlignment CaptionAlignment { get; set; }
        public object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value; UpdateViews();
                if (!Initializing) EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        internal bool IsCheck => edit is XtraEditors.Repository.RepositoryItemCheckEdit;
        bool IsPicture => edit is XtraEditors.Repository.RepositoryItemPictureEdit;

        internal override ToolStripItem CreateView(BarItemLink link, bool inMenu, bool large)
        {
            ToolStripItem v;
            var items = BarImages.ListItems(edit);
            if (IsCheck)
            {
                v = inMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripButton();
                v.Click += (s, e) => { EditValue = !(editValue is bool b && b); PerformClick(link); };
            }
            else if (IsPicture)
            {
                v = new ToolStripLabel { ImageScaling = ToolStripItemImageScaling.None, TextImageRelation = TextImageRelation.TextBeforeImage };
                v.Click += (s, e) => PerformClick(link);
            }
            else if (items != null)
            {
                var cb = new ToolStripComboBox { DropDownStyle = ComboBoxStyle.DropDownList, AutoSize = false, Width = EditWidth };
                FillCombo(cb.ComboBox);
                cb.DropDown += (s, e) => FillCombo(cb.ComboBox);
                cb.ComboBox.HandleCreated += (s, e) => UpdateView(cb);   // a selection made before the list exists is made again
                cb.SelectedIndexChanged += (s, e) => { if (cb.SelectedItem is ComboEntry c && !Equals(c.Value, editValue)) EditValue = c.Value; };
                v = cb;
            }
            else
            {
                var tb = new ToolStripTextBox { ReadOnly = !CanOpenEdit };
                tb.Size = new Size(EditWidth, tb.Height);
                tb.Leave += (s, e) => { if (!Equals(tb.Text, editValue?.ToString() ?? "")) EditValue = tb.Text; };
                v = tb;
            }
            return Register(v, large);
        }

        internal override void UpdateView(ToolStripItem v)
        {
            base.UpdateView(v);
            if (IsCheck)
            {
                string text = ((XtraEditors.Repository.RepositoryItemCheckEdit)edit).Caption;
                if (string.IsNullOrEmpty(Caption) && !string.IsNullOrEmpty(text)) v.Text = text;
                bool c = editValue is bool b && b;
                if (v is ToolStripButton bt) bt.Checked = c; else if (v is ToolStripMenuItem m) m.Checked = c;
            }
            else if (IsPicture) { v.Image = editValue as Image; v.DisplayStyle = v.Image == null ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText; }
            else if (v is ToolStripComboBox cb)
            {
                FillCombo(cb.ComboBox);
                foreach (ComboEntry c in cb.Items) if (Equals(c.Value, editValue)) { if (cb.SelectedItem != c) cb.SelectedItem = c; return; }
                if (editValue != null) { var c = new ComboEntry(editValue, editValue.ToString()); cb.Items.Add(c); cb.SelectedItem = c; }
            }
            else if (v is ToolStripTextBox tb) tb.Text = editValue?.ToString() ?? "";
        }

        /// <summary>An editor shows after a label with the item's caption.</summary>
        internal override IEnumerable<ToolStripItem> CreateViews(BarItemLink link, bool inMenu, bool large)
        {
            var editor = CreateView(link, inMenu, large);
            if (editor is ToolStripControlHost && !string.IsNullOrEmpty(Caption))
            {
                var label = new ToolStripLabel();
                label.Click += (s, e) => PerformClick(link);
                yield return Register(label, false);
            }
            yield return editor;
        }

        /// <summary>Puts the editor's list into the combo box: image-combo items give their value and description.</summary>
        void FillCombo(ComboBox cb)
        {
            var items = BarImages.ListItems(edit);
            if (items == null) return;
            var want = new List<ComboEntry>();
            foreach (var i in items)
            {
                if (i is XtraEditors.Controls.ImageComboBoxItem ii) want.Add(new ComboEntry(ii.Value, ii.ToString()));
                else want.Add(new ComboEntry(i, i?.ToString() ?? ""));
            }
            bool same = want.Count == cb.Items.Count;
            for (int k = 0; same && k < want.Count; k++) same = Equals(((ComboEntry)cb.Items[k]).Value, want[k].Value);
            if (same) return;
            var sel = (cb.SelectedItem as ComboEntry)?.Value;
            cb.Items.Clear();
            foreach (var c in want) { cb.Items.Add(c); if (Equals(c.Value, sel)) cb.SelectedItem = c; }
        }

        sealed class ComboEntry
        {
            public ComboEntry(object value, string text) { Value = value; Text = text; }
            public object Value { get; }
            public string Text { get; }
            public override string ToString() => Text;
        }
    }

    /// <summary>Reads images and list entries from the objects the forms hand over (image lists, repository items).</summary>
    internal static class BarImages
    {
        internal static Image Get(object images, int index)
        {
            if (index < 0 || images == null) return null;
            if (images is ImageCollection ic) return ic.Images[index];
            if (images is ImageList il) images = il.Images;
            if (images is ImageList.ImageCollection c) return index < c.Count ? c[index] : null;
            return null;
        }


        internal static System.Collections.IEnumerable ListItems(object repositoryItem) =>
            repositoryItem is XtraEditors.Repository.RepositoryItemComboBox c ? c.Items
            : repositoryItem is XtraEditors.Repository.RepositoryItemImageComboBox ic ? (System.Collections.IEnumerable)ic.Items : null;
    }

    /// <summary>Runs items' shortcuts from the keys the form sees first (only on forms whose items have shortcuts).</summary>
    internal static class BarShortcuts
    {
        static readonly Dictionary<BarItems, KeyValuePair<Form, KeyEventHandler>> hooked = new Dictionary<BarItems, KeyValuePair<Form, KeyEventHandler>>();

        internal static void Hook(Form f, BarItems items)
        {
            bool any = false;
            foreach (var i in items) if (i?.ItemShortcut != null && i.ItemShortcut.Key != Keys.None) any = true;
            if (!any) return;
            if (hooked.TryGetValue(items, out var old)) { if (old.Key == f) return; old.Key.KeyDown -= old.Value; }
            KeyEventHandler h = (s, e) =>
            {
                if (Focused(f) is TextBoxBase) return;   // a text field keeps its own editing keys (Ctrl+C, Ctrl+V ...)
                foreach (var i in items) if (i != null && i.ProcessShortcut(e.KeyData)) { e.Handled = true; return; }
            };
            hooked[items] = new KeyValuePair<Form, KeyEventHandler>(f, h);
            f.KeyPreview = true;
            f.KeyDown += h;
            f.Disposed += (s, e) => hooked.Remove(items);
        }

        static Control Focused(Form f)
        {
            Control c = f.ActiveMdiChild ?? (Control)f;
            while (c is ContainerControl cc && cc.ActiveControl != null) c = cc.ActiveControl;
            return c;
        }
    }

    /// <summary>Turns a link list into ToolStrip items; groups begin with a separator.</summary>
    internal static class BarLayout
    {
        internal static void Fill(ToolStripItemCollection target, IEnumerable<BarItemLink> links, bool inMenu, bool large = false)
        {
            var olds = new System.Collections.ArrayList(target);
            target.Clear();
            foreach (ToolStripItem old in olds) if (old.Tag is BarItem) DisposeView(old);
            foreach (var link in links)
            {
                if (link.BeginGroup && link.Item.IsVisible && NeedsSeparator(target)) target.Add(new ToolStripSeparator());
                if (link.Item is BarButtonGroup g) { Fill(target, g.ItemLinks, inMenu, false, append: true); continue; }
                foreach (var v in link.Item.CreateViews(link, inMenu, large)) target.Add(v);
            }
        }

        /// <summary>Drops a view; an editor's control is taken off the strip first, which Mono leaves showing otherwise.</summary>
        internal static void DisposeView(ToolStripItem v)
        {
            if (v is ToolStripControlHost h && h.Control != null) { h.Control.Visible = false; h.Control.Parent?.Controls.Remove(h.Control); }
            v.Dispose();
        }

        /// <summary>A group starts with a separator unless nothing shown comes before it or a separator does already.</summary>
        internal static bool NeedsSeparator(ToolStripItemCollection target)
        {
            for (int i = target.Count - 1; i >= 0; i--)
                if (target[i].Available) return !(target[i] is ToolStripSeparator);
            return false;
        }

        static void Fill(ToolStripItemCollection target, IEnumerable<BarItemLink> links, bool inMenu, bool large, bool append)
        {
            foreach (var link in links)
            {
                if (link.BeginGroup && link.Item.IsVisible && NeedsSeparator(target)) target.Add(new ToolStripSeparator());
                foreach (var v in link.Item.CreateViews(link, inMenu, large)) target.Add(v);
            }
        }
    }
}
