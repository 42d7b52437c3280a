' Draws a line diagram on Picture1 on every paint and keeps three steel-section pickers in step
' with their type selectors. DrawPic reads the current text of many edit boxes on each paint,
' converts it with c2dbl or Val, and plots lines through a fresh ClsDrawer inside a coordinate
' system it sets up on Picture1. The load handler fills all three section lists at once through
' ComboClick. Each type selector's change handler rebuilds only its own list, through ComboClick2,
' ComboClick3 or ComboClick8. Those three pick different default sections than ComboClick does, so
' the selection shown right after load can differ from the one after a later change.
Partial Public Class frmPanKouXT2021
    Inherits BaseForm
    Private Sub DrawPic(e As System.Windows.Forms.PaintEventArgs)
        ' m_clsDraw is replaced on every call and bound to this call's PaintEventArgs, so every
        ' drawer call below paints into the current Paint event only.
        m_clsDraw = New ClsDrawer   '图形画家
        m_clsDraw.e = e             '图e(PaintEventArgs)
        Dim d1, d2, d3, d4, d5, d6, d7, d8, d9 As Double
        Dim d10, d11, d12, d13, d14, d15, d16 As Double
        Dim lngA As Long
        Dim l, m, o0 As Integer
        ' lngShape_Porp is read only by the final Select Case, where it chooses how many of the
        ' spaced yellow lines get drawn.
        Dim lngShape_Porp As Long = ComboBoxEdit17.SelectedIndex
        d7 = c2dbl(ComboBoxEdit21.Text)
        ' d8 is the vertical step shared by the green and the yellow horizontal line sets drawn at
        ' the end.
        d8 = c2dbl(ComboBoxEdit19.Text)
        d3 = c2dbl(TextEdit51.Text)
        ' d1 is never changed after this, and its only use is the test before the first vertical
        ' green line.
        d1 = 0

        ' m_glngSign = 19 switches both inputs to a different set of boxes: d14 is the sum of two
        ' boxes, and d4 is taken from a box only when ComboBoxEdit6 has its first item selected.
        ' Otherwise d4 is 0, so the red line then starts at x = 0.
        If m_glngSign = 19 Then
            d14 = c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text)
            If ComboBoxEdit6.SelectedIndex = 0 Then
                d4 = c2dbl(TextEdit43.Text)
            Else
                d4 = 0
            End If
        Else
            d14 = c2dbl(TextEdit1.Text) + c2dbl(TextEdit40.Text)
            If ComboBoxEdit6.SelectedIndex = 0 Then
                d4 = c2dbl(TextEdit42.Text)
            Else
                d4 = 0
            End If
        End If


        d2 = c2dbl(TextEdit10.Text)
        ' lngA is the number of beam lines drawn per side; with zero or a negative value both beam
        ' loops draw nothing.
        lngA = Val(SpinEdit1.Text)
        d11 = c2dbl(TextEdit9.Text)
        d12 = c2dbl(TextEdit8.Text)
        d13 = c2dbl(TextEdit11.Text)

        ' This line uses e.Graphics directly, before CreateCoordinate is called, so its
        ' coordinates are those of the paint surface itself, not of the drawer's coordinate
        ' system.
        e.Graphics.DrawLine(Pens.Yellow, 0, -10, 0, 10)
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(Color.Brown), 3)

        ' CreateCoordinate is given a point at three quarters of Picture1's width and half its
        ' height, plus 10 and 10. Nearly every x passed after it is zero or negative, and y stays
        ' within about -7.5 to 7.5.
        m_clsDraw.CreateCoordinate(Picture1.Width * 3 / 4, Picture1.Height * 1 / 2, 10, 10)
        '左边
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(Color.Brown), 3)
        '画标尺
        For d6 = 7.5 To -7.5 Step -0.5
            ' The ruler loop runs 31 times, from y = 7.5 down to -7.5 in steps of 0.5, and each
            ' tick starts at x = 0 with 1.2 and 315 passed to LineEx.
            m_clsDraw.LineEx(0, d6, 1.2, 315, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
        Next
        '画牵引杆
        m_clsDraw.LineP2P(d4, 0, -1 * d14, 0, ColorTranslator.ToWin32(RGB(255, 32, 0)), 4)
        '画主梁
        If CheckEdit1.Checked = True Then
            ' Mode 0 uses d2 directly as the height of the upper end. Line l runs from (0, d2) to
            ' (-x, 0), with x = (l - 1) * d11 + d12. For example, d11 = 0.9, d12 = 0.6 and lngA =
            ' 3 give x = 0.6, 1.5 and 2.4, a fan of three lines meeting at (0, d2).
            If ComboBoxEdit11.SelectedIndex = 0 Then
                For l = 1 To lngA
                    m_clsDraw.LineP2P(0, d2, -1 * ((l - 1) * d11 + d12), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            ElseIf ComboBoxEdit11.SelectedIndex = 1 Then
                For l = 1 To lngA
                    ' In mode 1, d2 is an angle in degrees. It is capped at 89.5 and floored at 0
                    ' so that Tan stays finite and the height stays non-negative. The capped value
                    ' is written back into d2, so the later passes see the capped value.
                    If d2 >= 90 Then d2 = 89.5
                    If d2 < 0 Then d2 = 0
                    ' Each line's upper end is at the height where a ray at angle d2 passes above
                    ' x. For example, d2 = 45, d11 = 0.9, d12 = 0.6 and l = 2 give x = 1.5 and d6
                    ' = 1.5 * tan(45°) = 1.5.
                    d6 = ((l - 1) * d11 + d12) * Math.Tan(d2 * Math.PI / 180)
                    m_clsDraw.LineP2P(0, d6, -1 * ((l - 1) * d11 + d12), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            End If
        End If
        ' This is the same fan mirrored below the x axis, driven by d13 and ComboBoxEdit12 in
        ' place of d2 and ComboBoxEdit11, with the same x spacing and count.
        If CheckEdit2.Checked = True Then
            If ComboBoxEdit12.SelectedIndex = 0 Then
                For m = 1 To lngA
                    m_clsDraw.LineP2P(0, -1 * d13, -1 * ((m - 1) * d11 + d12), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            ElseIf ComboBoxEdit12.SelectedIndex = 1 Then
                For m = 1 To lngA
                    ' d13 gets the same clamp as d2, for the same reason, and keeps its capped
                    ' value for the later passes.
                    If d13 >= 90 Then d13 = 89.5
                    If d13 < 0 Then d13 = 0
                    d6 = ((m - 1) * d11 + d12) * Math.Tan(d13 * Math.PI / 180)
                    m_clsDraw.LineP2P(0, -1 * d6, -1 * ((m - 1) * d11 + d12), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            End If
        End If

        ' d6 now holds an x position. It is no longer a height.
        d6 = -1 * d3
        ' d1 is 0, and Not applied to 0 gives -1, which counts as True. So this vertical line at x
        ' = -d3 is drawn on every paint.
        If Not d1 Then '底模距离中心垂线0
            m_clsDraw.LineP2P(d6, 0, d6, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
        End If

        ' A second vertical at x = -d3 - d7 closes a strip of width d7 between the two green
        ' uprights, from y = 0 to 7.5.
        d6 = -1 * d3 - d7
        m_clsDraw.LineP2P(d6, 0, d6, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)

        '数据线都是高
        d9 = -1 * d3 - d7
        ' d4 is reused here and loses the red line's start value. From here on, d4 = -d3 and d5 =
        ' -d3 - d7 are the two edges of the green strip.
        d10 = -1 * d3
        d5 = d9
        d4 = d10
        d6 = 0.5
        o0 = 0
        ' d8 must be above zero. With zero or a negative step, this loop draws nothing and ends at
        ' once, unlike the capped loops below.
        Do Until d6 > 7.5 Or d8 <= 0
            ' Each pass draws one rung across the strip. With d8 = 1 the rungs sit at y = 0.5,
            ' 1.5, ..., 7.5, which makes eight lines.
            m_clsDraw.LineP2P(d4, d6, d5, d6, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
            d6 = d6 + d8
        Loop
        ' d6 is reset so the yellow lines start at the same y and use the same step as the green
        ' rungs. Each yellow line therefore lies at the height of a green rung.
        d6 = 0.5
        Select Case lngShape_Porp
            Case 0, 3, 6
                ' o0 counts passes, and the loop ends after at most 31 of them, so this loop
                ' finishes even when d8 is 0 or negative. Every yellow line runs from x = 0 to the
                ' strip's edge at x = -d3.
                Do Until d6 > 7.5 Or o0 > 30
                    ' Int(o0 / 3) equals o0 / 3 only when o0 is a multiple of 3, so every third
                    ' step is drawn. With d8 = 1 that gives y = 0.5, 3.5 and 6.5.
                    If Int(o0 / 3) = o0 / 3 Then
                        m_clsDraw.LineP2P(0, d6, d4, d6, ColorTranslator.ToWin32(Color.Yellow), 0)
                    End If
                    d6 = d6 + d8
                    o0 = o0 + 1
                Loop
            Case 1, 4, 7
                Do Until d6 > 7.5 Or o0 > 30
                    ' Here every second step is drawn. With d8 = 1 that gives y = 0.5, 2.5, 4.5
                    ' and 6.5.
                    If Int(o0 / 2) = o0 / 2 Then
                        m_clsDraw.LineP2P(0, d6, d4, d6, ColorTranslator.ToWin32(Color.Yellow), 0)
                    End If
                    d6 = d6 + d8
                    o0 = o0 + 1
                Loop
            Case 2, 5, 8
                Do Until d6 > 7.5 Or o0 > 30
                    ' Every step is drawn here. A lngShape_Porp value outside the nine listed
                    ' indices matches no case and draws no yellow lines.
                    m_clsDraw.LineP2P(0, d6, d4, d6, ColorTranslator.ToWin32(Color.Yellow), 0)
                    d6 = d6 + d8
                    o0 = o0 + 1
                Loop
        End Select


    End Sub
    ''' <summary>
    ''' Each repaint calls DrawPic, which reads every input box again. Changes to those boxes appear
    ''' only once Picture1 repaints.
    ''' </summary>
    Private Sub Picture1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        DrawPic(e)
    End Sub


    Private Sub frmXuanTiaoJSJ_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Picture1.EditValue = ""
        ' Only ComboClick runs at load, so the starting sections are its defaults: index 7 in the
        ' I-beam lists and index 13 in the channel lists. The per-selector methods use different
        ' defaults.
        ComboClick()
    End Sub

    ''' <summary>
    ''' Rebuilding the list throws away whatever section was selected in ComboBoxEdit1 before.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ComboClick2()
    End Sub

    ''' <summary>
    ''' For each of the three type selectors, index 0 loads the 34-entry I-beam list into its
    ''' picker, and index 1 or 2 loads the 30-entry channel list. Any other index, such as -1 when
    ''' nothing is selected, sets the label to the channel wording but leaves the picker's list
    ''' unchanged.
    ''' </summary>
    Private Sub ComboClick()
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
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                ' Clearing first keeps repeated calls from adding the sizes twice.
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
                    ' Index 7 of the I-beam list is the 22a I-beam.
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
                    ' Index 13 of the channel list is the 22a channel, so ComboClick starts either
                    ' kind of list at the 22a size.
                    ComboBoxEdit1.SelectedIndex = 13
                End With
        End Select

        ' The secondary-beam picker ComboBoxEdit4 follows ComboBoxEdit3 with the same lists and
        ' defaults as the main-beam picker.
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


        ' ComboBoxEdit7 follows ComboBoxEdit8 in the same way, again with the 22a defaults.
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
    ''' This handler rebuilds only ComboBoxEdit4's list, so the other two pickers keep their current
    ''' selections.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ComboClick3()
    End Sub

    ''' <summary>
    ''' This handler rebuilds only ComboBoxEdit7's list, with ComboClick8's defaults, not
    ''' ComboClick's.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ComboClick8()
    End Sub

    ''' <summary>
    ''' ComboClick2 repeats ComboClick's handling for ComboBoxEdit2 alone. Its defaults are index 3
    ''' (the 16 I-beam) or index 7 (the 16a channel), not the 22a sizes used at load.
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
                    ComboBoxEdit1.SelectedIndex = 3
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
                    ComboBoxEdit1.SelectedIndex = 7
                End With
        End Select
    End Sub

    ''' <summary>
    ''' ComboClick3 handles ComboBoxEdit3 alone. Its defaults are index 0 (the 10 I-beam, first in
    ''' its list) or index 3 (the 10 channel).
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
                    ComboBoxEdit4.SelectedIndex = 0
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
                    ComboBoxEdit4.SelectedIndex = 3
                End With
        End Select
    End Sub

    ''' <summary>
    ''' ComboClick8 handles ComboBoxEdit8 alone with the same defaults as ComboClick2: index 3 (the
    ''' 16 I-beam) or index 7 (the 16a channel).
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
                    ComboBoxEdit7.SelectedIndex = 3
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
                    ComboBoxEdit7.SelectedIndex = 7
                End With
        End Select
    End Sub

End Class
