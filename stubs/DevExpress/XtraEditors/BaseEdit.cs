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

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;

        public SuperToolTip SuperTip { get; set; }
        public ToolTipController ToolTipController { get; set; }

        /// <summary>The value of the editor; setting it shows it as text, and editing the text changes it.</summary>
        public object EditValue { get => editValue; set => ChangeEditValue(value, true); }

        protected virtual string FormatEditValue(object value) => value == null || value is DBNull ? "" : Convert.ToString(value);
        protected virtual object ParseEditValue(string text) => text;

        protected bool ChangeEditValue(object value, bool updateText)
        {
            if (!Equals(value, editValue))
            {
                var args = new ChangingEventArgs(editValue, value);
                EditValueChanging?.Invoke(this, args);
                if (args.Cancel) value = editValue;
                else
                {
                    editValue = args.NewValue;
                    if (updateText) SetTextOnly(FormatEditValue(editValue));
                    EditValueChanged?.Invoke(this, EventArgs.Empty);
                    return true;
                }
                updateText = true;
            }
            if (updateText) SetTextOnly(FormatEditValue(value));
            return false;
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

        /// <summary>Joins the Properties to this editor so that what they show follows them.</summary>
        protected void Attach(RepositoryItem properties)
        {
            properties.OwnerEdit = this;
            properties.PropertiesChanged += (s, e) => OnPropertiesChanged();
        }

        protected virtual void OnPropertiesChanged() { }
    }
}
