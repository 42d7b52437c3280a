' Fills two text boxes from two combo box values, multiplied by 2 or 3 depending on the selected
' mode, and locks them. Any other mode unlocks them for manual entry.
Option Strict Off
Option Explicit On


Partial Public Class frmPanKouXT2021
    Inherits BaseForm

    Private Sub updataLqj_XYdist()
        Select Case LComboBoxEdit1.SelectedIndex
            Case 0
                LTextEdit5.Enabled = False
                LTextEdit6.Enabled = False
                ' Val reads the leading number of the text, and non-numeric text gives 0. Option
                ' Strict Off lets the Double result be assigned to Text.
                LTextEdit6.Text = Val(ComboBoxEdit19.Text) * 2
                LTextEdit5.Text = Val(ComboBoxEdit20.Text) * 2
            Case 1
                LTextEdit5.Enabled = False
                LTextEdit6.Enabled = False
                LTextEdit6.Text = Val(ComboBoxEdit19.Text) * 2
                ' For example, ComboBoxEdit20 set to "5" gives LTextEdit5 a value of 15.
                LTextEdit5.Text = Val(ComboBoxEdit20.Text) * 3

            Case 2
                LTextEdit5.Enabled = False
                LTextEdit6.Enabled = False
                LTextEdit6.Text = Val(ComboBoxEdit19.Text) * 3
                LTextEdit5.Text = Val(ComboBoxEdit20.Text) * 3
            ' This branch also runs when nothing is selected (index -1). It leaves the existing
            ' text unchanged.
            Case Else

                LTextEdit6.Enabled = True
                LTextEdit5.Enabled = True

        End Select

    End Sub
End Class
