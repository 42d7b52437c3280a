' Shows a modal dialog in which the user sets the spacing of support poles under a span, draws the
' layout to scale, and hands the result back through the shared strings gstrReturnVal and
' gstrReturnVal1. ShowMe or ShowMe2 stores the span, support range and wood count in the
' m-prefixed fields before ShowDialog, so Load and every paint can read them. The spacing list
' lives in TextEdit1 as comma-separated numbers. The combo box picks automatic spacing (index 0),
' which DrawPic regenerates from the pole count in TextEdit20, or manual entry (index 1). Text and
' combo changes repaint Picture1, and DrawPic writes its list back into TextEdit1. The OK button
' checks manual lists with CheckNumPole and the beam-end rule before filling the return strings,
' and Cancel clears them.
Imports TAPE = System.Drawing
Imports System.Math
Imports System.Drawing.Color
Imports GarlaVik
Partial Public Class frmSuportDisAdjustNew

    Dim mdblSumDis As Double  'MM
    Dim mblnWK As Boolean '未知墙
    Dim mstrDis As String
    Dim mstrParam As String
    Dim mnType As Integer
    ''' <summary>
    ''' Full support range, set by ShowMe as fDistLG × 1000 (0.8 becomes 800). DrawPic halves the
    ''' part beyond mdblSumDis to get the overhang on each side, while CheckNumPole compares against
    ''' the whole value.
    ''' </summary>
    Dim mfDistLG As Double
    ''' <summary>
    ''' Count of evenly spaced wood pieces, drawn for every type except beam support.
    ''' </summary>
    Dim mnWood As Long
    '梁支撑 0 ,板 1, 墙 2, 未知墙 3
    Public Function ShowMe(nType As Integer, fDistLG As Double, nWood As Long, dblSumDis As Double, strDis As String, strParam As String, Optional blnWK As Boolean = False) As Boolean
        ' The fields must be set before ShowDialog because the Load handler and the first paint
        ' read them. The outcome reaches callers through gstrReturnVal and gstrReturnVal1 rather
        ' than through the return value.
        mblnWK = blnWK
        mdblSumDis = dblSumDis
        mstrDis = strDis
        mstrParam = strParam
        mnType = nType
        mfDistLG = fDistLG * 1000
        mnWood = nWood
        Me.ShowDialog()
    End Function
    Public Function ShowMe2(nType As Integer, fDistLG As Double, nWood As Long, dblSumDis As Double, strDis As String, strParam As String, Optional blnWK As Boolean = False) As Boolean
        ' Same steps as ShowMe, field for field.
        mblnWK = blnWK
        mdblSumDis = dblSumDis
        mstrDis = strDis
        mstrParam = strParam
        mnType = nType
        mfDistLG = fDistLG * 1000
        mnWood = nWood
        Me.ShowDialog()
    End Function
    
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Auto mode keeps the pole count read-only, since the callers keep their own count then;
        ' manual mode unlocks the pole count and the spacing field.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            Label2.Enabled = False
            TextEdit20.Enabled = False
            Label3.Enabled = False
            TextEdit1.Enabled = False
        ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
            Label2.Enabled = True
            TextEdit20.Enabled = True
            Label3.Enabled = True
            TextEdit1.Enabled = True
        End If
        ' Repaints so DrawPic picks up the new mode at once; in automatic mode this regenerates
        ' the spacing list.
        Picture1.Refresh()
    End Sub
    Private Sub DrawPic(e As System.Windows.Forms.PaintEventArgs)
        Dim fSum As Double
        Dim sReturnVal1 As Double
        fSum = mdblSumDis
        Dim fclearance As Double '净宽
        Dim i, nType As Integer
        Dim Jian As Double
        Dim myDrawer As ClsDrawer
        Dim sDis As String
        Dim nWood As Long, sBuffer As String
        Dim dispunit, jks, jkx As Double

        ' Full-width commas are converted here too, since Load can set the text without passing
        ' through the key handler.
        sDis = TextEdit1.Text.Replace("，", ",")
        myDrawer = New ClsDrawer
        myDrawer.e = e

        fclearance = mfDistLG
        nType = mnType
        ' Offsetting by 7 maps mnType 0 to the beam case and every other type to Case Else;
        ' CheckNumPole uses the same offset.
        nType += 7

        ' jkx times the larger of span and range always comes to 240, so the wider one fills the
        ' same drawing width. For example, span 322.4 and range 800 give 0.4/(800/600) = 0.3, and
        ' 0.3 × 800 = 240. dispunit (800/1200 ≈ 0.667) scales the pole symbols and vertical
        ' offsets in step.
        jkx = 0.4 / (mdlPublic.Max(fSum, fclearance) / 600)
        jks = 0.4 / (mdlPublic.Max(fSum, fclearance) / 600)
        dispunit = mdlPublic.Max(fSum, fclearance) / 1200
        ' The origin is shifted left by half the scaled span, so the span is centred horizontally
        ' in Picture1.
        Call myDrawer.CreateCoordinate(CType(Me.Picture1.Width * 1 / 2 - fSum * jkx / 2, Long), CType(Me.Picture1.Height / 2, Long), jkx, jks)

        '墙身平面图
        myDrawer.LineP2P(0, 0, fSum, 0, ColorTranslator.ToWin32(mdlPublic.RGB(255, 255, 0)))
        myDrawer.LineP2P(0, 0, 0, fSum * 2 / 5, ColorTranslator.ToWin32(mdlPublic.RGB(255, 255, 0)))
        myDrawer.LineP2P(fSum, 0, fSum, fSum * 2 / 5, ColorTranslator.ToWin32(mdlPublic.RGB(255, 255, 0)))
        myDrawer.DrawBreakline(-30 * (fSum / 600), fSum * 2 / 5, fSum + 30 * (fSum / 600), fSum * 2 / 5, ColorTranslator.ToWin32(mdlPublic.RGB(255, 255, 0)))
        myDrawer.WriteText(fSum / 2 - 40 * (fSum / 600), 80 * dispunit, CStr(fSum), Brushes.White, 0, 12)
        myDrawer.WriteText(fSum / 2 - 40 * (fSum / 600), 180, "梁断面", Brushes.White, 0, 12)

        Select Case nType
            Case 7
                fclearance = mfDistLG
                ' Overhang on each side: (800 − 322.4)/2 = 238.8.
                fclearance = (fclearance - fSum) / 2

                Jian = 0
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    sDis = ""
                    If mdlPublic.getNumStr(sDis, ",") = 1 Then
                        sDis = "0"
                    ElseIf mdlPublic.getNumStr(sDis, ",") = 2 Then
                        sDis = "0," & fSum
                    Else
                        ' The automatic list starts with the overhang, so the running position,
                        ' which begins at −overhang, lands on the span start. Then come count−2
                        ' equal parts truncated by Int, and a last part that takes the remainder
                        ' so the parts sum to the span. With span 322.4 and 3 poles this gives
                        ' "238.8,161,161.4", placing poles at 0, 161 and 322.4.
                        sDis = fclearance
                        For i = 1 To TextEdit20.Text - 2
                            sDis = sDis & "," & Int(fSum / (mdlPublic.c2dbl(TextEdit20.Text) - 1))
                            Jian += Int(fSum / (mdlPublic.c2dbl(TextEdit20.Text) - 1))
                        Next i
                        sDis = sDis & "," & fSum - Jian
                    End If
                End If

                Jian = 0
                myDrawer.LineP2P(-1 * fclearance - 30 * dispunit, -150 * dispunit, fSum + fclearance + 30 * dispunit, -150 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 3)
                myDrawer.DrawRect(-1 * fclearance, -40 * dispunit, fSum + fclearance, 0, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 1)
                ' Entries are gaps from the previous pole, so the running sum begins at the left
                ' end of the support range.
                Jian = -1 * fclearance
                For i = 1 To mdlPublic.getNumStr(sDis, ",")
                    Jian += mdlPublic.c2dbl(mdlPublic.GetSubStr(sDis, i, ","))
                    ' An entry that would pass the right end of the range is not drawn, and
                    ' neither is anything after it.
                    If Jian > fSum + fclearance Then
                        Exit For
                    End If
                    myDrawer.DrawRect(Jian - 30 * dispunit, -100 * dispunit, Jian + 30 * dispunit, -40 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 1)
                    myDrawer.LineP2P(Jian - 30 * dispunit, -100 * dispunit, Jian + 30 * dispunit, -40 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 1)
                    myDrawer.LineP2P(Jian - 30 * dispunit, -40 * dispunit, Jian + 30 * dispunit, -100 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 1)

                    myDrawer.LineP2P(Jian, -100 * dispunit, Jian, -250 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 2)
                    sReturnVal1 = mdlPublic.c2dbl(mdlPublic.GetSubStr(sDis, i, ","))

                    ' Zero or negative gaps get no dimension line.
                    If mdlPublic.c2dbl(sReturnVal1) > 0 Then
                        ' The dimension runs from the previous pole position to this one and is
                        ' labelled with the gap itself.
                        myDrawer.DrawLabelLine2(Jian - mdlPublic.c2dbl(mdlPublic.GetSubStr(sDis, i, ",")), -250 * dispunit, Jian, -250 * dispunit, sReturnVal1, Brushes.White, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 0)))
                    End If

                Next i
                If ComboBoxEdit1.SelectedIndex = 1 Then
                    Jian = Jian
                End If
                If Jian < fSum + fclearance Then
                End If
            Case Else
                '有梁齿，梁垫木
                fclearance = mfDistLG
                nWood = mnWood
                sBuffer = ""
                Jian = 0 '左边梁齿
                ' Wood pieces are spread over the span starting at 0. For example, 4 pieces on
                ' 322.4 give "0,107,107,108.4", i.e. positions 0, 107, 214 and 322.4. With one
                ' piece the loop body never runs and only position 0 is drawn.
                If nWood = 2 Then
                    sBuffer = "0," & fSum
                Else
                    sBuffer = "0"
                    For i = 1 To nWood - 2
                        sBuffer = sBuffer & "," & Int(fSum / (nWood - 1))
                        Jian += Int(fSum / (nWood - 1))
                    Next i
                    sBuffer = sBuffer & "," & fSum - Jian
                End If

                Jian = 0 '左边梁齿

                For i = 1 To (nWood)
                    Jian += mdlPublic.c2dbl(mdlPublic.GetSubStr(sBuffer, i, ","))
                    myDrawer.DrawRect(Jian - 30 * dispunit, -60 * dispunit, Jian + 30 * dispunit, 0, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 1)
                    myDrawer.LineP2P(Jian - 30 * dispunit, -60 * dispunit, Jian + 30 * dispunit, 0, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 1)
                    myDrawer.LineP2P(Jian - 30 * dispunit, 0, Jian + 30 * dispunit, -60 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 1)
                Next i
                fclearance = (fclearance - fSum) / 2

                Jian = 0
                ' Same automatic pole list as the beam case, but here the pole guide lines and
                ' dimensions sit lower, from −100 to −350 display units, leaving room for the wood
                ' band.
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    sDis = ""
                    If mdlPublic.getNumStr(sDis, ",") = 1 Then
                        sDis = "0"
                    ElseIf mdlPublic.getNumStr(sDis, ",") = 2 Then
                        sDis = "0," & fSum
                    Else
                        sDis = fclearance
                        For i = 1 To TextEdit20.Text - 2
                            sDis = sDis & "," & Int(fSum / (mdlPublic.c2dbl(TextEdit20.Text) - 1))
                            Jian += Int(fSum / (mdlPublic.c2dbl(TextEdit20.Text) - 1))
                        Next i
                        sDis = sDis & "," & fSum - Jian
                    End If
                End If

                Jian = 0
                myDrawer.LineP2P(-1 * fclearance - 30 * dispunit, -250 * dispunit, fSum + fclearance + 30 * dispunit, -250 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 3)
                myDrawer.DrawRect(-1 * fclearance, -100 * dispunit, fSum + fclearance, -60 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 1)
                Jian = -1 * fclearance
                For i = 1 To mdlPublic.getNumStr(sDis, ",") '<= 立杆代码
                    Jian += mdlPublic.c2dbl(mdlPublic.GetSubStr(sDis, i, ","))
                    If Jian > fSum + fclearance Then
                        Exit For
                    End If
                    myDrawer.LineP2P(Jian, -100 * dispunit, Jian, -350 * dispunit, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 255)), 2) '向下参考线
                    sReturnVal1 = mdlPublic.c2dbl(mdlPublic.GetSubStr(sDis, i, ","))
                    If mdlPublic.c2dbl(sReturnVal1) > 0 Then
                        myDrawer.DrawLabelLine2(Jian - mdlPublic.c2dbl(mdlPublic.GetSubStr(sDis, i, ",")), -350 * dispunit, Jian, -350 * dispunit, sReturnVal1, Brushes.White, ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 0)))
                    End If
                Next i
                If ComboBoxEdit1.SelectedIndex = 1 Then
                    Jian = Jian + fclearance
                End If
                If Jian < fSum + fclearance Then
                End If
        End Select
        ' Writing the list back makes automatic spacing visible in the box and stores the
        ' comma-normalised text in manual mode. This assignment also fires
        ' TextEdit1_EditValueChanged.
        TextEdit1.Text = (sDis)
    End Sub

    ''' <summary>
    ''' Each repaint recomputes the whole drawing from the fields and controls; nothing drawn is
    ''' kept between paints.
    ''' </summary>
    Private Sub Picture1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        DrawPic(e)
    End Sub
    ''' <summary>
    ''' 主窗体激活时，更新显示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmSuportDisAdjust_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The flag is False here and True in FormClosing and in SimpleButton1_Click.
        Data.UpdateData(False, Me)
    End Sub

    Private Sub frmSuportDisAdjust_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' 关闭前，保存界面数据
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmSuportDisAdjust_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Data.UpdateData(True, Me)
    End Sub

    ''' <summary>
    ''' Load runs inside ShowDialog, after ShowMe has filled the fields, so the stored list and
    ''' parameters are already available.
    ''' </summary>
    Private Sub frmSuportDisAdjust_Load(sender As Object, e As EventArgs) Handles Me.Load
        '2,0.8,2,322.4,805,0

        If mstrDis <> "" Then
            TextEdit1.Text = mstrDis
        End If

        If mstrParam <> "" Then
            ' Field 2 of mstrParam fills the pole count and field 1 the combo text. Setting the
            ' combo text afterwards can raise SelectedIndexChanged, which enables or locks the
            ' count to match.
            TextEdit20.Text = mdlPublic.GetSubStr(mstrParam, 2, ",")
            ComboBoxEdit1.Text = mdlPublic.GetSubStr(mstrParam, 1, ",")
        End If

    End Sub
    ''' <summary>
    ''' Validates a manual list for types 0 and 1 with a running sum that starts at 0, counting each
    ''' non-empty entry while the sum stays within mfDistLG. For example, with a range of 800,
    ''' "238.8,161,161.4" sums to 561.2 and counts 3. For other types nNum and dblSumDis stay 0, so
    ''' any pole count other than 0 fails the first test.
    ''' </summary>
    Private Function CheckNumPole() As Boolean
        '1 检测根数
        Dim dblSumDis As Double = 0
        Dim bRes As Boolean = True
        Dim i As Integer
        Dim fclearance As Double '净宽
        Dim sReturnVal1, sDis As String
        Dim nJian As Double = 0
        Dim nType As Long = 0
        Dim nNum As Integer = 0
        fclearance = mfDistLG
        sDis = TextEdit1.Text
        nJian = 0
        nNum = 0
        nType = mnType + 7
        Select Case nType
            Case 7, 8
                For i = 1 To mdlPublic.getNumStr(sDis, ",")
                    sReturnVal1 = mdlPublic.GetSubStr(sDis, i, ",")
                    If sReturnVal1 <> "" Then
                        ' A pole counts only while the running sum stays within the support range.
                        nJian = nJian + mdlPublic.c2dbl(sReturnVal1)
                        If nJian <= fclearance Then
                            nNum = nNum + 1
                        End If
                    End If
                Next i
                dblSumDis = fclearance
        End Select

        ' The three tests stop at the first failure. The count box must equal the counted poles.
        ' The number of entries must equal nNum, so an empty entry or one beyond the range fails.
        ' The final sum must not exceed the range.
        If TextEdit20.Text <> nNum Then
            MsgBox("立杆根数不符!")
            bRes = False
        ElseIf mdlPublic.getNumStr(sDis, ",") <> nNum Then
            MsgBox("立杆根数应与立杆间距数量保持一致!")
            bRes = False
        ElseIf nJian > dblSumDis Then
            MsgBox("立杆间距之和超出支设范围，请检查!")
            bRes = False
        End If
        CheckNumPole = bRes
    End Function
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim dblSumDis, dblTmp As Double
        Dim i As Integer
        Dim nType As Long
        Dim nCount As Integer
        Dim fclearance As Double '净宽
        Dim sDis As String

        fclearance = (mfDistLG - mdblSumDis) / 2  '净宽
        nType = mnType
        nType += 7

        Data.UpdateData(True, Me)
        If ComboBoxEdit1.SelectedIndex <> 0 Then
            If CheckNumPole() = False Then
                Exit Sub
            End If
        End If
        '如果梁支撑类型是"2,0.8,2,0,322.4,805,0"
        '多根A支撑则梁的左右两端必须有立杆
        If ComboBoxEdit1.SelectedIndex <> 0 Then
            ' When field 4 of mstrParam is 1, a manual list must start with 0 and its gaps must
            ' add up exactly to mdblSumDis. For a span of 322.4, "0,161,161.4" passes and
            ' "0,161,160" fails the second test.
            If mdlPublic.GetSubStr(mstrParam, 4, ",") = 1 Then
                sDis = TextEdit1.Text
                If mdlPublic.GetSubStr(sDis, 1, ",") <> 0 Then
                    MsgBox("当支撑形式为""多根承重立杆，木方顶托支撑A""时，梁的最左边必须布置立杆！")
                    Exit Sub
                End If

                dblTmp = 0
                For i = 1 To mdlPublic.getNumStr(sDis, ",")
                    dblTmp += mdlPublic.GetSubStr(sDis, i, ",")
                Next i
                If dblTmp <> mdblSumDis Then
                    MsgBox("当支撑形式为""多根承重立杆，木方顶托支撑A""时,梁的最右边必须布置立杆！")
                    Exit Sub
                End If
            End If
        End If
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        ' gstrReturnVal joins the combo text, the pole count text and the span with commas, e.g.
        ' ending in ",3,322.4".
        gstrReturnVal = ComboBoxEdit1.Text & "," & TextEdit20.Text & "," & (mdblSumDis)
        sDis = TextEdit1.Text
        nCount = mdlPublic.getNumStr(sDis, ",")
        ' gstrReturnVal1 is rebuilt entry by entry. The first entry goes through Val, so "238.8"
        ' stays 238.8 but text after a leading number is dropped; later entries are copied as
        ' typed.
        For i = 1 To nCount
            dblSumDis += mdlPublic.c2dbl(mdlPublic.GetSubStr(sDis, i, ","))
            If gstrReturnVal1 = "" Then
                gstrReturnVal1 = Val(mdlPublic.GetSubStr(sDis, i, ","))
            Else
                gstrReturnVal1 = gstrReturnVal1 & "," & mdlPublic.GetSubStr(sDis, i, ",")
            End If
        Next i

        ' Closing still runs FormClosing, which calls Data.UpdateData(True, Me) again.
        Me.Close()
    End Sub
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' After Cancel both return strings read as empty; FormClosing still runs on this path.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        Me.Close()
    End Sub

    Private Sub TextEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit1.EditValueChanged
        ' Catches full-width commas that arrive by paste or by code, then repaints; the KeyPress
        ' handler below converts typed ones.
        TextEdit1.EditValue = TextEdit1.EditValue.Replace("，", ",")
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Typed full-width commas are swapped before they reach the text, so splitting on "," sees
        ' every separator.
        If e.KeyChar = "，" Then
            e.KeyChar = ","
        End If
    End Sub
End Class
