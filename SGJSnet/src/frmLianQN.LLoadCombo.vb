' Handles the form's wall-tie input events: leaving the size control writes the product of its
' three popup values into LTextEdit19, and choosing in LComboBoxEdit12 rebuilds LComboBoxEdit13's
' items and then reloads the picture through Lloadpic.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports System.Web.Script.Serialization
Imports Xceed.Words.NET
Imports Xceed.Document.NET
Imports DevExpress.XtraEditors.Controls
Imports TXTextControl

Partial Public Class frmLianQN
    Inherits BaseForm

    Private Sub LWind_JSJ1_MouseLeave(sender As Object, e As EventArgs)
        ' Val reads non-numeric or blank text as 0, so any empty field gives 0; for example 2 × 3
        ' × 1.5 gives 9, shown as "9.000".
        Dim val1 = Val(LWind_JSJ1.PopupContainerEdit3.Text) * Val(LWind_JSJ1.PopupContainerEdit1.Text) * Val(LWind_JSJ1.PopupContainerEdit2.Text)
        ' A checked LCheckEdit1 leaves LTextEdit19's current value untouched.
        If Not LCheckEdit1.Checked Then
            LTextEdit19.Text = Format(val1, "###0.000")
        End If
    End Sub
    Private Sub LComboBoxEdit12_SelectedIndexChanged(sender As Object, e As EventArgs)
        LLoadCombo()
    End Sub
    Private Sub LComboBoxEdit13_SelectedIndexChanged(sender As Object, e As EventArgs)
        Lloadpic()
    End Sub
    Private Sub LLoadCombo()
        Dim i = LComboBoxEdit12.SelectedIndex

        ' Index 0 gets the two-item list; any other index, including -1, gets the three-item list.
        If i = 0 Then
            With LComboBoxEdit13
                .Properties.Items.Clear()
                .Properties.Items.Add("L型连墙件")
                .Properties.Items.Add("Y型连墙件")
                .SelectedIndex = 0
            End With
        Else
            With LComboBoxEdit13
                .Properties.Items.Clear()
                .Properties.Items.Add("L型连墙件拉单立杆")
                .Properties.Items.Add("L型连墙件拉双立杆")
                .Properties.Items.Add("三段式连墙件")
                .SelectedIndex = 0
            End With
        End If

        Lloadpic()
    End Sub
End Class
