' Keeps a form's steel-section pickers in step with its section-type pickers, checks the user's
' cantilever inputs, and runs the external calculation. Each ComboClick variant reads a type combo
' (ComboBoxEdit2, 3 or 8), retitles its label and refills the matching size combo (ComboBoxEdit1,
' 4 or 7) with either an I-beam list or a channel list. Calc works in a fixed order: input checks
' that can stop it early, UpdateData, the gUpdateCheck gate, SaveDataToFile, then JS.exe, then
' output. The form and JS.exe exchange data only through files under getCFGPath(), and the
' presence of CAL_XXXX.DAT afterwards decides whether output is produced.
Imports System.Threading
Imports DevExpress.XtraEditors
Partial Public Class frmBJLunKouXT
    Inherits BaseForm

    ''' <summary>
    ''' Refreshes all three type/size pairs in one pass, using the same rules as ComboClick2,
    ''' ComboClick3 and ComboClick8 together. Each size combo is rebuilt from scratch, so any size
    ''' the user picked earlier is replaced by the default.
    ''' </summary>
    Private Sub ComboClick()
        ' Index 0 gives the I-beam label, and every other index, including -1 when nothing is
        ' selected, gives the channel label.
        If ComboBoxEdit2.SelectedIndex = 0 Then
            Label5.Text = "主梁工字钢型号"
        Else
            Label5.Text = "主梁槽钢型号"
        End If
        If ComboBoxEdit3.SelectedIndex = 0 Then
            Label7.Text = "次梁工字钢型号"
        Else
            Label7.Text = "次梁槽钢型号"
        End If
        If ComboBoxEdit8.SelectedIndex = 0 Then
            Label10.Text = "工字钢型号"
        Else
            Label10.Text = "槽钢型号"
        End If
        ' Only indexes 0, 1 and 2 rebuild the list. Any other index keeps the label change above
        ' but leaves ComboBoxEdit1's items and selection as they were.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                ' Clear comes before the adds, so repeated calls leave only this 34-entry list and
                ' never append to an older one.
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
                    ' Index 7 in this list counts 10, 12.6, 14, 16, 18, 20a, 20b and then lands on
                    ' 22a, so the default main-beam size is 22a.
                    ComboBoxEdit1.SelectedIndex = 7
                End With
            ' Indexes 1 and 2 share one 30-entry channel list, so the two choices differ only in
            ' meaning elsewhere and not in the sizes offered here.
            Case 1, 2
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
                    ' Index 13 counts 5, 6.3, 8, 10, 12.6, 14a, 14b, 16a, 16b, 18a, 18b, 20a, 20b
                    ' and lands on 22a, so switching between I-beam and channel keeps the same
                    ' nominal default of 22a.
                    ComboBoxEdit1.SelectedIndex = 13
                End With
        End Select
        ' Applies the same rule as above to the secondary-beam pair, ComboBoxEdit3 and
        ' ComboBoxEdit4, with the same defaults: index 7 for I-beams and index 13 for channels.
        Select Case ComboBoxEdit3.SelectedIndex
            Case 0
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
                    ComboBoxEdit4.SelectedIndex = 7
                End With
            Case 1, 2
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
                    ComboBoxEdit4.SelectedIndex = 13
                End With
        End Select
        ' Applies the same rule to the third pair, ComboBoxEdit8 and ComboBoxEdit7, whose label
        ' has no main or secondary prefix.
        Select Case ComboBoxEdit8.SelectedIndex
            Case 0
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
                    ComboBoxEdit7.SelectedIndex = 7
                End With
            Case 1, 2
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
                    ComboBoxEdit7.SelectedIndex = 13
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Changing the secondary-beam type refreshes only its own label and size list, leaving the
    ''' other two pairs untouched.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ComboClick3()
    End Sub
    ''' <summary>
    ''' Changing the third type combo refreshes only Label10 and ComboBoxEdit7.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ComboClick8()
    End Sub

    ''' <summary>
    ''' Handles the main-beam pair alone: ComboBoxEdit2 sets Label5 and the contents of
    ''' ComboBoxEdit1. A type index outside 0 to 2 changes only the label.
    ''' </summary>
    Private Sub ComboClick2()
        If ComboBoxEdit2.SelectedIndex = 0 Then
            Label5.Text = "主梁工字钢型号"
        Else
            Label5.Text = "主梁槽钢型号"
        End If

        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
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
                    ComboBoxEdit1.SelectedIndex = 7
                End With
            Case 1, 2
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
                    ComboBoxEdit1.SelectedIndex = 13
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Handles the secondary-beam pair alone: ComboBoxEdit3 sets Label7 and ComboBoxEdit4,
    ''' defaulting to 22a in either list.
    ''' </summary>
    Private Sub ComboClick3()
        If ComboBoxEdit3.SelectedIndex = 0 Then
            Label7.Text = "次梁工字钢型号"
        Else
            Label7.Text = "次梁槽钢型号"
        End If
        Select Case ComboBoxEdit3.SelectedIndex
            Case 0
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
                    ComboBoxEdit4.SelectedIndex = 7
                End With
            Case 1, 2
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
                    ComboBoxEdit4.SelectedIndex = 13
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Handles the third pair alone: ComboBoxEdit8 sets Label10 and ComboBoxEdit7, with the same
    ''' defaults as the other pairs.
    ''' </summary>
    Private Sub ComboClick8()
        If ComboBoxEdit8.SelectedIndex = 0 Then
            Label10.Text = "工字钢型号"
        Else
            Label10.Text = "槽钢型号"
        End If
        Select Case ComboBoxEdit8.SelectedIndex
            Case 0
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
                    ComboBoxEdit7.SelectedIndex = 7
                End With
            Case 1, 2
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
                    ComboBoxEdit7.SelectedIndex = 13
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Checks runs in order and each failing one returns before any file is written. After that,
    ''' the form saves its data, JS.exe runs and waits, and output is produced only if CAL_XXXX.DAT
    ''' appeared. calType 1 allows the bitmap route, and any other value always uses WriteBook.
    ''' </summary>
    Public Overrides Sub Calc(calType As Integer)
        Dim strResult As String = ""
        Dim bm As Bitmap = Nothing
        ' Any runtime error from this point, including from the file operations and Shell, jumps
        ' to err_handle, which shows Err.Description and ends the method.
        On Error GoTo err_handle
        ' The anchorage checks apply only when ComboBoxEdit6 is at index 0, the case the messages
        ' call hinged calculation. Which fields are checked depends on m_glngSign being 19 or 20.
        If ComboBoxEdit6.SelectedIndex = 0 Then
            If m_glngSign = 19 Then
                ' c2dbl is applied to the text before comparing, so any text that c2dbl turns into
                ' 0 is rejected here.
                If c2dbl(TextEdit5.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit5.Focus()
                    Exit Sub
                End If
                ' The check passes when TextEdit51 equals TextEdit6, since only a strictly smaller
                ' TextEdit51 is rejected.
                If c2dbl(TextEdit51.Text) < c2dbl(TextEdit6.Text) Then
                    MsgBox("双排架内立杆距离墙必须大于阳台作为锚固长度!")
                    TextEdit6.Focus()
                    Exit Sub
                End If
                ' Compares TextEdit43 against 1.25 times TextEdit4. For example, TextEdit4 = 1.2
                ' gives a threshold of 1.5, so TextEdit43 = 1.4 triggers the prompt. OK continues
                ' with the calculation, while Cancel or closing the box returns focus to TextEdit5
                ' and stops.
                If c2dbl(TextEdit43.Text) < c2dbl(TextEdit4.Text) * 1.25 Then
                    If MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", MsgBoxStyle.OkCancel, "规范提示") <> MsgBoxResult.Ok Then
                        TextEdit5.Focus()
                        Exit Sub
                    End If
                End If
            End If
            If m_glngSign = 20 Then
                If c2dbl(TextEdit2.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit2.Focus()
                    Exit Sub
                End If
                ' Does the same 1.25 ratio test for sign 20, using TextEdit42 against TextEdit1. A
                ' Cancel here focuses TextEdit2.
                If c2dbl(TextEdit42.Text) < c2dbl(TextEdit1.Text) * 1.25 Then
                    If MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", MsgBoxStyle.OkCancel, "规范提示") <> MsgBoxResult.Ok Then
                        TextEdit2.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' Runs for every ComboBoxEdit6 choice. Sign 19 compares against TextEdit4 + TextEdit6, and
        ' every other sign value uses TextEdit1 + TextEdit40.
        If m_glngSign = 19 Then
            ' The left sum must be strictly smaller than the right. For example, 1.05 + 0.3
            ' against 1.2 + 0.15 gives 1.35 on both sides and is rejected, but the code demands no
            ' particular margin beyond that.
            If c2dbl(ComboBoxEdit21.Text) + c2dbl(TextEdit51.Text) >= c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text) Then
                MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                TextEdit51.Focus()
                Exit Sub
            End If
        Else
            If c2dbl(ComboBoxEdit21.Text) + c2dbl(TextEdit51.Text) >= c2dbl(TextEdit1.Text) + c2dbl(TextEdit40.Text) Then
                MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                TextEdit51.Focus()
                Exit Sub
            End If
        End If
        ' The And of two Booleans compared with 0 is true when CheckEdit1 and CheckEdit3 are not
        ' both checked. Together with CheckEdit2 unchecked, this leaves only ComboBoxEdit6 index 0
        ' allowed.
        If (CheckEdit1.Checked And CheckEdit3.Checked) = 0 And CheckEdit2.Checked = 0 Then
            If Not ComboBoxEdit6.SelectedIndex = 0 Then
                MsgBox("没有支撑保护的悬挑梁不能采用固结或拉结计算，请增加支撑!")
                Exit Sub
            End If
        End If
        If CheckEdit1.Checked Or CheckEdit2.Checked Then
            ' Uses Val rather than c2dbl, so empty text or text with no leading number reads as 0
            ' and is rejected whenever CheckEdit1 or CheckEdit2 is checked.
            If Val(TextEdit8.Text) = 0 Then
                MsgBox("选择拉绳或支撑时，悬挑梁上拉绳或支撑节点与墙(锚固段与悬挑段分界点)的距离不应该为0!")
                Exit Sub
            End If
        End If

        ' Runs only after every input check has passed, so an early exit above never reaches
        ' UpdateData.
        UpdateData(True, Me)

        ' If gUpdateCheck returns False, frmMsg is shown modally and nothing is saved or run.
        If Not MdiMain.gUpdateCheck("v6.0") Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        ' When SaveDataToFile returns False, the method ends quietly with no message.
        If SaveDataToFile() Then
            ' Removing any old CAL_XXXX.DAT before the run means a file found after JS.exe exits
            ' cannot be left over from an earlier calculation.
            If Dir$(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim strExec As String = ""
            ' The executable path is built from app.path plus a mode argument chosen by
            ' m_glngSign, 19 or 20.
            If m_glngSign = 19 Then
                strExec = app.path & "\JS.exe " & "BJLKXUANT"
            ElseIf m_glngSign = 20 Then
                strExec = app.path & "\JS.exe " & "BJLKXUANTL"
            End If
            ' The global glngSign takes the form's value before JS.exe runs, so code reading the
            ' global during or after the run sees this form's sign.
            glngSign = m_glngSign
            Call Shell(strExec, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for JS.exe to exit before this short pause. If the result is not there,
            ' nothing is output and no message is shown.
            Thread.Sleep(500)
            ' Output happens only when the result file exists. Otherwise, the method falls through
            ' to Exit Sub with no message.
            If Dir$(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then
                    If gblnTable = True Then '通用图形接口输出
                        ' The bitmap is sized to Picture1 and drawn from its client rectangle,
                        ' capturing the picture exactly as it currently appears on screen.
                        bm = New Bitmap(Picture1.Width, Picture1.Height)
                        Picture1.DrawToBitmap(bm, Picture1.ClientRectangle)
                        ' Saves the capture under the config path before ShowOut runs, so the
                        ' image file is already on disk when output starts.
                        bm.Save(getCFGPath() & "\bmp\XuanTiao.bmp")
                        ShowOut(GetProInfo, "20024", strResult)
                        bm.Dispose()
                    Else
                        ' With gblnTable False, the calType 1 path goes to the same WriteBook call
                        ' as every other calType, using code 57.
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 57, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 57, Me, "")
                End If
                ' Both files are removed once output is done, so the next Calc starts without
                ' them. The Kill calls sit inside the existence check, so they run only after a
                ' successful output.
                Kill(getCFGPath() & "CAL_BJLKXuanT.DAT")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        Else
        End If

        ' Stops a successful run from falling into err_handle below.
        Exit Sub
err_handle:
        ' bm is Nothing unless the bitmap route was taken, so the Dispose only runs when a capture
        ' was created.
        If bm IsNot Nothing Then bm.Dispose()
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Goes straight to WriteBook with code 808, without Calc's input checks, the save step or the
    ''' JS.exe run.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "") '输出到WORD
    End Sub

End Class
