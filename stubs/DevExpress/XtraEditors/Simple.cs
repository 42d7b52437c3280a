// Stand-in for DevExpress DevExpress.XtraEditors: PictureEdit (PictureBox), TrackBarControl (TrackBar),
// ListBoxControl (ListBox), LabelControl (Label), SimpleButton (Button); DevExpress.Utils.HyperlinkClickEventArgs.
using System;
using System.Drawing;
using System.IO;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.Utils
{
    public partial class HyperlinkClickEventArgs : EventArgs
    {
        public string Link { get; set; }
        public string Text { get; set; }
    }
    public delegate void HyperlinkClickEventHandler(object sender, HyperlinkClickEventArgs e);
}

namespace DevExpress.XtraEditors
{
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }
    public enum LineLocation { Default, Left, Right, Top, Bottom, Center }

    /// <summary>A picture box whose EditValue is its image (an Image, or the bytes of one).</summary>
    public partial class PictureEdit : PictureBox
    {
        object editValue;
        SuperToolTip superTip;

        public PictureEdit()
        {
            Properties.Attach(this);
            Properties.PropertiesChanged += (s, e) => SizeMode = Map(Properties.SizeMode);
            SizeMode = PictureBoxSizeMode.Normal;
        }

        static PictureBoxSizeMode Map(PictureSizeMode m) =>
            m == PictureSizeMode.Stretch ? PictureBoxSizeMode.StretchImage
            : m == PictureSizeMode.Zoom || m == PictureSizeMode.Squeeze ? PictureBoxSizeMode.Zoom : PictureBoxSizeMode.Normal;

        public RepositoryItemPictureEdit Properties { get; } = new RepositoryItemPictureEdit();

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;

        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Tips.Show(this, null, superTip); } }

        public object EditValue
        {
            get => editValue;
            set => Properties.ChangeValue(this, ref editValue, value, EditValueChanging, EditValueChanged, v => base.Image = ToImage(v));
        }

        public new Image Image { get => base.Image; set => EditValue = value; }

        static Image ToImage(object v)
        {
            if (v is Image img) return img;
            if (v is byte[] bytes && bytes.Length > 0) return Image.FromStream(new MemoryStream(bytes));
            return null;
        }
    }

    public partial class TrackBarControl : TrackBar
    {
        public TrackBarControl()
        {
            Properties.Attach(this);
            Properties.PropertiesChanged += (s, e) => { Minimum = Properties.Minimum; Maximum = Properties.Maximum; };
        }

        public RepositoryItemTrackBar Properties { get; } = new RepositoryItemTrackBar();

        public object EditValue { get => Value; set => Value = Convert.ToInt32(value); }
    }

    public partial class ListBoxControl : ListBox, System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A label that sizes to its text; with AllowHtmlString its &lt;href=link&gt;text&lt;/href&gt; tags show
    /// as plain text and a click raises HyperlinkClick with the link.</summary>
    public partial class LabelControl : Label
    {
        static readonly Regex Href = new Regex("<href=([^>]*)>(.*?)</href>", RegexOptions.IgnoreCase);
        static readonly Regex Tag = new Regex("<[^>]*>");
        string text = "";
        LabelAutoSizeMode autoSizeMode;

        public LabelControl() { AutoSize = true; Appearance.ShowOn(this, SystemColors.ControlText); }

        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool AllowHtmlString { get; set; }
        /// <summary>
        /// BorderStyle, LineLocation and LineVisible are only stored in this stub and change
        /// nothing that is drawn, whereas the DevExpress label draws its border and, with
        /// LineVisible, a line beside its text.
        /// </summary>
        public new BorderStyles BorderStyle { get; set; }
        public LineLocation LineLocation { get; set; }
        public bool LineVisible { get; set; }
        public event HyperlinkClickEventHandler HyperlinkClick;

        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            set { autoSizeMode = value; AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal; }
        }

        public override string Text
        {
            get => text;
            // With AllowHtmlString, this stub strips every tag and shows plain text, where the
            // DevExpress label renders the formatting its tags give, such as bold or colour.
            set { text = value ?? ""; base.Text = AllowHtmlString ? Tag.Replace(Href.Replace(text, "$2"), "") : text; }
        }

        protected override void OnClick(EventArgs e)
        {
            var m = AllowHtmlString ? Href.Match(text) : Match.Empty;
            if (m.Success) HyperlinkClick?.Invoke(this, new HyperlinkClickEventArgs { Link = m.Groups[1].Value, Text = m.Groups[2].Value });
            base.OnClick(e);
        }
    }

    /// <summary>A button; ImageLocation places its image, AllowFocus = False keeps it from taking the focus. It draws its
    /// caption itself, centred beside its image and clipped to the button, as the real button paints its own: Mono's
    /// button leaves out a line of text taller than its text area (a Chinese caption in a button under 25 pixels).</summary>
    public partial class SimpleButton : Button
    {
        ImageLocation imageLocation;
        object imageList;
        int imageIndex = -1;
        bool painting;
        public SimpleButton() { Appearance.ShowOn(this, SystemColors.ControlText); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        /// <summary>Mono's button paints with no caption; OnPaint draws it.</summary>
        public override string Text { get => painting ? "" : base.Text; set => base.Text = value; }

        protected override void OnPaint(PaintEventArgs e)
        {
            painting = true;
            try { base.OnPaint(e); } finally { painting = false; }
            var r = Rectangle.Inflate(ClientRectangle, -3, -3);
            var image = Image ?? (base.ImageList != null && base.ImageIndex >= 0 && base.ImageIndex < base.ImageList.Images.Count ? base.ImageList.Images[base.ImageIndex] : null);
            if (image != null && TextImageRelation == TextImageRelation.ImageBeforeText) { r.X += image.Width + 2; r.Width -= image.Width + 2; }
            else if (image != null && TextImageRelation == TextImageRelation.TextBeforeImage) r.Width -= image.Width + 2;
            else if (image != null && TextImageRelation == TextImageRelation.ImageAboveText) { r.Y += image.Height; r.Height -= image.Height; }
            TextRenderer.DrawText(e.Graphics, Text, Font, r, Enabled ? ForeColor : SystemColors.GrayText,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
        }

        /// <summary>The images ImageIndex picks from: an ImageList or an ImageCollection.</summary>
        public new object ImageList
        {
            get => imageList;
            set { imageList = value; base.ImageList = value is ImageCollection c ? c.List : value as ImageList; ShowImage(); }
        }

        /// <summary>An index past the images shows the last one, or none, as Windows Forms does (Mono's button throws as it paints).</summary>
        public new int ImageIndex { get => imageIndex; set { imageIndex = value; ShowImage(); } }

        void ShowImage()
        {
            if (imageIndex >= 0) base.ImageIndex = base.ImageList == null ? imageIndex : Math.Min(imageIndex, base.ImageList.Images.Count - 1);
        }

        public bool AllowFocus { get => GetStyle(ControlStyles.Selectable); set => SetStyle(ControlStyles.Selectable, value); }

        public ImageLocation ImageLocation
        {
            get => imageLocation;
            set
            {
                imageLocation = value;
                ImageAlign = value == ImageLocation.MiddleLeft ? ContentAlignment.MiddleLeft
                    : value == ImageLocation.MiddleRight ? ContentAlignment.MiddleRight
                    : value == ImageLocation.TopCenter ? ContentAlignment.TopCenter : ContentAlignment.MiddleCenter;
                TextImageRelation = value == ImageLocation.MiddleLeft ? TextImageRelation.ImageBeforeText
                    : value == ImageLocation.MiddleRight ? TextImageRelation.TextBeforeImage
                    : value == ImageLocation.TopCenter ? TextImageRelation.ImageAboveText : TextImageRelation.Overlay;
            }
        }
    }
}
