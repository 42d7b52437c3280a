' Fills the scaffold-type combo with four fixed choices and, whenever the selection changes,
' writes the matching adjustment coefficient as text into PopupContainerEdit3 and closes its
' popup.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Partial Public Class frmDbPanKouJSJ2021
    Inherits BaseForm

    Private Sub SetCombo()
        With ComboBoxEdit15.Properties.Items
            .Clear()
            .Add("防护脚手架")
            .Add("装修脚手架")
            .Add("砌筑作业脚手架")
            .Add("结构脚手架")
            ' Index 2 is the masonry option; when this assignment changes the index, the change
            ' handler below runs and sets the coefficient text to 3.0.
            ComboBoxEdit15.SelectedIndex = 2
        End With

    End Sub


    '如果盘扣脚手架选择防护脚手架则防护脚手架的类型调整系数值为1.0；
    '如果盘扣脚手架选择装修脚手架则装修脚手架的类型调整系数值为2.0；
    '如果盘扣脚手架选择砌筑脚手架则砌筑脚手架的类型调整系数值为3.0；
    '如果盘扣脚手架选择结构脚手架则结构脚手架的类型调整系数值为3.0；
    '其他类型的类型调整系数值为3.0；

    Private Sub ComboBoxEdit15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        ' An index of -1, as when nothing is selected, falls to Case Else and also gives 3.0, so
        ' only indexes 0 and 1 differ.
        Select Case ComboBoxEdit15.SelectedIndex
            Case 0
                PopupContainerEdit3.Text = "1.0"
            Case 1
                PopupContainerEdit3.Text = "2.0"
            Case 2
                PopupContainerEdit3.Text = "3.0"
            Case 3
                PopupContainerEdit3.Text = "3.0"
            Case Else
                PopupContainerEdit3.Text = "3.0"

        End Select

        PopupContainerEdit3.ClosePopup()
    End Sub

End Class
