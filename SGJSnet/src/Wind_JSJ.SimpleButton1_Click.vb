' Drives a wind-pressure input panel. A checkbox enables or disables three labels and three popup
' editors. Picking a city looks up its basic wind pressure through GetW0 and shows it in
' PopupContainerEdit3. The button repeats that lookup, raises values below 0.3 to 0.3, and then
' records the province and city on PWind.
Imports TX.Words
Imports TX.Framework.WindowUI
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Columns
Imports SysCAD.Protocol
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGB

Partial Public Class Wind_JSJ
    Inherits System.Windows.Forms.UserControl

    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents RadioGroup3 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Each change copies the checked state onto all six controls, so they can be used only while
    ''' the box is checked.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        Label1.Enabled = CheckEdit1.Checked
        Label2.Enabled = CheckEdit1.Checked
        Label3.Enabled = CheckEdit1.Checked

        PopupContainerEdit1.Enabled = CheckEdit1.Checked
        PopupContainerEdit2.Enabled = CheckEdit1.Checked
        PopupContainerEdit3.Enabled = CheckEdit1.Checked
    End Sub

    '计算值在此获取吧
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim wind As Double = GetW0(ComboBoxEdit2.Text, True) ' PopupContainerEdit3
        ' Only the button applies this floor. A lookup of 0.25 shows the message and becomes 0.3,
        ' while 0.35 passes unchanged.
        If wind < 0.3 Then
            MsgBox("依据建筑结构荷载规范GB50009规定，基本风压取值不得小于0.3kN/m2，所以小于时按0.3kN/m2取值。")
            wind = 0.3
        End If
        PopupContainerEdit3.Text = wind
        PopupContainerEdit3.ClosePopup()

        ' The province and city reach PWind only through this button, never through the selection
        ' handlers.
        PWind.Prov = ComboBoxEdit3.Text
        PWind.City = ComboBoxEdit2.Text
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' The raw lookup result is shown without the 0.3 floor, so a lower value stays visible
        ' until the button is clicked.
        Dim wind As Double = GetW0(ComboBoxEdit2.Text, True)
        PopupContainerEdit3.Text = wind
    End Sub

    ' A city belongs to its province: choosing another province clears the city chosen before.
    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ComboBoxEdit2.Text = ""
    End Sub
End Class
