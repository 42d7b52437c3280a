// Stand-in for DevExpress DevExpress.XtraEditors.Controls: the buttons of a button editor.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using DevExpress.Utils;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, MiddleCenter, MiddleLeft, MiddleRight, TopCenter, TopLeft, TopRight, BottomCenter, BottomLeft, BottomRight }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum ButtonPredefines { Glyph, Default, Ellipsis, Delete, Close, Right, Left, Up, Down, OK, Plus, Minus, Undo, Redo, Search, Clear, Separator, Combo, SpinUp, SpinDown, SpinLeft, SpinRight, DropDown }

    public partial class EditorButtonImageOptions
    {
        public Image Image { get; set; }
        public bool EnableTransparency { get; set; }
    }

    public partial class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; }

        /// <summary>
        /// This stub keeps only the image from the display arguments; the image location, shortcut,
        /// appearance, super tip and transparency flag are dropped, where DevExpress keeps them on
        /// the button.
        /// </summary>
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            ImageLocation imageLocation, Image image, KeyShortcut shortcut, AppearanceObject appearance,
            string toolTip, object tag, SuperToolTip superTip, bool enableImageTransparency)
            : this(kind, caption, width, enabled, visible, isLeft, toolTip, tag)
        {
            ImageOptions.Image = image;
        }

        /// <summary>
        /// Here the shortcut, the four appearances, the super tip and the tooltip anchor are
        /// dropped, unlike DevExpress, which applies them to the button.
        /// </summary>
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            EditorButtonImageOptions imageOptions, KeyShortcut shortcut, AppearanceObject appearance,
            AppearanceObject appearanceHovered, AppearanceObject appearancePressed, AppearanceObject appearanceDisabled,
            string toolTip, object tag, SuperToolTip superTip, ToolTipAnchor toolTipAnchor)
            : this(kind, caption, width, enabled, visible, isLeft, toolTip, tag)
        {
            if (imageOptions != null) ImageOptions = imageOptions;
        }

        EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            string toolTip, object tag)
        {
            Kind = kind; Caption = caption; Width = width; Enabled = enabled; Visible = visible; IsLeft = isLeft;
            ToolTip = toolTip; Tag = tag;
        }

        string caption;
        bool enabled = true, visible = true;
        internal event EventHandler Changed;
        void Change() => Changed?.Invoke(this, EventArgs.Empty);

        internal EditorButtonCollection Owner { get; set; }
        public int Index => Owner?.IndexOf(this) ?? -1;
        /// <summary>
        /// Kind, Width and IsLeft raise no Changed event in this stub, unlike Caption, Enabled and
        /// Visible.
        /// </summary>
        public ButtonPredefines Kind { get; set; }
        public string Caption { get => caption; set { caption = value; Change(); } }
        public int Width { get; set; } = -1;
        public bool Enabled { get => enabled; set { enabled = value; Change(); } }
        public bool Visible { get => visible; set { visible = value; Change(); } }
        public bool IsLeft { get; set; }
        public bool IsDefaultButton { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        public EditorButtonImageOptions ImageOptions { get; private set; } = new EditorButtonImageOptions();
    }

    public partial class EditorButtonCollection : Collection<EditorButton>
    {
        internal event EventHandler Changed;
        void Raise(object s, EventArgs e) => Changed?.Invoke(this, EventArgs.Empty);

        public void AddRange(EditorButton[] buttons)
        {
            if (Count == 1 && this[0].IsDefaultButton) RemoveAt(0);
            foreach (var b in buttons) Add(b);
        }
        protected override void InsertItem(int index, EditorButton item) { base.InsertItem(index, item); item.Owner = this; item.Changed += Raise; Raise(this, null); }
        protected override void SetItem(int index, EditorButton item) { this[index].Changed -= Raise; base.SetItem(index, item); item.Owner = this; item.Changed += Raise; Raise(this, null); }
        protected override void RemoveItem(int index) { this[index].Changed -= Raise; base.RemoveItem(index); Raise(this, null); }
        protected override void ClearItems() { foreach (var b in this) b.Changed -= Raise; base.ClearItems(); Raise(this, null); }
    }
}
