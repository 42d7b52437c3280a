' Converts angle-steel codes into full specification labels, and wires several combo boxes on the
' form to recalculation, panel switching and picture reloading. Material combos all route to
' LmatCalculation, so a change in any of them triggers the same recomputation. LComboBoxEdit2
' chooses which group panel is shown and then reloads the picture. LComboBoxEdit12 rebuilds the
' item list of LComboBoxEdit13 before the picture is reloaded, so the wall-tie choices offered
' depend on the LComboBoxEdit12 selection.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports System.Data.SQLite
Imports DevExpress.XtraGrid.Views.Tile
Imports System.Web

Partial Public Class frmPanKouXT2021
    Inherits SGJSnet.BaseForm

''' <summary>
''' Looks up the input by exact text against a fixed table of equal-leg angle codes "角钢L{b}X{d}" and
''' returns a label giving the gauge number, leg width b, thickness d and root radius r in
''' millimetres. The gauge number is b divided by 10, and r depends only on b, so every thickness of
''' one width shares the same r. The function never returns an empty string, because the Else branch
''' supplies a value.
''' </summary>
Public Function trans(ByVal str As String) As String
    trans = ""
    Select Case str
        ' Worked example: "角钢L63X5" has b = 63 and d = 5, so the gauge is 63 / 10 = 6.3 and r is
        ' the 63-series value of 7. The result is "6.3号角钢b×d×r=63×5×7mm". Only the thicknesses
        ' listed here are recognised, so "角钢L56X6" has no case of its own.
        Case "角钢L20X3"
            trans = "2号角钢b×d×r=20×3×3.5mm"
        Case "角钢L20X4"
            trans = "2号角钢b×d×r=20×4×3.5mm"
        Case "角钢L25X3"
            trans = "2.5号角钢b×d×r=25×3×3.5mm"
        Case "角钢L25X4"
            trans = "2.5号角钢b×d×r=25×4×3.5mm"
        Case "角钢L30X3"
            trans = "3号角钢b×d×r=30×3×4.5mm"
        Case "角钢L30X4"
            trans = "3号角钢b×d×r=30×4×4.5mm"
        Case "角钢L36X3"
            trans = "3.6号角钢b×d×r=36×3×4.5mm"
        Case "角钢L36X4"
            trans = "3.6号角钢b×d×r=36×4×4.5mm"
        Case "角钢L36X5"
            trans = "3.6号角钢b×d×r=36×5×4.5mm"
        Case "角钢L40X3"
            trans = "4号角钢b×d×r=40×3×5mm"
        Case "角钢L40X4"
            trans = "4号角钢b×d×r=40×4×5mm"
        Case "角钢L40X5"
            trans = "4号角钢b×d×r=40×5×5mm"
        Case "角钢L45X3"
            trans = "4.5号角钢b×d×r=45×3×5mm"
        Case "角钢L45X4"
            trans = "4.5号角钢b×d×r=45×4×5mm"
        Case "角钢L45X5"
            trans = "4.5号角钢b×d×r=45×5×5mm"
        Case "角钢L45X6"
            trans = "4.5号角钢b×d×r=45×6×5mm"
        Case "角钢L50X3"
            trans = "5号角钢b×d×r=50×3×5.5mm"
        Case "角钢L50X4"
            trans = "5号角钢b×d×r=50×4×5.5mm"
        Case "角钢L50X5"
            trans = "5号角钢b×d×r=50×5×5.5mm"
        Case "角钢L50X6"
            trans = "5号角钢b×d×r=50×6×5.5mm"
        Case "角钢L56X3"
            trans = "5.6号角钢b×d×r=56×3×6mm"
        Case "角钢L56X4"
            trans = "5.6号角钢b×d×r=56×4×6mm"
        Case "角钢L56X5"
            trans = "5.6号角钢b×d×r=56×5×6mm"
        Case "角钢L56X8"
            trans = "5.6号角钢b×d×r=56×8×6mm"
        Case "角钢L63X4"
            trans = "6.3号角钢b×d×r=63×4×7mm"
        Case "角钢L63X5"
            trans = "6.3号角钢b×d×r=63×5×7mm"
        Case "角钢L63X6"
            trans = "6.3号角钢b×d×r=63×6×7mm"
        Case "角钢L63X8"
            trans = "6.3号角钢b×d×r=63×8×7mm"
        Case "角钢L63X10"
            trans = "6.3号角钢b×d×r=63×10×7mm"
        Case "角钢L70X4"
            trans = "7号角钢b×d×r=70×4×8mm"
        Case "角钢L70X5"
            trans = "7号角钢b×d×r=70×5×8mm"
        Case "角钢L70X6"
            trans = "7号角钢b×d×r=70×6×8mm"
        Case "角钢L70X7"
            trans = "7号角钢b×d×r=70×7×8mm"
        Case "角钢L70X8"
            trans = "7号角钢b×d×r=70×8×8mm"
        Case "角钢L75X5"
            trans = "7.5号角钢b×d×r=75×5×9mm"
        Case "角钢L75X6"
            trans = "7.5号角钢b×d×r=75×6×9mm"
        Case "角钢L75X7"
            trans = "7.5号角钢b×d×r=75×7×9mm"
        Case "角钢L75X8"
            trans = "7.5号角钢b×d×r=75×8×9mm"
        Case "角钢L75X10"
            trans = "7.5号角钢b×d×r=75×10×9mm"
        Case "角钢L80X5"
            trans = "8号角钢b×d×r=80×5×9mm"
        Case "角钢L80X6"
            trans = "8号角钢b×d×r=80×6×9mm"
        Case "角钢L80X7"
            trans = "8号角钢b×d×r=80×7×9mm"
        Case "角钢L80X8"
            trans = "8号角钢b×d×r=80×8×9mm"
        Case "角钢L80X10"
            trans = "8号角钢b×d×r=80×10×9mm"
        Case "角钢L90X6"
            trans = "9号角钢b×d×r=90×6×10mm"
        Case "角钢L90X7"
            trans = "9号角钢b×d×r=90×7×10mm"
        Case "角钢L90X8"
            trans = "9号角钢b×d×r=90×8×10mm"
        Case "角钢L90X10"
            trans = "9号角钢b×d×r=90×10×10mm"
        Case "角钢L90X12"
            trans = "9号角钢b×d×r=90×12×10mm"
        Case "角钢L100X6"
            trans = "10号角钢b×d×r=100×6×12mm"
        Case "角钢L100X7"
            trans = "10号角钢b×d×r=100×7×12mm"
        Case "角钢L100X8"
            trans = "10号角钢b×d×r=100×8×12mm"
        Case "角钢L100X10"
            trans = "10号角钢b×d×r=100×10×12mm"
        Case "角钢L100X12"
            trans = "10号角钢b×d×r=100×12×12mm"
        Case "角钢L100X14"
            trans = "10号角钢b×d×r=100×14×12mm"
        Case "角钢L100X16"
            trans = "10号角钢b×d×r=100×16×12mm"
        Case "角钢L110X7"
            trans = "11号角钢b×d×r=110×7×12mm"
        Case "角钢L110X8"
            trans = "11号角钢b×d×r=110×8×12mm"
        Case "角钢L110X10"
            trans = "11号角钢b×d×r=110×10×12mm"
        Case "角钢L110X12"
            trans = "11号角钢b×d×r=110×12×12mm"
        Case "角钢L110X14"
            trans = "11号角钢b×d×r=110×14×12mm"
        Case "角钢L125X8"
            trans = "12.5号角钢b×d×r=125×8×14mm"
        Case "角钢L125X10"
            trans = "12.5号角钢b×d×r=125×10×14mm"
        Case "角钢L125X12"
            trans = "12.5号角钢b×d×r=125×12×14mm"
        Case "角钢L125X14"
            trans = "12.5号角钢b×d×r=125×14×14mm"
        Case "角钢L140X10"
            trans = "14号角钢b×d×r=140×10×14mm"
        Case "角钢L140X12"
            trans = "14号角钢b×d×r=140×12×14mm"
        Case "角钢L140X14"
            trans = "14号角钢b×d×r=140×14×14mm"
        Case "角钢L140X16"
            trans = "14号角钢b×d×r=140×16×14mm"
        Case "角钢L160X10"
            trans = "16号角钢b×d×r=160×10×16mm"
        Case "角钢L160X12"
            trans = "16号角钢b×d×r=160×12×16mm"
        Case "角钢L160X14"
            trans = "16号角钢b×d×r=160×14×16mm"
        Case "角钢L160X16"
            trans = "16号角钢b×d×r=160×16×16mm"
        Case "角钢L180X12"
            trans = "18号角钢b×d×r=180×12×16mm"
        Case "角钢L180X14"
            trans = "18号角钢b×d×r=180×14×16mm"
        Case "角钢L180X16"
            trans = "18号角钢b×d×r=180×16×16mm"
        Case "角钢L180X18"
            trans = "18号角钢b×d×r=180×18×16mm"
        Case "角钢L200X14"
            trans = "20号角钢b×d×r=200×14×18mm"
        Case "角钢L200X16"
            trans = "20号角钢b×d×r=200×16×18mm"
        Case "角钢L200X18"
            trans = "20号角钢b×d×r=200×18×18mm"
        Case "角钢L200X20"
            trans = "20号角钢b×d×r=200×20×18mm"
        Case "角钢L200X24"
            trans = "20号角钢b×d×r=200×24×18mm"
        ' Any code not in the table, such as a misspelled or unlisted size, falls back to the 80×5
        ' label. Callers therefore cannot tell an unknown code from a real L80X5.
        Case Else
            trans = "8号角钢b×d×r=80×5×9mm"
    End Select
End Function

''' <summary>
''' This handler and the next two only call LmatCalculation, so changing any of these three combos
''' recomputes through the same path.
''' </summary>
Private Sub LComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit7.SelectedIndexChanged
    LmatCalculation()
End Sub
Private Sub LComboBoxEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit10.EditValueChanged
    LmatCalculation()
End Sub
Private Sub LComboBoxEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit8.EditValueChanged
    LmatCalculation()
End Sub
Private Sub LComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit2.SelectedIndexChanged
    ' Every panel is hidden first, so exactly the panels chosen below end up visible and none stay
    ' shown from the previous selection.
    Me.LGroupControl3.Visible = False

    Me.LGroupControl4.Visible = False
    Me.LGroupControl6.Visible = False
    Me.LGroupControl7.Visible = False
    Me.LGroupControl8.Visible = False
    Me.LGroupBox1.Visible = False
    Select Case Me.LComboBoxEdit2.SelectedIndex
        Case 0
            Me.LGroupControl3.Visible = True
        Case 1
            Me.LGroupControl4.Visible = True
        Case 2
            Me.LGroupControl6.Visible = True
            ' Indexes 2 and 3 share LGroupControl6 and differ only in whether LTextEdit14 and
            ' LComboBoxEdit5 can be edited. Other indexes leave these enabled states as they were.
            Me.LTextEdit13.Enabled = True
            Me.LTextEdit14.Enabled = False
            Me.LComboBoxEdit5.Enabled = False
        Case 3
            Me.LGroupControl6.Visible = True
            Me.LTextEdit13.Enabled = True
            Me.LTextEdit14.Enabled = True
            Me.LComboBoxEdit5.Enabled = True
        Case 4
            Me.LGroupControl7.Visible = True
        Case 5
            Me.LGroupControl8.Visible = True
            ' Index 5 is the only case that shows two containers at once.
            Me.LGroupBox1.Visible = True
        Case Else
            ' A selection outside 0–5, such as -1 when nothing is selected, falls back to the same
            ' panel as index 0.
            Me.LGroupControl3.Visible = True
    End Select
    ' The picture is reloaded after the visibility has been set, so it matches the panel now
    ' shown.
    Lloadpic()
End Sub
Private Sub LComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit12.SelectedIndexChanged
    LLoadCombo()
End Sub
Private Sub LComboBoxEdit13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit13.SelectedIndexChanged
    Lloadpic()
End Sub
''' <summary>
''' Refills LComboBoxEdit13 from the LComboBoxEdit12 selection. Index 0 offers four L/Y tie types.
''' Any other index offers three: the two L-type entries plus the three-part tie. The item at a
''' given position can therefore mean different things depending on LComboBoxEdit12, which code
''' reading LComboBoxEdit13 by index must allow for.
''' </summary>
Private Sub LLoadCombo()
    Dim Index As Integer = Me.LComboBoxEdit12.SelectedIndex
    Select Case Index
        Case 0
            With Me.LComboBoxEdit13
                ' The list is cleared before adding, so repeated changes of LComboBoxEdit12 do not
                ' pile up duplicate entries.
                .Properties.Items.Clear()
                .Properties.Items.Add("L型连墙件拉单立杆")
                .Properties.Items.Add("L型连墙件拉双立杆")
                .Properties.Items.Add("Y型连墙件拉单立杆")
                .Properties.Items.Add("Y型连墙件拉双立杆")

                ' The first entry is selected right after refilling, so LComboBoxEdit13 never
                ' keeps an index from the old list that may not exist in the new one.
                .SelectedIndex = 0
            End With
        Case Else
            With Me.LComboBoxEdit13
                .Properties.Items.Clear()
                .Properties.Items.Add("L型连墙件拉单立杆")
                .Properties.Items.Add("L型连墙件拉双立杆")
                .Properties.Items.Add("三段式连墙件")
                .SelectedIndex = 0
            End With
    End Select

    ' Lloadpic is called explicitly once the new list and selection are in place, so the picture
    ' follows the rebuilt options.
    Lloadpic()
End Sub
''' <summary>
''' Changing LComboBoxEdit1 only triggers updataLqj_XYdist. No panel or picture is updated here.
''' </summary>
Private Sub LComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit1.SelectedIndexChanged
    updataLqj_XYdist()
End Sub
End Class
