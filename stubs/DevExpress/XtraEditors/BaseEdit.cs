// Stand-in for DevExpress DevExpress.XtraEditors: the root of the text-box editors; keeps EditValue and Text in step.
using System;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public partial class BaseEdit : TextBox
    {
        object editValue;
        bool inSync;
        string toolTip;
        SuperToolTip superTip;
        ToolTipController toolTipController;

        protected BaseEdit(RepositoryItemTextEdit properties)
        {
            Item = properties;
            properties.Attach(this);
            properties.Appearance.ShowOn(this, System.Drawing.SystemColors.WindowText);
            properties.PropertiesChanged += (s, e) => OnPropertiesChanged();
        }

        internal RepositoryItemTextEdit Item { get; }

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;

        public string ToolTip { get => toolTip; set { toolTip = value; ShowTip(); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; ShowTip(); } }
        public ToolTipController ToolTipController
        {
            get => toolTipController;
            set { Tips.Show(this, null, null, toolTipController); toolTipController = value; ShowTip(); }
        }
        void ShowTip() => Tips.Show(this, toolTip, superTip, toolTipController);
        /// <summary>
        /// The icon type is only stored in this stub and never reaches the tooltip, unlike
        /// DevExpress, which shows that icon in the editor's tooltip.
        /// </summary>
        public ToolTipIconType ToolTipIconType { get; set; }

        /// <summary>Enter moves the focus on to the next control.</summary>
        public bool EnterMoveNextControl { get; set; }

        /// <summary>The value of the editor; setting it shows it as text, and editing the text changes it.</summary>
        public object EditValue { get => editValue; set => ChangeEditValue(value, true); }

        protected virtual string FormatEditValue(object value) => value == null || value is DBNull ? "" : Convert.ToString(value);
        protected virtual object ParseEditValue(string text) => text;

        protected void ChangeEditValue(object value, bool showText)
        {
            if (!Item.ChangeValue(this, ref editValue, value, EditValueChanging, EditValueChanged, v => { if (showText) SetTextOnly(FormatEditValue(v)); }) && showText)
                SetTextOnly(FormatEditValue(editValue));
        }

        void SetTextOnly(string text)
        {
            if (Text == text) return;
            inSync = true;
            try { base.Text = text; } finally { inSync = false; }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (!inSync) ChangeEditValue(ParseEditValue(Text), false);
            base.OnTextChanged(e);
        }

        protected bool TextEditorDisabled => Item is RepositoryItemButtonEdit b && b.TextEditStyle != TextEditStyles.Standard;

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter && EnterMoveNextControl) { Parent?.SelectNextControl(this, true, true, true, true); e.SuppressKeyPress = true; }
            else if (TextEditorDisabled && (e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back || e.Control && e.KeyCode == Keys.V)) e.SuppressKeyPress = true;
            base.OnKeyDown(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (TextEditorDisabled && !char.IsControl(e.KeyChar) || !Item.Mask.Accepts(e.KeyChar)) e.Handled = true;
            base.OnKeyPress(e);
        }

        protected virtual void OnPropertiesChanged() { ReadOnly = Item.ReadOnly; }
    }
}
