' Writes the big-beam side-formwork inputs to a fixed-layout data file and keeps the load-factor
' pickers in step with form fields. SaveDataToFile reads each input by its label through FindValue
' and getdata, and prints one value per line to CAL_TWall.DAT under the CFG path, so the order of
' the lines is the file's format and must not change. When the corner-pressing keel option is on,
' it rewrites the bolt count and bolt spacing list before printing them. When the
' concrete-pressure or material inputs are absent, it writes fixed default lines instead. The
' popup and radio handlers share m_fLiveL_XiShu, the live-load factor.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SQLite
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmBigBeamCM
    Inherits BaseForm

    ''' <summary>
    ''' Returns True once the file is written, and False when no CFG path exists or a runtime error
    ''' is trapped.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo PrintError
        Dim m_sFilePath As String = getCFGPath()
        ' An empty path means CFG is not installed, so no file is opened and the caller gets
        ' False.
        If m_sFilePath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbOKOnly + vbExclamation, "错误")
            Return False
        End If

        ' The result is set before writing so that reaching Exit Function returns True, and only
        ' the error handler resets it.
        SaveDataToFile = True
        Dim lngFileNum As Integer = FreeFile()
        ' OpenMode.Output replaces any earlier file, and each later PrintLine adds the next line
        ' in order.
        FileOpen(lngFileNum, m_sFilePath & "CAL_TWall.DAT", OpenMode.Output)

        Dim b1 As Double
        Dim b2 As Double
        Dim sData As String
        Dim sMengLiu1 As String
        Dim sMengLiu As String
        Dim h0 As Double
        Dim h1 As Double

        Dim bLine As Integer
        Dim Temp As Integer
        Dim TotleNum As Integer

        Dim nLaga As Integer
        Dim kData As Double

        ' A nonzero value means keels press the top and bottom corners, and this flag changes both
        ' the bolt count and the spacing list below.
        nLaga = c2dbl(getdata(FindValue("大梁侧模上下位置考虑压角龙骨", "")))

        ' Each value is passed through formatStr with width 15 and '#' fill, which matches the
        ' hard-coded default lines such as 1.00 followed by eleven '#'.
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模断面高度", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模断面宽度", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模两侧楼板厚度", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模面板材料", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模小钢模", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模支设方式", "")), 15, "#", True))

        If nLaga = 0 Then
            PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模对拉螺栓道数", "")), 15, "#", True))
        Else
            ' With corner keels, two extra rows are counted, so 3 entered bolt rows are written as
            ' 5.
            TotleNum = c2dbl(getdata(FindValue("大梁侧模对拉螺栓道数", "")))
            PrintLine(lngFileNum, formatStr(TotleNum + 2, 15, "#", True))
        End If


        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模内龙骨支撑数量", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模外龙骨间距", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模内龙骨间距", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模对拉螺栓断面跨度方向间距", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模内龙骨龙骨材料", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模外龙骨龙骨材料", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模内龙骨截面类型", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模外龙骨截面类型", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模内龙骨宽度", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模内龙骨高度", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模内龙骨厚度", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模外龙骨宽度", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模外龙骨高度", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模外龙骨厚度", "")), 15, "#", True))

        sData = getdata(FindValue("大梁侧模对拉螺栓水平间距", ""))
        ' Full-width commas are turned into ASCII commas so that getNumStr and GetSubStr can split
        ' the list.
        sData = Replace(sData, "，", ",")
        sData = DealStr(sData)

        If nLaga = 0 Then
            PrintLine(lngFileNum, formatStr(sData, 15, "#", True))
        Else
            sMengLiu = sData
            h1 = c2dbl(getdata(FindValue("大梁侧模断面高度", "")))
            b1 = c2dbl(getdata(FindValue("大梁侧模两侧楼板厚度", "")))
            Temp = c2Int(getdata(FindValue("大梁侧模对拉螺栓道数", "")))
            h0 = c2dbl(GetSubStr(sMengLiu, getNumStr(sMengLiu, ","), ","))
            b2 = 0

            ' With no bolt rows, the list holds only the top offset of 10 and the rest of the
            ' height. For a section height of 800 and a slab of 120 this gives 10,660, because &
            ' binds looser than -, so the subtraction runs first.
            If Temp = 0 Then
                sMengLiu1 = "10," & h1 - b1 - 20
            Else
                ' b2 is the sum of all entered spacings, and it is used for the closing remainder.
                For TotleNum = 1 To getNumStr(sMengLiu, ",")
                    b2 = b2 + c2dbl(GetSubStr(sMengLiu, TotleNum, ","))
                Next
                ' The list is rebuilt as 10, the first spacing less 10, the other spacings
                ' unchanged, and then the remainder. For h1 800, b1 120 and spacings 200,200, b2
                ' is 400 and the output is 10,190,200,270, which sums to h1 - b1 - 10 = 670.
                sMengLiu1 = "10," & c2dbl(GetSubStr(sMengLiu, 1, ",")) - 10
                For TotleNum = 2 To getNumStr(sMengLiu, ",")
                    sMengLiu1 = sMengLiu1 & "," & GetSubStr(sMengLiu, TotleNum, ",")
                Next
                sMengLiu1 = sMengLiu1 & "," & h1 - b1 - b2 - 10
            End If

            PrintLine(lngFileNum, formatStr(sMengLiu1, 15, "#", True))
        End If

        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模对拉螺栓的直径", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模大梁侧模新浇混凝土侧压力", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模大梁侧模倾倒混凝土侧压力", "")), 15, "#", True))
        ' FindValue returns -1 when a label is absent. In that case seven fixed lines are written
        ' in the same slots, so the file keeps its line count.
        If FindValue("大梁侧压力计算位置至新浇砼顶面总高", "") <> -1 Then
            PrintLine(lngFileNum, formatStr(getdata(FindValue("混凝土的重力密度", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("混凝土的初凝时间", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("混凝土的入模温度", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("混凝土的浇筑速度", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧压力计算位置至新浇砼顶面总高", "")), 15, "#", True))
            ' The sixth value of this group is a constant in both branches.
            PrintLine(lngFileNum, "1.00###########")
            PrintLine(lngFileNum, formatStr(getdata(FindValue("混凝土坍落度影响修正系数", "")), 15, "#", True))
        Else
            PrintLine(lngFileNum, "24.00##########")
            PrintLine(lngFileNum, "0.00###########")
            PrintLine(lngFileNum, "20.0###########")
            PrintLine(lngFileNum, "2.50###########")
            PrintLine(lngFileNum, "1.20###########")
            PrintLine(lngFileNum, "1.00###########")
            PrintLine(lngFileNum, "0.85###########")
        End If

        ' Panel and timber material values follow the same rule: entered values when present,
        ' otherwise seven fixed defaults.
        If FindValue("材料选择面板的厚度", "") <> -1 Then
            PrintLine(lngFileNum, formatStr(getdata(FindValue("材料选择面板的厚度", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("材料选择面板剪切强度设计值", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("材料选择面板抗弯强度设计值", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("材料选择面板的弹性模量", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("材料选择木方抗剪强度设计值", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("材料选择木方抗弯强度设计值", "")), 15, "#", True))
            PrintLine(lngFileNum, formatStr(getdata(FindValue("材料选择木方的弹性模量", "")), 15, "#", True))
        Else
            PrintLine(lngFileNum, "15.00##########")
            PrintLine(lngFileNum, "1.40###########")
            PrintLine(lngFileNum, "17.0###########")
            PrintLine(lngFileNum, "9000###########")
            PrintLine(lngFileNum, "1.70###########")
            PrintLine(lngFileNum, "17.0###########")
            PrintLine(lngFileNum, "9000###########")
        End If

        PrintLine(lngFileNum, formatStr(getdata(FindValue("柱模板面板计算方式", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模永久荷载分项系数", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模可变荷载分项系数", "")), 15, "#", True))
        PrintLine(lngFileNum, formatStr(getdata(FindValue("大梁侧模上下位置考虑压角龙骨", "")), 15, "#", True))

        PrintLine(lngFileNum, formatStr(getdata(FindValue("结构重要性系数", "")), 15, "#", True))

        ' The factor is also kept in the shared gfImp_XiShu, so other code uses the same
        ' importance factor that went into the file.
        gfImp_XiShu = c2dbl(getdata(FindValue("结构重要性系数", "")))

        FileClose(lngFileNum)
        Exit Function
' A trapped error shows its description, returns False and closes the file number so it is not
' left open.
PrintError:
        MsgBox(Err.Description, vbOKOnly + vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(lngFileNum)
    End Function

    Private Sub PopupContainerEdit1_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles PopupContainerEdit1.Popup
        ' The handler is detached while the radio is matched to m_fLiveL_XiShu. Otherwise setting
        ' SelectedIndex would run RadioGroup1_SelectedIndexChanged, which would rewrite the factor
        ' and close the popup as it opens.
        RemoveHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
        ' Only exactly 1.4 selects the first option, and any other value shows the second.
        If m_fLiveL_XiShu = 1.4 Then
            Me.RadioGroup1.SelectedIndex = 0
        Else
            Me.RadioGroup1.SelectedIndex = 1
        End If
        AddHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Index 0 stores 1.4 and any other index stores 1.3, and then the popup closes, so one click
    ''' both picks and confirms the value.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If Me.RadioGroup1.SelectedIndex = 0 Then
            m_fLiveL_XiShu = 1.4
        Else
            m_fLiveL_XiShu = 1.3
        End If
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup2.SelectedIndexChanged
        Me.PopupContainerEdit2.ClosePopup()
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Fills the dead-load and live-load factor boxes from the chosen combination, and indices
    ''' other than 0 and 1 leave the boxes as they were.
    ''' </summary>
    Private Sub Combo_Load_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Load.SelectedIndexChanged
        If (Combo_Load.SelectedIndex = 0) Then
            TDeadLoad.Text = "1.30"
            TLiveLoad.Text = "1.50"
        ElseIf (Combo_Load.SelectedIndex = 1) Then
            TDeadLoad.Text = "1.35"
            TLiveLoad.Text = "1.40"
        End If

    End Sub
End Class
