' Sets up and shows the input form for the multi-row cantilever scaffold main-beam calculation,
' and keeps its labels, section-size lists and enabled controls in step with the user's choices.
' ShowMe resets the frames and flags, runs InitData, loadPic and ComboClick in that order, then
' attaches the form to the MDI parent and shows it. ComboClick fills all three section-size lists
' at once from the type selectors ComboBoxEdit2, ComboBoxEdit3 and ComboBoxEdit8. After that, each
' selector's change handler rebuilds only its own list. The enabling routines keep no state apart
' from the controls: each call reads the current selectors and check boxes and sets Enabled to
' match.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frmXuanTiaoJSJMore
    Inherits BaseForm

    ''' <summary>
    ''' Declared WithEvents so that a Handles clause in the class can bind its events; nothing in
    ''' this part of the class reads or handles it.
    ''' </summary>
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit

	''' <summary>
	''' Prepares the form for the calculation chosen by lngSign and opens it as an MDI child. Only
	''' lngSign = 1 has its own branch here; any other value goes through the same setup but keeps
	''' both frames hidden and leaves glngSign and the title as they were.
	''' </summary>
	Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean
		' Both frames are hidden before the branch, so each call starts from the same state and
		' only the branch that matches lngSign makes a frame visible again; Frame7 stays hidden on
		' every path shown.
		Frame5.Visible = False
		Frame7.Visible = False

		' y_GuiFan is reset on every call, so a value left from an earlier showing of the form
		' does not carry over into this one.
		y_GuiFan = 0
		' With the default lngSign of 1 this shows Frame5, sets glngSign to 19 and gives the
		' window the title for the case where the uprights bear on the cantilever main beam.
		If lngSign = 1 Then
			Frame5.Visible = True
			glngSign = 19
			Me.Text = "多排悬挑脚手架主梁计算[立杆作用在悬挑主梁]"
		End If
		' ComboClick runs after InitData and loadPic and reads the current indexes of
		' ComboBoxEdit2, ComboBoxEdit3 and ComboBoxEdit8. Whatever those indexes hold at that
		' moment decides which section lists get filled.
		Call InitData()
		Call loadPic()
		Call ComboClick()
		' MdiParent is set before Show, so the form opens inside the main MDI window rather than
		' as a separate top-level window.
		Me.MdiParent = MdiMain.frmM
		Me.Show()
	End Function
    ''' <summary>
    ''' Enables the load inputs from the two check boxes. Label21, Label22 and SpinEdit1 are enabled
    ''' first and only the final block turns them off, so that block must stay last.
    ''' </summary>
    Private Sub setControl()
        '脚手架类型 '单选
        Label21.Enabled = True
        Label22.Enabled = True
        ' Val reads the leading number of the text and returns 0 for text that is not numeric. "2"
        ' or "3排" enables TextEdit9, but "1", "0" or "abc" leaves TextEdit9 as it already was,
        ' because this step never disables it.
        If Val(SpinEdit1.Text) > 1 Then
            TextEdit9.Enabled = True
        End If
        Label22.Enabled = True
        SpinEdit1.Enabled = True
        ' Each check box controls its own group of four controls (a label, a text box, a popup
        ' editor and a combo box); ticking it enables the group and clearing it disables the
        ' group.
        If CheckEdit1.Checked = False Then '之间无荷载
            Label19.Enabled = False
            TextEdit10.Enabled = False
            PopupContainerEdit1.Enabled = False
            ComboBoxEdit11.Enabled = False
        Else
            Label19.Enabled = True
            TextEdit10.Enabled = True
            PopupContainerEdit1.Enabled = True
            ComboBoxEdit11.Enabled = True
        End If
        If CheckEdit2.Checked = False Then '之上无荷载
            Label20.Enabled = False
            TextEdit11.Enabled = False
            PopupContainerEdit2.Enabled = False
            ComboBoxEdit12.Enabled = False
        Else
            Label20.Enabled = True
            TextEdit11.Enabled = True
            PopupContainerEdit2.Enabled = True
            ComboBoxEdit12.Enabled = True
        End If

        ' This overrides the enabling done at the top of the method.
        If CheckEdit1.Checked = False And CheckEdit2.Checked = False Then '之间及之上均无荷载
            Label21.Enabled = False
            TextEdit9.Enabled = False
            Label22.Enabled = False
            SpinEdit1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sets the enabled state of the wall-distance inputs from ComboBoxEdit6 and ComboBoxEdit9. It
    ''' is called again whenever either combo changes, so the nested load-type rule is checked again
    ''' even when only ComboBoxEdit6 moves.
    ''' </summary>
    Private Sub setControl_ComboBox()
        ' Only index 0 enables the group; every other index, including -1 when nothing is
        ' selected, takes the Else branch and disables all nine controls.
        If ComboBoxEdit6.SelectedIndex = 0 Then '按立杆距离墙的计算
            Label9.Enabled = True
            ComboBoxEdit9.Enabled = True
            ComboBoxEdit10.Enabled = True

            ' Under index 0 of ComboBoxEdit6, index 0 of ComboBoxEdit9 enables Label15, Label16
            ' and TextEdit7, and any other index disables them. ComboBoxEdit9 itself and the
            ' remaining inputs stay enabled either way.
            If ComboBoxEdit9.SelectedIndex = 0 Then '均布荷载 
                Label15.Enabled = True
                Label16.Enabled = True
                TextEdit7.Enabled = True
            Else '集中荷载
                Label15.Enabled = False
                Label16.Enabled = False
                TextEdit7.Enabled = False
            End If
            TextEdit2.Enabled = True
            TextEdit5.Enabled = True
            TextEdit6.Enabled = True

        Else  '按纵距相等考虑的计算
            ' In this branch ComboBoxEdit9's own selection is ignored; its dependent controls are
            ' disabled together with it.
            Label9.Enabled = False
            ComboBoxEdit9.Enabled = False
            Label15.Enabled = False
            Label16.Enabled = False
            TextEdit7.Enabled = False
            ComboBoxEdit10.Enabled = False
            TextEdit2.Enabled = False
            TextEdit5.Enabled = False
            TextEdit6.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The ComboBoxEdit6 and ComboBoxEdit9 handlers share one routine, so both rules are worked out
    ''' again from the current state of both combos, whichever one changed.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        Call setControl_ComboBox()
    End Sub
    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        Call setControl_ComboBox()
    End Sub

    ''' <summary>
    ''' Changing the main-beam type refreshes only the main-beam label and list, so the sizes
    ''' already picked in the other two lists are kept.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Call ComboClick2()
    End Sub
    ''' <summary>
    ''' Sets the three type labels and rebuilds the three size lists in a single pass. It is used
    ''' when the form is opened, while the change handlers each refresh only one list.
    ''' </summary>
    Private Sub ComboClick()
        ' The label uses If/Else, so any index other than 0 gives the channel-steel text. The
        ' lists below, however, are refilled only for indexes 0, 1 and 2.
        If ComboBoxEdit2.SelectedIndex = 0 Then '主梁工字钢
            Label5.Text = "主梁工字钢型号"
        Else
            Label5.Text = "主梁槽钢型号" '主梁槽钢
        End If

        If ComboBoxEdit3.SelectedIndex = 0 Then    '次梁工字钢
            Label7.Text = "次梁工字钢型号"
        Else
            Label7.Text = "次梁槽钢型号" '次梁槽钢
        End If

        If ComboBoxEdit8.SelectedIndex = 0 Then    '工字钢
            Label10.Text = "工字钢型号"
        Else
            Label10.Text = "槽钢型号" '槽钢
        End If
        '一端悬挑[主梁-------------------------
        Select Case ComboBoxEdit2.SelectedIndex
            ' Index 0 loads the 34 I-beam sizes, from the smallest to the largest, into the
            ' main-beam size list ComboBoxEdit1.
            Case 0  '工字钢
                With ComboBoxEdit1.Properties.Items
                    ' Clearing first means each call rebuilds the list from scratch instead of
                    ' adding the same sizes again.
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
                End With
                ' The selection is reset to the first size every time the list is rebuilt, so any
                ' size picked earlier is lost when the type changes.
                ComboBoxEdit1.SelectedIndex = 0
            ' Indexes 1 and 2 both load the same 30 channel sizes. Any other index matches no
            ' Case, so the list and its selection stay as they were.
            Case 1, 2  '槽钢
                With ComboBoxEdit1.Properties.Items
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
                End With
                ComboBoxEdit1.SelectedIndex = 0
        End Select
        '一端悬挑[次梁-------------------------
        Select Case ComboBoxEdit3.SelectedIndex
            ' The secondary-beam list ComboBoxEdit4 follows ComboBoxEdit3 with the same rule: 34
            ' I-beam sizes for index 0, 30 channel sizes for 1 or 2, and the first entry selected.
            Case 0  '工字钢
                With ComboBoxEdit4.Properties.Items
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
                End With
                ComboBoxEdit4.SelectedIndex = 0
            Case 1, 2  '槽钢
                With ComboBoxEdit4.Properties.Items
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
                End With
                ComboBoxEdit4.SelectedIndex = 0
        End Select

        ' The third list, ComboBoxEdit7, is driven by ComboBoxEdit8 in the same way and starts at
        ' its first size after every rebuild.
        Select Case ComboBoxEdit8.SelectedIndex
            Case 0  '工字钢
                With ComboBoxEdit7.Properties.Items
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
                End With
                ComboBoxEdit7.SelectedIndex = 0
            Case 1, 2  '槽钢
                With ComboBoxEdit7.Properties.Items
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
                End With
                ComboBoxEdit7.SelectedIndex = 0
        End Select
    End Sub
	''' <summary>
	''' Changing the secondary-beam type refreshes only the secondary-beam label and list.
	''' </summary>
	Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
		Call ComboClick3()
	End Sub
    ''' <summary>
    ''' Changing ComboBoxEdit8 is passed to ComboClick8, the counterpart of ComboClick2 and
    ''' ComboClick3 for that selector.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        Call ComboClick8()
    End Sub
    ''' <summary>
    ''' Repeats ComboClick's main-beam steps on their own: it sets Label5 and rebuilds ComboBoxEdit1
    ''' from ComboBoxEdit2, and leaves the secondary and third lists untouched.
    ''' </summary>
    Private Sub ComboClick2()
        If ComboBoxEdit2.SelectedIndex = 0 Then '悬挑主梁
            Label5.Text = "主梁工字钢型号"
        Else
            Label5.Text = "主梁槽钢型号" '主梁槽钢
        End If
        '一端悬挑
        Select Case ComboBoxEdit2.SelectedIndex
            ' The size entries must stay identical to the ones in ComboClick, because the form
            ' reaches this list through both routines.
            Case 0  '工字钢
                With ComboBoxEdit1.Properties.Items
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
                End With
                ' Selecting the first entry here means that switching between I-beam and channel
                ' always leaves the smallest size of the new type selected.
                ComboBoxEdit1.SelectedIndex = 0
            Case 1, 2  '槽钢
                With ComboBoxEdit1.Properties.Items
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
                End With
                ComboBoxEdit1.SelectedIndex = 0
        End Select

    End Sub

    ''' <summary>
    ''' Repeats ComboClick's secondary-beam steps on their own: it sets Label7 and rebuilds
    ''' ComboBoxEdit4 from ComboBoxEdit3.
    ''' </summary>
    Private Sub ComboClick3()
        If ComboBoxEdit3.SelectedIndex = 0 Then    '悬挑主梁上的次梁
            Label7.Text = "次梁工字钢型号"
        Else
            Label7.Text = "次梁槽钢型号" '次梁槽钢
        End If
        '一端悬挑[次梁-------------------------
        Select Case ComboBoxEdit3.SelectedIndex
            Case 0  '工字钢
                With ComboBoxEdit4.Properties.Items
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
                End With
                ' Like the main-beam list, this resets the secondary-beam choice to the first
                ' I-beam size whenever index 0 is chosen.
                ComboBoxEdit4.SelectedIndex = 0
            Case 1, 2  '槽钢
                With ComboBoxEdit4.Properties.Items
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
                End With
                ' An index outside 0 to 2 skips both cases, so Label7 reads channel while
                ' ComboBoxEdit4 keeps its old entries and selection.
                ComboBoxEdit4.SelectedIndex = 0
        End Select
    End Sub
End Class
