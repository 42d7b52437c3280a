// Stand-in for DevExpress DevExpress.XtraEditors: ComboBoxEdit on a Windows Forms ComboBox.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>A drop-down list editor. EditValue is the chosen item or, for a value not in the list, shows as text.
    /// TextEditStyle other than Standard (or ReadOnly) keeps the text from being typed. The list draws its items itself,
    /// each a line of Chinese text tall: Mono's list leaves out an item taller than its font's height (every Chinese item
    /// at 9 points).</summary>
    public partial class ComboBoxEdit : ComboBox
    {
        object editValue;
        bool inSync, quiet;
        string toolTip;
        SuperToolTip superTip;

        public ComboBoxEdit()
        {
            DropDownStyle = ComboBoxStyle.DropDown;
            DrawMode = DrawMode.OwnerDrawFixed;
            Properties.Attach(this);
            Properties.Appearance.ShowOn(this, System.Drawing.SystemColors.WindowText);
            // A change of the list keeps EditValue and shows it again (its item may have come or gone);
            // the value has not changed, so no SelectedIndexChanged is raised.
            Properties.Items.MirrorTo(Items, change =>
            {
                inSync = quiet = true;
                try { change(); Show(editValue); } finally { inSync = quiet = false; }
            });
            Properties.PropertiesChanged += (s, e) => MaxDropDownItems = Math.Max(1, Math.Min(100, Properties.DropDownRows));
            var strip = new ButtonStrip(this, Properties.Buttons, b => b.Kind != ButtonPredefines.Combo && b.Kind != ButtonPredefines.DropDown, SystemInformation.VerticalScrollBarWidth);
            strip.Click += (s, e) => { ButtonClick?.Invoke(this, e); Properties.RaiseButtonClick(this, e); };
        }

        public RepositoryItemComboBox Properties { get; } = new RepositoryItemComboBox();

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event ButtonPressedEventHandler ButtonClick;
        public event ClosedEventHandler Closed;

        public string ToolTip { get => toolTip; set { toolTip = value; Tips.Show(this, toolTip, superTip); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Tips.Show(this, toolTip, superTip); } }

        public object EditValue
        {
            get => editValue;
            set { if (!Properties.ChangeValue(this, ref editValue, value, EditValueChanging, EditValueChanged, Show)) Show(editValue); }
        }

        /// <summary>Shows a value: selects the item equal to it (or with its text), else shows its text.</summary>
        void Show(object value)
        {
            int index = -1;
            if (value != null && !(value is DBNull))
            {
                index = Properties.Items.IndexOf(value);
                if (index < 0) index = FindStringExact(Convert.ToString(value));
            }
            inSync = true;
            try
            {
                if (SelectedIndex != index) SelectedIndex = index;
                if (index < 0) Text = value == null || value is DBNull ? "" : Convert.ToString(value);
            }
            finally { inSync = false; }
        }

        /// <summary>An index outside the items clears the value (no exception, as the forms expect).</summary>
        public override int SelectedIndex
        {
            get => base.SelectedIndex;
            set
            {
                if (value >= 0 && value < Items.Count) base.SelectedIndex = value;
                else if (inSync) base.SelectedIndex = -1;
                else EditValue = null;
            }
        }

        bool TextEditorDisabled => Properties.TextEditStyle != TextEditStyles.Standard || Properties.ReadOnly;

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            if (quiet) return;
            if (!inSync) EditValue = SelectedIndex >= 0 ? Items[SelectedIndex] : null;
            base.OnSelectedIndexChanged(e);
            Properties.RaiseSelectedIndexChanged(this, e);
        }

        /// <summary>Text set by code becomes the EditValue.</summary>
        public override string Text
        {
            get => base.Text;
            set { if (inSync) base.Text = value; else EditValue = value; }
        }

        /// <summary>Typed text becomes the EditValue, or, where the text editor is disabled, is undone.</summary>
        protected override void OnTextChanged(EventArgs e)
        {
            if (!inSync && !(SelectedIndex >= 0 && Convert.ToString(Items[SelectedIndex]) == Text))
            {
                if (TextEditorDisabled) { Show(editValue); return; }
                EditValue = Text;
            }
            base.OnTextChanged(e);
        }

        /// <summary>Enter moves the focus on to the next control.</summary>
        public bool EnterMoveNextControl { get; set; }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter && EnterMoveNextControl && !DroppedDown) { Parent?.SelectNextControl(this, true, true, true, true); e.SuppressKeyPress = true; }
            else if (TextEditorDisabled && (e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back || e.Control && e.KeyCode == Keys.V)) e.SuppressKeyPress = true;
            base.OnKeyDown(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (TextEditorDisabled && !char.IsControl(e.KeyChar)) e.Handled = true;
            base.OnKeyPress(e);
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            if (TextEditorDisabled && !Properties.ReadOnly) DroppedDown = true;
            base.OnMouseClick(e);
        }

        protected override void OnDropDown(EventArgs e)
        {
            var query = new CancelEventArgs();
            Properties.RaiseQueryPopUp(this, query);
            if (Properties.ReadOnly || query.Cancel) BeginInvoke((Action)(() => DroppedDown = false));
            base.OnDropDown(e);
        }

        /// <summary>Typed text that names an item selects that item once the focus leaves.</summary>
        protected override void OnLeave(EventArgs e)
        {
            if (SelectedIndex < 0) Show(editValue);
            base.OnLeave(e);
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            ItemHeight = Math.Max(FontHeight, TextRenderer.MeasureText("Ag国", Font).Height) + 1;
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0)
                TextRenderer.DrawText(e.Graphics, GetItemText(Items[e.Index]), e.Font, e.Bounds, e.ForeColor,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.NoPrefix);
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }

        protected override void OnDropDownClosed(EventArgs e)
        {
            base.OnDropDownClosed(e);
            Closed?.Invoke(this, new ClosedEventArgs());
        }
    }
}
