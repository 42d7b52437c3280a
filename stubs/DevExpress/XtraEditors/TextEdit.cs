// Stand-in for DevExpress DevExpress.XtraEditors: TextEdit, MemoEdit, ButtonEdit, SpinEdit, ColorEdit and
// PopupContainerEdit, all on a Windows Forms TextBox.
using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public partial class TextEdit : BaseEdit
    {
        public TextEdit() : this(new RepositoryItemTextEdit()) { }
        protected TextEdit(RepositoryItemTextEdit properties) : base(properties) { }
        public RepositoryItemTextEdit Properties => Item;
    }

    public partial class MemoEdit : TextEdit
    {
        public MemoEdit() : base(new RepositoryItemMemoEdit()) { Multiline = true; ScrollBars = ScrollBars.Vertical; AcceptsReturn = true; }
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)Item;
        public object MenuManager { get; set; }
    }

    public partial class ButtonEdit : TextEdit
    {
        public ButtonEdit() : this(new RepositoryItemButtonEdit()) { }

        protected ButtonEdit(RepositoryItemButtonEdit properties) : base(properties)
        {
            var strip = new ButtonStrip(this, properties.Buttons, ShowsButton, 0);
            strip.Click += (s, e) => OnButtonClick(e);
            strip.Pressed += (s, e) => { ButtonPressed?.Invoke(this, e); properties.RaiseButtonPressed(this, e); };
        }

        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)Item;
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        protected virtual bool ShowsButton(EditorButton button) => true;

        protected virtual void OnButtonClick(ButtonPressedEventArgs e)
        {
            ButtonClick?.Invoke(this, e);
            Properties.RaiseButtonClick(this, e);
        }
    }

    /// <summary>A number editor: Up/Down keys, the mouse wheel and its two buttons step the value by Increment.</summary>
    public partial class SpinEdit : ButtonEdit
    {
        public SpinEdit() : base(new RepositoryItemSpinEdit())
        {
            EditValue = 0m;
            var strip = new ButtonStrip(this, new EditorButtonCollection { new EditorButton(ButtonPredefines.SpinUp), new EditorButton(ButtonPredefines.SpinDown) }, b => true, 0);
            strip.Click += (s, e) => Step(e.Button.Kind == ButtonPredefines.SpinUp ? 1 : -1);
        }

        public new RepositoryItemSpinEdit Properties => (RepositoryItemSpinEdit)Item;

        // The designer's button of a spin editor is the spin pair itself.
        protected override bool ShowsButton(EditorButton button) => false;

        public decimal Value
        {
            get { try { return Convert.ToDecimal(EditValue); } catch (Exception) { return 0m; } }
            set => EditValue = Limit(value);
        }

        decimal Limit(decimal v)
        {
            var p = Properties;
            if (!p.IsFloatValue) v = Math.Round(v);
            if (p.MinValue != 0 || p.MaxValue != 0) v = Math.Min(Math.Max(v, p.MinValue), p.MaxValue);
            return v;
        }

        void Step(int direction) { if (!ReadOnly) Value += direction * Properties.Increment; }

        protected override object ParseEditValue(string text) =>
            decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, out var v) ? v : EditValue;

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down) { Step(e.KeyCode == Keys.Up ? 1 : -1); e.Handled = true; }
            base.OnKeyDown(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '-' && !(Properties.IsFloatValue && e.KeyChar == '.')) e.Handled = true;
            base.OnKeyPress(e);
        }

        protected override void OnMouseWheel(MouseEventArgs e) { if (Focused) Step(Math.Sign(e.Delta)); base.OnMouseWheel(e); }

        /// <summary>A typed value outside MinValue..MaxValue is brought within them when the focus leaves.</summary>
        protected override void OnLeave(EventArgs e)
        {
            if (Limit(Value) != Value) Value = Value;
            base.OnLeave(e);
        }
    }

    /// <summary>A colour editor: shows the colour's name; its button opens the colour dialog.</summary>
    public partial class ColorEdit : ButtonEdit
    {
        public ColorEdit() : base(new RepositoryItemColorEdit()) { EditValue = Color.Empty; }
        public new RepositoryItemColorEdit Properties => (RepositoryItemColorEdit)Item;

        public Color Color { get => EditValue is Color c ? c : Color.Empty; set => EditValue = value; }

        protected override string FormatEditValue(object value) => value is Color c ? (c.IsEmpty ? "" : c.IsNamedColor ? c.Name : ColorTranslator.ToHtml(c)) : base.FormatEditValue(value);
        protected override object ParseEditValue(string text)
        {
            try { return ColorTranslator.FromHtml(text); } catch (Exception) { return EditValue; }
        }

        protected override void OnButtonClick(ButtonPressedEventArgs e)
        {
            // The button opens the Windows Forms colour dialog here, whereas the DevExpress
            // ColorEdit drops down its own colour palette below the editor.
            using (var d = new ColorDialog { Color = Color })
                if (d.ShowDialog(FindForm()) == DialogResult.OK) Color = d.Color;
            base.OnButtonClick(e);
        }
    }

    /// <summary>A text editor whose button drops down its PopupControl.</summary>
    public partial class PopupContainerEdit : ButtonEdit
    {
        public PopupContainerEdit() : base(new RepositoryItemPopupContainerEdit()) { }
        public new RepositoryItemPopupContainerEdit Properties => (RepositoryItemPopupContainerEdit)Item;

        public event EventHandler Popup;
        public event ClosedEventHandler Closed;

        public bool IsPopupOpen => Properties.PopupControl?.IsOpenFor(this) ?? false;

        public void ShowPopup()
        {
            var pc = Properties.PopupControl;
            if (pc == null || IsPopupOpen) return;
            Popup?.Invoke(this, EventArgs.Empty);
            pc.ShowBelow(this, Properties.CloseOnOuterMouseClick);
        }

        public void ClosePopup() { if (IsPopupOpen) Properties.PopupControl.ClosePopup(); }

        internal void OnPopupClosed() => Closed?.Invoke(this, new ClosedEventArgs());

        protected override void OnButtonClick(ButtonPressedEventArgs e)
        {
            if (IsPopupOpen) ClosePopup(); else ShowPopup();
            base.OnButtonClick(e);
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            if (TextEditorDisabled) ShowPopup();
            base.OnMouseClick(e);
        }

        protected override void OnLeave(EventArgs e)
        {
            if (Properties.CloseOnLostFocus && !(Properties.PopupControl?.ContainsFocus ?? false)) ClosePopup();
            base.OnLeave(e);
        }
    }
}
