' Part of the frmXuanTiaoJSJ form: a lookup that turns short angle-steel codes into full
' specification text, plus the combo-box handlers that keep the form's panels, option lists and
' calculations in step with the user's choices. Changes to LComboBoxEdit7, 8 and 10 all lead to
' LmatCalculation, and LComboBoxEdit1 leads to updataLqj_XYdist. LComboBoxEdit2 switches which
' input group is shown, and LComboBoxEdit12 rebuilds the choices offered in LComboBoxEdit13. Both
' of those paths end in Lloadpic, so the picture follows the latest selection. The lookup shares
' no state with the handlers, and the handlers share only the form's controls.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports SGJStool
Imports SGJScode
Imports System.Data.SQLite

Partial Public Class frmXuanTiaoJSJ
    Inherits BaseForm

    ''' <summary>
    ''' Returns the full specification text for an angle-steel code of the form
    ''' 角钢L&lt;b&gt;X&lt;d&gt;. The number before 号 is b divided by 10, and r is fixed for each leg
    ''' width. For example, 角钢L63X5 gives 6.3号 with b×d×r=63×5×7mm; every 63 size shares r=7 and
    ''' only d changes. The whole string must match, so extra spaces or a different separator fall
    ''' through to the default.
    ''' </summary>
    Public Function trans(ByVal str As String) As String
        Dim str1 As String = ""
        Select Case str
            Case "角钢L20X3"
                str1 = "2号角钢b×d×r=20×3×3.5mm"
            Case "角钢L20X4"
                str1 = "2号角钢b×d×r=20×4×3.5mm"
            Case "角钢L25X3"
                str1 = "2.5号角钢b×d×r=25×3×3.5mm"
            Case "角钢L25X4"
                str1 = "2.5号角钢b×d×r=25×4×3.5mm"
            Case "角钢L30X3"
                str1 = "3号角钢b×d×r=30×3×4.5mm"
            Case "角钢L30X4"
                str1 = "3号角钢b×d×r=30×4×4.5mm"
            Case "角钢L36X3"
                str1 = "3.6号角钢b×d×r=36×3×4.5mm"
            Case "角钢L36X4"
                str1 = "3.6号角钢b×d×r=36×4×4.5mm"
            Case "角钢L36X5"
                str1 = "3.6号角钢b×d×r=36×5×4.5mm"
            Case "角钢L40X3"
                str1 = "4号角钢b×d×r=40×3×5mm"
            Case "角钢L40X4"
                str1 = "4号角钢b×d×r=40×4×5mm"
            Case "角钢L40X5"
                str1 = "4号角钢b×d×r=40×5×5mm"
            Case "角钢L45X3"
                str1 = "4.5号角钢b×d×r=45×3×5mm"
            Case "角钢L45X4"
                str1 = "4.5号角钢b×d×r=45×4×5mm"
            Case "角钢L45X5"
                str1 = "4.5号角钢b×d×r=45×5×5mm"
            Case "角钢L45X6"
                str1 = "4.5号角钢b×d×r=45×6×5mm"
            Case "角钢L50X3"
                str1 = "5号角钢b×d×r=50×3×5.5mm"
            Case "角钢L50X4"
                str1 = "5号角钢b×d×r=50×4×5.5mm"
            Case "角钢L50X5"
                str1 = "5号角钢b×d×r=50×5×5.5mm"
            Case "角钢L50X6"
                str1 = "5号角钢b×d×r=50×6×5.5mm"
            Case "角钢L56X3"
                str1 = "5.6号角钢b×d×r=56×3×6mm"
            Case "角钢L56X4"
                str1 = "5.6号角钢b×d×r=56×4×6mm"
            Case "角钢L56X5"
                str1 = "5.6号角钢b×d×r=56×5×6mm"
            Case "角钢L56X8"
                str1 = "5.6号角钢b×d×r=56×8×6mm"
            Case "角钢L63X4"
                str1 = "6.3号角钢b×d×r=63×4×7mm"
            Case "角钢L63X5"
                str1 = "6.3号角钢b×d×r=63×5×7mm"
            Case "角钢L63X6"
                str1 = "6.3号角钢b×d×r=63×6×7mm"
            Case "角钢L63X8"
                str1 = "6.3号角钢b×d×r=63×8×7mm"
            Case "角钢L63X10"
                str1 = "6.3号角钢b×d×r=63×10×7mm"
            Case "角钢L70X4"
                str1 = "7号角钢b×d×r=70×4×8mm"
            Case "角钢L70X5"
                str1 = "7号角钢b×d×r=70×5×8mm"
            Case "角钢L70X6"
                str1 = "7号角钢b×d×r=70×6×8mm"
            Case "角钢L70X7"
                str1 = "7号角钢b×d×r=70×7×8mm"
            Case "角钢L70X8"
                str1 = "7号角钢b×d×r=70×8×8mm"
            Case "角钢L75X5"
                str1 = "7.5号角钢b×d×r=75×5×9mm"
            Case "角钢L75X6"
                str1 = "7.5号角钢b×d×r=75×6×9mm"
            Case "角钢L75X7"
                str1 = "7.5号角钢b×d×r=75×7×9mm"
            Case "角钢L75X8"
                str1 = "7.5号角钢b×d×r=75×8×9mm"
            Case "角钢L75X10"
                str1 = "7.5号角钢b×d×r=75×10×9mm"
            Case "角钢L80X5"
                str1 = "8号角钢b×d×r=80×5×9mm"
            Case "角钢L80X6"
                str1 = "8号角钢b×d×r=80×6×9mm"
            Case "角钢L80X7"
                str1 = "8号角钢b×d×r=80×7×9mm"
            Case "角钢L80X8"
                str1 = "8号角钢b×d×r=80×8×9mm"
            Case "角钢L80X10"
                str1 = "8号角钢b×d×r=80×10×9mm"
            Case "角钢L90X6"
                str1 = "9号角钢b×d×r=90×6×10mm"
            Case "角钢L90X7"
                str1 = "9号角钢b×d×r=90×7×10mm"
            Case "角钢L90X8"
                str1 = "9号角钢b×d×r=90×8×10mm"
            Case "角钢L90X10"
                str1 = "9号角钢b×d×r=90×10×10mm"
            Case "角钢L90X12"
                str1 = "9号角钢b×d×r=90×12×10mm"
            Case "角钢L100X6"
                str1 = "10号角钢b×d×r=100×6×12mm"
            Case "角钢L100X7"
                str1 = "10号角钢b×d×r=100×7×12mm"
            Case "角钢L100X8"
                str1 = "10号角钢b×d×r=100×8×12mm"
            Case "角钢L100X10"
                str1 = "10号角钢b×d×r=100×10×12mm"
            Case "角钢L100X12"
                str1 = "10号角钢b×d×r=100×12×12mm"
            Case "角钢L100X14"
                str1 = "10号角钢b×d×r=100×14×12mm"
            Case "角钢L100X16"
                str1 = "10号角钢b×d×r=100×16×12mm"
            Case "角钢L110X7"
                str1 = "11号角钢b×d×r=110×7×12mm"
            Case "角钢L110X8"
                str1 = "11号角钢b×d×r=110×8×12mm"
            Case "角钢L110X10"
                str1 = "11号角钢b×d×r=110×10×12mm"
            Case "角钢L110X12"
                str1 = "11号角钢b×d×r=110×12×12mm"
            Case "角钢L110X14"
                str1 = "11号角钢b×d×r=110×14×12mm"
            Case "角钢L125X8"
                str1 = "12.5号角钢b×d×r=125×8×14mm"
            Case "角钢L125X10"
                str1 = "12.5号角钢b×d×r=125×10×14mm"
            Case "角钢L125X12"
                str1 = "12.5号角钢b×d×r=125×12×14mm"
            Case "角钢L125X14"
                str1 = "12.5号角钢b×d×r=125×14×14mm"
            Case "角钢L140X10"
                str1 = "14号角钢b×d×r=140×10×14mm"
            Case "角钢L140X12"
                str1 = "14号角钢b×d×r=140×12×14mm"
            Case "角钢L140X14"
                str1 = "14号角钢b×d×r=140×14×14mm"
            Case "角钢L140X16"
                str1 = "14号角钢b×d×r=140×16×14mm"
            Case "角钢L160X10"
                str1 = "16号角钢b×d×r=160×10×16mm"
            Case "角钢L160X12"
                str1 = "16号角钢b×d×r=160×12×16mm"
            Case "角钢L160X14"
                str1 = "16号角钢b×d×r=160×14×16mm"
            Case "角钢L160X16"
                str1 = "16号角钢b×d×r=160×16×16mm"
            Case "角钢L180X12"
                str1 = "18号角钢b×d×r=180×12×16mm"
            Case "角钢L180X14"
                str1 = "18号角钢b×d×r=180×14×16mm"
            Case "角钢L180X16"
                str1 = "18号角钢b×d×r=180×16×16mm"
            Case "角钢L180X18"
                str1 = "18号角钢b×d×r=180×18×16mm"
            Case "角钢L200X14"
                str1 = "20号角钢b×d×r=200×14×18mm"
            Case "角钢L200X16"
                str1 = "20号角钢b×d×r=200×16×18mm"
            Case "角钢L200X18"
                str1 = "20号角钢b×d×r=200×18×18mm"
            Case "角钢L200X20"
                str1 = "20号角钢b×d×r=200×20×18mm"
            Case "角钢L200X24"
                str1 = "20号角钢b×d×r=200×24×18mm"
            ' Any code not listed, including an empty string or Nothing, yields the 80×5
            ' specification, the same text as 角钢L80X5. Callers therefore never get an empty
            ' result, but they cannot tell an unknown code from a real L80X5.
            Case Else
                str1 = "8号角钢b×d×r=80×5×9mm"
        End Select
        Return str1
    End Function
    ''' <summary>
    ''' LComboBoxEdit7, 10 and 8 each rerun LmatCalculation. Edit 7 reacts only to a change of list
    ''' position, while 10 and 8 use EditValueChanged, which fires on any change of value.
    ''' </summary>
    Private Sub LComboBoxEdit7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LComboBoxEdit7.SelectedIndexChanged
        LmatCalculation()
    End Sub
    Private Sub LComboBoxEdit10_EditValueChanged(sender As Object, e As EventArgs) Handles LComboBoxEdit10.EditValueChanged
        LmatCalculation()
    End Sub
    Private Sub LComboBoxEdit8_EditValueChanged(sender As Object, e As EventArgs) Handles LComboBoxEdit8.EditValueChanged
        LmatCalculation()
    End Sub
    ''' <summary>
    ''' Shows exactly one input group for the chosen type. Everything is hidden first so a group
    ''' left over from the previous choice cannot stay visible. Indexes 2 and 3 share LGroupControl6
    ''' and differ only in whether LTextEdit14 and LComboBoxEdit5 can be used. Index 5 also shows
    ''' LGroupBox1. No selection (-1), or any index past 5, shows LGroupControl3, just as index 0
    ''' does.
    ''' </summary>
    Private Sub LComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LComboBoxEdit2.SelectedIndexChanged
        LGroupControl3.Visible = False
        LGroupControl4.Visible = False
        LGroupControl6.Visible = False
        LGroupControl7.Visible = False
        LGroupControl8.Visible = False
        LGroupBox1.Visible = False
        Select Case LComboBoxEdit2.SelectedIndex
            Case 0
                LGroupControl3.Visible = True
            Case 1
                LGroupControl4.Visible = True
            Case 2
                LGroupControl6.Visible = True
                LTextEdit13.Enabled = True
                LTextEdit14.Enabled = False
                LComboBoxEdit5.Enabled = False
            Case 3
                LGroupControl6.Visible = True
                LTextEdit13.Enabled = True
                LTextEdit14.Enabled = True
                LComboBoxEdit5.Enabled = True
            Case 4
                LGroupControl7.Visible = True
            Case 5
                LGroupControl8.Visible = True
                LGroupBox1.Visible = True
            Case Else
                LGroupControl3.Visible = True
        End Select
        ' Lloadpic runs after the visibility switch, so it sees the panel state for the new
        ' choice.
        Lloadpic()
    End Sub

    Private Sub LComboBoxEdit12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LComboBoxEdit12.SelectedIndexChanged
        LLoadCombo()
    End Sub

    Private Sub LComboBoxEdit13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LComboBoxEdit13.SelectedIndexChanged
        Lloadpic()
    End Sub

    ''' <summary>
    ''' Fills LComboBoxEdit13 with the wall-tie types allowed for the LComboBoxEdit12 choice. Index
    ''' 0 offers L and Y types for single and double uprights; any other index offers the two L
    ''' types and the three-section type. The two lists share only their first two entries, so
    ''' positions 2 and above mean different types depending on which list is loaded.
    ''' </summary>
    Private Sub LLoadCombo()
        Dim a As Integer
        a = LComboBoxEdit12.SelectedIndex
        Select Case a
            Case 0
                With LComboBoxEdit13
                    .Properties.Items.Clear()
                    .Properties.Items.Add("L型连墙件拉单立杆")
                    .Properties.Items.Add("L型连墙件拉双立杆")
                    .Properties.Items.Add("Y型连墙件拉单立杆")
                    .Properties.Items.Add("Y型连墙件拉双立杆")
                    ' The selection is reset to the first entry after each rebuild, so an index
                    ' chosen in the old list never points at a different type in the new one.
                    .SelectedIndex = 0
                End With

            Case Else
                With LComboBoxEdit13
                    .Properties.Items.Clear()
                    .Properties.Items.Add("L型连墙件拉单立杆")
                    .Properties.Items.Add("L型连墙件拉双立杆")
                    .Properties.Items.Add("三段式连墙件")
                    .SelectedIndex = 0
                End With
        End Select

        ' Lloadpic is called last, once the new list and its selection are in place.
        Lloadpic()
    End Sub
    ''' <summary>
    ''' Changing LComboBoxEdit1 only reruns updataLqj_XYdist and touches nothing else here.
    ''' </summary>
    Private Sub LComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LComboBoxEdit1.SelectedIndexChanged
        updataLqj_XYdist()
    End Sub

End Class
