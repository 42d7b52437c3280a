// Stand-in for DevExpress DevExpress.XtraGrid: the grid control, a DataGridView that shows its main view's columns and rows.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    public partial class GridControl : DataGridView
    {
        BaseView mainView;
        object dataSource;

        public GridControl()
        {
            AutoGenerateColumns = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            MultiSelect = false;
            SelectionMode = DataGridViewSelectionMode.CellSelect;
            BackgroundColor = System.Drawing.SystemColors.Window;
        }

        /// <summary>The grid's own view of a bound DataTable or DataView.</summary>
        internal DataView BoundView { get; private set; }

        /// <summary>Raised for each key typed into a cell editor.</summary>
        public event KeyPressEventHandler EditorKeyPress;

        public ViewRepositoryCollection ViewCollection { get; } = new ViewRepositoryCollection();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();

        /// <summary>The view that lays out the columns; it is bound to this control.</summary>
        public BaseView MainView
        {
            get => mainView;
            set
            {
                if (mainView == value) return;
                mainView = value;
                if (value != null && !ViewCollection.Contains(value)) ViewCollection.Add(value);
                if (value != null && value.GridControl != this) value.GridControl = this;
                (value as GridView)?.RebuildColumns();
            }
        }

        /// <summary>The rows: a DataTable, DataView or list; the main view's columns show its fields.</summary>
        public new object DataSource
        {
            get => dataSource;
            set
            {
                dataSource = value;
                var view = mainView as GridView;
                // Tables are shown through a view of the grid's own, so sorting the grid leaves the
                // caller's DataTable and DataView (and so the row handles) in their order.
                BoundView = value is DataTable t ? new DataView(t)
                    : value is DataView dv ? new DataView(dv.Table, dv.RowFilter, dv.Sort, dv.RowStateFilter) : null;
                view?.BeforeDataSourceChange(value);
                base.DataSource = BoundView ?? value;
                view?.AfterDataSourceChange();
            }
        }

        internal void RaiseEditorKeyPress(object sender, KeyPressEventArgs e) => EditorKeyPress?.Invoke(sender, e);

        protected override void OnEditingControlShowing(DataGridViewEditingControlShowingEventArgs e)
        {
            base.OnEditingControlShowing(e);
            e.Control.KeyPress -= EditorKeyPressRelay;
            e.Control.KeyPress += EditorKeyPressRelay;
        }

        void EditorKeyPressRelay(object sender, KeyPressEventArgs e) => EditorKeyPress?.Invoke(sender, e);

        /// <summary>A click on a cell opens its editor, as a click on a grid cell does.</summary>
        protected override void OnCellClick(DataGridViewCellEventArgs e)
        {
            base.OnCellClick(e);
            if (e.RowIndex >= 0 && e.ColumnIndex >= 0 && CurrentCell != null && CurrentCell.RowIndex == e.RowIndex && CurrentCell.ColumnIndex == e.ColumnIndex && !IsCurrentCellInEditMode)
                BeginEdit(false);
        }

        protected override void OnDataError(bool displayErrorDialogIfNoHandler, DataGridViewDataErrorEventArgs e)
        {
            // A value that does not fit the field is refused and the cell keeps its old value.
            e.ThrowException = false;
            e.Cancel = true;
            base.OnDataError(false, e);
        }
    }

    /// <summary>The views a grid holds.</summary>
    public partial class ViewRepositoryCollection : Collection<BaseView>
    {
        public void AddRange(BaseView[] views) { foreach (var v in views) if (!Contains(v)) Add(v); }
    }

    /// <summary>The text editor a grid cell shows while it is edited; it is also the view's ActiveEditor.</summary>
    public partial class GridCellTextEditor : TextEdit, IDataGridViewEditingControl
    {
        public GridCellTextEditor() { BorderStyle = BorderStyle.None; }

        public DataGridView EditingControlDataGridView { get; set; }
        public object EditingControlFormattedValue { get => Text; set => Text = Convert.ToString(value); }
        public int EditingControlRowIndex { get; set; }
        public bool EditingControlValueChanged { get; set; }
        public Cursor EditingPanelCursor => Cursors.IBeam;
        public bool RepositionEditingControlOnValueChange => false;

        public void ApplyCellStyleToEditingControl(DataGridViewCellStyle style)
        {
            Font = style.Font;
            ForeColor = style.ForeColor;
            BackColor = style.BackColor;
        }

        public bool EditingControlWantsInputKey(Keys keyData, bool dataGridViewWantsInputKey)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Left: case Keys.Right: case Keys.Home: case Keys.End: case Keys.Delete: return true;
                default: return !dataGridViewWantsInputKey;
            }
        }

        public object GetEditingControlFormattedValue(DataGridViewDataErrorContexts context) => Text;
        public void PrepareEditingControlForEdit(bool selectAll) { if (selectAll) SelectAll(); else SelectionStart = Text.Length; }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            EditingControlValueChanged = true;
            EditingControlDataGridView?.NotifyCurrentCellDirty(true);
        }
    }

    /// <summary>The drop-down list editor a grid cell shows when its column edits through a combo box item.</summary>
    public partial class GridCellComboEditor : ComboBox, IDataGridViewEditingControl
    {
        /// <summary>The combo box item whose list this editor shows; its SelectedIndexChanged follows this editor's.</summary>
        internal RepositoryItemComboBox Properties { get; set; }

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            Properties?.RaiseSelectedIndexChanged(this, e);
        }

        public DataGridView EditingControlDataGridView { get; set; }
        public object EditingControlFormattedValue { get => Text; set => Text = Convert.ToString(value); }
        public int EditingControlRowIndex { get; set; }
        public bool EditingControlValueChanged { get; set; }
        public Cursor EditingPanelCursor => Cursors.Default;
        public bool RepositionEditingControlOnValueChange => false;

        public void ApplyCellStyleToEditingControl(DataGridViewCellStyle style) { Font = style.Font; }
        public bool EditingControlWantsInputKey(Keys keyData, bool dataGridViewWantsInputKey)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right: case Keys.Home: case Keys.End: case Keys.Delete: return true;
                default: return !dataGridViewWantsInputKey;
            }
        }
        public object GetEditingControlFormattedValue(DataGridViewDataErrorContexts context) => Text;
        public void PrepareEditingControlForEdit(bool selectAll) { }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            EditingControlValueChanged = true;
            EditingControlDataGridView?.NotifyCurrentCellDirty(true);
        }
    }
}
