// Stand-in for DevExpress DevExpress.XtraEditors.Controls: the arguments of an in-cell editor's validation (a tree list raises it).
using System;

namespace DevExpress.XtraEditors.Controls
{
    /// <summary>Raised while an in-cell editor's value is checked; Valid = False keeps the editor open.</summary>
    public partial class BaseContainerValidateEditorEventArgs : EventArgs
    {
        public BaseContainerValidateEditorEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        public bool Valid { get; set; } = true;
    }

    public delegate void BaseContainerValidateEditorEventHandler(object sender, BaseContainerValidateEditorEventArgs e);
}
