// Stand-in for the event classes and handlers of the Cell50 grid's ActiveX wrapper
// (AxCELL50Lib._DCell2000Events_*): the fields the forms read and, for AllowEditCell, set.
namespace AxCELL50Lib
{
    public class _DCell2000Events_AllowEditCellEvent
    {
        public int col, row, approve;
        public _DCell2000Events_AllowEditCellEvent(int col, int row, int approve) { this.col = col; this.row = row; this.approve = approve; }
    }

    public class _DCell2000Events_ButtonCellClickedEvent
    {
        public int col, row;
        public _DCell2000Events_ButtonCellClickedEvent(int col, int row) { this.col = col; this.row = row; }
    }

    public class _DCell2000Events_MouseDClickEvent
    {
        public int col, row;
        public _DCell2000Events_MouseDClickEvent(int col, int row) { this.col = col; this.row = row; }
    }

    public class _DCell2000Events_MouseMovingEvent
    {
        public int col, row;
        public _DCell2000Events_MouseMovingEvent(int col, int row) { this.col = col; this.row = row; }
    }

    public class _DCell2000Events_KeyDownEvent
    {
        public int keycode;
        public _DCell2000Events_KeyDownEvent(int keycode) { this.keycode = keycode; }
    }

    public class _DCell2000Events_MenuStartEvent
    {
        public int col, row, section;
        public _DCell2000Events_MenuStartEvent(int col, int row, int section) { this.col = col; this.row = row; this.section = section; }
    }

    public class _DCell2000Events_MenuCommandEvent
    {
        public int col, row, itemid;
        public _DCell2000Events_MenuCommandEvent(int col, int row, int itemid) { this.col = col; this.row = row; this.itemid = itemid; }
    }

    public class _DCell2000Events_SelChangedEvent
    {
        public int oldcol, oldrow, newcol, newrow;
        public _DCell2000Events_SelChangedEvent(int oldcol, int oldrow, int newcol, int newrow)
        {
            this.oldcol = oldcol; this.oldrow = oldrow; this.newcol = newcol; this.newrow = newrow;
        }
    }

    public class _DCell2000Events_SheetChangedEvent
    {
        public int oldsheet, newsheet;
        public _DCell2000Events_SheetChangedEvent(int oldsheet, int newsheet) { this.oldsheet = oldsheet; this.newsheet = newsheet; }
    }

    public delegate void _DCell2000Events_AllowEditCellEventHandler(object sender, _DCell2000Events_AllowEditCellEvent e);
    public delegate void _DCell2000Events_ButtonCellClickedEventHandler(object sender, _DCell2000Events_ButtonCellClickedEvent e);
    public delegate void _DCell2000Events_MouseDClickEventHandler(object sender, _DCell2000Events_MouseDClickEvent e);
    public delegate void _DCell2000Events_MouseMovingEventHandler(object sender, _DCell2000Events_MouseMovingEvent e);
    public delegate void _DCell2000Events_KeyDownEventHandler(object sender, _DCell2000Events_KeyDownEvent e);
    public delegate void _DCell2000Events_MenuStartEventHandler(object sender, _DCell2000Events_MenuStartEvent e);
    public delegate void _DCell2000Events_MenuCommandEventHandler(object sender, _DCell2000Events_MenuCommandEvent e);
    public delegate void _DCell2000Events_SelChangedEventHandler(object sender, _DCell2000Events_SelChangedEvent e);
    public delegate void _DCell2000Events_SheetChangedEventHandler(object sender, _DCell2000Events_SheetChangedEvent e);
}
