' Copies the input values of the mass-concrete calculation forms into a shared keyed value store
' and back again. A single routine handles every form. It picks the form by the upper-cased form
' name and then either saves each control's text with SetValue, or reads each key back with
' FindValue and getdata. When a key has never been saved, it puts a fixed default into the control
' instead. Some keys are shared between forms, so what one form saves can change what another form
' shows when it loads.
Imports DevExpress.XtraEditors

Partial Module Data

#Region "大体积混凝土"

    ''' <summary>
    ''' When blnToData is True, the form's controls are written into the store; when it is False,
    ''' the store is read back into the controls. clsForm is typed Object, so every control access
    ''' is late-bound and resolved at run time. A form that lacks one of the named controls
    ''' therefore fails with a run-time error, not a compile error. Late binding also matches member
    ''' names without regard to case.
    ''' </summary>
    Private Sub UpdateDataBigConcrete(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' UCase makes the match ignore the case of the form's Name, so "frmSlotSpace" becomes
        ' "FRMSLOTSPACE" and still matches. There is no Case Else, so a form whose name is not
        ' listed passes through with nothing saved or loaded.
        Select Case UCase(clsForm.Name)
            ' This form's keys mostly carry a "1" or "3" suffix, which keeps them apart from the
            ' similar unsuffixed keys that FRMSLOTSPACE uses. The exception is "收缩当量温差1", which
            ' FRMSLITWYSQCONTROL also reads and writes.
            Case "FRMDISPLACECALCU"

                ' Each value is saved as the raw text of its control, with no numeric check here.
                ' Whatever text is in the box at save time is exactly what a later load puts back.
                If blnToData Then
                    Call SetValue("结构位移值混凝土标号", clsForm.ComboBoxEdit1.Text, "")
                    Call SetValue("水化热温差1", clsForm.ButtonEdit1.Text, "")
                    Call SetValue("收缩当量温差1", clsForm.ButtonEdit2.Text, "")
                    Call SetValue("气温差1", clsForm.TextEdit5.Text, "")
                    ' Lower-case ".text" reaches the same Text property as ".Text", because
                    ' late-bound member lookup ignores case.
                    Call SetValue("地基水平阻力系数1", clsForm.ButtonEdit4.text, "")
                    Call SetValue("底板或长墙的全长", clsForm.TextEdit2.text, "")
                    Call SetValue("高度或厚度1", clsForm.ButtonEdit3.text, "")
                    Call SetValue("龄期3", clsForm.TextEdit1.text, "")
                    Call SetValue("任意一点的距离", clsForm.TextEdit3.text, "")
                Else
                    ' Every load step follows the same pattern. FindValue returns an index, or -1
                    ' when the key is absent. On a hit, getdata(i) goes into the control; on a
                    ' miss, a fixed default is used. This way a store with no saved values still
                    ' fills every field.
                    Dim i As Integer
                    i = FindValue("结构位移值混凝土标号", "")
                    If i <> -1 Then
                        clsForm.ComboBoxEdit1.Text = getdata(i)
                    Else
                        ' The default is chosen by position, not by text. It selects the fourth
                        ' entry of whatever item list the combo already holds, so the list must
                        ' have at least four items by the time this runs.
                        clsForm.ComboBoxEdit1.SelectedIndex = 3
                    End If
                    i = FindValue("龄期3", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "3.0"
                    End If
                    i = FindValue("水化热温差1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit1.Text = "23.73"
                    End If
                    i = FindValue("收缩当量温差1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit2.Text = "-0.84"
                    End If
                    i = FindValue("气温差1", "")
                    If i <> -1 Then
                        clsForm.TextEdit5.Text = getdata(i)
                    Else
                        clsForm.TextEdit5.Text = "10.00"
                    End If
                    i = FindValue("地基水平阻力系数1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit4.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit4.Text = "0.08"
                    End If
                    i = FindValue("底板或长墙的全长", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "10.00"
                    End If
                    i = FindValue("高度或厚度1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit3.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit3.Text = "1.00"
                    End If
                    i = FindValue("任意一点的距离", "")
                    If i <> -1 Then
                        clsForm.TextEdit3.Text = getdata(i)
                    Else
                        clsForm.TextEdit3.Text = "3.00"
                    End If
                End If

            ' This form saves only two values but loads four. Label6 and Label7 show "混凝土标号2" and
            ' "龄期2", which only FRMSLOTSPACE writes. Until that form has saved, these labels stay
            ' blank.
            Case "FRMLIMITEELONGATE"
                If blnToData Then
                    Call SetValue("配筋率", clsForm.TextEdit1.Text, "")
                    Call SetValue("钢筋直径", clsForm.TextEdit2.Text, "")
                Else
                    Dim i As Integer
                    i = FindValue("配筋率", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "0.220"
                    End If
                    i = FindValue("钢筋直径", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "10"
                    End If
                    '混凝土标号
                    i = FindValue("混凝土标号2", "")
                    If i <> -1 Then
                        clsForm.Label6.Text = getdata(i)
                    Else
                        clsForm.Label6.Text = ""
                    End If
                    '龄期
                    i = FindValue("龄期2", "")
                    If i <> -1 Then
                        clsForm.Label7.Text = getdata(i)
                    Else
                        clsForm.Label7.Text = ""
                    End If
                End If
            ' This form's keys, such as "水化热温差" and "气温差", are separate from the suffixed keys of
            ' FRMDISPLACECALCU, even though their defaults are the same. Edits in one form do not
            ' carry over to the other.
            Case "FRMSLOTSPACE"
                If blnToData Then
                    Call SetValue("水化热温差", clsForm.ButtonEdit1.Text, "")
                    Call SetValue("收缩当量温差", clsForm.ButtonEdit2.Text, "")
                    Call SetValue("气温差", clsForm.TextEdit5.Text, "")
                    Call SetValue("混凝土标号2", clsForm.ComboBoxEdit1.Text, "")
                    Call SetValue("地基水平阻力系数", clsForm.ButtonEdit4.Text, "")
                    Call SetValue("高度或厚度", clsForm.ButtonEdit3.Text, "")
                    ' The control's text is scaled before it is stored. CDbl parses it and the
                    ' result is divided by 10000, so typing 2.2 stores 0.00022. CDbl throws on
                    ' text that is not numeric, so an empty or non-numeric box stops the save at
                    ' this step, after the earlier keys have already been written.
                    Call SetValue("混凝土的极限变形值", CDbl(clsForm.ButtonEdit5.Text) / 10000, "")
                    Call SetValue("龄期2", clsForm.TextEdit1.Text, "")
                    Call SetValue("抗拉徐变是抗压徐变的倍数", clsForm.TextEdit3.Text, "")
                Else
                    Dim i As Integer
                    '混凝土标号
                    i = FindValue("混凝土标号2", "")
                    If i <> -1 Then
                        clsForm.ComboBoxEdit1.Text = getdata(i)
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 3
                    End If
                    '龄期
                    i = FindValue("龄期2", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "3.0"
                    End If
                    i = FindValue("水化热温差", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit1.Text = "23.73"
                    End If
                    i = FindValue("收缩当量温差", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit2.Text = "-0.84"
                    End If
                    i = FindValue("气温差", "")
                    If i <> -1 Then
                        clsForm.TextEdit5.Text = getdata(i)
                    Else
                        clsForm.TextEdit5.Text = "10.00"
                    End If
                    i = FindValue("地基水平阻力系数", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit4.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit4.Text = "0.08"
                    End If
                    i = FindValue("高度或厚度", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit3.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit3.Text = "1.00"
                    End If
                    i = FindValue("混凝土的极限变形值", "")
                    If i <> -1 Then
                        ' This reverses the save-time scaling. The stored 0.00022 is multiplied by
                        ' 10000 and shows as about 2.2, subject to double rounding. The
                        ' missing-key default, "0.22", is placed directly as display text with no
                        ' scaling, because it never passed through the division.
                        clsForm.ButtonEdit5.Text = getdata(i) * 10000
                    Else
                        clsForm.ButtonEdit5.Text = "0.22"
                    End If
                    i = FindValue("抗拉徐变是抗压徐变的倍数", "")
                    If i <> -1 Then
                        clsForm.TextEdit3.Text = getdata(i)
                    Else
                        clsForm.TextEdit3.Text = "2.0"
                    End If
                End If
            ' Two independent groups of inputs live on this form. CheckEdit1 goes with the
            ' unsuffixed keys, and CheckEdit2 goes with the keys ending in "1". Both groups are
            ' always saved in full, whatever the check states are.
            Case "FRMTEMPLATECONTROL"
                If blnToData Then
                    ' Each check state is stored as the number 1 or 0, not as True or False. The
                    ' load side compares against 1.
                    Call SetValue("是否保温法温度控制计算", IIf(clsForm.CheckEdit1.Checked, 1, 0), "")
                    Call SetValue("保温材料的导热系数", clsForm.ButtonEdit1.Text, "")
                    Call SetValue("混凝土导热系数", clsForm.TextEdit7.Text, "")
                    Call SetValue("表面温度", clsForm.TextEdit1.Text, "")
                    Call SetValue("最高温度", clsForm.TextEdit3.Text, "")
                    Call SetValue("天空气的平均温度", clsForm.TextEdit5.Text, "")
                    Call SetValue("结构厚度", clsForm.TextEdit9.Text, "")
                    Call SetValue("透风系数", clsForm.ButtonEdit2.Text, "")
                    Call SetValue("是否蓄水法温度控制计算", IIf(clsForm.CheckEdit2.Checked, 1, 0), "")
                    Call SetValue("表面温度1", clsForm.TextEdit2.Text, "")
                    Call SetValue("中心温度1", clsForm.TextEdit4.Text, "")
                    Call SetValue("养护时温度1", clsForm.TextEdit6.Text, "")
                    Call SetValue("水泥用量1", clsForm.TextEdit8.Text, "")
                    Call SetValue("水化热1", clsForm.TextEdit10.Text, "")
                    Call SetValue("结构长1", clsForm.TextEdit13.Text, "")
                    Call SetValue("结构宽1", clsForm.TextEdit15.Text, "")
                    Call SetValue("结构厚1", clsForm.TextEdit14.Text, "")
                    Call SetValue("透风系数1", clsForm.ButtonEdit3.Text, "")
                    Call SetValue("温度控制时间1", clsForm.TextEdit16.Text, "")
                Else
                    Dim i As Integer
                    '是否保温法温度控制计算
                    i = FindValue("是否保温法温度控制计算", "")
                    If i <> -1 Then
                        ' Only a stored value that Val reads as 1 checks the box. Any other value
                        ' unchecks it, including text Val cannot parse, which it reads as 0. With
                        ' nothing stored, the first box defaults to checked and the second to
                        ' unchecked.
                        clsForm.CheckEdit1.Checked = IIf(Val(getdata(i)) = 1, True, False)
                    Else
                        clsForm.CheckEdit1.Checked = True
                    End If
                    '保温材料的导热系数
                    i = FindValue("保温材料的导热系数", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit1.Text = "0.23"
                    End If
                    '混凝土导热系数
                    i = FindValue("混凝土导热系数", "")
                    If i <> -1 Then
                        clsForm.TextEdit7.Text = getdata(i)
                    Else
                        clsForm.TextEdit7.Text = "2.30"
                    End If
                    '表面温度
                    i = FindValue("表面温度", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "30.00"
                    End If
                    '最高温度
                    i = FindValue("最高温度", "")
                    If i <> -1 Then
                        clsForm.TextEdit3.Text = getdata(i)
                    Else
                        clsForm.TextEdit3.Text = "50.00"
                    End If
                    '天空气的平均温度
                    i = FindValue("天空气的平均温度", "")
                    If i <> -1 Then
                        clsForm.TextEdit5.Text = getdata(i)
                    Else
                        clsForm.TextEdit5.Text = "25.00"
                    End If
                    '结构厚度
                    i = FindValue("结构厚度", "")
                    If i <> -1 Then
                        clsForm.TextEdit9.Text = getdata(i)
                    Else
                        clsForm.TextEdit9.Text = "2.00"
                    End If
                    '透风系数
                    i = FindValue("透风系数", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit2.Text = "1.30"
                    End If
                    '是否蓄水法温度控制计算
                    i = FindValue("是否蓄水法温度控制计算", "")
                    If i <> -1 Then
                        clsForm.CheckEdit2.Checked = IIf(Val(getdata(i)) = 1, True, False)
                    Else
                        clsForm.CheckEdit2.Checked = False
                    End If
                    '表面温度1
                    i = FindValue("表面温度1", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "30.00"
                    End If
                    '中心温度1
                    i = FindValue("中心温度1", "")
                    If i <> -1 Then
                        clsForm.TextEdit4.Text = getdata(i)
                    Else
                        clsForm.TextEdit4.Text = "50.00"
                    End If
                    '养护时温度1
                    i = FindValue("养护时温度1", "")
                    If i <> -1 Then
                        clsForm.TextEdit6.Text = getdata(i)
                    Else
                        clsForm.TextEdit6.Text = "20.00"
                    End If
                    '水泥用量1
                    i = FindValue("水泥用量1", "")
                    If i <> -1 Then
                        clsForm.TextEdit8.Text = getdata(i)
                    Else
                        clsForm.TextEdit8.Text = "300.00"
                    End If
                    '水化热1
                    i = FindValue("水化热1", "")
                    If i <> -1 Then
                        clsForm.TextEdit10.Text = getdata(i)
                    Else
                        clsForm.TextEdit10.Text = "188.00"
                    End If
                    '结构长1
                    i = FindValue("结构长1", "")
                    If i <> -1 Then
                        clsForm.TextEdit13.Text = getdata(i)
                    Else
                        clsForm.TextEdit13.Text = "32.00"
                    End If
                    '结构宽1
                    i = FindValue("结构宽1", "")
                    If i <> -1 Then
                        clsForm.TextEdit15.Text = getdata(i)
                    Else
                        clsForm.TextEdit15.Text = "16.00"
                    End If
                    '结构厚1
                    i = FindValue("结构厚1", "")
                    If i <> -1 Then
                        clsForm.TextEdit14.Text = getdata(i)
                    Else
                        clsForm.TextEdit14.Text = "2.00"
                    End If
                    '透风系数1
                    i = FindValue("透风系数1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit3.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit3.Text = "1.30"
                    End If
                    '温度控制时间1
                    i = FindValue("温度控制时间1", "")
                    If i <> -1 Then
                        clsForm.TextEdit16.Text = getdata(i)
                    Else
                        clsForm.TextEdit16.Text = "10"
                    End If
                End If
            ' This form keeps a grid table dt with a date column (0) and a temperature column (1).
            ' The row count is saved under its own key, so that a reload can size the grid before
            ' filling it.
            Case "FRMSLITWYSHCONTROL" '蓄水法
                If blnToData Then
                    Call SetValue("混凝土标号4", clsForm.ComboBoxEdit1.Text, "")
                    ' The spin edit's Text is stored, not a numeric value. The load side turns it
                    ' back into a number with Val before sizing the grid.
                    Call SetValue("浇筑后裂缝控制表格行数", clsForm.SpinEdit1.Text, "")
                    '日期
                    Dim strText As String = ""
                    ' The first row starts the string and every later row adds ", item". If the
                    ' table has no rows, strText stays as it was initialised and is stored that
                    ' way.
                    For i As Integer = 0 To clsForm.dt.Rows.Count - 1
                        If i = 0 Then
                            strText = clsForm.dt.Rows(i).Item(0).ToString
                        Else
                            strText = strText & "," & clsForm.dt.Rows(i).Item(0).ToString
                        End If
                    Next
                    Call SetValue("逐日日期", strText, "")
                    '温度
                    strText = ""
                    ' The temperatures are joined in the same row order as the dates. The k-th
                    ' item of each list therefore belongs to the same grid row.
                    For i As Integer = 0 To clsForm.dt.Rows.Count - 1
                        If i = 0 Then
                            strText = clsForm.dt.Rows(i).Item(1).ToString
                        Else
                            strText = strText & "," & clsForm.dt.Rows(i).Item(1).ToString
                        End If
                    Next
                    Call SetValue("逐日温度", strText, "")
                    '其余参数
                    Call SetValue("基础结构的厚度", clsForm.TextEdit1.Text, "")
                    Call SetValue("基础结构底板长度", clsForm.TextEdit2.Text, "")
                    Call SetValue("地基水平阻力系数2", clsForm.TextEdit3.Text, "")
                    Call SetValue("泊松比2", clsForm.TextEdit4.Text, "")
                    Call SetValue("修正系数1", clsForm.ButtonEdit1.Text, "")
                Else
                    Dim i As Integer
                    '混凝土标号
                    i = FindValue("混凝土标号4", "")
                    If i <> -1 Then
                        clsForm.ComboBoxEdit1.Text = getdata(i)
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 3
                    End If
                    '具体的行数
                    i = FindValue("浇筑后裂缝控制表格行数", "")
                    If i <> -1 Then
                        clsForm.SpinEdit1.Text = getdata(i)
                    Else
                        ' The integer 2 is assigned to a Text property and is implicitly converted
                        ' to the string "2".
                        clsForm.SpinEdit1.Text = 2
                    End If
                    ' This must run before the two fill loops below, because they index dt.Rows(j
                    ' - 1) and need those rows to exist. SetGridRows is given the number Val reads
                    ' from the spin edit, so non-numeric text there gives 0.
                    clsForm.SetGridRows(Val(clsForm.SpinEdit1.Text))
                    '日期
                    i = FindValue("逐日日期", "")
                    ' There is no Else branch here. When the date list was never saved, the grid
                    ' cells keep whatever SetGridRows left in them.
                    If i <> -1 Then
                        Dim strDate As String = getdata(i)
                        Dim start As Integer = 1
                        Dim old As Integer = getNumStr(strDate, ",")
                        ' The loop runs from 1 to the count getNumStr returns and writes
                        ' GetSubStr's j-th piece into row j - 1, so piece 1 goes to row 0. It
                        ' relies on the saved row count being at least the number of pieces in the
                        ' list.
                        For j As Integer = start To old
                            clsForm.dt.Rows(j - 1).Item(0) = GetSubStr(strDate, j, ",")
                        Next
                    End If
                    '逐日温度
                    i = FindValue("逐日温度", "")
                    If i <> -1 Then
                        Dim strDate As String = getdata(i)
                        Dim start As Integer = 1
                        Dim old As Integer = getNumStr(strDate, ",")
                        For j As Integer = start To old
                            ' Temperatures are placed by the same 1-based to 0-based mapping as
                            ' the dates, which keeps each temperature on the row of its date.
                            clsForm.dt.Rows(j - 1).Item(1) = GetSubStr(strDate, j, ",")
                        Next
                    End If
                    '基础结构的厚度
                    i = FindValue("基础结构的厚度", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "2500"
                    End If
                    '基础结构的底板长度
                    i = FindValue("基础结构底板长度", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "90800"
                    End If
                    '地基水平阻力系数
                    i = FindValue("地基水平阻力系数2", "")
                    If i <> -1 Then
                        clsForm.TextEdit3.Text = getdata(i)
                    Else
                        clsForm.TextEdit3.Text = "0.02"
                    End If
                    '泊松比
                    i = FindValue("泊松比2", "")
                    If i <> -1 Then
                        clsForm.TextEdit4.Text = getdata(i)
                    Else
                        clsForm.TextEdit4.Text = "0.15"
                    End If
                    '修正系数1
                    i = FindValue("修正系数1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(i)
                    Else
                        ' This default string is identical to the one FRMSHRINKTEM uses, but it is
                        ' stored under "修正系数1" instead of "修正系数". The two forms keep separate
                        ' copies.
                        clsForm.ButtonEdit1.Text = "1.42,0.93,0.70,0.95"
                    End If
                End If
            ' Both values here are plain text fields saved and loaded one to one. With nothing
            ' stored, they default to "50.00" and "30.00".
            Case "FRMMAXTEMDIF"
                If blnToData Then
                    Call SetValue("入模温度", clsForm.TextEdit1.Text, "")
                    Call SetValue("稳定时的温度", clsForm.TextEdit2.Text, "")
                Else
                    Dim i As Integer
                    '入模温度
                    i = FindValue("入模温度", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "50.00"
                    End If
                    '稳定时的温度
                    i = FindValue("稳定时的温度", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "30.00"
                    End If
                End If
            ' Only a single comma-separated string is kept for this form. It is saved and restored
            ' as text, with no splitting in this routine.
            Case "FRMSHRINKTEM"
                If blnToData Then
                    Call SetValue("修正系数", clsForm.ButtonEdit1.Text, "")
                Else
                    Dim i As Integer
                    '修正系数
                    i = FindValue("修正系数", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit1.Text = "1.42,0.93,0.70,0.95"
                    End If
                End If
            ' FRMHEARTTEMPLATE has a parallel set of five keys, prefixed "中心温度计算", that use the
            ' same controls and defaults. The two forms do not share these values.
            Case "FRMWATER2HOT"
                If blnToData Then
                    Call SetValue("每立方米混凝土水泥用量", clsForm.TextEdit5.Text, "")
                    Call SetValue("每千克水泥水化热", clsForm.TextEdit7.Text, "")
                    Call SetValue("混凝土比热", clsForm.TextEdit1.Text, "")
                    Call SetValue("混凝土的质量密度", clsForm.TextEdit3.Text, "")
                    Call SetValue("经验系数", clsForm.TextEdit2.Text, "")
                Else
                    Dim i As Integer
                    '每立方米混凝土水泥用量
                    i = FindValue("每立方米混凝土水泥用量", "")
                    If i <> -1 Then
                        clsForm.TextEdit5.Text = getdata(i)
                    Else
                        clsForm.TextEdit5.Text = "275.00"
                    End If

                    '每千克水泥水化热
                    i = FindValue("每千克水泥水化热", "")
                    If i <> -1 Then
                        clsForm.TextEdit7.Text = getdata(i)
                    Else
                        clsForm.TextEdit7.Text = "335.00"
                    End If

                    '混凝土比热
                    i = FindValue("混凝土比热", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "0.96"
                    End If

                    '混凝土的质量密度
                    i = FindValue("混凝土的质量密度", "")
                    If i <> -1 Then
                        clsForm.TextEdit3.Text = getdata(i)
                    Else
                        clsForm.TextEdit3.Text = "2400.00"
                    End If
                    '经验系数
                    i = FindValue("经验系数", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "0.30"
                    End If
                End If
            ' This form shares the key "收缩当量温差1" with FRMDISPLACECALCU. Saving -1.5 here makes
            ' FRMDISPLACECALCU's ButtonEdit2 show -1.5 on its next load, and saving from that form
            ' works the same way in reverse.
            Case "FRMSLITWYSQCONTROL"
                If blnToData Then
                    Call SetValue("混凝土标号1", clsForm.ComboBoxEdit1.Text, "")
                    Call SetValue("龄期1", clsForm.TextEdit1.Text, "")
                    Call SetValue("水化热绝热升温值1", clsForm.ButtonEdit1.Text, "")
                    Call SetValue("收缩当量温差1", clsForm.ButtonEdit2.Text, "")
                    Call SetValue("最大综合温差1", clsForm.ButtonEdit3.Text, "")
                    ' The popup editor's displayed text is stored as plain text, the same as the
                    ' other fields.
                    Call SetValue("混凝土的外约束系数1", clsForm.PopupContainerEdit1.Text, "")
                    Call SetValue("混凝土的应力松弛系数1", clsForm.ButtonEdit5.Text, "")
                    Call SetValue("泊松比1", clsForm.TextEdit5.Text, "")
                    Call SetValue("外约束系数", clsForm.TextEdit2.Text, "")
                Else
                    Dim i As Integer
                    '混凝土标号1
                    i = FindValue("混凝土标号1", "")
                    If i <> -1 Then
                        clsForm.ComboBoxEdit1.Text = getdata(i)
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 3
                    End If
                    '龄期1
                    i = FindValue("龄期1", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        ' The default age here is "3", while FRMDISPLACECALCU and FRMSLOTSPACE
                        ' default their own age keys to "3.0". Only the text differs, and each
                        ' form keeps its own key.
                        clsForm.TextEdit1.Text = "3"
                    End If
                    '水化热绝热升温值1
                    i = FindValue("水化热绝热升温值1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit1.Text = "23.75"
                    End If
                    '收缩当量温差1
                    i = FindValue("收缩当量温差1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit2.Text = "-0.84"
                    End If
                    '最大综合温差1
                    i = FindValue("最大综合温差1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit3.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit3.Text = "35.00"
                    End If
                    '混凝土的外约束系数1
                    i = FindValue("混凝土的外约束系数1", "")
                    If i <> -1 Then
                        clsForm.PopupContainerEdit1.Text = getdata(i)
                    Else
                        clsForm.PopupContainerEdit1.Text = "1.00"
                    End If
                    '混凝土的应力松弛系数1
                    i = FindValue("混凝土的应力松弛系数1", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit5.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit5.Text = "0.30"
                    End If
                    '泊松比1
                    i = FindValue("泊松比1", "")
                    If i <> -1 Then
                        clsForm.TextEdit5.Text = getdata(i)
                    Else
                        clsForm.TextEdit5.Text = "0.15"
                    End If
                    '外约束系数
                    i = FindValue("外约束系数", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "0.3"
                    End If
                End If
            ' These are the same five inputs as FRMWATER2HOT, under their own prefixed keys, plus
            ' ButtonEdit1 and TextEdit6. The shared defaults are repeated rather than read from
            ' the other form's keys.
            Case "FRMHEARTTEMPLATE"
                If blnToData Then
                    Call SetValue("中心温度计算每立方米混凝土水泥用量", clsForm.TextEdit5.Text, "")
                    Call SetValue("中心温度计算每千克水泥水化热", clsForm.TextEdit7.Text, "")
                    Call SetValue("中心温度计算混凝土比热", clsForm.TextEdit1.Text, "")
                    Call SetValue("中心温度计算混凝土的质量密度", clsForm.TextEdit3.Text, "")
                    Call SetValue("中心温度计算经验系数", clsForm.TextEdit2.Text, "")
                    Call SetValue("中心温度计算降温系数", clsForm.ButtonEdit1.Text, "")
                    Call SetValue("中心温度计算入模温度", clsForm.TextEdit6.Text, "")
                Else
                    Dim i As Integer
                    '中心温度计算每立方米混凝土水泥用量
                    i = FindValue("中心温度计算每立方米混凝土水泥用量", "")
                    If i <> -1 Then
                        clsForm.TextEdit5.Text = getdata(i)
                    Else
                        clsForm.TextEdit5.Text = "275.00"
                    End If
                    '中心温度计算每千克水泥水化热
                    i = FindValue("中心温度计算每千克水泥水化热", "")
                    If i <> -1 Then
                        clsForm.TextEdit7.Text = getdata(i)
                    Else
                        clsForm.TextEdit7.Text = "335.00"
                    End If
                    '中心温度计算混凝土比热
                    i = FindValue("中心温度计算混凝土比热", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "0.96"
                    End If
                    '中心温度计算混凝土的质量密度
                    i = FindValue("中心温度计算混凝土的质量密度", "")
                    If i <> -1 Then
                        clsForm.TextEdit3.Text = getdata(i)
                    Else
                        clsForm.TextEdit3.Text = "2400.00"
                    End If
                    '中心温度计算经验系数
                    i = FindValue("中心温度计算经验系数", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "0.30"
                    End If
                    '中心温度计算降温系数
                    i = FindValue("中心温度计算降温系数", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit1.Text = "1.0"
                    End If
                    '中心温度计算入模温度
                    i = FindValue("中心温度计算入模温度", "")
                    If i <> -1 Then
                        clsForm.TextEdit6.Text = getdata(i)
                    Else
                        clsForm.TextEdit6.Text = "20.0"
                    End If
                End If
            ' This is the only case that saves a combo by position: ComboBoxEdit9 keeps its
            ' SelectedIndex, while ComboBoxEdit1 keeps its text as in the other forms.
            Case "FRMSLITCONTROL"
                If blnToData Then
                    ' The index is stored as a number. On reload it picks whatever item is at that
                    ' position, so reordering the combo's list would change which item a saved
                    ' index selects.
                    Call SetValue("混凝土规范选择", clsForm.ComboBoxEdit9.SelectedIndex, "")
                    Call SetValue("混凝土标号3", clsForm.ComboBoxEdit1.Text, "")
                    Call SetValue("龄期", clsForm.TextEdit1.Text, "")
                    Call SetValue("混凝土截面表面温度", clsForm.TextEdit3.Text, "")
                    Call SetValue("混凝土截面中心温度", clsForm.ButtonEdit1.Text, "")
                    Call SetValue("泊松比", clsForm.TextEdit5.Text, "")
                    Call SetValue("自约束系数", clsForm.TextEdit2.Text, "")
                    Call SetValue("掺和料修正系数", clsForm.TextEdit4.Text, "")
                Else
                    Dim i As Integer
                    '混凝土规范选择
                    i = FindValue("混凝土规范选择", "")
                    If i <> -1 Then
                        ' The stored value is assigned straight to SelectedIndex and converted
                        ' implicitly through late binding. It is expected to be a whole number
                        ' that lies within the combo's item range.
                        clsForm.ComboBoxEdit9.SelectedIndex = getdata(i)
                    Else
                        clsForm.ComboBoxEdit9.SelectedIndex = 0
                    End If
                    '混凝土标号3
                    i = FindValue("混凝土标号3", "")
                    If i <> -1 Then
                        clsForm.ComboBoxEdit1.Text = getdata(i)
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 3
                    End If
                    '龄期
                    i = FindValue("龄期", "")
                    If i <> -1 Then
                        clsForm.TextEdit1.Text = getdata(i)
                    Else
                        clsForm.TextEdit1.Text = "3"
                    End If
                    '混凝土截面表面温度
                    i = FindValue("混凝土截面表面温度", "")
                    If i <> -1 Then
                        clsForm.TextEdit3.Text = getdata(i)
                    Else
                        clsForm.TextEdit3.Text = "30.00"
                    End If
                    '混凝土截面中心温度
                    i = FindValue("混凝土截面中心温度", "")
                    If i <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(i)
                    Else
                        clsForm.ButtonEdit1.Text = "40.00"
                    End If
                    '泊松比
                    i = FindValue("泊松比", "")
                    If i <> -1 Then
                        clsForm.TextEdit5.Text = getdata(i)
                    Else
                        clsForm.TextEdit5.Text = "0.15"
                    End If
                    '自约束系数
                    i = FindValue("自约束系数", "")
                    If i <> -1 Then
                        clsForm.TextEdit2.Text = getdata(i)
                    Else
                        clsForm.TextEdit2.Text = "0.3"
                    End If
                    '掺和料修正系数
                    i = FindValue("掺和料修正系数", "")
                    If i <> -1 Then
                        clsForm.TextEdit4.Text = getdata(i)
                    Else
                        clsForm.TextEdit4.Text = "1.0"
                    End If
                End If
        End Select
    End Sub

#End Region

End Module
