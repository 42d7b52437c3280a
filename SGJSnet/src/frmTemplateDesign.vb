' Collects column-formwork design inputs and produces a calculation output from them. Calc copies
' the control values first, then takes one of two output paths. When calType is 1 and gblnTable is
' set, SaveDataToFile writes a fixed-layout data file and ShowOut runs on it; in every other case
' gclsOutPut.WriteBook runs. A popup radio group keeps the live-load factor m_fLiveL_XiShu, and
' Combo_Load fills the dead-load and live-load factor boxes.
Partial Public Class frmTemplateDesign
    Inherits BaseForm
    ''' <summary>
    ''' Set only to 1.4 or 1.3 by the radio group. When the popup opens, any other value, including
    ''' the initial 0, shows index 1.
    ''' </summary>
    Public m_fLiveL_XiShu As Double

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' UpdateData runs before and after the dialog so the form's values are synchronised on
        ' both sides of it.
        UpdateData(True, Me)
        frmConcreteYLCal.ShowMe()
        UpdateData(False, Me)
    End Sub
    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        ' Clearing the value first means an empty result after the dialog leaves ButtonEdit2's
        ' text unchanged.
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1024", True)
        If gstrReturnVal <> "" Then ButtonEdit2.Text = gstrReturnVal
    End Sub
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strOutPut As String = ""

        UpdateData(True, Me)
        ' Only calType 1 with gblnTable set writes the file. Both other branches make the same
        ' WriteBook call.
        If calType = 1 Then '生成计算书
            If gblnTable Then
                If SaveDataToFile() Then
                    ' ShowOut runs only after a successful write. A missing CFG path or a write
                    ' error returns False and skips it.
                    ShowOut(GetProInfo(), "100181", strOutPut)
                End If
            Else
                gclsOutPut.WriteBook(app.Path() + "\bmp\", app.Path() + "\", 8, Me, "")
            End If
        Else
            gclsOutPut.WriteBook(app.Path() + "\bmp\", app.Path() + "\", 8, Me, "")
        End If
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()
    End Sub

    Private Sub loadpic()
        Dim path As String = app.Path()
        ' If the path already ends in a backslash, "bmp\" is appended; otherwise "/bmp/" is added.
        ' FromFile raises an exception when the image is absent.
        If Microsoft.VisualBasic.Right(path, 1) = "\" Then
            path = path + "bmp\"
        Else
            path = path + "/bmp/"
        End If

        PictureEdit1.Image = System.Drawing.Image.FromFile(path & "15.0.4.bmp")
    End Sub

    Private Sub frmTemplateDesign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        glngSign = 18

        loadpic()
    End Sub
    ''' <summary>
    ''' The order of the PrintLine calls is the layout of CAL_XXXX.DAT. Adding, removing or moving a
    ''' line shifts every value after it.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo Save_GoTo
        Dim cfgpath As String
        Dim i As Integer


        cfgpath = getCFGPath()
        ' With no CFG path the function returns False before any file is opened.
        If cfgpath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        ' The result is set to True up front; Exit Function keeps it, and the error handler sets
        ' it to False.
        SaveDataToFile = True

        i = FreeFile()
        FileOpen(i, cfgpath + "CAL_XXXX.DAT", OpenMode.Output)

        PrintLine(i, getdata(FindValue("柱模板柱截面宽度", "")))
        PrintLine(i, getdata(FindValue("柱模板柱截面高度", "")))
        PrintLine(i, getdata(FindValue("柱模板模板木方截面宽度", "")))
        PrintLine(i, getdata(FindValue("柱模板模板木方截面高度", "")))
        PrintLine(i, getdata(FindValue("柱模板模板木方距离", "")))
        PrintLine(i, getdata(FindValue("柱模板新浇混凝土", "")))
        PrintLine(i, getdata(FindValue("柱模板倾倒混凝土", "")))
        PrintLine(i, "1")
        PrintLine(i, "1")
        PrintLine(i, "1")
        PrintLine(i, "1")
        ' FindValue returns -1 when the value is absent. Both branches write seven lines, so later
        ' lines keep their positions.
        If FindValue("材料选择面板的厚度", "") <> -1 Then
            PrintLine(i, getdata(FindValue("材料选择面板的厚度", "")))
            PrintLine(i, getdata(FindValue("材料选择面板剪切强度设计值", "")))
            PrintLine(i, getdata(FindValue("材料选择面板抗弯强度设计值", "")))
            PrintLine(i, getdata(FindValue("材料选择面板的弹性模量", "")))
            PrintLine(i, getdata(FindValue("材料选择木方抗剪强度设计值", "")))
            PrintLine(i, getdata(FindValue("材料选择木方抗弯强度设计值", "")))
            PrintLine(i, getdata(FindValue("材料选择木方的弹性模量", "")))
        Else
            PrintLine(i, "15.00##########")
            PrintLine(i, "1.40###########")
            PrintLine(i, "17.0###########")
            PrintLine(i, "9000###########")
            PrintLine(i, "1.70###########")
            PrintLine(i, "17.0###########")
            PrintLine(i, "9000###########")
        End If
        PrintLine(i, "1")
        PrintLine(i, "1")
        PrintLine(i, "1")
        PrintLine(i, "1")
        PrintLine(i, "1")
        ' Both branches write six lines here too.
        If FindValue("混凝土的重力密度", "") <> -1 Then
            PrintLine(i, getdata(FindValue("混凝土的重力密度", "")))
            PrintLine(i, getdata(FindValue("混凝土的初凝时间", "")))
            PrintLine(i, getdata(FindValue("混凝土的入模温度", "")))
            PrintLine(i, getdata(FindValue("混凝土的浇筑速度", "")))
            PrintLine(i, "1")
            PrintLine(i, getdata(FindValue("混凝土坍落度影响修正系数", "")))
        Else
            PrintLine(i, "24")
            PrintLine(i, "0")
            PrintLine(i, "20")
            PrintLine(i, "2.5")
            PrintLine(i, "1")
            PrintLine(i, "0.85")
        End If
        PrintLine(i, getdata(FindValue("柱模板模板结构重要性系数", "")))
        PrintLine(i, getdata(FindValue("柱模板模板分项系数选择", "")))
        PrintLine(i, getdata(FindValue("柱模板模板永久荷载分项系数", "")))
        PrintLine(i, getdata(FindValue("柱模板模板可变荷载分项系数", "")))
        FileClose(i)
        Exit Function
Save_GoTo:     '数据出错转到这里处理
        ' Reports the error text, returns False and closes channel i.
        MsgBox(Err().Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(i)
    End Function
    Private Sub PopupContainerEdit1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit1.Popup
        ' The handler is detached while the index is set from code, so it doesn't overwrite the
        ' factor or close the popup that is opening.
        RemoveHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
        If m_fLiveL_XiShu = 1.4 Then
            RadioGroup1.SelectedIndex = 0
        Else
            RadioGroup1.SelectedIndex = 1
        End If
        AddHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged

    End Sub
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ' Index 0 gives 1.4 and any other index gives 1.3. The popup then closes.
        If RadioGroup1.SelectedIndex = 0 Then
            m_fLiveL_XiShu = 1.4
        Else
            m_fLiveL_XiShu = 1.3
        End If
        PopupContainerEdit1.ClosePopup()
    End Sub
    Private Sub Combo_Load_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged
        ' Index 0 sets 1.30 and 1.50, index 1 sets 1.35 and 1.40. Any other index, such as -1,
        ' leaves both boxes as they are.
        If Combo_Load.SelectedIndex = 0 Then
            TDeadLoad.Text = "1.30" : TLiveLoad.Text = "1.50"
        ElseIf Combo_Load.SelectedIndex = 1 Then
            TDeadLoad.Text = "1.35" : TLiveLoad.Text = "1.40"
        End If
    End Sub
End Class
