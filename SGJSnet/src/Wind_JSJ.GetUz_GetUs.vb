' Computes two wind-load coefficients for this control and writes them into popup fields. The
' height coefficient comes from step tables, looked up by the category index in ComboBoxEdit1 and
' the height in TextEdit1. The shape coefficient comes from one of several formula sets:
' glngModSign picks the set when ComboBoxEdit5 changes, and dedicated buttons call a specific set
' directly. Inputs come from text and spin edits plus comma-separated fields of gstrJSJdata read
' with GetSubStr. Some handlers also copy inputs into PWind.
Imports DevExpress.XtraEditors
Imports UniteText
Partial Public Class Wind_JSJ
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Looks up a step table: the category index picks one of four height columns, and the first
    ''' band whose upper limit exceeds the height gives the value. For example, index 1 with a
    ''' height of 12 lands in the "&lt; 15.1" band and returns 1.14.
    ''' </summary>
    Private Function GetUz_2001() As Double
        Dim d As Double
        Dim h As Double
        ' An index outside 0 to 3, such as -1 when nothing is selected, matches no Case below, so
        ' d stays at its default and the function returns 0.
        Dim L As Long = Me.ComboBoxEdit1.SelectedIndex
        h = c2dbl(Me.TextEdit1.Text)
        Select Case L
            Case 0
                ' Limits are strict "less than" tests, so a height of exactly 5.1 falls into the
                ' next band. Any height, including zero or a negative one, lands in the first
                ' band.
                If h < 5.1 Then
                    d = 1.17
                ElseIf h < 10.1 Then
                    d = 1.38
                ElseIf h < 15.1 Then
                    d = 1.52
                ElseIf h < 20.1 Then
                    d = 1.63
                ElseIf h < 30.1 Then
                    d = 1.8
                ElseIf h < 40.1 Then
                    d = 1.92
                ElseIf h < 50.1 Then
                    d = 2.03
                ElseIf h < 60.1 Then
                    d = 2.12
                ElseIf h < 70.1 Then
                    d = 2.2
                ElseIf h < 80.1 Then
                    d = 2.27
                ElseIf h < 90.1 Then
                    d = 2.34
                ElseIf h < 100.1 Then
                    d = 2.4
                ElseIf h < 150.1 Then
                    d = 2.64
                ElseIf h < 200.1 Then
                    d = 2.83
                ElseIf h < 250.1 Then
                    d = 2.99
                Else
                    ' Heights at or above the last limit all take this top value. Column 0 stops
                    ' adding bands at 250.1.
                    d = 3.12
                End If
            Case 1
                If h < 5.1 Then
                    d = 1.0
                ElseIf h < 10.1 Then
                    d = 1.0
                ElseIf h < 15.1 Then
                    d = 1.14
                ElseIf h < 20.1 Then
                    d = 1.25
                ElseIf h < 30.1 Then
                    d = 1.42
                ElseIf h < 40.1 Then
                    d = 1.56
                ElseIf h < 50.1 Then
                    d = 1.67
                ElseIf h < 60.1 Then
                    d = 1.77
                ElseIf h < 70.1 Then
                    d = 1.86
                ElseIf h < 80.1 Then
                    d = 1.95
                ElseIf h < 90.1 Then
                    d = 2.02
                ElseIf h < 100.1 Then
                    d = 2.09
                ElseIf h < 150.1 Then
                    d = 2.38
                ElseIf h < 200.1 Then
                    d = 2.61
                ElseIf h < 250.1 Then
                    d = 2.8
                ElseIf h < 300.1 Then
                    d = 2.97
                Else
                    d = 3.12
                End If
            Case 2
                If h < 5.1 Then
                    d = 0.74
                ElseIf h < 10.1 Then
                    d = 0.74
                ElseIf h < 15.1 Then
                    d = 0.74
                ElseIf h < 20.1 Then
                    d = 0.84
                ElseIf h < 30.1 Then
                    d = 1.0
                ElseIf h < 40.1 Then
                    d = 1.13
                ElseIf h < 50.1 Then
                    d = 1.25
                ElseIf h < 60.1 Then
                    d = 1.35
                ElseIf h < 70.1 Then
                    d = 1.45
                ElseIf h < 80.1 Then
                    d = 1.54
                ElseIf h < 90.1 Then
                    d = 1.62
                ElseIf h < 100.1 Then
                    d = 1.7
                ElseIf h < 150.1 Then
                    d = 2.03
                ElseIf h < 200.1 Then
                    d = 2.3
                ElseIf h < 250.1 Then
                    d = 2.54
                ElseIf h < 300.1 Then
                    d = 2.75
                ElseIf h < 350.1 Then
                    d = 2.94
                Else
                    d = 3.12
                End If
            ' Column 3 repeats one value for every band up to 30.1, so its first real step is at
            ' 40.1.
            Case 3
                If h < 5.1 Then
                    d = 0.62
                ElseIf h < 10.1 Then
                    d = 0.62
                ElseIf h < 15.1 Then
                    d = 0.62
                ElseIf h < 20.1 Then
                    d = 0.62
                ElseIf h < 30.1 Then
                    d = 0.62
                ElseIf h < 40.1 Then
                    d = 0.73
                ElseIf h < 50.1 Then
                    d = 0.84
                ElseIf h < 60.1 Then
                    d = 0.93
                ElseIf h < 70.1 Then
                    d = 1.02
                ElseIf h < 80.1 Then
                    d = 1.11
                ElseIf h < 90.1 Then
                    d = 1.19
                ElseIf h < 100.1 Then
                    d = 1.27
                ElseIf h < 150.1 Then
                    d = 1.61
                ElseIf h < 200.1 Then
                    d = 1.92
                ElseIf h < 250.1 Then
                    d = 2.19
                ElseIf h < 300.1 Then
                    d = 2.45
                ElseIf h < 350.1 Then
                    d = 2.68
                Else
                    d = 2.91
                End If
        End Select
        ' d is only assigned inside a matched Case, so it is 0 when the index is out of range.
        Return d
    End Function

    ''' <summary>
    ''' Has the same banding and fallback as GetUz_2001 but different values. It is the lookup the
    ''' handlers below use. For example, index 2 with a height of 45 falls in the "&lt; 50.1" band
    ''' and returns 1.1.
    ''' </summary>
    Private Function GetUz() As Double
        Dim d As Double
        Dim h As Double
        Dim L As Long = Me.ComboBoxEdit1.SelectedIndex
        h = c2dbl(Me.TextEdit1.Text)
        Select Case L
            Case 0
                If h < 5.1 Then
                    d = 1.09
                ElseIf h < 10.1 Then
                    d = 1.28
                ElseIf h < 15.1 Then
                    d = 1.42
                ElseIf h < 20.1 Then
                    d = 1.52
                ElseIf h < 30.1 Then
                    d = 1.67
                ElseIf h < 40.1 Then
                    d = 1.79
                ElseIf h < 50.1 Then
                    d = 1.89
                ElseIf h < 60.1 Then
                    d = 1.97
                ElseIf h < 70.1 Then
                    d = 2.05
                ElseIf h < 80.1 Then
                    d = 2.12
                ElseIf h < 90.1 Then
                    d = 2.18
                ElseIf h < 100.1 Then
                    d = 2.23
                ElseIf h < 150.1 Then
                    d = 2.46
                ElseIf h < 200.1 Then
                    d = 2.64
                ElseIf h < 250.1 Then
                    d = 2.78
                Else
                    d = 2.91
                End If
            ' Every column ends at 2.91. Higher column indexes keep adding bands to larger heights
            ' before reaching that cap: 250.1 for index 0, 300.1 for 1, 400.1 for 2 and 500.1 for
            ' 3.
            Case 1
                If h < 5.1 Then
                    d = 1.0
                ElseIf h < 10.1 Then
                    d = 1.0
                ElseIf h < 15.1 Then
                    d = 1.13
                ElseIf h < 20.1 Then
                    d = 1.23
                ElseIf h < 30.1 Then
                    d = 1.39
                ElseIf h < 40.1 Then
                    d = 1.52
                ElseIf h < 50.1 Then
                    d = 1.62
                ElseIf h < 60.1 Then
                    d = 1.71
                ElseIf h < 70.1 Then
                    d = 1.79
                ElseIf h < 80.1 Then
                    d = 1.87
                ElseIf h < 90.1 Then
                    d = 1.93
                ElseIf h < 100.1 Then
                    d = 2.0
                ElseIf h < 150.1 Then
                    d = 2.25
                ElseIf h < 200.1 Then
                    d = 2.46
                ElseIf h < 250.1 Then
                    d = 2.63
                ElseIf h < 300.1 Then
                    d = 2.77
                Else
                    d = 2.91
                End If
            Case 2
                If h < 5.1 Then
                    d = 0.65
                ElseIf h < 10.1 Then
                    d = 0.65
                ElseIf h < 15.1 Then
                    d = 0.65
                ElseIf h < 20.1 Then
                    d = 0.74
                ElseIf h < 30.1 Then
                    d = 0.88
                ElseIf h < 40.1 Then
                    d = 1.0
                ElseIf h < 50.1 Then
                    d = 1.1
                ElseIf h < 60.1 Then
                    d = 1.2
                ElseIf h < 70.1 Then
                    d = 1.28
                ElseIf h < 80.1 Then
                    d = 1.36
                ElseIf h < 90.1 Then
                    d = 1.43
                ElseIf h < 100.1 Then
                    d = 1.5
                ElseIf h < 150.1 Then
                    d = 1.79
                ElseIf h < 200.1 Then
                    d = 2.03
                ElseIf h < 250.1 Then
                    d = 2.24
                ElseIf h < 300.1 Then
                    d = 2.43
                ElseIf h < 350.1 Then
                    d = 2.6
                ElseIf h < 400.1 Then
                    d = 2.76
                Else
                    d = 2.91
                End If
            ' Column 3 holds 0.51 for all heights below 30.1 and then rises in steps until it
            ' reaches 2.91 above 500.1.
            Case 3
                If h < 5.1 Then
                    d = 0.51
                ElseIf h < 10.1 Then
                    d = 0.51
                ElseIf h < 15.1 Then
                    d = 0.51
                ElseIf h < 20.1 Then
                    d = 0.51
                ElseIf h < 30.1 Then
                    d = 0.51
                ElseIf h < 40.1 Then
                    d = 0.6
                ElseIf h < 50.1 Then
                    d = 0.69
                ElseIf h < 60.1 Then
                    d = 0.77
                ElseIf h < 70.1 Then
                    d = 0.84
                ElseIf h < 80.1 Then
                    d = 0.91
                ElseIf h < 90.1 Then
                    d = 0.98
                ElseIf h < 100.1 Then
                    d = 1.04
                ElseIf h < 150.1 Then
                    d = 1.33
                ElseIf h < 200.1 Then
                    d = 1.58
                ElseIf h < 250.1 Then
                    d = 1.81
                ElseIf h < 300.1 Then
                    d = 2.02
                ElseIf h < 350.1 Then
                    d = 2.22
                ElseIf h < 400.1 Then
                    d = 2.4
                ElseIf h < 450.1 Then
                    d = 2.58
                ElseIf h < 500.1 Then
                    d = 2.74
                Else
                    d = 2.91
                End If
        End Select
        Return d
    End Function
    ''' <summary>
    ''' Val returns 0 for text that does not start with a number, so blank or non-numeric input is
    ''' rejected just like values below 0.3. Focus is sent back to the field until the value is
    ''' corrected.
    ''' </summary>
    Private Sub PopupContainerEdit3_Leave(sender As Object, e As EventArgs) Handles PopupContainerEdit3.Leave
        If Val(PopupContainerEdit3.Text) < 0.3 Then
            MsgBox("依据建筑结构荷载规范GB50009规定，基本风压取值不得小于0.3kN/m2，请修改。")
            PopupContainerEdit3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Confirms the height coefficient and closes the popup. This is the only handler here that
    ''' records the category text in PWind.Earth; live edits only refresh the displayed value.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim Uz As Double = Me.GetUz
        Me.PopupContainerEdit2.Text = Uz
        Me.PopupContainerEdit2.ClosePopup()
        PWind.Earth = Me.ComboBoxEdit1.Text
    End Sub

    ''' <summary>
    ''' Recomputes on every category change so the popup field always matches the current selection.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim Uz As Double = Me.GetUz
        Me.PopupContainerEdit2.Text = Uz
    End Sub

    ''' <summary>
    ''' Runs on each edit of the height, so partial input is looked up as typed.
    ''' </summary>
    Private Sub TextEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit1.EditValueChanged
        Dim Uz As Double = Me.GetUz
        Me.PopupContainerEdit2.Text = Uz
    End Sub

    ''' <summary>
    ''' When the popup opens with an empty or "0" height, the height is filled from the first comma
    ''' field of gstrJSJdata.
    ''' </summary>
    Private Sub PopupContainerEdit2_Popup(sender As Object, e As EventArgs) Handles PopupContainerEdit2.Popup
        If Me.TextEdit1.Text = "0" Or Me.TextEdit1.Text = "" Then
            Me.TextEdit1.Text = GetSubStr(gstrJSJdata, 1, ",")
        End If
    End Sub


    ''' <summary>
    ''' Shows one of the two input groups and moves GroupControl2 up to GroupControl1's position, so
    ''' both occupy the same spot. The shape coefficient is then recalculated for the new choice.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        Me.GroupControl1.Visible = False
        Me.GroupControl2.Visible = False
        Me.GroupControl2.Top = Me.GroupControl1.Top
        If Me.ComboBoxEdit5.SelectedIndex = 0 Then
            Me.GroupControl1.Visible = True
        Else
            Me.GroupControl2.Visible = True
        End If
        '风荷载体型系数
        Dim Us As Double
        ' glngModSign selects the formula set: 2 uses the ZheJiang set, 3 the WK set, 7 and 8 call
        ' GetUs with argument 1, and any other value calls GetUs with its default argument of 0.
        If glngModSign = 2 Then  '浙江
            Us = Me.GetUs_ZheJiang
        ElseIf glngModSign = 3 Then  '无锡
            Us = Me.GetUs_WK
        ElseIf glngModSign = 7 Then
            Us = Me.GetUs(1)
        ElseIf glngModSign = 8 Then
            Us = Me.GetUs(1)
        Else
            Us = Me.GetUs
        End If

        '填入体型系数
        Me.PopupContainerEdit1.Text = Us
    End Sub

    ''' <summary>
    ''' Buttons 3 to 7 each force one specific formula set, regardless of glngModSign, then close
    ''' the popup.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim Us As Double = Me.GetUs(1)
        Me.PopupContainerEdit1.Text = Us
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim Us As Double = Me.GetUs_ZheJiang()
        Me.PopupContainerEdit1.Text = Us
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        Dim Us As Double = Me.GetUs_WK
        Me.PopupContainerEdit1.Text = Us
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click   '上海
        Dim Uz As Double = Me.GetUs_SH
        Me.PopupContainerEdit1.Text = Uz
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        Dim Us As Double = Me.GetUs_YuNan

        Me.PopupContainerEdit1.Text = Us
        Me.PopupContainerEdit1.ClosePopup()
    End Sub
    ''' <summary>
    ''' Builds the shape coefficient from the option chosen in RadioGroup3. Option 0 gives 0, option
    ''' 2 gives 1.0, options 1 and 3 use a finite geometric sum, and any other index leaves 0. The
    ''' result is rounded to three decimals.
    ''' </summary>
    Private Function GetUs_SH() As Double
        Dim Us As Double
        Dim u As Double
        Dim A1 As Double
        Dim A2 As Double
        Dim n As Integer
        Dim k1 As Double = 0.97
        u = c2dbl(Me.TextEdit14.Text)

        A1 = c2dbl(Me.TextEdit13.Text)
        A2 = c2dbl(Me.TextEdit12.Text)

        n = CInt(Me.SpinEdit2.Text)
        k1 = c2dbl(Me.TextEdit11.Text)

        ' The inputs are stored in PWind before any branch runs, so PWind is updated even when
        ' option 0 or 2 ignores them. PWind.η receives k1 before the cap at 0.99 is applied.
        PWind.An = A1
        PWind.Aw = A2
        PWind.ut = u
        PWind.Index = Me.RadioGroup3.SelectedIndex
        PWind.η = k1
        PWind.n = n

        If Me.RadioGroup3.SelectedIndex = 0 Then

            Us = 0
        ElseIf Me.RadioGroup3.SelectedIndex = 1 Then
            ' (1 - k^n)/(1 - k) equals 1 + k + ... + k^(n-1). When A1/A2 is at most 0.1, k is
            ' fixed at 0.97 and the TextEdit11 value is ignored. For example, u=1.3, A1/A2=0.05
            ' and n=3 give a sum of 2.9109 and 1.2*1.3*0.05*2.9109 = 0.227.
            If A1 / A2 <= 0.1 Then
                Us = 1.2 * u * (A1 / A2) * ((1 - 0.97 ^ n) / (1 - 0.97))
            Else
                ' Capping k1 at 0.99 keeps the denominator 1 - k1 away from zero when the entered
                ' factor is 1 or more.
                If k1 > 0.99 Then
                    k1 = 0.99
                End If
                Us = 1.2 * u * (A1 / A2) * ((1 - k1 ^ n) / (1 - k1))
            End If
        ElseIf Me.RadioGroup3.SelectedIndex = 2 Then
            Us = 1.0
        ElseIf Me.RadioGroup3.SelectedIndex = 3 Then
            If k1 > 0.99 Then
                k1 = 0.99
            End If
            ' Option 3 uses the same series without the area ratio, scaled by 0.8 instead of 1.2.
            Us = u * 0.8 * ((1 - k1 ^ n) / (1 - k1))
        End If
        Return Math.Round(Us, 3)
    End Function

    ''' <summary>
    ''' Multiplies the ButtonEdit2 value by 1.3 and rounds to three decimals. For example, 0.8 gives
    ''' 1.04.
    ''' </summary>
    Private Function GetUs_YuNan() As Double
        Dim Us As Double
        Dim Uz As Double
        Uz = c2dbl(Me.ButtonEdit2.Text)
        Us = Uz * 1.3
        Return Math.Round(Us, 3)
    End Function
    '无锡风荷载
    Private Function GetUs_WK() As Double
        ' Option 0 of RadioGroup2 gives 1.3 times the entered coefficient. Option 1 uses the area
        ' ratio and geometric sum without multiplying by u, with the same switch at 0.1 and cap at
        ' 0.99. Any other index returns 0.
        Dim Us As Double
        Dim u As Double
        Dim A1 As Double
        Dim A2 As Double
        Dim n As Integer
        Dim K1 As Double = 0.97
        u = c2dbl(Me.TextEdit4.Text)

        A1 = c2dbl(Me.TextEdit5.Text)
        A2 = c2dbl(Me.TextEdit6.Text)

        n = CInt(Me.SpinEdit1.Text)
        K1 = c2dbl(Me.TextEdit7.Text)
        If Me.RadioGroup2.SelectedIndex = 0 Then
            Us = 1.3 * u
        ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
            If A1 / A2 <= 0.1 Then
                Us = 1.2 * (A1 / A2) * ((1 - 0.97 ^ n) / (1 - 0.97))
            Else
                If K1 > 0.99 Then
                    K1 = 0.99
                End If
                Us = 1.2 * (A1 / A2) * ((1 - K1 ^ n) / (1 - K1))
            End If

        End If
        Return Math.Round(Us, 3)
    End Function

    '浙江风荷载
    Private Function GetUs_ZheJiang() As Double
        Dim Us As Double
        Dim Fiy As Double
        Dim n As Integer
        Dim K1 As Double = 0.97
        ' The spin text is converted to Integer implicitly.
        n = Me.SpinEdit3.Text
        K1 = c2dbl(Me.TextEdit15.Text)


        If Me.RadioGroup1.SelectedIndex = 0 Then
            Us = 0
        ElseIf Me.RadioGroup1.SelectedIndex = 1 Then

            ' The third and second comma fields of gstrJSJdata are passed, in that order, as the
            ' two arguments. The returned value then drives the same 0.1 switch and series as the
            ' other regional formulas.
            Fiy = yTable.FengGetFiy_ZheJiang(CDbl(GetSubStr(gstrJSJdata, 3, ",")), CDbl(GetSubStr(gstrJSJdata, 2, ",")))
            If Fiy <= 0.1 Then
                Us = Fiy * ((1 - 0.97 ^ n) / (1 - 0.97))
            Else
                If K1 > 0.99 Then
                    K1 = 0.99
                End If
                Us = Fiy * ((1 - K1 ^ n) / (1 - K1))
            End If

        Else
            ' Every index other than 0 and 1, including -1, falls here and returns 1.
            Us = 1
        End If
        Return Math.Round(Us, 3)
    End Function


    '风荷载体型系数
    Private Function GetUs(Optional Index As Integer = 0) As Double
        ' Returns the default shape coefficient. ComboBoxEdit4 picks the base: index 0 takes a
        ' value derived from gstrJSJdata, while other indexes take either a width-based value or
        ' the derived value Myd, depending on ComboBoxEdit5. CheckEdit2 can limit the result to
        ' 1.0.
        Dim Us As Double
        Dim us4 As Double

        us4 = c2dbl(Me.TextEdit2.Text)
        Dim Mys As Double
        Dim Myd As Double

        Dim Bs As Double
        Dim n1 As Integer
        Dim XJ As Double
        Dim H2 As Double

        Bs = c2dbl(Me.TextEdit3.Text)
        n1 = CInt(c2dbl(Me.TextEdit8.Text))
        XJ = c2dbl(Me.TextEdit9.Text)
        H2 = c2dbl(Me.ButtonEdit1.Text)

        ' Mys scales 1.2 by the percentage left after n1*XJ is subtracted from 100. Myd then
        ' combines it with H2. For example, n1=2, XJ=10 and H2=0.5 give Mys = 0.96 and Myd = 0.96
        ' + 0.5 - 0.4 = 1.06.
        Mys = 1.2 * (100 - n1 * XJ) / 100
        Myd = Mys + H2 - (Mys * H2) / 1.2

        ' Myd is shown in TextEdit10 on every call, whichever branch is used below.
        Me.TextEdit10.Text = Myd

        Dim FengFiy As Double   '风压力强度

        If Me.ComboBoxEdit4.SelectedIndex = 0 Then
            ' The fourth comma field of gstrJSJdata chooses the function. "7" uses the grid
            ' interpolation below. Any other value uses FengGetFiy, and "4" additionally
            ' multiplies that result by 1.06.
            If GetSubStr(gstrJSJdata, 4, ",") = "7" Then
                FengFiy = FengGetFiy_New(c2dbl(GetSubStr(gstrJSJdata, 3, ",")), c2dbl(GetSubStr(gstrJSJdata, 2, ",")))
            Else
                FengFiy = FengGetFiy(c2dbl(GetSubStr(gstrJSJdata, 3, ",")), c2dbl(GetSubStr(gstrJSJdata, 2, ",")))
                If GetSubStr(gstrJSJdata, 4, ",") = "4" Then
                    FengFiy = FengFiy * 1.06
                End If
            End If

            ' Both paths are scaled by 1.2 before the value is used as the coefficient.
            FengFiy = 1.2 * FengFiy

            Us = FengFiy
        ElseIf Me.ComboBoxEdit4.SelectedIndex = 1 Then
            ' Index 1 divides 1.2 times the TextEdit2 value by Bs when ComboBoxEdit5 is 0, and
            ' otherwise uses Myd unchanged.
            If Me.ComboBoxEdit5.SelectedIndex = 0 Then
                Us = 1.2 * us4 / Bs
            Else
                Us = Myd
            End If
        Else
            ' Any other index uses factors 1.3 times larger than index 1, since 1.56 = 1.3 * 1.2.
            If Me.ComboBoxEdit5.SelectedIndex = 0 Then
                Us = 1.56 * us4 / Bs
            Else
                Us = 1.3 * Myd
            End If
        End If

        ' When checked, the coefficient is limited to at most 1.0 before rounding.
        If Me.CheckEdit2.Checked Then
            Us = Min(Us, 1.0)
        End If

        Return Math.Round(Us, 3)

    End Function
    '风荷载 
    Public Function FengGetFiy_New(ByVal BuJu As Double, ByVal ZhongJu As Double) As Double
        ' Clamps BuJu to 0.6–2 and ZhongJu to 0.4–2, so out-of-range inputs take the edge grid
        ' values. After clamping, BuJu = 2 falls in the last 1.8–2 bracket.
        If BuJu < 0.6 Then BuJu = 0.6
        If ZhongJu < 0.4 Then ZhongJu = 0.4
        If BuJu > 2 Then BuJu = 2
        If ZhongJu > 2 Then ZhongJu = 2

        Dim X1 As Double, X2 As Double
        Dim Y1 As Double, Y2 As Double
        ' Finds the grid interval around each input. The grids are not uniform: for example, BuJu
        ' 1.0 lies between 0.9 and 1.05, and ZhongJu 1.25 lies between 1.2 and 1.3.
        If BuJu < 0.75 Then
            X1 = 0.6 : X2 = 0.75
        ElseIf BuJu < 0.9 Then
            X1 = 0.75 : X2 = 0.9
        ElseIf BuJu < 1.05 Then
            X1 = 0.9 : X2 = 1.05
        ElseIf BuJu < 1.2 Then
            X1 = 1.05 : X2 = 1.2
        ElseIf BuJu < 1.35 Then
            X1 = 1.2 : X2 = 1.35
        ElseIf BuJu < 1.5 Then
            X1 = 1.35 : X2 = 1.5
        ElseIf BuJu < 1.6 Then
            X1 = 1.5 : X2 = 1.6
        ElseIf BuJu < 1.8 Then
            X1 = 1.6 : X2 = 1.8
        Else
            X1 = 1.8 : X2 = 2
        End If

        If ZhongJu < 0.6 Then
            Y1 = 0.4 : Y2 = 0.6
        ElseIf ZhongJu < 0.75 Then
            Y1 = 0.6 : Y2 = 0.75
        ElseIf ZhongJu < 0.9 Then
            Y1 = 0.75 : Y2 = 0.9
        ElseIf ZhongJu < 1 Then
            Y1 = 0.9 : Y2 = 1
        ElseIf ZhongJu < 1.2 Then
            Y1 = 1 : Y2 = 1.2
        ElseIf ZhongJu < 1.3 Then
            Y1 = 1.2 : Y2 = 1.3
        ElseIf ZhongJu < 1.35 Then
            Y1 = 1.3 : Y2 = 1.35
        ElseIf ZhongJu < 1.5 Then
            Y1 = 1.35 : Y2 = 1.5
        ElseIf ZhongJu < 1.8 Then
            Y1 = 1.5 : Y2 = 1.8
        Else
            Y1 = 1.8 : Y2 = 2
        End If

        Dim Z11 As Double, Z12 As Double
        Dim Z21 As Double, Z22 As Double

        ' Reads GetSubFiy at the four corners of the grid cell. The first index is the BuJu node
        ' and the second is the ZhongJu node.
        Z11 = GetSubFiy(X1, Y1)
        Z12 = GetSubFiy(X1, Y2)
        Z21 = GetSubFiy(X2, Y1)
        Z22 = GetSubFiy(X2, Y2)

        Dim Z31 As Double, Z32 As Double
        Dim Z41 As Double

        ' GetInsertValue is given the two bracket points and the actual value. It is applied first
        ' along ZhongJu for each X column, then along BuJu across those two results, which gives
        ' the returned value.
        Z31 = GetInsertValue(Y1, Z11, Y2, Z12, ZhongJu)
        Z32 = GetInsertValue(Y1, Z21, Y2, Z22, ZhongJu)

        Z41 = GetInsertValue(X1, Z31, X2, Z32, BuJu)

        Return Z41
    End Function
End Class
