' Builds a calculation form whose ComboBoxEdit2 picks a steel section type and whose ComboBoxEdit3
' then lists the sizes for that type. Load and every type change both run Combo1Click to refill
' the size list. Calc reads the form's values and may write an output book.
Partial Public Class frmPajia

	''' <summary>
	''' Forces Wind_JSJ1's check box on and hides it so the user cannot change it, then fills the
	''' size list for the initial type.
	''' </summary>
	Private Sub frmPajia_Load(sender As Object, e As EventArgs) Handles Me.Load
		Wind_JSJ1.CheckEdit1.Checked = True
		Wind_JSJ1.CheckEdit1.Visible = False
		Call Combo1Click()
	End Sub

	Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
		Call Combo1Click()
	End Sub
	''' <summary>
	''' Index 0 gives channel steel, 1 gives I-beam, and 2 gives Φ diameter×thickness tubes. Any
	''' other index, including -1 with nothing chosen, leaves the list unchanged. Each branch clears
	''' the list before adding, so entries never duplicate, and then selects the first item.
	''' </summary>
	Private Sub Combo1Click()
		Select Case ComboBoxEdit2.SelectedIndex
			Case 0
				With ComboBoxEdit3.Properties.Items
					.Clear()
					.Add("[5槽钢")
					.Add("[6.3槽钢")
					.Add("[8槽钢")
					.Add("[10槽钢")
					.Add("[12.6槽钢")
					.Add("[14a槽钢")
					.Add("[14b槽钢")
					.Add("[16a槽钢")
					.Add("[16b槽钢")
					.Add("[18a槽钢")
					.Add("[18b槽钢")
					.Add("[20a槽钢")
					.Add("[20b槽钢")
					.Add("[22a槽钢")
					.Add("[22b槽钢")
					.Add("[25a槽钢")
					.Add("[25b槽钢")
					.Add("[25c槽钢")
					.Add("[28a槽钢")
					.Add("[28b槽钢")
					.Add("[28c槽钢")
					.Add("[32a槽钢")
					.Add("[32b槽钢")
					.Add("[32c槽钢")
					.Add("[36a槽钢")
					.Add("[36b槽钢")
					.Add("[36c槽钢")
					.Add("[40a槽钢")
					.Add("[40b槽钢")
					.Add("[40c槽钢")
					ComboBoxEdit3.SelectedIndex = 0
				End With
			Case 2
				With ComboBoxEdit3.Properties.Items
					.Clear()
					.Add("Φ48×3.5")
					.Add("Φ48×3.25")
					.Add("Φ48×3.2")
					.Add("Φ48×3.0")
					.Add("Φ51×3.0")
					.Add("Φ48×2.9")
					.Add("Φ48×2.8")
					.Add("Φ48.3×3.6")
					.Add("Φ48×2.7")
					.Add("Φ48×2.6")
					.Add("Φ48×2.5")
					ComboBoxEdit3.SelectedIndex = 0
				End With
			Case 1
				With ComboBoxEdit3.Properties.Items
					.Clear()
					.Add("10号工字钢")
					.Add("12.6号工字钢")
					.Add("14号工字钢")
					.Add("16号工字钢")
					.Add("18号工字钢")
					.Add("20a号工字钢")
					.Add("20b号工字钢")
					.Add("22a号工字钢")
					.Add("22b号工字钢")
					.Add("25a号工字钢")
					.Add("25b号工字钢")
					.Add("28a号工字钢")
					.Add("28b号工字钢")
					.Add("32a号工字钢")
					.Add("32b号工字钢")
					.Add("32c号工字钢")
					.Add("36a号工字钢")
					.Add("36b号工字钢")
					.Add("36c号工字钢")
					.Add("40a号工字钢")
					.Add("40b号工字钢")
					.Add("40c号工字钢")
					.Add("45a号工字钢")
					.Add("45b号工字钢")
					.Add("45c号工字钢")
					.Add("50a号工字钢")
					.Add("50b号工字钢")
					.Add("50c号工字钢")
					.Add("56a号工字钢")
					.Add("56b号工字钢")
					.Add("56c号工字钢")
					.Add("63a号工字钢")
					.Add("63b号工字钢")
					.Add("63c号工字钢")
					ComboBoxEdit3.SelectedIndex = 0
				End With
		End Select
	End Sub

	''' <summary>
	''' Values are pulled from the controls into the form before the check. The output book is
	''' written only when IsTableJSS returns False for calType, using the bmp subfolder and the
	''' application folder.
	''' </summary>
	Public Overrides Sub Calc(ByVal calType As Integer)
		UpdateData(True, Me)
		If Not IsTableJSS(calType) Then
			gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 5, Me, "")
		End If
	End Sub
End Class
