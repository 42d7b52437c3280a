' Handles the events of a scaffold calculation input form. Each handler keeps the form's controls
' consistent with the current choices: it relabels inputs and resets their defaults, rebuilds
' drop-down lists, swaps the preview images loaded from the bmp folder under app.path(), and
' redraws the Picture1 sketch after each edit. The "L" controls form a separate group. On load,
' that group picks its image, fills the section list for the chosen material type, and runs
' LmatCalculation. LmatCalculation copies the controls into the L_ fields through LGetData,
' derives two section values, and writes them back through LSetData. These steps must run in that
' order.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports SGJSnet.SGJSnetUI
Imports System.Math

Partial Public Class frmPanKouXT2021
    Inherits BaseForm

    '主画面赛入选图窗口信息
    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs)

        frmXuanTiaoMap.ShowDialog()
    End Sub
    '撑杆方式
    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs)

        frmXuanTiaoMap1.ShowDialog()

    End Sub
    '斜拉方式
    '上支点
    Private Sub ComboBoxEdit11_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        ' Index 0 means the input is a distance in metres, any other index means an angle in
        ' degrees. Each switch overwrites what the user typed with that mode's default (5.00 or
        ' 30), because a distance left in the box would otherwise be read as an angle. The sketch
        ' is then redrawn.
        If ComboBoxEdit11.SelectedIndex = 0 Then
            Label19.Text = "上部拉绳点与墙支点的距离(m)"
            TextEdit10.Text = "5.00"
        Else
            Label19.Text = "拉绳与水平钢梁的夹角(度)"
            TextEdit10.Text = "30"
        End If
        Picture1.Refresh()
    End Sub
    Private Sub ComboBoxEdit12_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        ' Same scheme as ComboBoxEdit11, applied to the lower support. Index 0 holds the distance
        ' to the wall support in metres (default 5.00), and any other index holds the brace angle
        ' in degrees (default 30).
        If ComboBoxEdit12.SelectedIndex = 0 Then
            Label20.Text = "下部支点与墙支点的距离(m)"
            TextEdit11.Text = "5.00"
        Else
            Label20.Text = "斜撑与水平钢梁的夹角(度)"
            TextEdit11.Text = "30"
        End If
        Picture1.Refresh()
    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ShowWord("2002")
    End Sub

    ''' <summary>
    ''' When gstrReturnVal is empty, the popup text stays as it was and the popup is left open. Only
    ''' a non-empty result is copied into PopupContainerEdit1 and closes it.
    ''' </summary>
    Public Overrides Sub FinishSelDraw()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Same rule as FinishSelDraw, but the returned value goes to PopupContainerEdit2.
    ''' </summary>
    Public Overrides Sub FinishSelJM()
        If gstrReturnVal <> "" Then
            PopupContainerEdit2.Text = gstrReturnVal
            PopupContainerEdit2.ClosePopup()
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The message says the scaffold code keeps wire ropes and steel tie rods out of the
        ' cantilever beam calculation. Ropes are set up only when a special case needs them.
        MsgBox("根据脚手架规范规定：" & vbCrLf & "钢丝绳和钢拉杆不参与悬挑梁计算。" & vbCrLf & "计算时不需设置钢丝绳；如特殊情况参与计算时选择设置钢丝绳。")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The folder is built by checking the last character of app.path(). For example, "C:\App\"
    ''' gives "C:\App\bmp\", and "C:\App" gives "C:\App/bmp/". Each old image is disposed right
    ''' after it is replaced, because Image.FromFile keeps the file open until its image is
    ''' disposed.
    ''' </summary>
    Private Sub LoadPic()
        Dim str As String
        str = app.path()
        If Strings.Right(str, 1) = "\" Then
            str = str & "bmp\"
        Else
            str = str & "/" & "bmp/"
        End If

        Dim oldImage As Image = PictureEdit1.Image
        PictureEdit1.Image = Image.FromFile(str & "Z4.0.1.bmp")
        If oldImage IsNot Nothing Then oldImage.Dispose()

        oldImage = PictureEdit2.Image
        PictureEdit2.Image = Image.FromFile(str & "XuanT.2.JJ.jpg")
        If oldImage IsNot Nothing Then oldImage.Dispose()

        ' The image loaded just above is now the one replaced and disposed. What PictureEdit2
        ' finally shows depends only on ComboBoxEdit6: index 0 gives JJ, index 1 gives GJ, and any
        ' other index gives LJ.
        oldImage = PictureEdit2.Image
        If ComboBoxEdit6.SelectedIndex = 0 Then
            PictureEdit2.Image = Image.FromFile(str & "XuanT.2.JJ.jpg")
        ElseIf ComboBoxEdit6.SelectedIndex = 1 Then
            PictureEdit2.Image = Image.FromFile(str & "XuanT.2.GJ.jpg")
        Else
            PictureEdit2.Image = Image.FromFile(str & "XuanT.2.LJ.jpg")
        End If
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub
    ''' <summary>
    ''' The scaffold-type list on the embedded HeZhai_JSJ1 control is cleared before it is refilled,
    ''' so switching back and forth never duplicates entries. Each branch also picks a default item
    ''' and sets glngJSJSign: 0 for index 0 and for the final Else, and 4 for indexes 1 and 2.
    ''' </summary>
    Private Sub ComboBoxEdit15_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        '调整脚手架类型
        Dim ii As DevExpress.XtraEditors.Controls.ComboBoxItemCollection

        ii = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items

        ii.Clear()

        If ComboBoxEdit15.SelectedIndex = 0 Then
            ii.Add("砌筑工程作业脚手架")
            ii.Add("其他主体结构工程作业脚手架")
            ii.Add("装饰装修作业脚手架")
            ii.Add("防护作业脚手架")
            ii.Add("其他作业脚手架")
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0


        ElseIf ComboBoxEdit15.SelectedIndex = 1 Then
            ii.Add("防护脚手架")
            ii.Add("装修脚手架")
            ii.Add("结构脚手架")
            ' Index 2 here selects the third entry just added, "结构脚手架".
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 2
            glngJSJSign = 4
        ElseIf ComboBoxEdit15.SelectedIndex = 2 Then
            ii.Add("防护脚手架")
            ii.Add("装修脚手架")
            ii.Add("砌筑作业脚手架")
            ii.Add("结构脚手架")
            ' This list has four entries, so index 2 selects "砌筑作业脚手架", not the structural entry
            ' chosen in the branch above.
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 2
            glngJSJSign = 4
        Else
            ii.Add("装修脚手架")
            ii.Add("混凝土、砌筑结构脚手架")
            ii.Add("轻型钢结构及空间网格结构脚手架")
            ii.Add("普通钢结构脚手架")
            ii.Add("其他用途脚手架")
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds the same four-entry list as index 2 of ComboBoxEdit15 and sets the same glngJSJSign
    ''' of 4. The default selection, though, is the first entry rather than the third.
    ''' </summary>
    Private Sub SetCombo()
        Dim ii As DevExpress.XtraEditors.Controls.ComboBoxItemCollection

        ii = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items

        ii.Clear()

        ii.Add("防护脚手架")
        ii.Add("装修脚手架")
        ii.Add("砌筑作业脚手架")
        ii.Add("结构脚手架")
        HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        glngJSJSign = 4

    End Sub

    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs) Handles BtnStructCoff.Click

        frmStructSafeCoff.ShowMe(1)
    End Sub

    Private Sub CheckEdit4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit4.CheckedChanged
        SetConTrol3()
    End Sub

    ''' <summary>
    ''' TextEdit45 can be edited only while CheckEdit4 is ticked.
    ''' </summary>
    Private Sub SetConTrol3()
        If CheckEdit4.Checked Then
            TextEdit45.Enabled = True
        Else
            TextEdit45.Enabled = False

        End If

    End Sub

    Private Sub TextEdit44_Leave(sender As System.Object, e As System.EventArgs) Handles TextEdit44.Leave
        ' Val returns 0 for empty or non-numeric text, so a blank box also triggers the warning.
        ' Focus is sent back to the box, and the user cannot move on until the value is at least
        ' 1.
        If Val(TextEdit44.Text) < 1 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            TextEdit44.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This handler and the similar ones below only redraw Picture1. The sketch follows the inputs
    ''' because it is repainted after each edit.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(sender As Object, e As System.EventArgs) Handles TextEdit1.TextChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit2_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        setControl()
        Picture1.Refresh()
    End Sub

    Private Sub CheckEdit2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        setControl()
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit21_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit51_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit51.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit19_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit19.TextChanged
        Picture1.Refresh()
    End Sub
    Private Sub TextEdit42_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit42.EditValueChanged
        Picture1.Refresh()
    End Sub
    Private Sub TextEdit10_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit10.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit11_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit11.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit9_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit9.EditValueChanged
        Picture1.Refresh()
    End Sub

    ''' <summary>
    ''' Changing this selection can change which PictureEdit2 image applies, so LoadPic runs here as
    ''' well as the control update and the redraw.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        setControl2()
        LoadPic()
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        setControl2()
        Picture1.Refresh()


    End Sub

    Private Sub SpinEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    ''' <summary>
    ''' The order of steps matters. Lloadpic reads the L combo selections, and LComboClick fills
    ''' LComboBoxEdit7 for the current material type. LmatCalculation then reads LComboBoxEdit7's
    ''' text, so it has to come after LComboClick.
    ''' </summary>
    Private Sub frmLianQ_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        LLoadCombo()

        Lloadpic()
        LComboClick()
        LmatCalculation()
        '连墙件配图位置
        LGroupControl3.Location = LGroupControl6.Location
        LGroupControl3.Visible = False
        LGroupControl4.Location = LGroupControl6.Location
        LGroupControl4.Visible = False
        LGroupControl7.Location = LGroupControl6.Location
        LGroupControl7.Visible = False
        LGroupControl8.Location = LGroupControl6.Location
        LGroupControl8.Visible = False
        '作业 风荷载
        Wind_JSJ1.CheckEdit1.Visible = False
        Wind_JSJ1.CheckEdit1.Checked = True
        Wind_JSJ1.PopupContainerEdit3.Text = 0.3
        Wind_JSJ1.PopupContainerEdit1.Text = 1.0
        Wind_JSJ1.PopupContainerEdit2.Text = 1.28
        LComboBoxEdit12.SelectedIndex = 1

    End Sub
#Region "连墙件 wind"
    ''' <summary>
    ''' Cases 2 and 3 share one image. Case 5 picks a variant from two more combos: with
    ''' LComboBoxEdit12 at 0 it uses K1–K4 (three indexes of LComboBoxEdit13 plus a fallback), and
    ''' otherwise P1–P3. Any unlisted index falls back to Lian_KouJ.jpg.
    ''' </summary>
    Private Sub Lloadpic()
        Dim str As String
        Dim strFile As String
        str = app.path()
        If Strings.Right(str, 1) = "\" Then
            str = str & "bmp\"
        Else
            str = str & "/" & "bmp/"
        End If

        Select Case LComboBoxEdit2.SelectedIndex
            Case 0
                strFile = "Lian_KouJ.jpg"
            Case 1
                strFile = "Lian_HanF.jpg"
            Case 2
                strFile = "Lian_LuoS.jpg"
            Case 3
                strFile = "Lian_LuoS.jpg"
            Case 4
                strFile = "Lian_LaJie.jpg"
            Case 5
                strFile = "Lian_LaCheng.jpg"
                If LComboBoxEdit12.SelectedIndex = 0 Then
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        strFile = "Lian_LaChengK1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        strFile = "Lian_LaChengK2.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 2 Then
                        strFile = "Lian_LaChengK3.jpg"
                    Else
                        strFile = "Lian_LaChengK4.jpg"
                    End If
                Else
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        strFile = "Lian_LaChengP1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        strFile = "Lian_LaChengP2.jpg"
                    Else
                        strFile = "Lian_LaChengP3.jpg"
                    End If

                End If

            Case Else
                strFile = "Lian_KouJ.jpg"
        End Select
        ' Only the bare file name is stored under this key, before the folder is prepended. It is
        ' also stored when the file turns out to be missing below.
        SetValue("连墙件计算书配图", strFile, "")

        strFile = str & strFile

        ' Dir returns an empty string when the file is absent. In that case only a message is
        ' shown and LPictureEdit1 keeps its current image.
        If Dir(strFile) <> "" Then
            Dim oldImage As Image = LPictureEdit1.Image
            LPictureEdit1.Image = Image.FromFile(strFile)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Else
            MsgBox("加载示意图失败，请查看是否文件缺失。")
        End If


    End Sub

    ''' <summary>
    ''' The section list has to be rebuilt before the values are recomputed, because LmatCalculation
    ''' reads the new LComboBoxEdit7 selection.
    ''' </summary>
    Private Sub LComboBoxEdit6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LComboBoxEdit6.SelectedIndexChanged
        LComboClick()
        LmatCalculation()
    End Sub
#End Region
#Region "LfunC"
    ''' <summary>
    ''' All controls are enabled first, so each case below only has to disable what does not apply.
    ''' Without this reset, a control disabled for an earlier material type would stay disabled
    ''' after switching.
    ''' </summary>
    Private Sub LComboClick()


        LLabel16.Enabled = True
        LComboBoxEdit7.Enabled = True
        LLabel27.Enabled = True
        LLabel4.Enabled = True
        LLabel5.Enabled = True
        LComboBoxEdit10.Enabled = True
        LComboBoxEdit8.Enabled = True
        LLabel17.Enabled = True
        LTextEdit16.Enabled = True
        LLabel18.Enabled = True
        LTextEdit17.Enabled = True
        LLabel19.Enabled = True
        LTextEdit18.Enabled = True

        LLabel20.Enabled = True
        LTextEdit9.Enabled = True

        ' Case 0 disables the section list and clears it, leaving the two tube inputs enabled.
        ' Cases 1–3 do the opposite: they disable the tube inputs and fill the section list. All
        ' of these cases also disable LTextEdit9.
        Select Case LComboBoxEdit6.SelectedIndex
            Case 0
                '钢管
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False

                LLabel20.Enabled = False
                LTextEdit9.Enabled = False

                LComboBoxEdit7.Properties.Items.Clear()

            Case 1
                '工字钢
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False

                LLabel20.Enabled = False
                LTextEdit9.Enabled = False


                ' This adds 34 sizes, and index 0 selects the first. Setting SelectedIndex after
                ' filling the list keeps the combo's text non-empty for LGetData.
                Dim ia As DevExpress.XtraEditors.Controls.ComboBoxItemCollection
                ia = LComboBoxEdit7.Properties.Items
                ia.Clear()

                ia.Add("10号工字钢")
                ia.Add("12.6号工字钢")
                ia.Add("14号工字钢")
                ia.Add("16号工字钢")
                ia.Add("18号工字钢")
                ia.Add("20a号工字钢")
                ia.Add("20b号工字钢")
                ia.Add("22a号工字钢")
                ia.Add("22b号工字钢")
                ia.Add("25a号工字钢")
                ia.Add("25b号工字钢")
                ia.Add("28a号工字钢")
                ia.Add("28b号工字钢")
                ia.Add("32a号工字钢")
                ia.Add("32b号工字钢")
                ia.Add("32c号工字钢")
                ia.Add("36a号工字钢")
                ia.Add("36b号工字钢")
                ia.Add("36c号工字钢")
                ia.Add("40a号工字钢")
                ia.Add("40b号工字钢")
                ia.Add("40c号工字钢")
                ia.Add("45a号工字钢")
                ia.Add("45b号工字钢")
                ia.Add("45c号工字钢")
                ia.Add("50a号工字钢")
                ia.Add("50b号工字钢")
                ia.Add("50c号工字钢")
                ia.Add("56a号工字钢")
                ia.Add("56b号工字钢")
                ia.Add("56c号工字钢")
                ia.Add("63a号工字钢")
                ia.Add("63b号工字钢")
                ia.Add("63c号工字钢")


                LComboBoxEdit7.SelectedIndex = 0


            Case 2
                '槽钢
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False

                LLabel20.Enabled = False
                LTextEdit9.Enabled = False


                ' This adds 30 sizes, and index 0 selects "[5槽钢".
                Dim ib As DevExpress.XtraEditors.Controls.ComboBoxItemCollection
                ib = LComboBoxEdit7.Properties.Items
                ib.Clear()


                ib.Add("[5槽钢")
                ib.Add("[6.3槽钢")
                ib.Add("[8槽钢")
                ib.Add("[10槽钢")
                ib.Add("[12.6槽钢")
                ib.Add("[14a槽钢")
                ib.Add("[14b槽钢")
                ib.Add("[16a槽钢")
                ib.Add("[16b槽钢")
                ib.Add("[18a槽钢")
                ib.Add("[18b槽钢")
                ib.Add("[20a槽钢")
                ib.Add("[20b槽钢")
                ib.Add("[22a槽钢")
                ib.Add("[22b槽钢")
                ib.Add("[25a槽钢")
                ib.Add("[25b槽钢")
                ib.Add("[25c槽钢")
                ib.Add("[28a槽钢")
                ib.Add("[28b槽钢")
                ib.Add("[28c槽钢")
                ib.Add("[32a槽钢")
                ib.Add("[32b槽钢")
                ib.Add("[32c槽钢")
                ib.Add("[36a槽钢")
                ib.Add("[36b槽钢")
                ib.Add("[36c槽钢")
                ib.Add("[40a槽钢")
                ib.Add("[40b槽钢")
                ib.Add("[40c槽钢")



                LComboBoxEdit7.SelectedIndex = 0


            Case 3
                '角钢
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False

                LLabel20.Enabled = False
                LTextEdit9.Enabled = False


                ' This adds 82 sizes. Index 20 counts from the first entry and lands on "角钢L56X3".
                Dim ic As DevExpress.XtraEditors.Controls.ComboBoxItemCollection

                ic = LComboBoxEdit7.Properties.Items
                ic.Clear()

                ic.Add("角钢L20X3")
                ic.Add("角钢L20X4")
                ic.Add("角钢L25X3")
                ic.Add("角钢L25X4")
                ic.Add("角钢L30X3")
                ic.Add("角钢L30X4")
                ic.Add("角钢L36X3")
                ic.Add("角钢L36X4")
                ic.Add("角钢L36X5")
                ic.Add("角钢L40X3")
                ic.Add("角钢L40X4")
                ic.Add("角钢L40X5")
                ic.Add("角钢L45X3")
                ic.Add("角钢L45X4")
                ic.Add("角钢L45X5")
                ic.Add("角钢L45X6")
                ic.Add("角钢L50X3")
                ic.Add("角钢L50X4")
                ic.Add("角钢L50X5")
                ic.Add("角钢L50X6")
                ic.Add("角钢L56X3")
                ic.Add("角钢L56X4")
                ic.Add("角钢L56X5")
                ic.Add("角钢L56X8")
                ic.Add("角钢L63X4")
                ic.Add("角钢L63X5")
                ic.Add("角钢L63X6")
                ic.Add("角钢L63X8")
                ic.Add("角钢L63X10")
                ic.Add("角钢L70X4")
                ic.Add("角钢L70X5")
                ic.Add("角钢L70X6")
                ic.Add("角钢L70X7")
                ic.Add("角钢L70X8")
                ic.Add("角钢L75X5")
                ic.Add("角钢L75X6")
                ic.Add("角钢L75X7")
                ic.Add("角钢L75X8")
                ic.Add("角钢L75X10")
                ic.Add("角钢L80X5")
                ic.Add("角钢L80X6")
                ic.Add("角钢L80X7")
                ic.Add("角钢L80X8")
                ic.Add("角钢L80X10")
                ic.Add("角钢L90X6")
                ic.Add("角钢L90X7")
                ic.Add("角钢L90X8")
                ic.Add("角钢L90X10")
                ic.Add("角钢L90X12")
                ic.Add("角钢L100X6")
                ic.Add("角钢L100X7")
                ic.Add("角钢L100X8")
                ic.Add("角钢L100X10")
                ic.Add("角钢L100X12")
                ic.Add("角钢L100X14")
                ic.Add("角钢L100X16")
                ic.Add("角钢L110X7")
                ic.Add("角钢L110X8")
                ic.Add("角钢L110X10")
                ic.Add("角钢L110X12")
                ic.Add("角钢L110X14")
                ic.Add("角钢L125X8")
                ic.Add("角钢L125X10")
                ic.Add("角钢L125X12")
                ic.Add("角钢L125X14")
                ic.Add("角钢L140X10")
                ic.Add("角钢L140X12")
                ic.Add("角钢L140X14")
                ic.Add("角钢L140X16")
                ic.Add("角钢L160X10")
                ic.Add("角钢L160X12")
                ic.Add("角钢L160X14")
                ic.Add("角钢L160X16")
                ic.Add("角钢L180X12")
                ic.Add("角钢L180X14")
                ic.Add("角钢L180X16")
                ic.Add("角钢L180X18")
                ic.Add("角钢L200X14")
                ic.Add("角钢L200X16")
                ic.Add("角钢L200X18")
                ic.Add("角钢L200X20")
                ic.Add("角钢L200X24")


                LComboBoxEdit7.SelectedIndex = 20


            ' Case 4 also disables LTextEdit16 to LTextEdit18, but unlike every other case it
            ' leaves LLabel20 and LTextEdit9 enabled.
            Case 4
                'None
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel17.Enabled = False
                LTextEdit16.Enabled = False
                LLabel18.Enabled = False
                LTextEdit17.Enabled = False
                LLabel19.Enabled = False
                LTextEdit18.Enabled = False
            ' Case 5 disables the section and tube inputs and LTextEdit9, but it leaves
            ' LTextEdit16 to LTextEdit18 enabled so they can be typed in.
            Case 5

                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False

                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
        End Select




    End Sub

    ''' <summary>
    ''' Only cases 0–3 derive new values. For any other type, the values LGetData read from
    ''' LTextEdit16 and LTextEdit17 are just written back, rounded to two decimals. For example,
    ''' "12.3456" becomes "12.35".
    ''' </summary>
    Private Sub LmatCalculation()

        LGetData()

        Select Case L_nType
            Case 0
                '钢管
                L_strMatName = "钢管Φ" & LComboBoxEdit10.Text + "×" & LComboBoxEdit8.Text + "mm"
                '外径 壁厚
                Dim d1 As Double 'D
                Dim d2 As Double 'd
                Dim t As Double '厚

                d1 = L_fTubeD
                t = L_fTubeT

                ' The inner diameter is the outer diameter minus two walls. For example, D = 48
                ' and t = 3 give d = 42.
                d2 = d1 - t * 2

                ' The clamp applies only to d1. d2 has already been computed from the original
                ' value.
                If d1 <= 0 Then d1 = 0.0001

                ' For a hollow circle this is sqrt(D² + d²) / 4. With 48 and 42 that is sqrt(2304
                ' + 1764) / 4 ≈ 15.945, shown as 15.95.
                L_fmat_ii = Pow(Pow(d1, 2) + Pow(d2, 2), 0.5) / 4

                ' The annulus area is π(D² − d²) / 4. With 48 and 42 that is π × 540 / 4 ≈ 424.12.
                L_fmat_AA = 3.1415926F * (d1 * d1 - d2 * d2) / 4

            Case 1, 2
                '工字钢 槽钢
                L_strMatName = L_strGang
                ' The displayed combo text is used directly as the lookup key, so the list entries
                ' must match the table's names exactly.
                L_fmat_ii = yTable.GetModelSteelHuiZhuan(L_strMatName)
                L_fmat_AA = yTable.GetModelSteelA(L_strMatName)
            Case 3
                ' Angle names go through trans before the lookup. They are not used raw as the
                ' I-beam and channel names are.
                L_strMatName = trans(L_strGang)
                L_fmat_ii = yTable.GetModelSteelHuiZhuan(L_strMatName)
                L_fmat_AA = yTable.GetModelSteelA(L_strMatName)

        End Select

        LSetData()


    End Sub

    ''' <summary>
    ''' This copies the control state into the L_ fields that LmatCalculation works on. Val turns
    ''' empty or non-numeric text into 0, so a blank tube size arrives as a diameter of 0.
    ''' </summary>
    Private Sub LGetData()
        L_nType = LComboBoxEdit6.SelectedIndex
        L_strType = LComboBoxEdit6.Text
        L_nGang = LComboBoxEdit7.SelectedIndex
        L_strGang = LComboBoxEdit7.Text

        L_fTubeD = Val(LComboBoxEdit10.Text)
        L_fTubeT = Val(LComboBoxEdit8.Text)

        L_fmat_AA = Val(LTextEdit16.Text)
        L_fmat_ii = Val(LTextEdit17.Text)
        L_fmat_ff = Val(LTextEdit18.Text)

        L_fPmax = Val(LTextEdit9.Text)
    End Sub

    ''' <summary>
    ''' Only the two derived values are written back, formatted as "###0.00". L_fmat_ff and the
    ''' other fields are never pushed back to the controls.
    ''' </summary>
    Private Sub LSetData()
        LTextEdit17.Text = Format(L_fmat_ii, "###0.00")
        LTextEdit16.Text = Format(L_fmat_AA, "###0.00")
    End Sub

#End Region

End Class
