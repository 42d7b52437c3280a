' Fills the form's two side-distance fields from Txt_h and Txt_La according to the layout picked
' in LComboBoxEdit1, locking them for the three preset layouts and unlocking them otherwise.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SQLite

Partial Public Class frmXuanTiaoJSJ
    Inherits BaseForm

    Public WithEvents LTextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Txt_La As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit

    '设置侧面距离的值
    Private Sub updataLqj_XYdist()
        ' With nothing selected the index is -1, which falls to Case Else.
        Select Case LComboBoxEdit1.SelectedIndex
            Case 0 '对称布置 
                Me.LTextEdit5.Enabled = False
                Me.LTextEdit6.Enabled = False
                ' Val reads the leading number, so "1.5" gives 3 and non-numeric text gives 0.
                Me.LTextEdit6.Text = Val(Me.Txt_h.Text) * 2
                Me.LTextEdit5.Text = Val(Me.Txt_La.Text) * 2
            Case 1 '梅花1行布置
                Me.LTextEdit5.Enabled = False
                Me.LTextEdit6.Enabled = False
                Me.LTextEdit6.Text = Val(Me.Txt_h.Text) * 2
                Me.LTextEdit5.Text = Val(Me.Txt_La.Text) * 3
            Case 2 '梅花2行布置
                Me.LTextEdit5.Enabled = False
                Me.LTextEdit6.Enabled = False
                Me.LTextEdit6.Text = Val(Me.Txt_h.Text) * 3
                Me.LTextEdit5.Text = Val(Me.Txt_La.Text) * 3
            ' Existing text is kept for manual editing.
            Case Else 
                Me.LTextEdit6.Enabled = True
                Me.LTextEdit5.Enabled = True
        End Select
    End Sub

End Class
