// Stand-in for Microsoft.VisualBasic.Compatibility.VB6's control arrays (LabelArray,
// RadioButtonArray, GroupBoxArray): the designer files place each control by SetIndex, the
// forms read it back with GetIndex and the indexer, and the array raises the events of its
// controls with the control as sender.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public abstract class BaseControlArray : Component, ISupportInitialize
    {
        private readonly Dictionary<short, Control> byIndex = new Dictionary<short, Control>();
        private readonly Dictionary<Control, short> indexOf = new Dictionary<Control, short>();

        protected BaseControlArray() { }

        protected BaseControlArray(IContainer container) { container.Add(this); }

        /// <summary>
        /// Only Click and MouseMove are passed on in this stub. The library's LabelArray,
        /// RadioButtonArray and GroupBoxArray also raise other events of their controls, such as
        /// MouseDown and MouseUp.
        /// </summary>
        public event EventHandler Click;
        public event MouseEventHandler MouseMove;

        public void SetIndex(Control o, short index)
        {
            Control old;
            if (byIndex.TryGetValue(index, out old)) Unhook(old);
            Unhook(o);
            byIndex[index] = o;
            indexOf[o] = index;
            o.Click += OnClick;
            o.MouseMove += OnMouseMove;
        }

        public short GetIndex(Control o)
        {
            short index;
            if (!indexOf.TryGetValue(o, out index))
                throw new ArgumentException("The control is not in this control array.");
            return index;
        }

        protected Control GetItem(short index)
        {
            Control c;
            byIndex.TryGetValue(index, out c);
            return c;
        }

        private void Unhook(Control o)
        {
            short index;
            if (!indexOf.TryGetValue(o, out index)) return;
            o.Click -= OnClick;
            o.MouseMove -= OnMouseMove;
            indexOf.Remove(o);
            byIndex.Remove(index);
        }

        private void OnClick(object sender, EventArgs e) { Click?.Invoke(sender, e); }
        private void OnMouseMove(object sender, MouseEventArgs e) { MouseMove?.Invoke(sender, e); }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class LabelArray : BaseControlArray
    {
        public LabelArray() { }
        public LabelArray(IContainer container) : base(container) { }
        public Label this[short index] { get { return (Label)GetItem(index); } }
    }

    public class RadioButtonArray : BaseControlArray
    {
        public RadioButtonArray() { }
        public RadioButtonArray(IContainer container) : base(container) { }
        public RadioButton this[short index] { get { return (RadioButton)GetItem(index); } }
    }

    public class GroupBoxArray : BaseControlArray
    {
        public GroupBoxArray() { }
        public GroupBoxArray(IContainer container) : base(container) { }
        public GroupBox this[short index] { get { return (GroupBox)GetItem(index); } }
    }
}
