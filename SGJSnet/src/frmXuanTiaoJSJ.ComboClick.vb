' Draws a schematic on Picture1 on every paint and keeps three steel-section lists in step with
' their type selectors. Picture1_Paint calls DrawPic. DrawPic reads the current text boxes and
' combo boxes and wraps the paint arguments in a fresh ClsDrawer. It then draws a vertical
' reference line with short strokes, a horizontal line at y = 0, optional fans of lines above and
' below it, up to two vertical lines on the left, and two sets of horizontal lines between them.
' Load fills all three section lists through ComboClick. Later changes to ComboBoxEdit2, 3 or 8
' refill only their own list through ComboClick2, 3 or 8, which choose different default sizes
' than Load does.
Imports System.Math
Partial Public Class frmXuanTiaoJSJ
    Inherits BaseForm

    ''' <summary>
    ''' In this file these five editors are read only by DrawPic: Txt_WallDist gives the inner
    ''' vertical line's distance left of x = 0, Txt_Lb the further gap to the outer one, Txt_h the
    ''' vertical step between horizontal lines, Combo_WithWall the row pattern and Combo_JSJ whether
    ''' the inner line is drawn.
    ''' </summary>
    Public WithEvents Txt_WallDist As DevExpress.XtraEditors.TextEdit
    Public WithEvents Combo_JSJ As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Txt_h As DevExpress.XtraEditors.TextEdit
    Public WithEvents Txt_Lb As DevExpress.XtraEditors.TextEdit
    Public WithEvents Combo_WithWall As DevExpress.XtraEditors.ComboBoxEdit

    '画图  施工方案界面绘图
    Private Sub DrawPic(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' A new ClsDrawer is made for each paint because it holds this call's PaintEventArgs,
        ' whose Graphics belongs to this paint only.
        m_clsDraw = New ClsDrawer
        m_clsDraw.e = e
        Dim i As Double, lngI As Long
        Dim dblLJWallDist As Double, dblLJWLB As Double, dblLJH As Double
        Dim dbljsjxg As Double, dblb1 As Double, dblb2 As Double, dblYzd As Double, dblX1 As Double
        Dim lngjishu As Long, j As Integer
        Dim dblYOffset As Double, dblXOffset As Double
        Dim dblXOffset0 As Double, dblYOffset0 As Double
        Dim dblDist As Double

        lngI = Me.Combo_WithWall.SelectedIndex
        dblLJWLB = c2dbl(Me.Txt_Lb.Text)
        dblLJH = c2dbl(Me.Txt_h.Text)
        dblLJWallDist = c2dbl(Me.Txt_WallDist.Text)
        ' Index 0 sets the flag to -1 and forces the wall distance to 0, so the inner vertical
        ' line is skipped and the outer one lands at x = -Lb. Any other index keeps the typed
        ' distance and a flag of 0.
        If Me.Combo_JSJ.SelectedIndex = 0 Then
            dbljsjxg = -1
            dblLJWallDist = 0
        Else
            dbljsjxg = 0
        End If
        ' m_glngSign 19 reads the length and the right-hand extension from a different pair of
        ' text boxes. In both branches dblb1 is 0 unless ComboBoxEdit6 is at index 0.
        If Me.m_glngSign = 19 Then
            dblYzd = c2dbl(Me.TextEdit4.Text) + c2dbl(Me.TextEdit6.Text)
            If Me.ComboBoxEdit6.SelectedIndex = 0 Then
                dblb1 = c2dbl(Me.TextEdit43.Text)
            Else
                dblb1 = 0
            End If
        Else
            dblYzd = c2dbl(Me.TextEdit1.Text) + c2dbl(Me.TextEdit40.Text)
            If Me.ComboBoxEdit6.SelectedIndex = 0 Then
                dblb1 = c2dbl(Me.TextEdit42.Text)
            Else
                dblb1 = 0
            End If
        End If

        '第一层立杆
        dblYOffset0 = c2dbl(Me.TextEdit10.Text)

        ' Val reads the leading number of the spin text. Text with no number gives 0, and a count
        ' of 0 or less means For j = 1 To lngjishu never runs, so no fan lines are drawn.
        lngjishu = Val(Me.SpinEdit1.Text)
        ' dblX1 is the spacing between fan end points and dblXOffset0 is the first end point's
        ' distance left of x = 0. dblb2 is the lower fan's depth or angle.
        dblX1 = c2dbl(Me.TextEdit9.Text)
        dblXOffset0 = c2dbl(Me.TextEdit8.Text)
        dblb2 = c2dbl(Me.TextEdit11.Text)

        ' Drawn straight on e.Graphics rather than through ClsDrawer, so this short yellow line is
        ' not mapped by CreateCoordinate.
        e.Graphics.DrawLine(Pens.Yellow, 0, -10, 0, 10)
        ' Runs before CreateCoordinate; the identical call is repeated after it.
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(Color.Brown), 3)

        ' CreateCoordinate receives a point at three quarters of the picture width and half its
        ' height, plus two factors of 10. Every later LineP2P and LineEx position is interpreted
        ' after this call.
        Call m_clsDraw.CreateCoordinate(Me.Picture1.Width * 3 / 4, Me.Picture1.Height * 1 / 2, 10, 10)
        ' Vertical line from (0, -8) to (0, 8), the x = 0 line from which every other x position
        ' in this method is measured leftward.
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(Color.Brown), 3)
        ' 31 short LineEx strokes start on the x = 0 line at half-unit steps from 7.5 down to -7.5
        ' inclusive, each with the same 1.2 and 315 arguments.
        For i = 7.5 To -7.5 Step -0.5
            m_clsDraw.LineEx(0, i, 1.2, 315, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
        Next
        ' Horizontal line at y = 0 from x = dblb1 to x = -dblYzd. For example, TextEdit1 = 3 and
        ' TextEdit40 = 1.5 give dblYzd = 4.5, and with dblb1 = 0.5 the line runs from 0.5 to -4.5.
        m_clsDraw.LineP2P(dblb1, 0, -1 * dblYzd, 0, ColorTranslator.ToWin32(RGB(255, 32, 0)), 4)
        ' Upper fan: every line starts on x = 0 and ends on y = 0 at x = -((j - 1) * dblX1 +
        ' dblXOffset0). At index 0, TextEdit10 is the common start height; with height 3, spacing
        ' 1.5 and offset 1, three lines end at x = -1, -2.5 and -4.
        If Me.CheckEdit1.Checked = True Then
            If Me.ComboBoxEdit11.SelectedIndex = 0 Then
                For j = 1 To lngjishu
                    m_clsDraw.LineP2P(0, dblYOffset0, -1 * ((j - 1) * dblX1 + dblXOffset0), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            ElseIf Me.ComboBoxEdit11.SelectedIndex = 1 Then
                For j = 1 To lngjishu
                    ' At index 1, TextEdit10 is an angle in degrees, clamped to 0..89.5 so Tan
                    ' stays finite. Each line gets its own start height; with 45, spacing 1.5 and
                    ' offset 1, the heights are 1 and 2.5, so every line meets y = 0 at that
                    ' angle.
                    If dblYOffset0 >= 90 Then dblYOffset0 = 89.5
                    If dblYOffset0 < 0 Then dblYOffset0 = 0
                    dblYOffset = ((j - 1) * dblX1 + dblXOffset0) * Tan(dblYOffset0 * PI / 180)
                    m_clsDraw.LineP2P(0, dblYOffset, -1 * ((j - 1) * dblX1 + dblXOffset0), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            End If
        End If
        ' Lower fan, mirrored below y = 0 using TextEdit11 as a depth at index 0 or an angle at
        ' index 1. Indexes other than 0 or 1 in ComboBoxEdit11 or ComboBoxEdit12 draw no fan on
        ' that side.
        If Me.CheckEdit2.Checked = True Then
            If Me.ComboBoxEdit12.SelectedIndex = 0 Then
                For j = 1 To lngjishu
                    m_clsDraw.LineP2P(0, -1 * dblb2, -1 * ((j - 1) * dblX1 + dblXOffset0), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            ElseIf Me.ComboBoxEdit12.SelectedIndex = 1 Then
                For j = 1 To lngjishu
                    ' Same clamp as the upper fan. A negative angle becomes 0, which lays every
                    ' line flat along y = 0.
                    If dblb2 >= 90 Then dblb2 = 89.5
                    If dblb2 < 0 Then dblb2 = 0
                    dblYOffset = ((j - 1) * dblX1 + dblXOffset0) * Tan(dblb2 * PI / 180)
                    m_clsDraw.LineP2P(0, -1 * dblYOffset, -1 * ((j - 1) * dblX1 + dblXOffset0), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            End If
        End If

        '墙位置画线
        dblDist = -1 * dblLJWallDist
        ' Not is bitwise on the Long. A flag of -1 gives Not -1 = 0, so the line is skipped; a
        ' flag of 0 gives Not 0 = -1, so it is drawn. The inner vertical line therefore appears
        ' only when Combo_JSJ is not at index 0.
        If (Not CLng(dbljsjxg)) <> 0 Then
            m_clsDraw.LineP2P(dblDist, 0, dblDist, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
        End If

        ' The outer vertical line is always drawn, Lb further left than the inner one. With wall
        ' distance 0.3 and Lb 0.9 it stands at x = -1.2.
        dblDist = -1 * dblLJWallDist - dblLJWLB
        m_clsDraw.LineP2P(dblDist, 0, dblDist, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)

        ' The horizontal lines run from 0.5 left of the outer line to 0.5 right of the inner line;
        ' with 0.3 and 0.9 that is x = -1.7 to 0.2. At Combo_JSJ index 0 the right end moves to
        ' 0.5 right of the outer line, so Lb 0.9 gives -1.4 to -0.4.
        dblDist = -1 * (dblLJWallDist + dblLJWLB)
        dblXOffset0 = dblDist - 0.5
        dblXOffset = dblDist + dblLJWLB + 0.5
        If dbljsjxg <> 0 Then
            dblXOffset = dblDist + 0.5
        End If
        ' j is reset here and the next loop leaves it unchanged, so the row pattern further down
        ' counts from 0.
        i = 0.5
        j = 0
        ' Rows start at y = 0.5 and rise by Txt_h until they pass 7.5; with h = 1.8, rows fall at
        ' 0.5, 2.3, 4.1 and 5.9. A step of 0 or less would never advance i, so it ends the loop
        ' before the first line.
        Do Until i > 7.5 Or dblLJH <= 0
            m_clsDraw.LineP2P(dblXOffset, i, dblXOffset0, i, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
            i = i + dblLJH
        Loop
        ' Walks the same heights again to draw lines from x = 0 to dblXOffset. lngI picks every
        ' third row for 0, 3 and 6, every second row for 1, 4 and 7, and every row for 2, 5 and 8.
        ' Any other index, such as -1 with nothing selected, draws none.
        i = 0.5
        Select Case lngI
            Case 0, 3, 6
                ' The j > 30 bound caps each pattern loop at 31 rows, which also stops it when
                ' Txt_h is 0 or negative.
                Do Until i > 7.5 Or j > 30
                    ' Int(j / 3) = j / 3 only when j is a multiple of 3. With h = 1.8, rows j = 0
                    ' and 3 qualify, giving lines at y = 0.5 and 5.9.
                    If Int(j / 3) = j / 3 Then m_clsDraw.LineP2P(0, i, dblXOffset, i, ColorTranslator.ToWin32(Color.Yellow), 0)
                    i = i + dblLJH
                    j = j + 1
                Loop
            Case 1, 4, 7
                Do Until i > 7.5 Or j > 30
                    ' Every even j qualifies; with h = 1.8 that is j = 0 and 2, giving lines at y
                    ' = 0.5 and 4.1.
                    If Int(j / 2) = j / 2 Then m_clsDraw.LineP2P(0, i, dblXOffset, i, ColorTranslator.ToWin32(Color.Yellow), 0)
                    i = i + dblLJH
                    j = j + 1
                Loop
            Case 2, 5, 8
                Do Until i > 7.5 Or j > 30
                    m_clsDraw.LineP2P(0, i, dblXOffset, i, ColorTranslator.ToWin32(Color.Yellow), 0)
                    i = i + dblLJH
                    j = j + 1
                Loop
        End Select

    End Sub
    ''' <summary>
    ''' Each repaint of Picture1 draws the picture anew from the current values.
    ''' </summary>
    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        Call Me.DrawPic(e)
    End Sub

    ''' <summary>
    ''' Clears the picture's EditValue, then fills all three section lists once according to the
    ''' type combos' initial indexes.
    ''' </summary>
    Private Sub frmXuanTiaoJSJ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Picture1.EditValue = ""
        Call ComboClick()
    End Sub

    ''' <summary>
    ''' Changing the main-beam type refreshes only the main-beam label and list; the other two lists
    ''' keep their items and selection.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Call ComboClick2()
    End Sub
    ''' <summary>
    ''' Sets three labels and refills ComboBoxEdit1, 4 and 7 in one pass, each from its own type
    ''' combo (2, 3 and 8). Index 0 loads 34 I-beam sizes and selects 22a; index 1 or 2 loads 30
    ''' channel sizes and selects [22a. Any other index leaves that list as it was while its label
    ''' still reads channel.
    ''' </summary>
    Private Sub ComboClick()
        If Me.ComboBoxEdit2.SelectedIndex = 0 Then
            Me.Label5.Text = "主梁工字钢型号"
        Else
            Me.Label5.Text = "主梁槽钢型号"
        End If
        If Me.ComboBoxEdit3.SelectedIndex = 0 Then
            Me.Label7.Text = "次梁工字钢型号"
        Else
            Me.Label7.Text = "次梁槽钢型号"
        End If

        If Me.ComboBoxEdit8.SelectedIndex = 0 Then
            Me.Label10.Text = "工字钢型号"
        Else
            Me.Label10.Text = "槽钢型号"
        End If

        Dim i As Integer
        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 0
                With Me.ComboBoxEdit1.Properties.Items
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
                    ' Index 7 of this list is 22a. The change handlers select other defaults for
                    ' the same list.
                    Me.ComboBoxEdit1.SelectedIndex = 7
                End With
            Case 1, 2
                With Me.ComboBoxEdit1.Properties.Items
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
                    ' Index 13 of the channel list is [22a, matching the 22a I-beam default above.
                    Me.ComboBoxEdit1.SelectedIndex = 13
                End With
        End Select

        Select Case Me.ComboBoxEdit3.SelectedIndex
            Case 0
                With Me.ComboBoxEdit4.Properties.Items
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
                    ' Same load-time default as the main-beam list: 22a, or [22a in the channel
                    ' branch.
                    Me.ComboBoxEdit4.SelectedIndex = 7
                End With
            Case 1, 2
                With Me.ComboBoxEdit4.Properties.Items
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
                    Me.ComboBoxEdit4.SelectedIndex = 13
                End With
        End Select
        Select Case Me.ComboBoxEdit8.SelectedIndex
            Case 0
                With Me.ComboBoxEdit7.Properties.Items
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
                    ' Same load-time default for the third list: 22a, or [22a in the channel
                    ' branch.
                    Me.ComboBoxEdit7.SelectedIndex = 7
                End With
            Case 1, 2
                With Me.ComboBoxEdit7.Properties.Items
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
                    Me.ComboBoxEdit7.SelectedIndex = 13
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Changing the secondary-beam type refreshes only ComboBoxEdit4 and Label7.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Call ComboClick3()
    End Sub
    ''' <summary>
    ''' Changing this type combo refreshes only ComboBoxEdit7 and Label10.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        Call ComboClick8()
    End Sub
    ''' <summary>
    ''' Applies the same switch as ComboClick to the main-beam list only. The defaults here are size
    ''' 16 (index 3) for I-beam and [16a (index 7) for channel, so a type change resets the size to
    ''' these rather than to the 22a used at load.
    ''' </summary>
    Private Sub ComboClick2()
        If Me.ComboBoxEdit2.SelectedIndex = 0 Then
            Me.Label5.Text = "主梁工字钢型号"
        Else
            Me.Label5.Text = "主梁槽钢型号"
        End If
        Dim i As Integer
        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 0
                With Me.ComboBoxEdit1.Properties.Items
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
                    ' Index 3 of the I-beam list is size 16.
                    Me.ComboBoxEdit1.SelectedIndex = 3
                End With
            Case 1, 2
                With Me.ComboBoxEdit1.Properties.Items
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
                    ' Index 7 of the channel list is [16a.
                    Me.ComboBoxEdit1.SelectedIndex = 7
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Refills ComboBoxEdit4 for the secondary beam. The defaults are size 10 (index 0) for I-beam
    ''' and [10 (index 3) for channel, the smallest defaults of the three handlers.
    ''' </summary>
    Private Sub ComboClick3()
        If Me.ComboBoxEdit3.SelectedIndex = 0 Then
            Me.Label7.Text = "次梁工字钢型号"
        Else
            Me.Label7.Text = "次梁槽钢型号"
        End If
        Dim i As Integer
        Select Case Me.ComboBoxEdit3.SelectedIndex
            Case 0
                With Me.ComboBoxEdit4.Properties.Items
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
                    Me.ComboBoxEdit4.SelectedIndex = 0
                End With
            Case 1, 2
                With Me.ComboBoxEdit4.Properties.Items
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
                    Me.ComboBoxEdit4.SelectedIndex = 3
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Refills ComboBoxEdit7 and Label10 from ComboBoxEdit8. The defaults are size 16 (index 3) for
    ''' I-beam and [16a (index 7) for channel, the same as the main-beam handler.
    ''' </summary>
    Private Sub ComboClick8()
        If Me.ComboBoxEdit8.SelectedIndex = 0 Then
            Me.Label10.Text = "工字钢型号"
        Else
            Me.Label10.Text = "槽钢型号"
        End If
        Dim i As Integer
        Select Case Me.ComboBoxEdit8.SelectedIndex
            Case 0
                With Me.ComboBoxEdit7.Properties.Items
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
                    Me.ComboBoxEdit7.SelectedIndex = 3
                End With
            Case 1, 2
                With Me.ComboBoxEdit7.Properties.Items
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
                    Me.ComboBoxEdit7.SelectedIndex = 7
                End With
        End Select
    End Sub

End Class
