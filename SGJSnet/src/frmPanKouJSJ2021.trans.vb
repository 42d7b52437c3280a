' Turns the form's short angle-steel keys into full size labels and wires several combo boxes to
' refresh the dependent parts of the form. The trans method is a pure lookup with a fixed
' fallback. The selection handlers either rebuild LComboBoxEdit13's item list, or show only the
' input group that matches the chosen template, and then call Lloadpic. Other combo boxes rerun
' LmatCalculation or updataLqj_XYdist whenever their value changes, so those routines run after
' every edit rather than on demand.
Partial Public Class frmPanKouJSJ2021
	Inherits BaseForm

    ''' <summary>
    ''' Returns the descriptive label for an angle-steel key of the form 角钢L{b}X{d}. The number
    ''' before 号 is b divided by 10, and b and d are copied into b×d×r. The radius r is not part of
    ''' the key; it is fixed for each width. For example, 角钢L63X8 gives 6.3号 with 63×8, and r is
    ''' 7mm, the value every 63-wide entry uses.
    ''' </summary>
    Public Function trans(ByVal str As String) As String
        Dim ret As String = ""
        ' Each key appears once, so the first match is the only match and the order of the cases
        ' does not change the result.
        Select Case str
            Case "角钢L20X3"
                ret = "2号角钢b×d×r=20×3×3.5mm"
            Case "角钢L20X4"
                ret = "2号角钢b×d×r=20×4×3.5mm"
            Case "角钢L25X3"
                ret = "2.5号角钢b×d×r=25×3×3.5mm"
            Case "角钢L25X4"
                ret = "2.5号角钢b×d×r=25×4×3.5mm"
            Case "角钢L30X3"
                ret = "3号角钢b×d×r=30×3×4.5mm"
            Case "角钢L30X4"
                ret = "3号角钢b×d×r=30×4×4.5mm"
            Case "角钢L36X3"
                ret = "3.6号角钢b×d×r=36×3×4.5mm"
            Case "角钢L36X4"
                ret = "3.6号角钢b×d×r=36×4×4.5mm"
            Case "角钢L36X5"
                ret = "3.6号角钢b×d×r=36×5×4.5mm"
            Case "角钢L40X3"
                ret = "4号角钢b×d×r=40×3×5mm"
            Case "角钢L40X4"
                ret = "4号角钢b×d×r=40×4×5mm"
            Case "角钢L40X5"
                ret = "4号角钢b×d×r=40×5×5mm"
            Case "角钢L45X3"
                ret = "4.5号角钢b×d×r=45×3×5mm"
            Case "角钢L45X4"
                ret = "4.5号角钢b×d×r=45×4×5mm"
            Case "角钢L45X5"
                ret = "4.5号角钢b×d×r=45×5×5mm"
            Case "角钢L45X6"
                ret = "4.5号角钢b×d×r=45×6×5mm"
            Case "角钢L50X3"
                ret = "5号角钢b×d×r=50×3×5.5mm"
            Case "角钢L50X4"
                ret = "5号角钢b×d×r=50×4×5.5mm"
            Case "角钢L50X5"
                ret = "5号角钢b×d×r=50×5×5.5mm"
            Case "角钢L50X6"
                ret = "5号角钢b×d×r=50×6×5.5mm"
            Case "角钢L56X3"
                ret = "5.6号角钢b×d×r=56×3×6mm"
            Case "角钢L56X4"
                ret = "5.6号角钢b×d×r=56×4×6mm"
            Case "角钢L56X5"
                ret = "5.6号角钢b×d×r=56×5×6mm"
            Case "角钢L56X8"
                ret = "5.6号角钢b×d×r=56×8×6mm"
            Case "角钢L63X4"
                ret = "6.3号角钢b×d×r=63×4×7mm"
            Case "角钢L63X5"
                ret = "6.3号角钢b×d×r=63×5×7mm"
            Case "角钢L63X6"
                ret = "6.3号角钢b×d×r=63×6×7mm"
            Case "角钢L63X8"
                ret = "6.3号角钢b×d×r=63×8×7mm"
            Case "角钢L63X10"
                ret = "6.3号角钢b×d×r=63×10×7mm"
            Case "角钢L70X4"
                ret = "7号角钢b×d×r=70×4×8mm"
            Case "角钢L70X5"
                ret = "7号角钢b×d×r=70×5×8mm"
            Case "角钢L70X6"
                ret = "7号角钢b×d×r=70×6×8mm"
            Case "角钢L70X7"
                ret = "7号角钢b×d×r=70×7×8mm"
            Case "角钢L70X8"
                ret = "7号角钢b×d×r=70×8×8mm"
            Case "角钢L75X5"
                ret = "7.5号角钢b×d×r=75×5×9mm"
            Case "角钢L75X6"
                ret = "7.5号角钢b×d×r=75×6×9mm"
            Case "角钢L75X7"
                ret = "7.5号角钢b×d×r=75×7×9mm"
            Case "角钢L75X8"
                ret = "7.5号角钢b×d×r=75×8×9mm"
            Case "角钢L75X10"
                ret = "7.5号角钢b×d×r=75×10×9mm"
            Case "角钢L80X5"
                ret = "8号角钢b×d×r=80×5×9mm"
            Case "角钢L80X6"
                ret = "8号角钢b×d×r=80×6×9mm"
            Case "角钢L80X7"
                ret = "8号角钢b×d×r=80×7×9mm"
            Case "角钢L80X8"
                ret = "8号角钢b×d×r=80×8×9mm"
            Case "角钢L80X10"
                ret = "8号角钢b×d×r=80×10×9mm"
            Case "角钢L90X6"
                ret = "9号角钢b×d×r=90×6×10mm"
            Case "角钢L90X7"
                ret = "9号角钢b×d×r=90×7×10mm"
            Case "角钢L90X8"
                ret = "9号角钢b×d×r=90×8×10mm"
            Case "角钢L90X10"
                ret = "9号角钢b×d×r=90×10×10mm"
            Case "角钢L90X12"
                ret = "9号角钢b×d×r=90×12×10mm"
            Case "角钢L100X6"
                ret = "10号角钢b×d×r=100×6×12mm"
            Case "角钢L100X7"
                ret = "10号角钢b×d×r=100×7×12mm"
            Case "角钢L100X8"
                ret = "10号角钢b×d×r=100×8×12mm"
            Case "角钢L100X10"
                ret = "10号角钢b×d×r=100×10×12mm"
            Case "角钢L100X12"
                ret = "10号角钢b×d×r=100×12×12mm"
            Case "角钢L100X14"
                ret = "10号角钢b×d×r=100×14×12mm"
            Case "角钢L100X16"
                ret = "10号角钢b×d×r=100×16×12mm"
            Case "角钢L110X7"
                ret = "11号角钢b×d×r=110×7×12mm"
            Case "角钢L110X8"
                ret = "11号角钢b×d×r=110×8×12mm"
            Case "角钢L110X10"
                ret = "11号角钢b×d×r=110×10×12mm"
            Case "角钢L110X12"
                ret = "11号角钢b×d×r=110×12×12mm"
            Case "角钢L110X14"
                ret = "11号角钢b×d×r=110×14×12mm"
            Case "角钢L125X8"
                ret = "12.5号角钢b×d×r=125×8×14mm"
            Case "角钢L125X10"
                ret = "12.5号角钢b×d×r=125×10×14mm"
            Case "角钢L125X12"
                ret = "12.5号角钢b×d×r=125×12×14mm"
            Case "角钢L125X14"
                ret = "12.5号角钢b×d×r=125×14×14mm"
            Case "角钢L140X10"
                ret = "14号角钢b×d×r=140×10×14mm"
            Case "角钢L140X12"
                ret = "14号角钢b×d×r=140×12×14mm"
            Case "角钢L140X14"
                ret = "14号角钢b×d×r=140×14×14mm"
            Case "角钢L140X16"
                ret = "14号角钢b×d×r=140×16×14mm"
            Case "角钢L160X10"
                ret = "16号角钢b×d×r=160×10×16mm"
            Case "角钢L160X12"
                ret = "16号角钢b×d×r=160×12×16mm"
            Case "角钢L160X14"
                ret = "16号角钢b×d×r=160×14×16mm"
            Case "角钢L160X16"
                ret = "16号角钢b×d×r=160×16×16mm"
            Case "角钢L180X12"
                ret = "18号角钢b×d×r=180×12×16mm"
            Case "角钢L180X14"
                ret = "18号角钢b×d×r=180×14×16mm"
            Case "角钢L180X16"
                ret = "18号角钢b×d×r=180×16×16mm"
            Case "角钢L180X18"
                ret = "18号角钢b×d×r=180×18×16mm"
            Case "角钢L200X14"
                ret = "20号角钢b×d×r=200×14×18mm"
            Case "角钢L200X16"
                ret = "20号角钢b×d×r=200×16×18mm"
            Case "角钢L200X18"
                ret = "20号角钢b×d×r=200×18×18mm"
            Case "角钢L200X20"
                ret = "20号角钢b×d×r=200×20×18mm"
            Case "角钢L200X24"
                ret = "20号角钢b×d×r=200×24×18mm"
            ' Any key not in the table, such as a width or thickness pair that is not listed,
            ' silently returns the 80×5 label instead of an error. Callers cannot tell a real
            ' L80X5 from an unknown key.
            Case Else
                ret = "8号角钢b×d×r=80×5×9mm"
        End Select

        Return ret
    End Function

    ''' <summary>
    ''' Changing the first-level choice rebuilds the second-level list through LLoadCombo.
    ''' </summary>
    Private Sub LComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit12.SelectedIndexChanged
		LLoadCombo()
	End Sub
	''' <summary>
	''' Picking a different second-level entry only reloads the picture; the item list stays as it
	''' is.
	''' </summary>
	Private Sub LComboBoxEdit13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit13.SelectedIndexChanged
		Lloadpic()
	End Sub
	''' <summary>
	''' 切换一级菜单时，二级菜单跟着改变
	''' </summary>
	''' <remarks></remarks>
	Private Sub LLoadCombo()
		' Index 0 offers four options, including the two Y-type ones. Every other index, including
		' -1 when nothing is selected, offers three options, ending with 三段式连墙件. A given position
		' in LComboBoxEdit13 therefore means different things depending on this combo.
		Select Case LComboBoxEdit12.SelectedIndex
			Case 0
				With LComboBoxEdit13
					' The list is cleared before refilling so that options from the previous
					' first-level choice never remain.
					.Properties.Items.Clear()
					.Properties.Items.Add("L型连墙件拉单立杆")
					.Properties.Items.Add("L型连墙件拉双立杆")
					.Properties.Items.Add("Y型连墙件拉单立杆")
					.Properties.Items.Add("Y型连墙件拉双立杆")
					' Resetting to the first entry keeps LComboBoxEdit13 from being left without a
					' selection after the Clear.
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
		' Reloads the picture for the new pair of selections. Setting SelectedIndex above can also
		' raise LComboBoxEdit13's handler, so Lloadpic may run more than once here.
		Lloadpic()
	End Sub
	''' <summary>
	''' 切换模板时改变输入栏
	''' </summary>
	''' <remarks></remarks>
	Private Sub LComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit2.SelectedIndexChanged

		' All six containers are hidden first, so only the ones chosen by the Select below end up
		' visible, whatever the previous template showed.
		LGroupControl3.Visible = False
		LGroupControl4.Visible = False
		LGroupControl6.Visible = False
		LGroupControl7.Visible = False
		LGroupControl8.Visible = False
		LGroupBox1.Visible = False
		' Each template index makes its own group visible. Indexes 2 and 3 share LGroupControl6
		' and differ only in which inputs inside it are enabled. Index 5 shows two containers.
		Select Case LComboBoxEdit2.SelectedIndex
			Case 0'悬挑式
				LGroupControl3.Visible = True
			Case 1
				LGroupControl4.Visible = True
			Case 2
				LGroupControl6.Visible = True
				' Index 2 uses only LTextEdit13; LTextEdit14 and LComboBoxEdit5 are disabled but
				' stay visible.
				LTextEdit13.Enabled = True
				LTextEdit14.Enabled = False
				LComboBoxEdit5.Enabled = False
			' Index 3 shows the same group as index 2 with all three inputs enabled.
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
			' An index outside 0 to 5, such as -1 when nothing is selected, falls back to the same
			' group as index 0.
			Case Else
				LGroupControl3.Visible = True
		End Select
		' The picture is reloaded after the visibility changes, so it matches the template just
		' chosen.
		Lloadpic()

    End Sub
    ''' <summary>
    ''' LComboBoxEdit7 triggers the material calculation on a selection change. LComboBoxEdit10 and
    ''' LComboBoxEdit8 below use EditValueChanged instead, so any change to their value reruns it.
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
	''' <summary>
	''' A new choice in LComboBoxEdit1 recomputes through updataLqj_XYdist right away.
	''' </summary>
	Private Sub LComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit1.SelectedIndexChanged
		updataLqj_XYdist()
    End Sub
End Class
