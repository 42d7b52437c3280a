' Draws a scaled schematic into Picture1 on every paint and keeps three steel section lists in
' step with their shape selectors. Picture1_Paint passes its PaintEventArgs to DrawPic. DrawPic
' converts the current text of many edit boxes with c2dbl or Val, then issues line calls on a
' fresh ClsDrawer bound to that paint's graphics. The load handler and the selector change
' handlers clear and refill the item lists of ComboBoxEdit1, ComboBoxEdit4 and ComboBoxEdit7,
' relabel them and pick a default index. The chosen default depends on which routine filled the
' list last.
Partial Public Class frmDbPanKouXT2021
    Inherits BaseForm

    ''' <summary>
    ''' Every input is read fresh on each call, so no drawing values survive between paints except
    ''' the m_clsDraw object. The steps run in a fixed order: coordinate setup, grid, rope with its
    ''' tick marks, outer and inner legs, the two verticals, and finally the horizontal links picked
    ''' by ComboBoxEdit17.
    ''' </summary>
    Private Sub DrawPic(ByVal e As System.Windows.Forms.PaintEventArgs)
        '作图部分


        m_clsDraw = New ClsDrawer
        ' A new ClsDrawer is made on each paint and given this event's arguments, so drawing goes
        ' to the current Graphics rather than one held from an earlier paint.
        m_clsDraw.e = e

        ' setItem picks the link pattern at the end. Index 0 or 1 shares one pattern and 2 has
        ' another. Any other value, including -1 when nothing is selected, draws no horizontal
        ' links.
        Dim setItem As Long = Me.ComboBoxEdit17.SelectedIndex
        Dim I As Integer
        Const pi As Double = Math.PI
        Dim LH, JJ, HJ0, abs1, H1, HL, attach As Double

        Dim L0 As Double
        Dim aa1 As Long
        Dim m As Double
        Dim a1, a, Lc As Double

        LH = c2dbl(ComboBoxEdit21.Text) '连杆距离
        JJ = c2dbl(ComboBoxEdit19.Text) '连杆间距
        HJ0 = c2dbl(TextEdit51.Text)   '幅度
        ' abs1 stays 0 in this method, so the later test Not abs1 yields -1, which is True, and
        ' the first vertical line is always drawn.
        abs1 = 0 '连杆长度

        ' With m_glngSign equal to 19, the rope length comes from TextEdit4 plus TextEdit6 and the
        ' offset from TextEdit5. Otherwise the length is TextEdit1 plus TextEdit40 and the offset
        ' is TextEdit2. In both branches H1 stays 0 unless ComboBoxEdit6 is on its first entry.
        If m_glngSign = 19 Then
            HL = c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text)     '挠钢丝绳位置
            If Me.ComboBoxEdit6.SelectedIndex = 0 Then
                H1 = c2dbl(TextEdit5.Text)   '卸扣到钢丝绳距离
            Else
                H1 = 0
            End If
        Else
            HL = c2dbl(TextEdit1.Text) + c2dbl(TextEdit40.Text)    '扰钢丝绳位置
            If Me.ComboBoxEdit6.SelectedIndex = 0 Then
                H1 = c2dbl(TextEdit2.Text)
            Else
                H1 = 0
            End If
        End If

        attach = c2dbl(TextEdit10.Text)
        ' aa1 is the leg count. Val reads only leading digits, so an empty or non-numeric
        ' SpinEdit1 gives 0 and the leg loops draw nothing.
        aa1 = Val(Me.SpinEdit1.Text)
        a1 = c2dbl(TextEdit9.Text)
        a = c2dbl(TextEdit8.Text)
        Lc = c2dbl(TextEdit11.Text)

        e.Graphics.DrawLine(Pens.Yellow, 0, -10, 0, 10)
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(RGB(255, 255, 0)), 3)
        '将绘图区分为标准正方区域
        m_clsDraw.CreateCoordinate(Me.Picture1.Width * 3 / 4, Me.Picture1.Height * 1 / 2, 10, 10) '1:12.5坐标系
        '画轴线
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(RGB(255, 255, 0)), 3)
        '画起点网格
        For L0 = 7.5 To -7.5 Step -0.5 '横线
            ' L0 steps from 7.5 down to -7.5 by 0.5, giving 31 short grid strokes along the axis,
            ' each passed 1.2 and 315.
            m_clsDraw.LineEx(0, L0, 1.2, 315, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
        Next

        ' The rope runs along y=0 from H1 on the right to -HL on the left. The next two calls add
        ' a measuring line at y=1 and an end tick at x=-HL.
        m_clsDraw.LineP2P(H1, 0, -1 * HL, 0, ColorTranslator.ToWin32(RGB(255, 32, 0)), 3) '钢丝绳
        m_clsDraw.LineP2P(0, 1, -1 * HL, 1, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)  '扰钢丝绳长度
        m_clsDraw.LineP2P(-1 * HL, 1, -1 * HL, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)  '画线
        ' Intermediate ticks between x=0 and x=-HL are added only when HL exceeds 1.
        If HL > 1 Then
            ' A fraction above 0.5 makes CInt round up, and the ticks split HL evenly. For HL=3.7,
            ' Int gives 3 and CInt gives 4, so ticks fall at -0.925, -1.85 and -2.775, with the
            ' end tick at -3.7 already drawn.
            If HL - Int(HL) > 0.5 Then
                For I = 1 To Int(HL)
                    L0 = I * HL / CInt(HL)
                    m_clsDraw.LineP2P(-1 * L0, 1, -1 * L0, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)  '画线
                Next
            Else
                ' Otherwise the ticks sit one unit apart, shifted by the fraction. For HL=3.3 they
                ' land at -1.3, -2.3 and -3.3, the last one on the end tick. For HL=3.0 the
                ' fraction is 0 and they land at -1, -2 and -3.
                For I = 1 To Int(HL)
                    L0 = I + HL - Int(HL)
                    m_clsDraw.LineP2P(-1 * L0, 1, -1 * L0, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)  '画线
                Next
            End If
        End If
        If CheckEdit1.Checked Then  '外支腿
            If ComboBoxEdit11.SelectedIndex = 0 Then   '垂直
                For I = 1 To aa1     '支腿
                    m_clsDraw.LineP2P(0, attach, -1 * ((I - 1) * a1 + a), 0, ColorTranslator.ToWin32(Color.White), 0)
                Next
            ElseIf ComboBoxEdit11.SelectedIndex = 1 Then  '斜支腿
                For I = 1 To aa1     '支腿
                    ' In sloped mode attach is an angle in degrees, clamped to 0 through 89.5 so
                    ' Tan stays finite. The clamp writes back into attach. Example: attach=30,
                    ' a=2, a1=1, I=2 gives x=3 and L0=3*tan(30°)≈1.732, a line from (0,1.732) to
                    ' (-3,0).
                    If attach >= 90 Then attach = 89.5
                    If attach < 0 Then attach = 0
                    L0 = ((I - 1) * a1 + a) * Math.Tan(attach * pi / 180)
                    m_clsDraw.LineP2P(0, L0, -1 * ((I - 1) * a1 + a), 0, ColorTranslator.ToWin32(Color.White), 0)
                Next
            End If
        End If
        ' Inner legs mirror the outer legs below the axis and use Lc as the top distance or the
        ' angle. They reuse aa1, a and a1, so inner and outer legs share the same end points on
        ' y=0.
        If CheckEdit2.Checked Then    '内支腿
            If ComboBoxEdit12.SelectedIndex = 0 Then   '垂直
                For I = 1 To aa1
                    m_clsDraw.LineP2P(0, -1 * Lc, -1 * ((I - 1) * a1 + a), 0, ColorTranslator.ToWin32(Color.White), 0)
                Next
            ElseIf ComboBoxEdit12.SelectedIndex = 1 Then  '斜支腿
                For I = 1 To aa1     '支腿
                    ' Same clamp as the outer legs. Example: Lc=45, a=2, I=1 gives
                    ' L0=2*tan(45°)=2, a line from (0,-2) to (-2,0).
                    If Lc >= 90 Then Lc = 89.5
                    If Lc < 0 Then Lc = 0
                    L0 = ((I - 1) * a1 + a) * Math.Tan(Lc * pi / 180)
                    m_clsDraw.LineP2P(0, -1 * L0, -1 * ((I - 1) * a1 + a), 0, ColorTranslator.ToWin32(Color.White), 0)
                Next
            End If
        End If

        '显示内支点和外支点的位置
        L0 = -1 * HJ0


        '以上是变幅滑轮组位置
        '以下为变幅连杆
        If (Not abs1) Then m_clsDraw.LineP2P(L0, 0, L0, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)  '幅度第一变幅滑轮位置
        ' The second vertical sits LH to the left of the first, at x=-HJ0-LH. From here HL is
        ' reused as that left x coordinate and L0 as the right one (-HJ0). The link loop below
        ' depends on both.
        L0 = -1 * HJ0 - LH
        m_clsDraw.LineP2P(L0, 0, L0, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)  '第一变幅滑轮位置上边
        HL = -1 * HJ0 - LH
        L0 = -1 * HJ0
        m_clsDraw.LineP2P(L0, 0.5, HL, 0.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)  '钢丝绳

        m = 0.5 + JJ
        I = 0

        Select Case setItem
            Case 0, 1 '落钩
                While Not (m > 7.5 Or I > 30)
                    ' Cases 0 and 1 alternate. On even passes (I=0,2,4…) the line reaches x=0; on
                    ' odd passes it spans only the two verticals. Example JJ=1: m takes 1.5 to
                    ' 7.5, seven lines, and those at 1.5, 3.5, 5.5 and 7.5 reach x=0.
                    If (Int((I) / 2) = (I) / 2) Then
                        m_clsDraw.LineP2P(0, m, HL, m, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0) '以上变幅连杆
                    Else
                        m_clsDraw.LineP2P(L0, m, HL, m, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0) '以上变幅连杆
                    End If
                    m = m + JJ
                    I = I + 1
                End While
            Case 2 '起钩
                While Not (m > 7.5 Or I > 30)
                    ' Case 2 lets every third pass (I=0,3,6…) reach x=0. With JJ=1 the long lines
                    ' fall at m=1.5, 4.5 and 7.5, and the other four stop at the left vertical.
                    If (Int((I) / 3) = (I) / 3) Then
                        m_clsDraw.LineP2P(0, m, HL, m,
                                 ColorTranslator.ToWin32(RGB(0, 225, 0)), 0) '以上变幅连杆
                    Else
                        m_clsDraw.LineP2P(L0, m,
                                        HL, m,
                                       ColorTranslator.ToWin32(RGB(0, 225, 0)), 0) '以上变幅连杆
                    End If
                    m = m + JJ
                    I = I + 1
                End While
        End Select
    End Sub

    ''' <summary>
    ''' Each repaint of Picture1 redraws the whole schematic from the values currently in the
    ''' inputs.
    ''' </summary>
    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint

        DrawPic(e)

    End Sub

    ''' <summary>
    ''' Clears the picture's EditValue, then fills all three section lists from the current selector
    ''' states.
    ''' </summary>
    Private Sub frmXuanTiaoJSJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Picture1.EditValue = ""
        ComboClick()
    End Sub

    ''' <summary>
    ''' Refills only the main beam list and its label when its shape selector changes.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged

        ComboClick2()

    End Sub
    ''' <summary>
    ''' Sets three labels and refills all three section lists. Selector index 0 loads the I-beam
    ''' list: 34 entries, default index 7, "22a号工字钢". Index 1 or 2 loads the channel list: 30
    ''' entries, default index 13, "[22a槽钢". Any other index keeps the old list but shows the
    ''' channel label.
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

        '主梁
        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 0
                With Me.ComboBoxEdit1.Properties.Items
                    ' Clearing first keeps repeated calls from piling up duplicates. The selected
                    ' index is set only after filling, so that index already exists.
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

                    Me.ComboBoxEdit1.SelectedIndex = 13
                End With
        End Select
        '副梁
        Select Case Me.ComboBoxEdit3.SelectedIndex
            ' ComboBoxEdit4 follows the same selector rules and defaults as the main beam list
            ' above.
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
        '支腿
        Select Case Me.ComboBoxEdit8.SelectedIndex
            ' ComboBoxEdit7 for the legs is driven by ComboBoxEdit8, with the same lists and
            ' defaults.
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
    ''' Refills only the secondary beam list and its label when its shape selector changes.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

        ComboClick3()

    End Sub

    ''' <summary>
    ''' A leg shape change is handed to ComboClick8.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged

        ComboClick8()

    End Sub
    ''' <summary>
    ''' Matches the main beam part of ComboClick but uses other defaults: I-beam index 3 ("16号工字钢")
    ''' and channel index 7 ("[16a槽钢"). A user change therefore selects a different size than
    ''' loading does.
    ''' </summary>
    Private Sub ComboClick2()
        If Me.ComboBoxEdit2.SelectedIndex = 0 Then
            Me.Label5.Text = "主梁工字钢型号"
        Else
            Me.Label5.Text = "主梁槽钢型号"
        End If
        '主梁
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

                    Me.ComboBoxEdit1.SelectedIndex = 7
                End With
        End Select
    End Sub

    ''' <summary>
    ''' The secondary beam counterpart. Its defaults are I-beam index 0 ("10号工字钢") and channel index
    ''' 3 ("[10槽钢"), which also differ from those set at load.
    ''' </summary>
    Private Sub ComboClick3()

        If Me.ComboBoxEdit3.SelectedIndex = 0 Then
            Me.Label7.Text = "次梁工字钢型号"
        Else
            Me.Label7.Text = "次梁槽钢型号"
        End If

        '副梁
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
End Class
