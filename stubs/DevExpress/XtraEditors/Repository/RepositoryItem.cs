// Stand-in for DevExpress DevExpress.XtraEditors.Repository: the base of every editor's Properties and the repository item collection.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>The settings of an editor. The editor that owns them raises their events too, with itself as sender.</summary>
    public partial class RepositoryItem : Component, ISupportInitialize
    {
        bool readOnly;

        /// <summary>Raised when a setting that the owner editor shows has changed.</summary>
        internal event EventHandler PropertiesChanged;
        protected void OnPropertiesChanged() => PropertiesChanged?.Invoke(this, EventArgs.Empty);

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event EventHandler Leave;
        public event CancelEventHandler Validating;

        /// <summary>Joins these settings to the editor that shows them.</summary>
        internal void Attach(Control editor)
        {
            editor.Leave += (s, e) => Leave?.Invoke(s, e);
            editor.Validating += (s, e) => Validating?.Invoke(s, e);
        }

        /// <summary>Changes an editor's value: raises EditValueChanging (which may cancel or alter it), stores
        /// it, lets the editor show it, then raises EditValueChanged; on the editor and on these settings.</summary>
        internal bool ChangeValue(Control editor, ref object field, object value, ChangingEventHandler changing,
            EventHandler changed, Action<object> show)
        {
            if (Equals(field, value)) return false;
            var args = new ChangingEventArgs(value);
            changing?.Invoke(editor, args);
            EditValueChanging?.Invoke(editor, args);
            if (args.Cancel) { show(field); return false; }
            field = args.NewValue;
            show(field);
            changed?.Invoke(editor, EventArgs.Empty);
            EditValueChanged?.Invoke(editor, EventArgs.Empty);
            return true;
        }

        public void BeginInit() { }
        public void EndInit() { }

        public string Name { get; set; }
        public bool ReadOnly { get => readOnly; set { readOnly = value; OnPropertiesChanged(); } }
        public bool AutoHeight { get; set; } = true;
        public BorderStyles BorderStyle { get; set; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public partial class RepositoryItemCollection : Collection<RepositoryItem>
    {
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) Add(i); }
    }
}
