' Writes the wall-beam side formwork inputs to a fixed-layout text file for a separate calculation
' step, and handles the form events that keep the bolt-spacing field and the drawing up to date.
' SaveDataToFile reads each value by label through getdata(FindValue(...)), pads it with formatStr
' to 15 characters filled with "#", and writes one value per line to CAL_TWall.DAT, so the line
' order is the file format. The edit handlers call SetDistForLuShuan before DrawWMFPic so the
' picture uses the refreshed spacing text. The popup and RadioGroup1 share m_fLiveL_XiShu.
Partial Public Class frmWallMP
    Inherits BaseForm

    ''' <summary>
    ''' Returns False when no CFG path is found or when any runtime error reaches errHandle, and
    ''' True otherwise.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo errHandle
        Dim i As Integer, nMao As Integer, fTop As Double, fBottom As Double, fLeft As Double, fRight As Double
        Dim m As Integer, strMidFu As String
        Dim FilePath As String
        Dim mFile As Integer
        ' The file name is appended directly to this path, so the path must already end with a
        ' separator.
        FilePath = getCFGPath()
        If FilePath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If


        SaveDataToFile = True
        mFile = FreeFile()

        ' OpenMode.Output replaces any existing file, so every call rewrites the whole data set.
        FileOpen(mFile, FilePath & "CAL_TWall.DAT", OpenMode.Output)

        ' A nonzero value adds corner rows: it raises the written bolt-row count and rebuilds the
        ' spacing list below.
        nMao = c2dbl(getdata(FindValue("墙梁侧模上下位置考虑压角龙骨")))  '端头考虑木楞排数
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模断面高度")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模断面宽度")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模两侧楼板厚度")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模面板材料")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模小钢模")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模支设方式")), 15, "#", True))
        If nMao = 0 Then
            PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模对拉螺栓道数")), 15, "#", True))
        Else
            ' With corner rows the count gains two, so 3 bolt rows are written as 5.
            i = c2dbl(getdata(FindValue("墙梁侧模对拉螺栓道数")))
            PrintLine(mFile, formatStr((i + 2), 15, "#", True))
        End If

        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模内龙骨支撑数量")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模外龙骨间距")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模内龙骨间距")), 15, "#", True))
        ' This value is written as entered, without the 15-character "#" padding.
        PrintLine(mFile, getdata(FindValue("墙梁侧模对拉螺栓断面跨度方向间距")))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模内龙骨龙骨材料")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模外龙骨龙骨材料")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模内龙骨截面类型")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模外龙骨截面类型")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模内龙骨宽度")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模内龙骨高度")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模内龙骨厚度")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模外龙骨宽度")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模外龙骨高度")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模外龙骨厚度")), 15, "#", True))
        strMidFu = getdata(FindValue("墙梁侧模对拉螺栓水平间距"))
        ' Full-width commas become ASCII commas so the splitting on "," below finds every item.
        strMidFu = Replace(strMidFu, "，", ",")
        strMidFu = DealStr(strMidFu, 0)
        If nMao = 0 Then
            PrintLine(mFile, formatStr(strMidFu, 15, "#", True)) '对拉螺栓水平间距
        Else
            '考虑压角木楞时，中排螺栓另加
            Dim strTmp, strHeng As String
            ' Builds a spacing list that starts and ends with the corner rows, and worked values
            ' show how. With height 600, slab thickness 100 and spacing "150,200", the sum is 350
            ' and the result is "10,140,200,140": a leading 10, the first item less 10, the other
            ' items unchanged, and a closing gap of 600-100-350-10.
            strTmp = strMidFu
            fRight = c2dbl(getdata(FindValue("墙梁侧模断面高度")))
            fLeft = c2dbl(getdata(FindValue("墙梁侧模两侧楼板厚度")))
            fTop = c2dbl(GetSubStr(strTmp, getNumStr(strTmp, ","), ","))
            fBottom = 0
            For i = 1 To getNumStr(strTmp, ",")
                fBottom = fBottom + c2dbl(GetSubStr(strTmp, i, ","))
            Next
            ' With no spacing items, the sum is taken as 10, so height 600 and thickness 100 give
            ' "10,480".
            If getNumStr(strTmp, ",") < 1 Then
                strHeng = "10"
                fBottom = 10
            Else
                ' String concatenation with & binds more loosely than subtraction, so the
                ' arithmetic is done before the text is joined.
                strHeng = "10," & c2dbl(GetSubStr(strTmp, 1, ",")) - 10
            End If

            For i = 2 To getNumStr(strTmp, ",")
                strHeng = strHeng & "," & GetSubStr(strTmp, i, ",")
            Next
            strHeng = strHeng & "," & fRight - fLeft - fBottom - 10

            PrintLine(mFile, formatStr(strHeng, 15, "#", True)) '修改过的带压角排的设置
        End If

        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模对拉螺栓的直径")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模大梁侧模新浇混凝土侧压力")), 15, "#", True))
        Dim fW As Double
        ' Val gives 0 for text that is not a number. A width above 100, such as 200, writes the
        ' dumping pressure, and any other width writes the vibration pressure.
        fW = Val(getdata(FindValue("墙梁侧模断面宽度")))
        If fW > 100 Then
            PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模大梁侧模倾倒混凝土侧压力")), 15, "#", True))
        Else
            PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模大梁侧模振捣混凝土侧压力")), 15, "#", True))
        End If

        ' FindValue returns -1 when the label is absent. In that case the fixed default lines
        ' below are written, already padded to 15 characters so the layout matches the padded
        ' values.
        If FindValue("墙梁侧压力计算位置至新浇砼顶面总高") <> -1 Then
            PrintLine(mFile, formatStr(getdata(FindValue("混凝土的重力密度")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("混凝土的初凝时间")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("混凝土的入模温度")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("混凝土的浇筑速度")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧压力计算位置至新浇砼顶面总高")), 15, "#", True))
            ' The admixture factor is always written as 1.00, whether the concrete values come
            ' from the form or from the defaults.
            PrintLine(mFile, "1.00###########")
            PrintLine(mFile, formatStr(getdata(FindValue("混凝土坍落度影响修正系数")), 15, "#", True))
        Else
            PrintLine(mFile, "24.00##########")   '混凝土重力密度
            PrintLine(mFile, "0.00###########")   '新浇混凝土初凝时间
            PrintLine(mFile, "20.0###########")   '混凝土入模温度
            PrintLine(mFile, "2.50###########")   '混凝土浇筑速度
            PrintLine(mFile, "1.20###########")   '混凝土侧压力计算位置至新浇混凝土顶面总高度
            PrintLine(mFile, "1.00###########")   '外加剂影响系数
            PrintLine(mFile, "0.85###########")   '混凝土坍落度影响修正系数
        End If

        ' Same rule as the concrete block: if the panel-thickness label is missing, all seven
        ' material lines fall back to the fixed defaults.
        If (FindValue("材料选择面板的厚度")) <> -1 Then
            PrintLine(mFile, formatStr(getdata(FindValue("材料选择面板的厚度")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("材料选择面板剪切强度设计值")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("材料选择面板抗弯强度设计值")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("材料选择面板的弹性模量")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("材料选择木方抗剪强度设计值")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("材料选择木方抗弯强度设计值")), 15, "#", True))
            PrintLine(mFile, formatStr(getdata(FindValue("材料选择木方的弹性模量")), 15, "#", True))
        Else
            PrintLine(mFile, "15.00##########")   ' 面板厚度
            PrintLine(mFile, "1.40###########")   '面板剪切强度设计值
            PrintLine(mFile, "17.0###########")   '面板抗弯强度设计值
            PrintLine(mFile, "9000###########")   '面板的弹性模量
            PrintLine(mFile, "1.70###########")   '木方抗剪强度设计值
            PrintLine(mFile, "17.0###########")   '木方抗弯强度设计值
            PrintLine(mFile, "9000###########")   '木方的弹性模量
        End If
        PrintLine(mFile, formatStr(getdata(FindValue("柱模板面板计算方式")), 15, "#", True))

        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模永久荷载分项系数")), 15, "#", True))
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模可变荷载分项系数")), 15, "#", True))
        ' The corner-row flag is also written near the end, after the bolt lines it changed.
        PrintLine(mFile, formatStr(getdata(FindValue("墙梁侧模上下位置考虑压角龙骨")), 15, "#", True))

        PrintLine(mFile, formatStr(getdata(FindValue("结构重要性系数")), 15, "#", True))
        ' The importance factor is also kept in gfImp_XiShu, beyond the file, for code that runs
        ' later.
        gfImp_XiShu = c2dbl(getdata(FindValue("结构重要性系数")))

        FileClose(mFile)
        Exit Function
' Any error in the writes lands here. The file is closed so the handle is not left open, and the
' function returns False.
errHandle:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(mFile)
    End Function

    ''' <summary>
    ''' The change handler is detached while the radio is synced so this assignment does not rewrite
    ''' m_fLiveL_XiShu or close the popup. Only exactly 1.4 selects index 0, and any other value
    ''' selects index 1.
    ''' </summary>
    Private Sub PopupContainerEdit1_Popup(sender As Object, e As System.EventArgs) Handles PopupContainerEdit1.Popup
        RemoveHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
        If m_fLiveL_XiShu = 1.4 Then
            RadioGroup1.SelectedIndex = 0
        Else
            RadioGroup1.SelectedIndex = 1
        End If
        AddHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Maps index 0 to 1.4 and any other index to 1.3, then closes the popup once a choice is made.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If RadioGroup1.SelectedIndex = 0 Then
            m_fLiveL_XiShu = 1.4
        Else
            m_fLiveL_XiShu = 1.3
        End If
        PopupContainerEdit1.ClosePopup()
    End Sub

    ''' <summary>
    ''' A new bolt count changes the auto spacing, so it is recomputed before redrawing. SpinEdit2
    ''' only redraws.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit1.EditValueChanged
        SetDistForLuShuan()
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit2.EditValueChanged
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' Runs on Leave rather than on each keystroke, so the spacing is rebuilt once after the
    ''' distance has been typed.
    ''' </summary>
    Private Sub TextEdit2_Leave(sender As Object, e As EventArgs) Handles TextEdit2.Leave
        SetDistForLuShuan()
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' Only indexes 0 and 1 set both factor texts. Any other index leaves them as they are.
    ''' </summary>
    Private Sub Combo_Load_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Load.SelectedIndexChanged
        If Combo_Load.SelectedIndex = 0 Then
            TDeadLoad.Text = "1.30"
            TLiveLoad.Text = "1.50"
        ElseIf Combo_Load.SelectedIndex = 1 Then
            TDeadLoad.Text = "1.35"
            TLiveLoad.Text = "1.40"
        End If
    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        SetDistForLuShuan()
        DrawWMFPic()
    End Sub


    ''' <summary>
    ''' Only when ComboBoxEdit11 is at index 0 is TextEdit8 filled automatically and locked. Any
    ''' other index unlocks it for manual entry and keeps its current text.
    ''' </summary>
    Private Sub SetDistForLuShuan()
        Dim nRow As Integer
        '可上下排选择
        Dim rtnStr As String
        Dim i As Integer
        Dim num As Integer
        Dim rtnNum As Integer
        Dim dis As Single
        Dim num1 As Integer
        Dim num2 As Integer
        num = Me.SpinEdit1.Text
        ' Val turns a non-numeric distance into 0.
        dis = Val(Me.TextEdit2.Text)

        nRow = Me.ComboBoxEdit11.SelectedIndex
        If nRow = 0 Then
            Me.TextEdit8.Enabled = False
            ' A bolt count below 1 clears the list.
            If num < 1 Then
                rtnStr = ""
            ElseIf num = 1 Then
                ' A single row sits at half the distance, so 900 gives "450".
                rtnNum = Int(dis / 2)
                rtnStr = rtnNum.ToString
            Else
                ' The first gap is the smaller of 200 and half the distance, and the rest is split
                ' evenly over the num rows, giving num items in all. With 3 rows and 900,
                ' Int(700/3) = 233, so the list is "200,233,233".
                num1 = Int(Min(200, (dis / 2)))
                rtnNum = Int((dis - num1) / num)
                rtnStr = num1.ToString
                For i = 1 To num - 1
                    rtnStr = rtnStr & "," & rtnNum.ToString
                Next
            End If
            Me.TextEdit8.Text = rtnStr
        Else
            Me.TextEdit8.Enabled = True
        End If
    End Sub

    Private Sub TextEdit7_MouseWheel(sender As Object, e As EventArgs) Handles TextEdit7.MouseWheel
        Dim m_overflowScroll As Integer = 1
        m_overflowScroll = m_overflowScroll + 1
    End Sub
End Class
