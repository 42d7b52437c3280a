' Writes the form's calculation inputs to CAL_TBAN.DAT in the CFG folder and keeps several
' dependent controls in step while the user edits. SaveDataToFile looks up each value by key
' through FindValue and getdata, pads it to 15 characters with '#', and writes it as one line.
' When a key is absent it writes fixed lines instead. SetJBHZ fills TextEdit17 from ComboBoxEdit4
' and a sum of other fields, then marks it with Tag "Q" and a light cyan background. The KeyDown
' and TextChanged handlers share OldVal and blnSet, so a real change to any input field removes
' that mark again.
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmSupportBan_SH
    Inherits SGJSnet.BaseForm

    '保存数据到文件  

    Private Function SaveDataToFile() As Boolean
        ' Returns True when every line was written. Any runtime error shows its message, sets the
        ' result to False and still passes through Label_Exit to close the file. With no CFG path
        ' it warns and returns False without opening a file.
        On Error GoTo Line_Error
        Dim strPath As String
        strPath = mdlPublic.getCFGPath()
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If

        Dim Ret As Boolean
        Ret = True
        Dim ff As Integer
        ff = FreeFile()
        ' OpenMode.Output replaces any existing CAL_TBAN.DAT. No key or label is written, so a
        ' value is known only by its line position. Adding, removing or reordering a PrintLine
        ' shifts every value after it, including the lines MainBeam writes.
        FileOpen(ff, strPath & "CAL_TBAN.DAT", OpenMode.Output)
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("横向间距与排距1", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("横立柱纵向间距1", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("脚手架步距1", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("脚手架搭设高度1", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("立杆上端伸出至模板支撑点的长度1", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("落地式楼板梁底钢管间距", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("模板自重1", "")), 15, "#", True)) '模板自重
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("混凝土和钢筋自重1", "")), 15, "#", True)) '混凝土和钢筋自重
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("楼板现浇厚度1", "")), 15, "#", True)) '楼板现浇厚度    
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("倾倒混凝土的荷载标准值1", "")), 15, "#", True)) '倾倒混凝土的荷载标准值
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("施工均布荷载标准值1", "")), 15, "#", True)) '施工均布荷载标准值
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("钢管外径1", "")), 15, "#", True)) '钢管外径
        ' These lines are fixed literals rather than form values, but they still go through the
        ' same 15-character padding so the layout stays uniform.
        PrintLine(ff, mdlPublic.formatStr("3", 15, "#", True)) '钢管壁厚
        PrintLine(ff, mdlPublic.formatStr("100", 15, "#", True)) '钢板高度
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("木方的截面宽度", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("木方的截面高度", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr("0", 15, "#", True)) '钢板高度
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("木方的间隔距离", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("落地板支架地基承载力标准值", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("落地板支架基础底面面积", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("落地板支架脚手架地基承载力调整系数", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("落地板支架是否算地基", "")), 15, "#", True))
        ' When mblnSH is 0 this position always gets "2"; otherwise it gets the value stored under
        ' the key.
        If mblnSH = 0 Then  '1表示圆柱模板中高大模板支撑脚手架高度小于三米的规范选取（即增加步距调整，0选取2011规范附录,非0表示选2010规范）
            PrintLine(ff, mdlPublic.formatStr("2", 15, "#", True))
        Else
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("柱模板面板立杆稳定性规范", "")), 15, "#", True))
        End If

        ' FindValue returning -1 is treated as the key being absent. Both branches write exactly
        ' three lines, so later positions do not move.
        If FindValue("基本风压", "") = -1 Then '基本风压修改为风荷载贡献值从设计里面取
            PrintLine(ff, mdlPublic.formatStr("0.3", 15, "#", True))
            PrintLine(ff, mdlPublic.formatStr("0.24", 15, "#", True))
            PrintLine(ff, mdlPublic.formatStr("1.2", 15, "#", True))
        Else
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("基本风压", "")), 15, "#", True)) '基本风压
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("风荷载体型系数", "")), 15, "#", True))
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("风荷载高度变化系数", "")), 15, "#", True))
        End If
        ' Both branches write one line, so an absent key still fills this position with a fixed
        ' value.
        If FindValue("钢管的计算温差", "") = -1 Then
            PrintLine(ff, mdlPublic.formatStr("2.0", 15, "#", True))
        Else
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("钢管的计算温差", "")), 15, "#", True))
        End If

        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("落地板支架单层模板支架", "")), 15, "#", True))

        ' Both branches write exactly seven lines here, keeping every later position stable
        ' whichever material data is present.
        If Not FindValue("材料选择面板的厚度", "") = -1 Then '判断是否新的材料库如果非此项则为旧的
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("材料选择面板的厚度", "")), 15, "#", True))

            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("材料选择面板剪切强度设计值", "")), 15, "#", True))
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("材料选择面板抗弯强度设计值", "")), 15, "#", True))
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("材料选择面板的弹性模量", "")), 15, "#", True))
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("材料选择木方抗剪强度设计值", "")), 15, "#", True))
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("材料选择木方抗弯强度设计值", "")), 15, "#", True))
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("材料选择木方的弹性模量", "")), 15, "#", True))
        Else
            ' These fallback lines are written already padded. Each is 15 characters, for example
            ' "1.40" plus eleven '#', which is the width and fill character passed to formatStr
            ' elsewhere.
            PrintLine(ff, "15.00##########")
            PrintLine(ff, "1.40###########")
            PrintLine(ff, "17.0###########")
            PrintLine(ff, "9000###########")
            PrintLine(ff, "1.70###########")
            PrintLine(ff, "17.0###########")
            PrintLine(ff, "9000###########")
        End If
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("板高支架梁底支撑形式", "")), 15, "#", True))

        ' MainBeam writes through the same open file number, so its lines land between the
        ' support-form line and the timber calculation line. It must run before FileClose.
        MainBeam(ff, False)

        If Not FindValue("木方计算方法", "") = -1 Then '判断是否新的材料库如果非此项则为旧的
            PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("木方计算方法", "")), 15, "#", True))
        Else
            PrintLine(ff, mdlPublic.formatStr("1", 15, "#", True))
        End If
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("落地式楼板扣件抗滑移系数", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("柱模板面板计算方式", "")), 15, "#", True))
        ' Only at ComboBoxEdit1 index 1 does TextEdit17 matter here. For example, "3.6" writes
        ' "1.40", while "5" writes "1.30". Val reads empty or non-numeric text as 0, which also
        ' gives "1.40".
        If Me.ComboBoxEdit1.SelectedIndex = 1 Then
            If Val(Me.TextEdit17.Text) <= 4 Then
                PrintLine(ff, "1.40###########")
            Else
                PrintLine(ff, "1.30###########")
            End If
        Else
            PrintLine(ff, "1.40###########")
        End If
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("落地式楼板板计算宽度", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("剪刀撑", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("支撑架用途", "")), 15, "#", True))
        PrintLine(ff, mdlPublic.formatStr(getdata(FindValue("大型设备结构构件荷载", "")), 15, "#", True))

' Both the normal path and the error handler reach this label, so the file number from FreeFile is
' released in either case.
Label_Exit:
        FileClose(ff)
        Return Ret
Line_Error:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        Ret = False
        GoTo Label_Exit
    End Function


    ''' <summary>
    ''' Each click on the tab control stores four values, joined by commas, in the shared
    ''' gstrJSJdata. An unselected ComboBoxEdit3 contributes "-1".
    ''' </summary>
    Private Sub XtraTabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click
        gstrJSJdata = Me.TextEdit9.Text & "," & Me.ButtonEdit2.Text & "," & Me.ButtonEdit5.Text & "," & Me.ComboBoxEdit3.SelectedIndex
    End Sub

    ''' <summary>
    ''' Index 2 locks ComboBoxEdit8 at its first entry. Setting that index can itself raise
    ''' ComboBoxEdit8_SelectedIndexChanged and run GetXisu_MB. The call below runs afterwards, so
    ''' its result is the one left in PopupContainerEdit3.
    ''' </summary>
    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        Me.ComboBoxEdit8.Enabled = True
        If Me.ComboBoxEdit7.SelectedIndex = 2 Then
            Me.ComboBoxEdit8.SelectedIndex = 0
            Me.ComboBoxEdit8.Enabled = False
        End If
        If Me.ComboBoxEdit1.SelectedIndex = 0 Then
            GetXisu_JSJ()
        Else
            GetXisu_MB()
        End If
    End Sub

  
    ''' <summary>
    ''' Picks the coefficient from the pair of combo indexes; for example, ComboBoxEdit7 at 1 and
    ''' ComboBoxEdit8 at 1 give "0.5". An index outside 0 to 2, such as -1, leaves the text
    ''' unchanged, and the popup closes either way.
    ''' </summary>
    Private Sub GetXisu_MB()
        Select Case Me.ComboBoxEdit7.SelectedIndex
            Case 0
                If Me.ComboBoxEdit8.SelectedIndex = 0 Then
                    Me.PopupContainerEdit3.Text = "0.8"
                Else
                    Me.PopupContainerEdit3.Text = "0.4"
                End If
            Case 1
                If Me.ComboBoxEdit8.SelectedIndex = 0 Then
                    Me.PopupContainerEdit3.Text = "0.9"
                Else
                    Me.PopupContainerEdit3.Text = "0.5"
                End If
            Case 2
                Me.PopupContainerEdit3.Text = "1.0"
        End Select
        Me.PopupContainerEdit3.ClosePopup()
    End Sub

    ''' <summary>
    ''' Reads ComboBoxEdit5, not ComboBoxEdit7, and ignores ComboBoxEdit8. Indexes 0, 1 and 2 give
    ''' "0.4", "0.5" and "1.0"; any other index leaves the text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case Me.ComboBoxEdit5.SelectedIndex '建设际
            Case 0
                Me.PopupContainerEdit3.Text = "0.4"
            Case 1
                Me.PopupContainerEdit3.Text = "0.5" '建设际最大为0.5
            Case 2
                Me.PopupContainerEdit3.Text = "1.0"
        End Select
        Me.PopupContainerEdit3.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
       ' Calls GetXisu_MB whatever ComboBoxEdit1 holds, unlike the ComboBoxEdit7 handler, which
       ' chooses by that index.
       GetXisu_MB()
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ' Closes the popup as soon as a radio choice is made.
        Me.PopupContainerEdit4.ClosePopup()
    End Sub

    ''' <summary>
    ''' The index-to-value table matches the one in SetJBHZ. Assigning TextEdit17.Text fires its
    ''' TextChanged handler, which drops the "Q" mark when the new number differs from OldVal.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        '材料表述
        Select Case Me.ComboBoxEdit4.SelectedIndex
            Case 0
                Me.TextEdit17.Text = 2 '施工活荷载
            Case 1
                Me.TextEdit17.Text = 3 '施工活荷载   
            Case 2
                Me.TextEdit17.Text = 2 '施工活荷载
            Case 3
                Me.TextEdit17.Text = 3 '施工活荷载
            Case Else
                Me.TextEdit17.Text = 3.6 '施工活荷载   
        End Select

        ' The enabled fields follow SetJBHZ: index 1 multiplies TextEdit13 by TextEdit14, and
        ' every other index uses TextEdit19 instead.
        If Me.ComboBoxEdit4.SelectedIndex = 1 Then
            Me.Label17.Enabled = True
            Me.TextEdit13.Enabled = True
            Me.Label18.Enabled = True
            Me.TextEdit14.Enabled = True
            Me.Label35.Enabled = False
            Me.TextEdit19.Enabled = False
        Else
            Me.Label17.Enabled = False
            Me.TextEdit13.Enabled = False
            Me.Label18.Enabled = False
            Me.TextEdit14.Enabled = False
            Me.Label35.Enabled = True
            Me.TextEdit19.Enabled = True
        End If
        setControl()
    End Sub

    Private Sub btCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCal.Click
        If Me.TextEdit17.Tag = "Q" Then
            ' Answering No keeps the value already judged and skips SetJBHZ. Answering Yes
            ' recomputes it.
            If MsgBox(Me.Label21.Text & "的值已经判断过，是否继续？", vbQuestion + vbYesNo, MdiMain.AppTitle) = vbNo Then
                Exit Sub
            End If
        End If
        SetJBHZ()
    End Sub

    ''' <summary>
    ''' Returns True after filling TextEdit17. It returns False without doing anything when
    ''' ComboBoxEdit1 is at index 1, and returns False after a runtime error.
    ''' </summary>
    Private Function SetJBHZ() As Boolean
        On Error GoTo Line_Error
        If Me.ComboBoxEdit1.SelectedIndex = 1 Then Exit Function
        Dim Val1 As Double
        '材料表述
        Select Case Me.ComboBoxEdit4.SelectedIndex
            Case 0
                Val1 = 2 '施工活荷载
            Case 1
                Val1 = 3 '施工活荷载   
            Case 2
                Val1 = 2 '施工活荷载
            Case 3
                Val1 = 3 '施工活荷载
            Case Else
                Val1 = 3.6 '施工活荷载   
        End Select

        Dim Val2 As Double
        If Me.ComboBoxEdit4.SelectedIndex = 1 Then
            ' For example, at index 1 with TextEdit13 "0.2", TextEdit14 "25", TextEdit12 "0.5" and
            ' ButtonEdit6 "0", Val2 is 0.2*25 + 0.5 + 0 = 5.5.
            Val2 = Val(Me.TextEdit13.Text) * Val(Me.TextEdit14.Text) + Val(Me.TextEdit12.Text) + Val(Me.ButtonEdit6.Text)
        Else
            Val2 = Val(Me.TextEdit19.Text) + Val(Me.TextEdit12.Text) + Val(Me.ButtonEdit6.Text)
        End If

        ' The mark is set and blnSet raised before TextEdit17.Text changes. InitCalText, run from
        ' TextChanged, then does nothing, and the new mark survives.
        Me.TextEdit17.BackColor = Color.LightCyan
        Me.TextEdit17.Tag = "Q"
        blnSet = True
        ' With the 5.5 example the label switches and the value becomes "1.0". A sum of 4.2 or
        ' less keeps the table value, for example 2 at index 0.
        If Val2 > 4.2 Then
            Me.Label21.Text = "施工人员及设备荷载标准值(kN/m2)"
            Me.TextEdit17.Text = "1.0"
        Else
            Me.Label21.Text = "施工均布荷载标准值(kN/m2)"
            Me.TextEdit17.Text = Val1
        End If

        SetJBHZ = True
        blnSet = False
        Exit Function
' The error path clears the mark and lowers blnSet so later edits are tracked again. The function
' result stays False.
Line_Error:
        Err.Clear()
        Me.TextEdit17.BackColor = Color.White
        Me.TextEdit17.Tag = ""
        blnSet = False
    End Function

    Private Sub TextEdit17_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        ' Each of the six watched fields stores its numeric value in the single shared OldVal
        ' before the keystroke is applied.
        OldVal = Val(Me.TextEdit17.Text)
    End Sub

    Private Sub TextEdit17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit17.TextChanged
        InitCalText(Me.TextEdit17.Text)
    End Sub

    Private Sub ButtonEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonEdit6.KeyDown
        OldVal = Val(Me.ButtonEdit6.Text)
    End Sub

    Private Sub ButtonEdit6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit6.TextChanged
        InitCalText(Me.ButtonEdit6.Text)
    End Sub

    Private Sub TextEdit14_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        OldVal = Val(Me.TextEdit14.Text)
    End Sub

    Private Sub TextEdit14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.TextChanged
        InitCalText(Me.TextEdit14.Text)
    End Sub

    Private Sub TextEdit13_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        OldVal = Val(Me.TextEdit13.Text)
    End Sub

    Private Sub TextEdit13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit13.TextChanged
        InitCalText(Me.TextEdit13.Text)
    End Sub

    Private Sub TextEdit12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        OldVal = Val(Me.TextEdit12.Text)
    End Sub

    Private Sub TextEdit12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit12.TextChanged
        InitCalText(Me.TextEdit12.Text)
    End Sub

    Private Sub TextEdit19_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        OldVal = Val(Me.TextEdit19.Text)
    End Sub

    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        InitCalText(Me.TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' The mark is dropped only when blnSet is False and the new numeric value differs from OldVal.
    ''' For example, with OldVal 2, the text "2.0" keeps the mark and "2.5" clears it.
    ''' </summary>
    Private Sub InitCalText(ByVal NewText As String)
        If Not blnSet Then
            If Not Val(NewText) = OldVal Then
                Me.TextEdit17.Tag = ""
                Me.TextEdit17.BackColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' Here the override only closes PopupContainerEdit2.
    ''' </summary>
    Public Overrides Sub MuFangSel()
        Me.PopupContainerEdit2.ClosePopup()
    End Sub


End Class
