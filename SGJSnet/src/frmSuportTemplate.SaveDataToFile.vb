' Collects the support-frame calculation inputs from the form's data store and writes them to
' CAL_TTemplate.DAT under the CFG path, one formatted value per line. It also keeps the live-load
' Q field (TextEdit17) in step with the other load inputs. Choosing a usage type in ComboBoxEdit7
' fills in a default Q and switches which load fields are enabled, and the calculate button runs
' SetJBHZ to derive Q and mark it as derived. The mark lives in TextEdit17.Tag and its background
' colour. The KeyDown/TextChanged handlers share OldVal and blnSet, which they use to clear the
' mark when a user edit changes a contributing value. The remaining handlers close popups or open
' helper dialogs and output.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports SGJSnet.mdlPublic
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmSuportTemplate
    Inherits BaseForm


    '===== ACHTUNG =====================================
    '只有在支撑架特立独行时该值才会设置为true，否则都是false
    '==================================================
    Public mblnJG As Boolean, mblnShangHai As Boolean

    ''' <summary>
    ''' 二级次梁材料
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()

        ' An empty return value leaves the current text in place, and the popup stays open in that
        ' case.
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit3.Text = gstrReturnVal
            Me.PopupContainerEdit3.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when no CFG path is found or any write fails, and True otherwise. The output
    ''' has no keys, only line positions, so a value is identified by its place in the sequence.
    ''' Adding, removing or reordering a line shifts every value after it.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error from here on jumps to errLine, which reports it and closes the file.
        On Error GoTo errLine
        Dim intFile As Integer
        Dim strPath As String = getCFGPath()
        ' The return value is still its default False here, and no file has been opened.
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If
        ' Set before writing so that a run without errors ends with True; errLine overrides it on
        ' failure.
        SaveDataToFile = True
        intFile = FreeFile()
        ' OpenMode.Output creates the file or overwrites an existing one.
        FileOpen(intFile, strPath & "CAL_TTemplate.DAT", OpenMode.Output)

        ' Each value is passed through formatStr with a width of 15 before it is written.
        PrintLine(intFile, formatStr(getdata(Data.FindValue("钢管强度折减系数", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("横向间距与排距", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("横立柱纵向间距", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("梁底横向钢管距离", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("脚手架步距", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("脚手架搭设高度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("立杆上端伸出至模板支撑点的长度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("模板自重", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("混凝土和钢筋自重", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("楼板现浇厚度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("倾倒混凝土的荷载标准值", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("施工均布荷载标准值", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架是否算楼板", "")), 15))
        ' The stored grade is shifted up by one before writing, so a stored 0 is written as 1.
        PrintLine(intFile, formatStr(Val(getdata(Data.FindValue("钢筋级别", ""))) + 1, 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("楼板的混凝土号", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("每标准层施工天数", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("每平方米楼板截面的钢筋面积", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("计算楼板的宽度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("计算楼板的厚度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("计算楼板的跨度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("施工平均温度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("钢管外径", "")), 15))
        ' SecondBeam and MainBeam write their own lines into the same open file at these points,
        ' so their output sits between the fixed lines around them.
        SecondBeam(intFile)
        PrintLine(intFile, formatStr(getdata(Data.FindValue("模板支架木方的间隔距离", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("扣式面板厚度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("扣式面板剪切强度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("扣式面板抗弯强度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("扣式面板弹性模量", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("扣式木方剪切强度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("扣式木方抗弯强度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("扣式木方弹性模量", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("模板支架支架梁底支撑形式", "")), 15))
        MainBeam(intFile)

        ' The checks in this method treat a FindValue result of -1 as an absent key. Data lacking
        ' this key gets the fixed value 1.
        If Data.FindValue("木方计算方法", "") <> -1 Then
            PrintLine(intFile, formatStr(getdata(Data.FindValue("木方计算方法", "")), 15))
        Else
            PrintLine(intFile, formatStr("1", 15))
        End If

        ' The code line is chosen in this order of precedence: gPublicType 9 writes 2, then
        ' mblnShangHai writes 1, then mblnJG writes 6. The stored value is used only when none of
        ' these applies.
        If MdiMain.gPublicType = 9 Then
            PrintLine(intFile, formatStr("2", 15))
        Else
            If mblnShangHai Then
                PrintLine(intFile, formatStr("1", 15))
            Else
                If mblnJG Then
                    PrintLine(intFile, formatStr("6", 15))
                Else
                    PrintLine(intFile, formatStr(getdata(Data.FindValue("柱模板面板立杆稳定性规范", "")), 15))
                End If
            End If
        End If

        ' Without a basic wind pressure entry, all three wind lines fall back together to 0.3,
        ' 0.24 and 1.2, which keeps the line count unchanged.
        If Data.FindValue("基本风压", "") = -1 Then
            PrintLine(intFile, formatStr("0.3", 15))
            PrintLine(intFile, formatStr("0.24", 15))
            PrintLine(intFile, formatStr("1.2", 15))

        Else
            PrintLine(intFile, formatStr(getdata(Data.FindValue("基本风压", "")), 15))
            PrintLine(intFile, formatStr(getdata(Data.FindValue("风荷载体型系数", "")), 15))
            PrintLine(intFile, formatStr(getdata(Data.FindValue("风荷载高度变化系数", "")), 15))
        End If

        ' A missing temperature difference defaults to 2.0.
        If Data.FindValue("钢管的计算温差", "") = -1 Then
            PrintLine(intFile, formatStr("2.0", 15))
        Else
            PrintLine(intFile, formatStr(getdata(Data.FindValue("钢管的计算温差", "")), 15))
        End If

        PrintLine(intFile, formatStr(getdata(Data.FindValue("满堂单层模板支架", "")), 15))    '是否为单层模板支架
        PrintLine(intFile, formatStr(getdata(Data.FindValue("扣件抗滑移系数", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("柱模板面板计算方式", "")), 15))
        ' Wall supports choose this line from the Q value in TextEdit17: 4.0 or less writes 1.40,
        ' and anything higher writes 1.30. For example, Q = 3.6 gives 1.40. Other support types
        ' always write 1.40. These literals are 15 characters long, the same width passed to
        ' formatStr.
        If ComboBoxEdit1.SelectedIndex = 1 Then '墙支架
            If Val(TextEdit17.Text) <= 4.0# Then
                PrintLine(intFile, "1.40###########")
            Else
                PrintLine(intFile, "1.30###########")
            End If
        Else
            PrintLine(intFile, "1.40###########")
        End If


        PrintLine(intFile, formatStr(getdata(Data.FindValue("满堂楼板面板计算宽度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("剪刀撑", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支撑架用途", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("大型设备结构构件荷载", "")), 15))    '大型设备结构构件荷载
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架是否剪刀撑", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架纵向跨数", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架横向跨数", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架扫地杆高度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("结构重要性系数", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架是否算地基", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架地基承载力标准值", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架基础底面面积", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架脚手架地基承载力调整系数", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("模板支撑架顶部竖向栏杆围挡的高度", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("堆放荷载标准值", "")), 15))
        PrintLine(intFile, formatStr(getdata(Data.FindValue("支架顺风向跨数", "")), 15))
        ' This is the normal exit path; the file is closed after the last value is written.
        FileClose(intFile)

        Exit Function
' Shows the error text, returns False and closes the file.
errLine:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(intFile)
    End Function

    Private Sub XtraTabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click
        ' Stores four control values in the shared gstrJSJdata as one comma-separated string on
        ' every click of the tab control. The last combo box contributes its index, not its text.
        gstrJSJdata = Me.TextEdit9.Text & "," & Me.ButtonEdit4.Text & "," & Me.ButtonEdit5.Text & "," & Me.ComboBoxEdit3.SelectedIndex

    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ' Default Q per usage index: 0 and 2 give 2, 1 and 3 give 3, and any other index gives
        ' 3.6. SetJBHZ repeats the same table, so both must change together. Setting the text
        ' fires TextEdit17_TextChanged with blnSet False, so the Q mark may be cleared here.
        Select Case ComboBoxEdit7.SelectedIndex
            Case 0
                TextEdit17.Text = 2
            Case 1
                TextEdit17.Text = 3
            Case 2
                TextEdit17.Text = 2
            Case 3
                TextEdit17.Text = 3
            Case Else
                TextEdit17.Text = 3.6
        End Select
        ' For index 1, SetJBHZ takes the load as the product of TextEdit13 and TextEdit14, so
        ' those fields are enabled and TextEdit19 is disabled. Every other index uses TextEdit19
        ' alone.
        If ComboBoxEdit7.SelectedIndex = 1 Then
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
        ' Only SetJBHZ sets Tag "Q", and InitCalText clears it on edits. The tag therefore means Q
        ' was derived and no input has changed since, so the user must confirm before Q is
        ' recomputed.
        If TextEdit17.Tag = "Q" Then
            If MsgBox(Label21.Text & "的值已经判断过，是否继续？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, MdiMain.AppTitle) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        SetJBHZ()
    End Sub
    '==========================================================
    '功能:设置Q值(活荷载标准值)
    '参数:无
    '返回:无
    '==========================================================
    Private Function SetJBHZ() As Boolean
        ' Returns False on the wall-support early exit and on error, and True after Q has been
        ' set.
        On Error GoTo errLine
        Dim JBHZVAL As Double
        Dim VAL1, VAL2 As Double

        ' Wall supports (index 1) keep whatever Q is already entered.
        If ComboBoxEdit1.SelectedIndex = 1 Then
            Exit Function
        End If
        Select Case ComboBoxEdit7.SelectedIndex
            Case 0
                JBHZVAL = 2
            Case 1
                JBHZVAL = 3
            Case 2
                JBHZVAL = 2
            Case 3
                JBHZVAL = 3
            Case Else
                JBHZVAL = 3.6
        End Select

        ' VAL1 is the usage-specific load: the product of TextEdit13 and TextEdit14 for index 1,
        ' otherwise TextEdit19 directly.
        If ComboBoxEdit7.SelectedIndex = 1 Then
            VAL1 = Val(TextEdit13.Text) * Val(TextEdit14.Text)            '(kN/m2)
        Else
            VAL1 = Val(TextEdit19.Text)            '(kN/m2)
        End If

        VAL2 = Val(ButtonEdit6.Text)            '(kN/m2)
        ' Marks TextEdit17 as derived. The blnSet flag keeps the TextChanged event triggered below
        ' from clearing that mark at once.
        TextEdit17.BackColor = Color.LightCyan
        TextEdit17.Tag = "Q"
        blnSet = True
        ' When the three loads sum to more than 4.2 kN/m2, Q becomes 1.0 under a different label.
        ' For example, 2.0 + 1.5 + 1.0 = 4.5 gives 1.0, while 1.0 + 1.5 + 1.0 = 3.5 keeps the
        ' table default.
        If VAL1 + Val(TextEdit12.Text) + VAL2 > 4.2 Then '========施工荷载达到4.2的值是2009-01-23，根据广东标准
            Label21.Text = "施工人员及设备荷载标准值(kN/m2)"
            TextEdit17.Text = "1.0"
        Else
            Label21.Text = "施工均布荷载标准值(kN/m2)"
            TextEdit17.Text = JBHZVAL
        End If
        SetJBHZ = True
        blnSet = False
        Exit Function
' Any error removes the mark, so a half-finished calculation is not shown as derived. It also
' resets blnSet so that edits can clear the mark again.
errLine:
        Err.Clear()
        TextEdit17.BackColor = Color.White
        TextEdit17.Tag = ""
        blnSet = False
    End Function


#Region "Q值变化"
    ''' <summary>
    ''' True only while SetJBHZ writes TextEdit17, so that its own change is not treated as a user
    ''' edit.
    ''' </summary>
    Private blnSet As Boolean
    ''' <summary>
    ''' Holds the numeric value of the field being edited, captured on KeyDown. One variable serves
    ''' all six fields, so it holds the value of whichever field last received a key.
    ''' </summary>
    Private OldVal As Double
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        OldVal = Val(TextEdit17.Text)
    End Sub
    Private Sub TextEdit17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.TextChanged
        InitCalText(TextEdit17.Text)
    End Sub

    Private Sub ButtonEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonEdit6.KeyDown
        OldVal = Val(ButtonEdit6.Text)
    End Sub
    Private Sub ButtonEdit6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit6.TextChanged
        InitCalText(ButtonEdit6.Text)
    End Sub

    Private Sub TextEdit14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        OldVal = Val(TextEdit14.Text)
    End Sub
    Private Sub TextEdit14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit14.TextChanged
        InitCalText(TextEdit14.Text)
    End Sub

    Private Sub TextEdit13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit13.KeyDown
        OldVal = Val(TextEdit13.Text)
    End Sub
    Private Sub TextEdit13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit13.TextChanged
        InitCalText(TextEdit13.Text)
    End Sub
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        OldVal = Val(TextEdit12.Text)
    End Sub
    Private Sub TextEdit12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit12.TextChanged
        InitCalText(TextEdit12.Text)
    End Sub

    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        OldVal = Val(TextEdit19.Text)
    End Sub
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        InitCalText(TextEdit19.Text)
    End Sub


    ''' <summary>
    ''' Clears the Q mark when a text change yields a numeric value different from OldVal. For
    ''' example, with OldVal 1.5 the text "1.50" compares equal under Val and keeps the mark, while
    ''' "1.6" clears it.
    ''' </summary>
    Private Sub InitCalText(ByVal NewText As String)
        If Not blnSet Then
            If Val(NewText) <> OldVal Then
                TextEdit17.Tag = ""
                TextEdit17.BackColor = Color.White
            End If
        End If
    End Sub

#End Region

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ' Choosing an option closes popup 4 immediately.
        PopupContainerEdit4.ClosePopup()
    End Sub

    Public Overrides Sub MuFangSel()
        PopupContainerEdit2.ClosePopup()
    End Sub

    ''' <summary>
    ''' 多支撑架结构荷载计算--使用说明
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")

    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Passes the bmp folder and the application folder, the fixed value 808 and this form to
        ' gclsOutPut.WriteBook.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The dialog is modal, so this handler waits until the load dialog closes.
        frmShiGongLoad.ShowDialog()
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click

        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' Indexes 0, 1 and 2 set 0.4, 0.5 and 1.0. Any other index leaves the text unchanged, and
        ' the popup is closed in every case.
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0
                PopupContainerEdit5.Text = "0.4"
            Case 1
                PopupContainerEdit5.Text = "0.5"
            Case 2
                PopupContainerEdit5.Text = "1.0"

        End Select
        PopupContainerEdit5.ClosePopup()

    End Sub
End Class
