// Stand-in for DevExpress DevExpress.XtraEditors.Repository: the Properties of each editor (RepositoryItem*).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Linq;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public partial class RepositoryItemTextEdit : RepositoryItem
    {
        public MaskProperties Mask { get; } = new MaskProperties();
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public string NullText { get; set; }
        public DefaultBoolean AllowNullInput { get; set; } = DefaultBoolean.Default;
        public bool HideSelection { get; set; } = true;
    }

    public partial class RepositoryItemMemoEdit : RepositoryItemTextEdit { }

    public partial class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles textEditStyle;
        public RepositoryItemButtonEdit() { CreateDefaultButton(); Buttons.Changed += (s, e) => OnPropertiesChanged(); }

        /// <summary>The button a new editor has (an ellipsis; a drop-down one for the popup editors); a designer's AddRange replaces it.</summary>
        public virtual void CreateDefaultButton() => Buttons.Add(new EditorButton { IsDefaultButton = true });

        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        internal void RaiseButtonClick(object editor, ButtonPressedEventArgs e) => ButtonClick?.Invoke(editor, e);
        internal void RaiseButtonPressed(object editor, ButtonPressedEventArgs e) => ButtonPressed?.Invoke(editor, e);

        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get => textEditStyle; set { textEditStyle = value; OnPropertiesChanged(); } }
    }

    public partial class RepositoryItemComboBox : RepositoryItemButtonEdit
    {
        public override void CreateDefaultButton() => Buttons.Add(new EditorButton(ButtonPredefines.Combo) { IsDefaultButton = true });
        int dropDownRows = 7;
        public event EventHandler SelectedIndexChanged;
        internal void RaiseSelectedIndexChanged(object editor, EventArgs e) => SelectedIndexChanged?.Invoke(editor, e);

        /// <summary>Raised before the list drops down; Cancel keeps it closed.</summary>
        public event CancelEventHandler QueryPopUp;
        internal void RaiseQueryPopUp(object editor, CancelEventArgs e) => QueryPopUp?.Invoke(editor, e);

        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public int DropDownRows { get => dropDownRows; set { dropDownRows = value; OnPropertiesChanged(); } }
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();
    }

    public partial class RepositoryItemImageComboBox : RepositoryItemButtonEdit
    {
        public override void CreateDefaultButton() => Buttons.Add(new EditorButton(ButtonPredefines.Combo) { IsDefaultButton = true });
        public ImageComboBoxItemCollection Items { get; } = new ImageComboBoxItemCollection();
    }

    public partial class RepositoryItemFontEdit : RepositoryItemComboBox
    {
        public RepositoryItemFontEdit()
        {
            using (var fonts = new InstalledFontCollection())
                Items.AddRange(fonts.Families.Select(f => (object)f.Name).ToArray());
        }
    }

    public partial class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        public decimal MinValue { get; set; }
        public decimal MaxValue { get; set; }
        public decimal Increment { get; set; } = 1;
        public bool IsFloatValue { get; set; } = true;
    }

    public partial class RepositoryItemPopupContainerEdit : RepositoryItemButtonEdit
    {
        public override void CreateDefaultButton() => Buttons.Add(new EditorButton(ButtonPredefines.Combo) { IsDefaultButton = true });
        public PopupContainerControl PopupControl { get; set; }
        public bool CloseOnOuterMouseClick { get; set; } = true;
        public bool CloseOnLostFocus { get; set; } = true;
    }

    public partial class RepositoryItemColorEdit : RepositoryItemButtonEdit
    {
        public override void CreateDefaultButton() => Buttons.Add(new EditorButton(ButtonPredefines.Combo) { IsDefaultButton = true });
    }

    public partial class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption;
        public string Caption { get => caption; set { caption = value; OnPropertiesChanged(); } }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public HorzAlignment GlyphAlignment { get; set; }
        public bool AutoWidth { get; set; }
        public object Images { get; set; }
        public CheckEditImageOptions ImageOptions { get; } = new CheckEditImageOptions();
    }

    public partial class CheckEditImageOptions
    {
        public object Images { get; set; }
    }

    public partial class RepositoryItemRadioGroup : RepositoryItem
    {
        int columns;
        public RepositoryItemRadioGroup() { Items.Changed += (s, e) => OnPropertiesChanged(); }
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
        public int Columns { get => columns; set { columns = value; OnPropertiesChanged(); } }
    }

    public partial class InitialImageOptions
    {
        public Image Image { get; set; }
    }

    public partial class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set { sizeMode = value; OnPropertiesChanged(); } }
        public InitialImageOptions InitialImageOptions { get; } = new InitialImageOptions();
        public InterpolationMode PictureInterpolationMode { get; set; }
        public string NullText { get; set; }
        public bool ShowMenu { get; set; } = true;
        public Image ErrorImage { get; set; }
        public bool AllowFocused { get; set; } = true;
        public ContentAlignment PictureAlignment { get; set; } = ContentAlignment.MiddleCenter;
    }

    public partial class RepositoryItemTrackBar : RepositoryItem
    {
        int minimum, maximum = 10;
        public int Minimum { get => minimum; set { minimum = value; OnPropertiesChanged(); } }
        public int Maximum { get => maximum; set { maximum = value; OnPropertiesChanged(); } }
    }
}
