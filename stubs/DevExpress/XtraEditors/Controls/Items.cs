// Stand-in for DevExpress DevExpress.XtraEditors.Controls: item collections, items and event arguments of the editors.
using System;
using System.Collections;
using System.Collections.ObjectModel;

namespace DevExpress.XtraEditors.Controls
{
    /// <summary>A list of items that, once joined to a Windows Forms list (the editor's own), keeps it the same.</summary>
    public partial class MirroredItemCollection<T> : Collection<T>
    {
        IList target;
        Action<Action> guard;
        internal event EventHandler Changed;

        /// <summary>Keeps list the same as this collection; each change of list goes through guard.</summary>
        internal void MirrorTo(IList list, Action<Action> guard)
        {
            target = list;
            this.guard = guard;
            Mirror(() => { list.Clear(); foreach (var i in this) list.Add(i); });
        }

        void Mirror(Action change)
        {
            if (target == null) return;
            if (guard != null) guard(change); else change();
        }

        public void AddRange(T[] items) { foreach (var i in items) Add(i); }
        public void BeginUpdate() { }
        public void EndUpdate() { }

        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); Mirror(() => target.Insert(index, item)); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void SetItem(int index, T item) { base.SetItem(index, item); Mirror(() => target[index] = item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Mirror(() => target.RemoveAt(index)); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Mirror(() => target.Clear()); Changed?.Invoke(this, EventArgs.Empty); }
    }

    public partial class ComboBoxItemCollection : MirroredItemCollection<object> { }

    public partial class ImageComboBoxItem
    {
        public ImageComboBoxItem() { }
        public ImageComboBoxItem(string description, object value, int imageIndex) { Description = description; Value = value; ImageIndex = imageIndex; }
        public string Description { get; set; }
        public object Value { get; set; }
        public int ImageIndex { get; set; } = -1;
        public override string ToString() => Description ?? Convert.ToString(Value);
    }

    public partial class ImageComboBoxItemCollection : MirroredItemCollection<ImageComboBoxItem> { }

    public partial class RadioGroupItem
    {
        bool enabled = true;
        internal event EventHandler Changed;
        public RadioGroupItem() { }
        public RadioGroupItem(object value, string description) { Value = value; Description = description; }
        public object Value { get; set; }
        public string Description { get; set; }
        public bool Enabled { get => enabled; set { enabled = value; Changed?.Invoke(this, EventArgs.Empty); } }
    }

    public partial class RadioGroupItemCollection : Collection<RadioGroupItem>
    {
        internal event EventHandler Changed;
        public void AddRange(RadioGroupItem[] items) { foreach (var i in items) Add(i); }
        void Raise(object s, EventArgs e) => Changed?.Invoke(this, EventArgs.Empty);
        protected override void InsertItem(int index, RadioGroupItem item) { base.InsertItem(index, item); item.Changed += Raise; Raise(this, null); }
        protected override void SetItem(int index, RadioGroupItem item) { this[index].Changed -= Raise; base.SetItem(index, item); item.Changed += Raise; Raise(this, null); }
        protected override void RemoveItem(int index) { this[index].Changed -= Raise; base.RemoveItem(index); Raise(this, null); }
        protected override void ClearItems() { foreach (var i in this) i.Changed -= Raise; base.ClearItems(); Raise(this, null); }
    }

    public partial class ButtonPressedEventArgs : EventArgs
    {
        public ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    public partial class ClosedEventArgs : EventArgs { }
    public delegate void ClosedEventHandler(object sender, ClosedEventArgs e);
}
