Imports SGJSnet
Imports System.Windows.Forms

' The main window's commands are ribbon items: a click on an item's button in the ribbon runs the
' window's own ItemClick handler for that item.
Public Class RibbonTests

    <Fact>
    Public Sub ExitOnTheRibbonClosesTheMainWindow()
        Dim frmMain As New frmMainDev
        Try
            ' The first page (文件) is shown; its last group holds 退出 (iExit, handled by iExit_ItemClick).
            Dim ribbon As DevExpress.XtraBars.Ribbon.RibbonControl = frmMain.Controls.OfType(Of DevExpress.XtraBars.Ribbon.RibbonControl)().Single()
            Dim groups As ToolStrip = ribbon.Controls.OfType(Of ToolStrip)().Single(Function(s) Not TypeOf s Is MenuStrip)
            Dim btnExit As ToolStripItem = groups.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "退出")
            btnExit.PerformClick()
            Assert.True(frmMain.IsDisposed)
        Finally
            frmMain.Dispose()
        End Try
    End Sub

End Class
