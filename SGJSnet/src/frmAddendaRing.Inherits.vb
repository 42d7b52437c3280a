Partial Public Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

End Class
