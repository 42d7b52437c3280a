// Stand-in for DevExpress DevExpress.XtraGrid: picks the in-cell editor of a grid or tree cell from its repository item.
using System;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraGrid
{
    internal static class GridEditors
    {
        /// <summary>Mono's text cell puts its own shared text box in place of the cell's editor, so there the base set-up is left out.</summary>
        internal static readonly bool OnMono = Type.GetType("Mono.Runtime") != null;

        /// <summary>Places the editor over the cell (on Mono, where the text cell would place its own text box).</summary>
        internal static void Position(Control editor, bool setLocation, bool setSize, System.Drawing.Rectangle cellBounds)
        {
            if (editor == null) return;
            var r = new System.Drawing.Rectangle(cellBounds.X + 1, cellBounds.Y + 1, System.Math.Max(0, cellBounds.Width - 2), System.Math.Max(0, cellBounds.Height - 2));
            if (setLocation) editor.Location = r.Location;
            if (setSize) editor.Size = r.Size;
        }

        /// <summary>The editing control type for a cell whose editor is the item given: a drop-down list for combo box items, else a text editor.</summary>
        internal static Type EditorType(RepositoryItem item) => item is RepositoryItemComboBox ? typeof(GridCellComboEditor) : typeof(GridCellTextEditor);

        /// <summary>Fills the editor from the item and shows the cell's value in it.</summary>
        internal static void Prepare(Control editor, RepositoryItem item, object value)
        {
            string text = Convert.ToString(value);
            if (editor is GridCellComboEditor combo)
            {
                var props = item as RepositoryItemComboBox;
                combo.Properties = props;
                combo.Items.Clear();
                if (props != null) combo.Items.AddRange(props.Items.Cast<object>().ToArray());
                combo.DropDownStyle = props != null && props.TextEditStyle != TextEditStyles.Standard ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
                int i = combo.Items.Cast<object>().ToList().FindIndex(o => Convert.ToString(o) == text);
                if (i >= 0) combo.SelectedIndex = i;
                else if (combo.DropDownStyle == ComboBoxStyle.DropDown) combo.Text = text;
                combo.EditingControlValueChanged = false;
            }
            else if (editor is GridCellTextEditor box)
            {
                box.ReadOnly = item?.ReadOnly ?? false;
                box.Text = text;
                box.EditingControlValueChanged = false;
            }
        }
    }
}
