' Drives the input side of a scaffold beam form: combo boxes swap labels, default values and steel
' section lists, and every input that affects the sketch calls Picture1.Refresh. Picture1's Paint
' event is the only place drawing happens; there DrawPic rebuilds the whole sketch from this
' form's edits and from JsJ_DS1's controls. ComboBoxEdit5 and ComboBoxEdit15 reach into other
' dialogs: frmHeZaiParam, and HeZhai_JSJ1 with the shared glngJSJSign. FinishSelDraw and
' FinishSelJM are BaseForm callbacks that copy gstrReturnVal into the two popup editors.
Imports System.Math
Imports System.Data.SqlClient

Imports TX.TXSharedFuncs
Imports TX.TXCommandSets
Imports TX.TXStringBuilder


Imports GarlaVik.PK
Imports LibCommClass.CommClass

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmPanKouXT
    Inherits BaseForm

    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    ''' <summary>
    ''' Receives a non-empty gstrReturnVal in FinishSelDraw; PopupContainerEdit2 receives it in
    ''' FinishSelJM.
    ''' </summary>
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    ''' <summary>
    ''' Filled from a bitmap file by loadpic_Shanghai.
    ''' </summary>
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    ''' <summary>
    ''' Its index chooses which of two scaffold-use lists ComboBoxEdit15_SelectedIndexChanged puts
    ''' into HeZhai_JSJ1.ComboBoxEdit3.
    ''' </summary>
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmXuanTiaoMap.ShowDialog()
    End Sub

    '计算简图二
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmXuanTiaoMap1.ShowDialog()
    End Sub

    Private Sub ComboBoxEdit5_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit5.ButtonClick
        ' Button 1 is visible only while ComboBoxEdit5 is at index 2, so this reopens the custom
        ' load dialog for that choice.
        If e.Button.Index = 1 Then '查看规范要点
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' Hidden first on every change so that leaving index 2 removes the button that reopens the
        ' dialog.
        ComboBoxEdit5.Properties.Buttons(1).Visible = False

        If ComboBoxEdit5.SelectedIndex = 2 Then '自定义单块脚手板上作用的活荷载标准值及脚手板上的荷载组合
            frmHeZaiParam.ShowMe()

            ComboBoxEdit5.Properties.Buttons(1).Visible = True
        End If
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        ' Drawing happens only in Picture1_Paint, so each input that the sketch reads forces a
        ' repaint here.
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        ' TextEdit10 means a distance at index 0 and an angle otherwise; DrawPic reads it the same
        ' way, so label and default must change together. Setting its Text also raises
        ' TextEdit10_EditValueChanged, which repaints as well.
        If ComboBoxEdit11.SelectedIndex = 0 Then
            Label19.Text = "上部拉绳点与墙支点的距离(m)"
            TextEdit10.Text = "5.00"
        Else
            Label19.Text = "拉绳与水平钢梁的夹角(度)"
            TextEdit10.Text = "30"
        End If
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        ' Mirrors ComboBoxEdit11 for the lower member: TextEdit11 is a distance at index 0 and an
        ' angle otherwise, and DrawPic draws the lower lines by the same index.
        If ComboBoxEdit12.SelectedIndex = 0 Then
            Label20.Text = "下部支点与墙支点的距离(m)"
            TextEdit11.Text = "5.00"
        Else
            Label20.Text = "斜撑与水平钢梁的夹角(度)"
            TextEdit11.Text = "30"
        End If
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.EditValueChanged
        Picture1.Refresh()
    End Sub
    Private Sub TextEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged
        Picture1.Refresh()
    End Sub


    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        ' setControl2 runs before the repaint so that the sketch sees the updated control state.
        setControl2()
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        setControl2()
        Picture1.Refresh()
    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ShowWord("2002")
    End Sub

    Public Overrides Sub FinishSelDraw()
        ' Only a non-empty gstrReturnVal is copied; otherwise the popup keeps its text and stays
        ' open.
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Public Overrides Sub FinishSelJM()
        If gstrReturnVal <> "" Then
            PopupContainerEdit2.Text = gstrReturnVal
            PopupContainerEdit2.ClosePopup()
        End If
    End Sub

    '钢丝绳
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' setControl runs before Picture1.Refresh because DrawPic reads CheckEdit1 and CheckEdit2
        ' directly.
        setControl()
        Picture1.Refresh()

    End Sub
    '钢拉杆
    Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setControl()
        Picture1.Refresh()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Chr(13) + Chr(10) gives a CR LF line break inside the message box text.
        MsgBox("根据扣件脚手架2011新规范6.10条规定：" & Chr(13) + Chr(10) & "钢丝绳和钢拉杆不参与悬挑梁计算。" & Chr(13) + Chr(10) & "计算时不需设置钢丝绳；如特殊情况参与计算时选择设置钢丝绳。")
    End Sub

    Private Sub loadpic_Shanghai()
        Dim strPath As String
        strPath = app.path
        ' Appends the separator only when app.path lacks a trailing backslash, so the folder
        ' always ends in a single "\bmp\".
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "\bmp\"
        End If


        ' Image.FromFile throws if the file is missing or is not a valid image, and nothing here
        ' catches it.
        PictureEdit1.Image = System.Drawing.Image.FromFile(strPath & "Z4.0.1.bmp")


    End Sub


    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Clears the list before refilling it, so earlier entries never accumulate across changes.
        Dim items As ComboBoxItemCollection = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        items.Clear()

        ' Indexes 0 and 2 share the first list; any other index, including -1, gets the second
        ' list.
        If Me.ComboBoxEdit15.SelectedIndex = 0 Or Me.ComboBoxEdit15.SelectedIndex = 2 Then
            items.Add("砌筑工程作业脚手架")
            items.Add("其他主体结构工程作业脚手架")
            items.Add("装饰装修作业脚手架")
            items.Add("防护作业脚手架")
            items.Add("其他作业脚手架")

            ' Index 0 is selected and glngJSJSign is reset to 0 in both branches, so the load
            ' calculation restarts from the first entry whichever list is loaded.
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0

        Else
            items.Add("装修脚手架")
            items.Add("混凝土、砌筑结构脚手架")
            items.Add("轻型钢结构及空间网格结构脚手架")
            items.Add("普通钢结构脚手架")
            items.Add("其他用途脚手架")

            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0

        End If

        items = Nothing

    End Sub

    '选择规范时调用此函数,重置荷载计算下拉列表框
    Private Sub SetCombo()
        ' Always loads the same five entries as ComboBoxEdit15's index 0/2 branch, with the same
        ' reset of the selection and glngJSJSign.
        Dim items As ComboBoxItemCollection = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        items.Clear()

        items.Add("砌筑工程作业脚手架")
        items.Add("其他主体结构工程作业脚手架")
        items.Add("装饰装修作业脚手架")
        items.Add("防护作业脚手架")
        items.Add("其他作业脚手架")

        HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        glngJSJSign = 0

        items = Nothing
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmStructSafeCoff.ShowMe(0)

    End Sub

    ' The three section lists follow the kind chosen (I-beam or channel), as in frmXuanTiaoJSJ.
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Call ComboClick2()
    End Sub
    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Call ComboClick3()
    End Sub
    Private Sub ComboBoxEdit8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        Call ComboClick8()
    End Sub
    Private Sub ComboClick2()
        ' Any index other than 0 sets the channel label, even -1, where the Select Case below
        ' leaves the section list unchanged.
        If Me.ComboBoxEdit2.SelectedIndex = 0 Then
            Me.Label5.Text = "主梁工字钢型号"
        Else
            Me.Label5.Text = "主梁槽钢型号"
        End If
        Dim i As Integer
        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 0
                ' The list is rebuilt on each change; the default index 3 selects the fourth
                ' entry, "16号工字钢".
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
                ' 30 channel sizes; index 7 selects "[16a槽钢", the channel default for the main
                ' beam.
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
    Private Sub ComboClick3()
        ' Same pattern as ComboClick2 for the secondary beam, but with lower defaults.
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
                    ' The secondary beam defaults to the first I-beam entry, "10号工字钢", not the
                    ' fourth as in ComboClick2.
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
                    ' Index 3 selects "[10槽钢" as the secondary beam's channel default.
                    Me.ComboBoxEdit4.SelectedIndex = 3
                End With
        End Select
    End Sub
    Private Sub ComboClick8()
        ' Same lists and defaults as ComboClick2 (index 3 for I-beam, 7 for channel), applied to
        ' ComboBoxEdit7.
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

    ' The sketch is drawn anew on each paint from the current inputs, as in frmGGXuanTiaoJSJ,
    ' whose layout (JsJ_DS1, ropes and rods) this form shares.
    Private m_clsDraw As ClsDrawer
    ''' <summary>
    ''' Runs on each repaint, including those requested by Picture1.Refresh in the input handlers
    ''' above.
    ''' </summary>
    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        DrawPic(e)
    End Sub
    Private Sub DrawPic(ByVal e As PaintEventArgs)
        ' A new drawer is created on each paint and bound to this paint's PaintEventArgs, so no
        ' drawing state carries over between paints.
        m_clsDraw = New ClsDrawer
        m_clsDraw.e = e
        Dim N As Double
        Dim LanganNum As Long
        Dim nNum As Integer
        Dim X As Double, X1 As Double, X2 As Double
        Dim i As Integer
        Dim Y As Double
        ' SelectedIndex is -1 when nothing is selected; the Select Case at the end then draws no
        ' yellow lines.
        LanganNum = JsJ_DS1.ComboBoxEdit3.SelectedIndex
        Dim l计算长度 As Double = c2dbl(JsJ_DS1.TextEdit1.Text)
        Dim 立杆步距 As Double = c2dbl(JsJ_DS1.TextEdit3.Text)
        Dim L计算跨度 As Double = c2dbl(JsJ_DS1.TextEdit5.Text)

        ' At index 0, N becomes -1 and the span is forced to 0. Only one vertical line is then
        ' drawn, and X2 is taken from Y + 0.5 instead of the full length.
        If JsJ_DS1.ComboBoxEdit2.SelectedIndex = 0 Then
            N = -1
            L计算跨度 = 0
        Else
            N = 0
        End If

        Dim X第一道与墙离 As Double = c2dbl(TextEdit1.Text)
        Dim X锚固长度 As Double = c2dbl(TextEdit2.Text)
        Dim 上部Y As Double = c2dbl(TextEdit10.Text)
        ' Val truncates to a Long count; 0 or a negative value skips every rope and rod loop
        ' below.
        Dim 道数 As Long = Val(SpinEdit1.Text)
        Dim 步距 As Double = c2dbl(TextEdit9.Text)
        Dim 排距 As Double = c2dbl(TextEdit8.Text)
        Dim 下部距离 As Double = c2dbl(TextEdit11.Text)

        e.Graphics.DrawLine(Pens.Yellow, 0, -10, 0, 10)
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(Color.Brown), 3)
        ' The coordinate origin is placed at three quarters of Picture1's width and half its
        ' height, so the sketch extends mainly to the left of that point.
        m_clsDraw.CreateCoordinate(Me.Picture1.Width * 3 / 4, Me.Picture1.Height * 1 / 2, 10, 10)
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(Color.Brown), 3)
        ''建筑物示意
        For Y = 7.5 To -7.5 Step -0.5
            m_clsDraw.LineEx(0, Y, 1.2, 315, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
        Next
        ' The beam lies on y = 0, running from the anchorage length on the positive side to the
        ' first-row distance on the negative side.
        m_clsDraw.LineP2P(X锚固长度, 0, -1 * X第一道与墙离, 0, ColorTranslator.ToWin32(RGB(255, 32, 0)), 4)
        If CheckEdit1.Checked = True Then
            If ComboBoxEdit11.SelectedIndex = 0 Then
                ' Every rope starts at the same wall point (0, 上部Y). Rope i ends on the beam at x
                ' = -((i-1)*步距 + 排距); with 排距 0.8 and 步距 1.5 the ends are at -0.8, -2.3 and -3.8.
                For i = 1 To 道数
                    m_clsDraw.LineP2P(0, 上部Y, -1 * ((i - 1) * 步距 + 排距), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            ElseIf ComboBoxEdit11.SelectedIndex = 1 Then
                For i = 1 To 道数
                    ' The angle in degrees is turned into a height at the wall. With 30 and a
                    ' reach of 0.8, Y = 0.8*tan(30°) ≈ 0.46; a reach of 2.3 gives about 1.33, so
                    ' each rope keeps the same angle.
                    Y = ((i - 1) * 步距 + 排距) * (Math.Tan(上部Y * Math.PI / 180))
                    m_clsDraw.LineP2P(0, Y, -1 * ((i - 1) * 步距 + 排距), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            End If

        End If
        If CheckEdit2.Checked = True Then
            If ComboBoxEdit12.SelectedIndex = 0 Then
                For i = 1 To 道数
                    ' The lower rods mirror the ropes below the beam, all meeting the wall at (0,
                    ' -下部距离).
                    m_clsDraw.LineP2P(0, -下部距离, -1 * ((i - 1) * 步距 + 排距), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            ElseIf ComboBoxEdit12.SelectedIndex = 1 Then
                For i = 1 To 道数
                    ' Same tangent rule as the upper ropes, negated below so the rod rises from
                    ' the wall support to the beam at the given angle.
                    Y = ((i - 1) * 步距 + 排距) * (Math.Tan(下部距离 * Math.PI / 180))
                    m_clsDraw.LineP2P(0, -Y, -1 * ((i - 1) * 步距 + 排距), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            End If
        End If


        Y = -L计算跨度
        ' Not on the Double N works as a Long: Not 0 is -1 (True) and Not -1 is 0 (False). This
        ' vertical line is therefore drawn only when ComboBoxEdit2 is not at index 0.
        If Not N Then
            m_clsDraw.LineP2P(Y, 0, Y, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
        End If
        Y = -L计算跨度 - l计算长度
        m_clsDraw.LineP2P(Y, 0, Y, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
        ' Y is the x position of the outer vertical line. With span 1.05 and length 0.8, Y =
        ' -1.85, X1 = -2.35 and X2 = -0.55, so each horizontal line overhangs both verticals by
        ' 0.5.
        Y = -(L计算跨度 + l计算长度)
        X1 = Y - 0.5
        X2 = Y + l计算长度 + 0.5
        If N <> 0 Then
            X2 = Y + 0.5
        End If
        X = 0.5
        nNum = 0
        ' Horizontal lines start at height 0.5 and step by 立杆步距 until they pass 7.5. With 1.8 they
        ' are drawn at 0.5, 2.3, 4.1 and 5.9. A step of 0 or less exits at once, so the loop
        ' cannot stall.
        Do Until X > 7.5 Or 立杆步距 <= 0
            m_clsDraw.LineP2P(X2, X, X1, X, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
            X = X + 立杆步距
        Loop

        ' X is reset for the yellow lines, while nNum still holds 0 from above. The nNum > 30
        ' limit caps these loops at 31 passes, even when 立杆步距 is not positive.
        X = 0.5

        Select Case LanganNum
            ' Groups of three indexes give the same drawing: every level, every second level, or
            ' every third level, each drawn from the wall out to X2.
            Case 2, 5, 8
                Do Until X > 7.5 Or nNum > 30
                    m_clsDraw.LineP2P(0, X, X2, X, ColorTranslator.ToWin32(Color.Yellow), 0)
                    X = X + 立杆步距
                    nNum = nNum + 1
                Loop

            Case 1, 4, 7
                Do Until X > 7.5 Or nNum > 30
                    ' Draws when nNum is even. With a step of 1.8 that is nNum 0 and 2, so lines
                    ' appear at heights 0.5 and 4.1.
                    If Int(nNum / 2) = nNum / 2 Then
                        m_clsDraw.LineP2P(0, X, X2, X, ColorTranslator.ToWin32(Color.Yellow), 0)
                    End If
                    X = X + 立杆步距
                    nNum = nNum + 1
                Loop

            Case 0, 3, 6
                Do Until X > 7.5 Or nNum > 30
                    ' Draws when nNum is a multiple of three. With a step of 1.8 that is nNum 0
                    ' and 3, so lines appear at heights 0.5 and 5.9.
                    If Int(nNum / 3) = nNum / 3 Then
                        m_clsDraw.LineP2P(0, X, X2, X, ColorTranslator.ToWin32(Color.Yellow), 0)
                    End If
                    X = X + 立杆步距
                    nNum = nNum + 1
                Loop
        End Select
    End Sub
End Class
