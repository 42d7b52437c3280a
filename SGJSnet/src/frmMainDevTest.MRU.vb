Partial Class frmMainDevTest
    ''' <summary>
    ''' The recent-files list of this copy of the main window is the one frmMainDev nests.
    ''' </summary>
    Public Class MRUArrayList
        Inherits frmMainDev.MRUArrayList

        Public Sub New(ByVal cont As DevExpress.XtraEditors.PanelControl, ByVal iChecked As Image, ByVal iUnchecked As Image)
            MyBase.New(cont, iChecked, iUnchecked)
        End Sub
    End Class
End Class
