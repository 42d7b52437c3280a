' Validates the beam formwork inputs, keeps the preview drawing and the bolt spacing list current,
' and runs the external calculation. CheckData guards Calc. The editor handlers redraw through
' DrawWMFPic. Those tied to bolt count, beam height or layout mode first rebuild the spacing list
' in TextEdit8 through SetDistForLuShuan. Calc saves the form data, deletes any old CAL_XXXX.DAT,
' runs JS.exe with argument 22 and waits for it. Only if that file appears again does Calc write
' the output and delete the engine's intermediate DAT and WMF files.
Imports System.Threading
Imports DevExpress.XtraEditors
Imports TXTextControl
Partial Public Class frmBigBeamCM
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Returns True only when every check passes. Checks run in order, and the first failure shows
    ''' its message, moves focus to that editor and exits with the False set at the start, so only
    ''' one problem is reported at a time.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim DistLL As Double
        Dim i As Long, v As Long
        Dim lngTemp As Long
        CheckData = False
        ' The bounds are inclusive: 10 and 10000 pass, 9.9 fails. The text is converted with c2dbl
        ' before comparing.
        If mdlPublic.c2dbl(TextEdit4.Text) > 10000 Or mdlPublic.c2dbl(TextEdit4.Text) < 10 Then
            MsgBox("外龙骨间距必须在10到10000之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit4.Focus()
            Exit Function
        End If
        If mdlPublic.c2dbl(TextEdit5.Text) > 10000 Or mdlPublic.c2dbl(TextEdit5.Text) < 10 Then
            MsgBox("内龙骨间距必须在10到10000之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit5.Focus()
            Exit Function
        End If
        If mdlPublic.c2dbl(TextEdit6.Text) > 10000 Or mdlPublic.c2dbl(TextEdit6.Text) < 10 Then
            MsgBox("对拉螺栓断面跨度方向间距必须在10到10000之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit6.Focus()
            Exit Function
        End If
        If mdlPublic.c2dbl(TextEdit7.Text) > 50 Or mdlPublic.c2dbl(TextEdit7.Text) < 2 Then
            MsgBox("对拉螺栓直径必须在2到50之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit7.Focus()
            Exit Function
        End If
        If mdlPublic.c2dbl(SpinEdit2.Text) > 50 Or mdlPublic.c2dbl(SpinEdit2.Text) < 2 Then
            MsgBox("内龙骨支撑数量必须在2到50之间!", MsgBoxStyle.OkOnly, "提示")
            SpinEdit2.Focus()
            Exit Function
        End If
        ' Only an upper bound applies here. The lower bound of 2 is enforced further down, and
        ' only when CheckEdit1 is unchecked.
        If mdlPublic.c2dbl(SpinEdit1.Text) > 40 Then
            MsgBox("对拉螺栓道数不能大于40!", MsgBoxStyle.OkOnly, "提示")
            SpinEdit1.Focus()
            Exit Function
        End If
        ' DealStr fills lngTemp by reference from the spacing text, and the bolt count in
        ' SpinEdit1 must equal it; the message treats it as the number of rows in that list.
        mdlPublic.DealStr(TextEdit8.Text, lngTemp)
        If mdlPublic.c2dbl(SpinEdit1.Text) <> lngTemp Then
            MsgBox("对拉螺栓道数必须与对拉螺栓竖向间距中的道数保持一致!", MsgBoxStyle.OkOnly, "提示")
            SpinEdit1.Focus()
            Exit Function
        End If
        DistLL = 0
        ' The loop takes v as the number of comma-separated entries and adds them up, so
        ' "200,250,250" gives DistLL = 700.
        v = mdlPublic.getNumStr(TextEdit8.Text, ",")
        For i = 1 To v
            DistLL = DistLL + mdlPublic.c2dbl(mdlPublic.GetSubStr(TextEdit8.Text, i, ","))
        Next
        ' The comparison uses >=, so the sum must be strictly below the limit. With TextEdit2 =
        ' 1200 and TextEdit3 = 120, the checked branch allows sums up to 1029 (limit 1030), and
        ' the unchecked branch allows sums up to 1079.
        If CheckEdit1.Checked = True Then
            If DistLL >= mdlPublic.c2dbl(TextEdit2.Text) - mdlPublic.c2dbl(TextEdit3.Text) - 50 Then
                MsgBox("对拉螺栓竖向间距总和必须小于梁高减去两侧楼板厚度再减去50!", MsgBoxStyle.OkOnly, "提示")
                TextEdit8.Focus()
                Exit Function
            End If
        Else
            If DistLL >= mdlPublic.c2dbl(TextEdit2.Text) - mdlPublic.c2dbl(TextEdit3.Text) Then
                MsgBox("对拉螺栓竖向间距总和必须小于梁高减去两侧楼板厚度!", MsgBoxStyle.OkOnly, "提示")
                TextEdit8.Focus()
                Exit Function
            End If
            If SpinEdit1.Text < 2 Then
                MsgBox("对拉螺栓道数不能小于2!", MsgBoxStyle.OkOnly, "提示")
                SpinEdit1.Focus()
                Exit Function
            End If
        End If
        '''内龙骨选择方管时,其宽度必需大于厚度
        If ComboBoxEdit4.SelectedIndex = 7 Then
            If mdlPublic.c2dbl(TextEdit10.Text) < mdlPublic.c2dbl(TextEdit12.Text) Then
                MsgBox("内龙骨方钢管的宽度必需大于厚度!", MsgBoxStyle.OkOnly, "提示")
                TextEdit12.Focus()
                Exit Function
            End If
        End If
        '''外龙骨选择方管时,其宽度必需大于厚度
        If ComboBoxEdit7.SelectedIndex = 7 Then
            If mdlPublic.c2dbl(TextEdit15.Text) < mdlPublic.c2dbl(TextEdit13.Text) Then
                MsgBox("外龙骨方钢管的宽度必需大于厚度!", MsgBoxStyle.OkOnly, "提示")
                TextEdit13.Focus()
                Exit Function
            End If
        End If


        CheckData = True
    End Function

    ''' <summary>
    ''' setContrlEnable runs before SetCombo(5), so the combo refresh sees the updated enabled
    ''' state.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        '调整第二侧楼板状态
        setContrlEnable()
        SetCombo(5)
    End Sub

    ''' <summary>
    ''' Each selection handler passes its own code to SetCombo: 0 here, 3 for ComboBoxEdit7, 4 for
    ''' ComboBoxEdit1 and 5 for ComboBoxEdit2.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        SetCombo(0)

    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        SetCombo(3)

    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        '根据对拉螺栓的断面计算布置的区别
        SetCombo(4)
    End Sub

    ''' <summary>
    ''' Leave handlers redraw once focus leaves the editor. The TextEdit11 to TextEdit15 handlers
    ''' further down redraw on every value change instead.
    ''' </summary>
    Private Sub TextEdit1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.Leave

        DrawWMFPic()
    End Sub

    Private Sub TextEdit2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.Leave
        '计算横杆钢管孔洞的距离
        SetDistForLuShuan()
        ' The spacing list is rebuilt before redrawing so that the picture uses the list that
        ' matches the new beam height.
        DrawWMFPic()

    End Sub

    Private Sub TextEdit3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.Leave

        DrawWMFPic()
    End Sub
    Private Sub SpinEdit2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit2.Leave
        DrawWMFPic()
    End Sub
    Private Sub TextEdit4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.Leave
        DrawWMFPic()

    End Sub

    Private Sub TextEdit5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit5.Leave
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        SetDistForLuShuan()
        DrawWMFPic()

    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        SetDistForLuShuan()
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' Mode 0 of ComboBoxEdit11 builds the list automatically and locks TextEdit8. Any other mode
    ''' unlocks it and leaves its text untouched for manual entry. Example: height 1000 with 3 bolts
    ''' gives StartDist = Min(200, 500) = 200 and Dtemp = Int((1000 - 200 - 50) / 3) = 250,
    ''' producing "200,250,250".
    ''' </summary>
    Private Sub SetDistForLuShuan()
        Dim DistL As Single
        Dim iDistL As Integer
        Dim StartDist As Integer
        Dim Dtemp As Integer
        Dim luNum As Integer
        Dim i As Integer
        ' Val returns 0 for text with no leading number, so an empty height gives DistL = 0.
        luNum = CInt(SpinEdit1.Text)
        DistL = Val(TextEdit2.Text)
        Dim Temp As String
        Select Case ComboBoxEdit11.SelectedIndex
            Case 0
                TextEdit8.Enabled = False
                ' A count below 1 clears the list. A single bolt sits at half the height, so 1000
                ' gives "500".
                If luNum < 1 Then
                    Temp = ""
                ElseIf luNum = 1 Then
                    iDistL = Int(DistL / 2)
                    Temp = iDistL.ToString
                Else
                    StartDist = Int(mdlPublic.Min(200, DistL / 2))
                    ' The remaining height is divided by luNum but only luNum - 1 gaps are
                    ' appended, so the list always has exactly luNum entries, matching the count
                    ' check in CheckData.
                    Dtemp = Int((DistL - StartDist - 50) / luNum)
                    Temp = StartDist.ToString
                    For i = 1 To luNum - 1
                        Temp = Temp & "," & Dtemp.ToString
                    Next i
                End If
                TextEdit8.Text = Temp
            Case Else
                TextEdit8.Enabled = True
        End Select
    End Sub
    Private Sub TextEdit8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.Leave
        ' Full-width commas are turned into ASCII commas so that the splitting on "," in CheckData
        ' sees every entry.
        TextEdit8.Text = TextEdit8.Text.Replace("，", ",")
        DrawWMFPic()
    End Sub
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        DrawWMFPic()


    End Sub

    Private Sub TextEdit10_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.Leave
        DrawWMFPic()
    End Sub


    Private Sub TextEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit12_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit12.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit13_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit13.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        My.Forms.frmMatterSelect.ShowMe()
    End Sub

    ''' <summary>
    ''' calType 1 with gblnTable set sends output through ShowOut with code "10034". Every other
    ''' case writes the book through gclsOutPut.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)

        '设置全局变量
        Dim bok As Boolean
        Dim strTemp As String
        Dim strTemp1 As String
        strTemp = ""
        strTemp1 = ""
        If Not CheckData() Then
            Exit Sub
        End If
        ' With ComboBoxEdit1 at index 0, the bolt span spacing is forced to the outer spacing
        ' before the data is saved. Both values have already passed the 10 to 10000 check.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            If TextEdit6.Text <> TextEdit4.Text Then
                TextEdit6.Text = TextEdit4.Text
            End If
        End If
        ' Data is refreshed from this form before SaveDataToFile runs. A False result from saving
        ' stops the run before the engine starts.
        Data.UpdateData(True, Me)
        bok = SaveDataToFile()
        If bok = False Then
            Exit Sub
        End If
        ' The old result file is removed first, so its presence after the engine returns can only
        ' come from this run.
        If Dir(mdlPublic.getCFGPath & "CAL_XXXX.DAT") <> "" Then
            Kill(mdlPublic.getCFGPath & "CAL_XXXX.DAT")
        End If
        strTemp = mdlPublic.app.path & "\JS.exe 22"
        ' With Wait set to True, Shell returns once the engine has exited. The check below sees
        ' the output the engine has written. Otherwise nothing is printed and no files
        ' are removed.
        Shell(strTemp, AppWinStyle.MinimizedFocus, True)
        ' A short pause after the engine returns, before the result file is looked for.
        Thread.Sleep(500)
        ' A missing result file means the engine produced nothing, so no output is written and no
        ' intermediate files are removed.
        If Dir(mdlPublic.getCFGPath & "CAL_XXXX.DAT") <> "" Then
            If calType = 1 Then
                If gblnTable Then
                    mdlPublic.ShowOut(mdlPublic.GetProInfo, "10034", strTemp1)
                Else
                    ' WriteBook receives the bmp folder, the application folder, the value 13 and
                    ' this form.
                    gclsOutPut.WriteBook(mdlPublic.app.path & "\bmp\", mdlPublic.app.path() & "\", 13, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(mdlPublic.app.path & "\bmp\", mdlPublic.app.path() & "\", 13, Me, "")

            End If
            ' Once output is written, the engine's intermediate files are removed. CAL_TWall.DAT
            ' is deleted directly; each of the others is deleted only if Dir finds it.
            Kill(mdlPublic.getCFGPath & "CAL_TWall.DAT")
            If Dir(mdlPublic.getCFGPath & "CAL_XXX1.DAT") <> "" Then
                Kill(mdlPublic.getCFGPath & "CAL_XXX1.DAT")
            End If
            If Dir(mdlPublic.getCFGPath & "CAL_XXX1.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "CAL_XXX1.WMF")
            End If
            If Dir(mdlPublic.getCFGPath & "CAL_XXX2.DAT") <> "" Then
                Kill(mdlPublic.getCFGPath & "CAL_XXX2.DAT")
            End If
            If Dir(mdlPublic.getCFGPath & "CAL_XXX2.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "CAL_XXX2.WMF")
            End If

            If Dir(mdlPublic.getCFGPath & "CAL_XXX3.DAT") <> "" Then
                Kill(mdlPublic.getCFGPath & "CAL_XXX3.DAT")
            End If
            If Dir(mdlPublic.getCFGPath & "CAL_XXX3.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "CAL_XXX3.WMF")
            End If

            If Dir(mdlPublic.getCFGPath & "CA_CBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "CA_CBEAM.WMF")
            End If
            If Dir(mdlPublic.getCFGPath & "CA_LBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "CA_LBEAM.WMF")
            End If

            If Dir(mdlPublic.getCFGPath & "MM_CBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "MM_CBEAM.WMF")
            End If
            If Dir(mdlPublic.getCFGPath & "MM_LBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "MM_LBEAM.WMF")
            End If


            If Dir(mdlPublic.getCFGPath & "QQ_CBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "QQ_CBEAM.WMF")
            End If
            If Dir(mdlPublic.getCFGPath & "QQ_LBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "QQ_LBEAM.WMF")
            End If

            If Dir(mdlPublic.getCFGPath & "VV_CBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "VV_CBEAM.WMF")
            End If
            If Dir(mdlPublic.getCFGPath & "VV_LBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath & "VV_LBEAM.WMF")
            End If
            ' The result file is deleted last, after the output step, so the next Calc again
            ' starts without one.
            Kill(mdlPublic.getCFGPath & "CAL_XXXX.DAT")

        End If
    End Sub
End Class
