' Extends the WinForms UserControl frmArea with a Click handler for SimpleButton1, which its
' Handles clause binds to the button's event, so no manual event wiring is needed.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports System.Web.Script.Serialization
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid


Imports UniteText
Partial Public Class frmArea
    Inherits System.Windows.Forms.UserControl

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click


    End Sub


End Class
