' Recomputes a product of three inputs when the pointer leaves Wind_JSJ1, and writes it to
' TextEdit19 unless CheckEdit1 is checked. Changing ComboBoxEdit12 rebuilds ComboBoxEdit13's list
' and calls loadpic, and changing ComboBoxEdit13 calls loadpic as well.
Partial Public Class frmLianQ
    Inherits BaseForm

    Private Sub Wind_JSJ1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Wind_JSJ1.MouseLeave
        Dim a As Double
        ' Val gives 0 for blank or non-numeric text, so one empty field makes the product 0. For
        ' example, 1.2 * 0.5 * 2 = 1.2 is shown as "1.200".
        a = Val(Wind_JSJ1.PopupContainerEdit3.Text) * Val(Wind_JSJ1.PopupContainerEdit1.Text) * Val(Wind_JSJ1.PopupContainerEdit2.Text)
        ' While CheckEdit1 is checked, TextEdit19 keeps whatever value is already there.
        If CheckEdit1.Checked = False Then
            TextEdit19.Text = Format(a, "###0.000")
        End If

    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        LoadCombo()
    End Sub

    Private Sub ComboBoxEdit13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit13.SelectedIndexChanged
        loadpic()
    End Sub

    Private Sub LoadCombo()
        ' Index 0 offers four choices. Any other index, including -1 when nothing is selected,
        ' offers three.
        Select Case ComboBoxEdit12.SelectedIndex
            Case 0
                With ComboBoxEdit13
                    .Properties.Items.Clear()
                    .Properties.Items.Add("L型连墙件拉单立杆")
                    .Properties.Items.Add("L型连墙件拉双立杆")
                    .Properties.Items.Add("Y型连墙件拉单立杆")
                    .Properties.Items.Add("Y型连墙件拉双立杆")
                    .SelectedIndex = 0
                End With
            Case Else
                With ComboBoxEdit13
                    .Properties.Items.Clear()
                    .Properties.Items.Add("L型连墙件拉单立杆")
                    .Properties.Items.Add("L型连墙件拉双立杆")
                    .Properties.Items.Add("三段式连墙件")
                    .SelectedIndex = 0
                End With
        End Select
        loadpic()
    End Sub

End Class
