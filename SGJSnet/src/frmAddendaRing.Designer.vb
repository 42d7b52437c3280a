Imports DevExpress.XtraBars
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports AxDSCADLib.AxDSCustom
Imports DevExpress.XtraGrid.Columns
Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

    '窗体重写 dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
End Class
