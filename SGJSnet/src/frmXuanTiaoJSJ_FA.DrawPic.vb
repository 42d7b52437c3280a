' Fills the steel-section pick lists, handles the form's buttons and draws a scaled side sketch of
' the cantilever from the values typed into the form. Export runs in a fixed order: set the shared
' globals, validate with CheckData, store the anchoring type code through setType, push the form
' into Data with UpdateData, then call gclsOutPut.WriteBook with the form. Parameter picking
' returns its choice through the shared gstrReturnVal. DrawPic reads the form's controls on every
' call and draws each line through a new ClsDrawer bound to that paint event.
Partial Public Class frmXuanTiaoJSJ_FA
    Inherits BaseForm

    ''' <summary>
    ''' Clears any existing items, then lists the I-beam sizes from 10 up to 63c in ascending order
    ''' and selects the first one.
    ''' </summary>
    Private Sub SetCombListG(ByVal cmb As DevExpress.XtraEditors.ComboBoxEdit)
        With cmb
            .Properties.Items.Clear()
            .Properties.Items.Add("10号工字钢")
            .Properties.Items.Add("12.6号工字钢")
            .Properties.Items.Add("14号工字钢")
            .Properties.Items.Add("16号工字钢")
            .Properties.Items.Add("18号工字钢")
            .Properties.Items.Add("20a号工字钢")
            .Properties.Items.Add("20b号工字钢")
            .Properties.Items.Add("22a号工字钢")
            .Properties.Items.Add("22b号工字钢")
            .Properties.Items.Add("25a号工字钢")
            .Properties.Items.Add("25b号工字钢")
            .Properties.Items.Add("28a号工字钢")
            .Properties.Items.Add("28b号工字钢")
            .Properties.Items.Add("32a号工字钢")
            .Properties.Items.Add("32b号工字钢")
            .Properties.Items.Add("32c号工字钢")
            .Properties.Items.Add("36a号工字钢")
            .Properties.Items.Add("36b号工字钢")
            .Properties.Items.Add("36c号工字钢")
            .Properties.Items.Add("40a号工字钢")
            .Properties.Items.Add("40b号工字钢")
            .Properties.Items.Add("40c号工字钢")
            .Properties.Items.Add("45a号工字钢")
            .Properties.Items.Add("45b号工字钢")
            .Properties.Items.Add("45c号工字钢")
            .Properties.Items.Add("50a号工字钢")
            .Properties.Items.Add("50b号工字钢")
            .Properties.Items.Add("50c号工字钢")
            .Properties.Items.Add("56a号工字钢")
            .Properties.Items.Add("56b号工字钢")
            .Properties.Items.Add("56c号工字钢")
            .Properties.Items.Add("63a号工字钢")
            .Properties.Items.Add("63b号工字钢")
            .Properties.Items.Add("63c号工字钢")
            .SelectedIndex = 0
        End With
    End Sub


    ''' <summary>
    ''' Lists the channel sizes from [5 to [40c. Index 8 preselects "[16b槽钢", with "[5槽钢" at index
    ''' 0.
    ''' </summary>
    Private Sub SetCombListC(ByVal cmb As DevExpress.XtraEditors.ComboBoxEdit)
        With cmb
            .Properties.Items.Clear()
            .Properties.Items.Add("[5槽钢")
            .Properties.Items.Add("[6.3槽钢")
            .Properties.Items.Add("[8槽钢")
            .Properties.Items.Add("[10槽钢")
            .Properties.Items.Add("[12.6槽钢")
            .Properties.Items.Add("[14a槽钢")
            .Properties.Items.Add("[14b槽钢")
            .Properties.Items.Add("[16a槽钢")
            .Properties.Items.Add("[16b槽钢")
            .Properties.Items.Add("[18a槽钢")
            .Properties.Items.Add("[18b槽钢")
            .Properties.Items.Add("[20a槽钢")
            .Properties.Items.Add("[20b槽钢")
            .Properties.Items.Add("[22a槽钢")
            .Properties.Items.Add("[22b槽钢")
            .Properties.Items.Add("[25a槽钢")
            .Properties.Items.Add("[25b槽钢")
            .Properties.Items.Add("[25c槽钢")
            .Properties.Items.Add("[28a槽钢")
            .Properties.Items.Add("[28b槽钢")
            .Properties.Items.Add("[28c槽钢")
            .Properties.Items.Add("[32a槽钢")
            .Properties.Items.Add("[32b槽钢")
            .Properties.Items.Add("[32c槽钢")
            .Properties.Items.Add("[36a槽钢")
            .Properties.Items.Add("[36b槽钢")
            .Properties.Items.Add("[36c槽钢")
            .Properties.Items.Add("[40a槽钢")
            .Properties.Items.Add("[40b槽钢")
            .Properties.Items.Add("[40c槽钢")

            .SelectedIndex = 8
        End With

    End Sub

    '输出计算书
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' These globals are set before validation, so they stay changed even when CheckData fails
        ' and the export stops.
        gblnWordBookOut = True
        gblnUnload = False
        gstrReturnVal = mstrFileName

        If CheckData() = False Then Exit Sub
        ' setType runs before UpdateData and WriteBook, so the anchoring code is already in Data
        ' when the book is written.
        setType()
        Call Data.UpdateData(True, Me)
        gclsOutPut.WriteBook(app.path() + "\bmp\", app.path() + "\", 32, Me, "")
    End Sub

    ''' <summary>
    ''' Turns three switches into a code from "1" to "8": code = 8 - 4*(ComboBoxEdit13 at index 0) -
    ''' 2*(CheckEdit1) - 1*(CheckEdit2), with each true switch counting as 1. Example: index 0,
    ''' CheckEdit1 off and CheckEdit2 on give 8 - 4 - 0 - 1 = 3.
    ''' </summary>
    Private Sub setType()
        Dim blnTemp1, blnTemp2, blnTemp3 As Boolean
        Dim strType As String = ""
        blnTemp2 = Me.CheckEdit1.Checked
        blnTemp3 = Me.CheckEdit2.Checked
        blnTemp1 = IIf(Me.ComboBoxEdit13.SelectedIndex = 0, True, False)
        If blnTemp1 And blnTemp2 And blnTemp3 Then
            strType = "1"
        ElseIf blnTemp1 And blnTemp2 And Not blnTemp3 Then
            strType = "2"
        ElseIf blnTemp1 And Not blnTemp2 And blnTemp3 Then
            strType = "3"
        ElseIf blnTemp1 And Not blnTemp2 And Not blnTemp3 Then
            strType = "4"
        ElseIf Not blnTemp1 And blnTemp2 And blnTemp3 Then
            strType = "5"
        ElseIf Not blnTemp1 And blnTemp2 And Not blnTemp3 Then
            strType = "6"
        ElseIf Not blnTemp1 And Not blnTemp2 And blnTemp3 Then
            strType = "7"
        ElseIf Not blnTemp1 And Not blnTemp2 And Not blnTemp3 Then
            strType = "8"
        End If
        ' The eight branches cover every combination, so the code stored here is never empty.
        Call Data.SetValue("悬挑式锚固类型", strType, "")


    End Sub

    '关闭
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub

    '参数选取
    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        '参数选择
        gstrReturnVal = ""
        ' Clearing the global first makes an empty result mean that nothing was picked, and in
        ' that case ButtonEdit1 keeps its text.
        frmParamShow.ShowMe2("1080", True)
        If gstrReturnVal <> "" Then ButtonEdit1.Text = gstrReturnVal
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        frmXuanTiaoMap.ShowDialog()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        frmXuanTiaoMap1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Draws the sketch in scaled units, with x negative toward the far end. It shows the main beam
    ''' with its dimension ticks and the support lines from the two check boxes, then the vertical
    ''' lines and the stack of horizontal lines spaced by TextEdit3.
    ''' </summary>
    Private Sub DrawPic(ByVal e As System.Windows.Forms.PaintEventArgs)
        m_clsDraw = New ClsDrawer

        m_clsDraw.e = e

        Dim intTemp, tempi, tempj, tempr As Integer
        Dim nCircle As Long
        Dim i As Double

        Dim dblH, dblDelta4, dblH0, dblL1, dblSi, dblLb1, dblDFei, dblLb0 As Double

        Dim a, Ltemp As Double

        Dim jsj_type As Long
        Dim m1 As Double

        Dim dblTemp As Double


        ' A failing call or conversion is skipped and drawing goes on with the next statement.
        On Error Resume Next

        jsj_type = ComboBoxEdit1.SelectedIndex
        dblH0 = c2dbl(TextEdit1.Text)
        dblDelta4 = c2dbl(TextEdit3.Text)
        dblH = c2dbl(TextEdit4.Text)
        ' a is -1 (True) for index 0 and 0 (False) otherwise. It only gates the vertical line at x
        ' = -H further down.
        a = IIf(ComboBoxEdit4.SelectedIndex = 0, -1, 0)
        ' When glngSign is 19, the beam length is the sum of two boxes and the back length comes
        ' from TextEdit15. Otherwise each comes from a single box.
        If glngSign = 19 Then
            dblL1 = c2dbl(TextEdit16.Text) + c2dbl(TextEdit9.Text)
            dblLb0 = c2dbl(TextEdit15.Text)
        Else
            dblL1 = c2dbl(TextEdit8.Text)
            dblLb0 = c2dbl(TextEdit7.Text)
        End If
        dblSi = c2dbl(TextEdit12.Text) '角钢/压条与楼板间的间隙
        nCircle = CLng(Val(SpinEdit2.Text))
        dblLb1 = c2dbl(TextEdit10.Text)

        dblDFei = c2dbl(TextEdit13.Text)
        dblTemp = c2dbl(TextEdit11.Text)

        '建立坐标
        m_clsDraw.CreateCoordinate(CLng(Me.PictureEdit2.Width * 3 / 4), CLng(Me.PictureEdit2.Height * 1 / 2), 10, 10) '距离（10像素=1厘米，）
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(RGB(255, 255, 0)), 3)

        '画网格
        i = 7.5
        ' i steps down by 0.5 from 7.5 through -7.5, which draws 31 short strokes along x = 0.
        Do Until i < -7.5
            Call m_clsDraw.LineEx(0, i, 1.2, 315&, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
            i = i - 0.5
        Loop


        'DRAW 主梁
        m_clsDraw.LineP2P(dblLb0, 0, -1 * dblL1, 0, ColorTranslator.ToWin32(RGB(255, 32, 0)), 3)
        '画L1的上尺寸线
        m_clsDraw.LineP2P(0, 1, -1 * dblL1, 1, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)

        '画L1右尺寸线
        m_clsDraw.LineP2P(-1 * dblL1, 1, -1 * dblL1, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)

        ' Ticks are drawn only for lengths above one unit. The fractional part picks one of two
        ' tick layouts.
        If dblL1 > 1 Then


            ' With a fraction above 0.5, CInt rounds up and the length is split into equal parts.
            ' Example: L1 = 3.7 gives parts of 3.7/4 = 0.925, with ticks at 0.925, 1.85 and 2.775,
            ' and the end tick is already drawn.
            If dblL1 - Int(dblL1) > 0.5 Then

                intTemp = Int(dblL1)
                For tempi = 1 To intTemp
                    Ltemp = tempi * dblL1 / CInt(dblL1)
                    m_clsDraw.LineP2P(-1 * Ltemp, 1, -1 * Ltemp, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                Next tempi
            Else
                ' With a fraction of 0.5 or less, ticks sit one unit apart, offset by the
                ' fraction. Example: L1 = 3.2 gives ticks at 1.2, 2.2 and 3.2.
                tempj = Int(dblL1)
                For tempi = 1 To tempj

                    Ltemp = tempi + dblL1 - Int(dblL1)
                    m_clsDraw.LineP2P(-1 * Ltemp, 1, -1 * Ltemp, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                Next tempi
            End If
        End If


        '=====================悬挑式============
        If CheckEdit1.Checked = True Then

            ' Index 0 sends each line to the same point (0, Si). Line k ends on the beam at x =
            ' -((k-1)*Lb1 + DFei). Example: Lb1 = 1.5, DFei = 0.3 and three lines give x = -0.3,
            ' -1.8 and -3.3.
            If ComboBoxEdit15.SelectedIndex = 0 Then
                For tempi = 1 To nCircle
                    m_clsDraw.LineP2P(0, dblSi, -1 * ((tempi - 1) * dblLb1 + dblDFei), 0, ColorTranslator.ToWin32(RGB(255, 255, 255)), 0)
                Next tempi
            Else
                If ComboBoxEdit15.SelectedIndex = 1 Then

                    For tempi = 1 To nCircle
                        ' Here Si is read as an angle in degrees, and the height is distance ×
                        ' tan(angle), so 45° gives heights equal to the distances. dblL1 is reused
                        ' as scratch from this point, and the beam length is no longer needed.
                        dblL1 = ((tempi - 1) * dblLb1 + dblDFei) * Math.Tan(dblSi * PI / 180)
                        m_clsDraw.LineP2P(0, dblL1, -1 * ((tempi - 1) * dblLb1 + dblDFei), 0, ColorTranslator.ToWin32(RGB(255, 255, 255)), 0)
                    Next tempi
                End If
            End If
        End If
        '=====================斜拉式============
        If CheckEdit2.Checked = True Then
            ' Mirrors the block above on the negative-y side, using the value of TextEdit11 as the
            ' fixed height or as the angle.
            If ComboBoxEdit14.SelectedIndex = 0 Then
                For tempi = 1 To nCircle
                    m_clsDraw.LineP2P(0, -1 * dblTemp, -1 * ((tempi - 1) * dblLb1 + dblDFei), 0, ColorTranslator.ToWin32(RGB(255, 255, 255)), 0)
                Next tempi
            Else
                If ComboBoxEdit14.SelectedIndex = 1 Then

                    For tempi = 1 To nCircle
                        dblL1 = ((tempi - 1) * dblLb1 + dblDFei) * Math.Tan(dblTemp * PI / 180)
                        m_clsDraw.LineP2P(0, -1 * dblL1, -1 * ((tempi - 1) * dblLb1 + dblDFei), 0, ColorTranslator.ToWin32(RGB(255, 255, 255)), 0)
                    Next tempi
                End If
            End If
        End If

        dblL1 = -1 * dblH
        ' Not -1 is 0 and Not 0 is -1, so this line is drawn only when ComboBoxEdit4 is not at
        ' index 0.
        If Not a Then
            m_clsDraw.LineP2P(dblL1, 0, dblL1, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)

        End If
        dblL1 = -1 * dblH - dblH0


        '画评板线
        m_clsDraw.LineP2P(dblL1, 0, dblL1, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
        '画基础面线
        dblL1 = -1 * (2 * dblH + dblH0 + 0.5)
        m_clsDraw.LineP2P(-0.5, 0.5, dblL1, 0.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)

        m1 = 0.5 + dblDelta4
        tempr = 0
        Select Case jsj_type
            Case 0, 1
                ' Lines start at y = 0.5 + Delta4 and stop past 7.5. The tempr > 30 limit caps the
                ' count at 31, which also ends the loop when Delta4 is zero or negative. Example:
                ' Delta4 = 1.8 draws at 2.3, 4.1 and 5.9.
                Do Until m1 > 7.5 Or tempr > 30
                    ' Even-numbered lines start at x = 0 and odd-numbered ones at x = -0.5, so the
                    ' two lengths alternate.
                    If (Int(tempr / 2) = tempr / 2) Then
                        m_clsDraw.LineP2P(0, m1, dblL1, m1, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
                    Else
                        m_clsDraw.LineP2P(-0.5, m1, dblL1, m1, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
                    End If
                    m1 = m1 + dblDelta4
                    tempr = tempr + 1
                Loop
            Case 2
                Do Until m1 > 7.5 Or tempr > 30
                    ' For type 2, every third line, starting with the first, reaches x = 0, and
                    ' the rest start at -0.5.
                    If (Int(tempr / 3) = tempr / 3) Then
                        m_clsDraw.LineP2P(0, m1, dblL1, m1, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
                    Else
                        m_clsDraw.LineP2P(-0.5, m1, dblL1, m1, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
                    End If
                    m1 = m1 + dblDelta4
                    tempr = tempr + 1
                Loop

            ' Any other type draws no horizontal lines.
            Case Else
        End Select

    End Sub

End Class
