// Stand-in for DevExpress DevExpress.XtraEditors: CheckEdit on a Windows Forms CheckBox, RadioGroup drawn with RadioButtons.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>A check box whose EditValue is Properties.ValueChecked or ValueUnchecked and whose text is Properties.Caption.</summary>
    public partial class CheckEdit : CheckBox
    {
        object editValue = false;
        bool inSync;
        string toolTip;
        SuperToolTip superTip;

        public CheckEdit()
        {
            Properties.Attach(this);
            Properties.Appearance.ShowOn(this, SystemColors.ControlText);
            Properties.PropertiesChanged += (s, e) => { Text = Properties.Caption; AutoCheck = !Properties.ReadOnly; };
        }

        public RepositoryItemCheckEdit Properties { get; } = new RepositoryItemCheckEdit();

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;

        public string ToolTip { get => toolTip; set { toolTip = value; Tips.Show(this, toolTip, superTip); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Tips.Show(this, toolTip, superTip); } }

        public object EditValue
        {
            get => editValue;
            set => Properties.ChangeValue(this, ref editValue, value, EditValueChanging, EditValueChanged, Show);
        }

        void Show(object value)
        {
            inSync = true;
            try { Checked = Equals(value, Properties.ValueChecked) || value is bool b && b; } finally { inSync = false; }
        }

        protected override void OnCheckedChanged(EventArgs e)
        {
            if (!inSync && !Properties.ChangeValue(this, ref editValue, Checked ? Properties.ValueChecked : Properties.ValueUnchecked, EditValueChanging, EditValueChanged, v => { }))
                Show(editValue);
            base.OnCheckedChanged(e);
        }
    }

    /// <summary>A group of radio buttons, one for each of Properties.Items, laid out in Properties.Columns columns
    /// (0: one row when the group is wide, else one column). EditValue is the chosen item's Value.</summary>
    public partial class RadioGroup : Panel
    {
        object editValue;
        int selectedIndex = -1;
        bool inSync;
        SuperToolTip superTip;

        public RadioGroup()
        {
            Properties.Attach(this);
            Properties.Appearance.ShowOn(this, SystemColors.ControlText);
            Properties.PropertiesChanged += (s, e) => Rebuild();
        }

        public RepositoryItemRadioGroup Properties { get; } = new RepositoryItemRadioGroup();

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event EventHandler SelectedIndexChanged;

        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Tips.Show(this, null, superTip); } }

        public object EditValue
        {
            get => editValue;
            set => Properties.ChangeValue(this, ref editValue, value, EditValueChanging, EditValueChanged, v => Select(IndexOfValue(v)));
        }

        public int SelectedIndex
        {
            get => selectedIndex;
            set
            {
                value = value < 0 ? -1 : Math.Min(value, Properties.Items.Count - 1);
                if (!Properties.ChangeValue(this, ref editValue, value >= 0 ? Properties.Items[value].Value : null, EditValueChanging, EditValueChanged, v => Select(value)))
                    Select(value);
            }
        }

        int IndexOfValue(object v)
        {
            for (int i = 0; i < Properties.Items.Count; i++) if (Equals(Properties.Items[i].Value, v)) return i;
            return -1;
        }

        void Select(int index)
        {
            bool changed = index != selectedIndex;
            selectedIndex = index;
            inSync = true;
            try { for (int i = 0; i < Controls.Count; i++) ((RadioButton)Controls[i]).Checked = i == index; } finally { inSync = false; }
            if (changed) SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
        }

        void Rebuild()
        {
            if (selectedIndex >= Properties.Items.Count || selectedIndex < 0 && editValue != null) selectedIndex = IndexOfValue(editValue);
            SuspendLayout();
            while (Controls.Count > 0) Controls[0].Dispose();
            for (int i = 0; i < Properties.Items.Count; i++)
            {
                var item = Properties.Items[i];
                int index = i;
                // A read-only group disables its buttons here, so they show greyed out, unlike
                // DevExpress, where a read-only editor keeps its normal look and only refuses
                // changes.
                var rb = new RadioButton { Text = item.Description, Enabled = item.Enabled && !Properties.ReadOnly, Checked = i == selectedIndex, AutoEllipsis = true };
                rb.CheckedChanged += (s, e) => { if (!inSync && rb.Checked) SelectedIndex = index; };
                Controls.Add(rb);
            }
            ResumeLayout(false);
            Arrange();
        }

        void Arrange()
        {
            int n = Controls.Count;
            if (n == 0) return;
            var area = ClientRectangle;
            int cols = Properties.Columns > 0 ? Properties.Columns : area.Width >= area.Height * 2 ? n : 1;
            int rows = (n + cols - 1) / cols;
            int w = area.Width / cols, h = Math.Max(area.Height / rows, 1);
            for (int i = 0; i < n; i++)
                Controls[i].Bounds = new Rectangle(area.X + i % cols * w, area.Y + i / cols * h, w, h);
        }

        /// <summary>Sets the buttons out again on each layout: after a resize, and after Mono has scaled them with the group.</summary>
        protected override void OnLayout(LayoutEventArgs e) { base.OnLayout(e); Arrange(); }
    }
}
