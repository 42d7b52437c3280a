' Handles the part of frmKouJianJSJ that works with the L-prefixed controls. It converts short
' angle-steel codes into full size descriptions and connects several combo boxes to recalculation,
' panel switching and picture reloads. Changes to LComboBoxEdit7, 8 and 10 all lead to
' LmatCalculation. LComboBoxEdit2 decides which group panel is visible before Lloadpic runs.
' LComboBoxEdit12 drives LLoadCombo, which rebuilds the choices in LComboBoxEdit13 and then
' refreshes the picture, and LComboBoxEdit1 triggers updataLqj_XYdist.
Imports GarlaVik
Imports TXTextControl
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports SGJSnet.SetText
Imports SGJSnet.SetGZ
Imports SGJSnet.GlobalData
Partial Public Class frmKouJianJSJ
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Maps a compact angle-steel code to a full description of the section number and its b×d×r
    ''' dimensions in millimetres, for example 角钢L90X8 returns 9号角钢b×d×r=90×8×10mm. Matching is
    ''' exact and case-sensitive, so extra spaces or a lowercase x fall through to Case Else. The
    ''' radius r is fixed for each leg width, so every thickness of one width shares it; all the
    ''' 63-wide sizes use 7mm.
    ''' </summary>
    Function trans(ByVal str As String) As String
        trans = ""
        ' The section number in each result is the leg width divided by ten, so 125 gives 12.5号
        ' and 56 gives 5.6号.
        Select Case str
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
            ' An unlisted code, an empty string or Nothing yields the 80×5 description. Because
            ' this branch always assigns a value, the empty string set at the start is never
            ' returned, and callers cannot tell an unknown code from a real 80×5 request.
            Case Else
                trans = "8号角钢b×d×r=80×5×9mm"
        End Select
    End Function

    ''' <summary>
    ''' Inputs 7, 10 and 8 share one recalculation. Box 7 reacts to index changes, while 10 and 8
    ''' react to edit-value changes, so a value change in those two that does not come from picking
    ''' a list item can also trigger it.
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
    ''' Every panel is hidden first so that only the set chosen below stays visible; without this
    ''' reset, panels from an earlier choice would remain on screen.
    ''' </summary>
    Private Sub LComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LComboBoxEdit2.SelectedIndexChanged
        LGroupControl3.Visible = False
        LGroupControl4.Visible = False
        LGroupControl6.Visible = False
        LGroupControl7.Visible = False
        LGroupControl8.Visible = False
        LGroupBox1.Visible = False
        With LComboBoxEdit2
            Select Case .SelectedIndex
                Case 0
                    LGroupControl3.Visible = True
                Case 1
                    LGroupControl4.Visible = True
                ' Indexes 2 and 3 both show LGroupControl6 and enable LTextEdit13. They differ
                ' only in LTextEdit14 and LComboBoxEdit5, which index 2 disables and index 3
                ' enables.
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
                ' Index 5 is the only case that shows two containers, LGroupControl8 together with
                ' LGroupBox1.
                Case 5
                    LGroupControl8.Visible = True
                    LGroupBox1.Visible = True
                ' Covers -1 (no selection) and any index above 5 by falling back to the index 0
                ' panel.
                Case Else
                    LGroupControl3.Visible = True
            End Select
        End With
        ' The picture reload runs after visibility is settled, whichever branch was taken.
        Lloadpic()
    End Sub

    ''' <summary>
    ''' Changing the category in LComboBoxEdit12 repopulates LComboBoxEdit13, which in turn changes
    ''' which picture applies.
    ''' </summary>
    Private Sub LComboBoxEdit12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LComboBoxEdit12.SelectedIndexChanged
        LLoadCombo()
    End Sub

    Private Sub LComboBoxEdit13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LComboBoxEdit13.SelectedIndexChanged
        Lloadpic()
    End Sub

    ''' <summary>
    ''' Rebuilds the list in LComboBoxEdit13 from the choice in LComboBoxEdit12. Index 0 offers four
    ''' wall-tie layouts (L and Y types, each pulling one or two uprights). Any other index offers
    ''' three: the same two L types plus a three-segment tie. The two lists share only their first
    ''' two entries, so an index of 2 or 3 in LComboBoxEdit13 means a different item depending on
    ''' the category.
    ''' </summary>
    Private Sub LLoadCombo()
        With LComboBoxEdit12
            Select Case .SelectedIndex
                Case 0
                    With LComboBoxEdit13
                        ' Clearing before adding keeps entries from piling up each time the
                        ' category changes.
                        .Properties.Items.Clear()
                        .Properties.Items.Add("L型连墙件拉单立杆")
                        .Properties.Items.Add("L型连墙件拉双立杆")
                        .Properties.Items.Add("Y型连墙件拉单立杆")
                        .Properties.Items.Add("Y型连墙件拉双立杆")
                        ' Forces a valid selection after the clear, since the previous index may
                        ' not exist in the new list; index 3, for example, is gone after switching
                        ' to the three-item list.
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
        End With
        ' Setting SelectedIndex above can raise LComboBoxEdit13_SelectedIndexChanged, which also
        ' calls Lloadpic. This explicit call keeps the picture in step even when no such event
        ' fires.
        Lloadpic()
    End Sub

    ''' <summary>
    ''' Any selection change, including a change back to -1, triggers updataLqj_XYdist.
    ''' </summary>
    Private Sub LComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LComboBoxEdit1.SelectedIndexChanged
        updataLqj_XYdist()
    End Sub

End Class
