Imports System
Imports DevExpress.XtraEditors
Partial Module Data

    ''' <summary>
    ''' 施工方案窗体参数 (钢支撑安装施工方案, 地下连续墙): the values go to the names the scheme writers
    ''' read. The tower-foundation rebar dialogs routed here (frmLBBaseGJ, frmSaBaseGJ,
    ''' frmBaseGJ_FourPole, frmBaseGJ_ShiZi) store their own values when OK is pressed.
    ''' </summary>
    Private Sub UpdateData_FA1(ByVal blnToData As Boolean, ByVal clsForm As Object)
        Dim index As Integer
        Dim strText As String
        With clsForm
            If blnToData Then
                Select Case UCase(.Name)
                    Case "FRMSTEELSUPPER"
                        ' The scheme prints each choice by its text.
                        SetValue("钢支撑钢支撑形式", .ComboBoxEdit1.Text, "")
                        SetValue("钢支撑支撑钢型号", .ComboBoxEdit2.Text, "")
                        SetValue("钢支撑水平纵横支撑连接形式", .ComboBoxEdit3.Text, "")
                        SetValue("钢支撑钢支撑连接形式", .ComboBoxEdit4.Text, "")
                    Case "FRMLIANXIUQIANG"
                        ' Its fields in the order of the scheme's lines; the grade goes by its text.
                        SetValue("地连墙方案连续墙总长度", .TextEdit1.Text, "")
                        SetValue("地连墙方案连续墙厚度", .TextEdit2.Text, "")
                        SetValue("地连墙方案连续墙深度", .TextEdit3.Text, "")
                        SetValue("地连墙方案连续墙混凝土强度等级", .ComboBoxEdit2.Text, "")
                        SetValue("地连墙方案地面标高", .TextEdit4.Text, "")
                        SetValue("地连墙方案基坑坑底标高", .TextEdit5.Text, "")
                        SetValue("地连墙方案地下连续墙顶标高", .TextEdit6.Text, "")
                        SetValue("地连墙方案嵌入深度", .TextEdit7.Text, "")
                        SetValue("地连墙方案地下水标高", .TextEdit8.Text, "")
                        ' The soil table's columns 1 to 5 as comma lists, one item a layer.
                        .GridControl1.EndEdit()
                        For index = 0 To 4
                            strText = ""
                            For Each row As System.Data.DataRow In .dt.Rows
                                If strText <> "" Then strText = strText & ","
                                strText = strText & Trim(row.Item(index + 1).ToString)
                            Next
                            SetValue(strLianXiuQiangTu(index), strText, "")
                        Next
                End Select
            Else
                Select Case UCase(.Name)
                    Case "FRMSTEELSUPPER"
                        ' The support type fills the list of sections, so it goes first.
                        index = FindValue("钢支撑钢支撑形式", "")
                        If index <> -1 Then .ComboBoxEdit1.Text = getdata(index)
                        index = FindValue("钢支撑支撑钢型号", "")
                        If index <> -1 Then .ComboBoxEdit2.Text = getdata(index)
                        index = FindValue("钢支撑水平纵横支撑连接形式", "")
                        If index <> -1 Then .ComboBoxEdit3.Text = getdata(index)
                        index = FindValue("钢支撑钢支撑连接形式", "")
                        If index <> -1 Then .ComboBoxEdit4.Text = getdata(index)
                    Case "FRMLIANXIUQIANG"
                        index = FindValue("地连墙方案连续墙总长度", "")
                        If index <> -1 Then .TextEdit1.Text = getdata(index)
                        index = FindValue("地连墙方案连续墙厚度", "")
                        If index <> -1 Then .TextEdit2.Text = getdata(index)
                        index = FindValue("地连墙方案连续墙深度", "")
                        If index <> -1 Then .TextEdit3.Text = getdata(index)
                        index = FindValue("地连墙方案连续墙混凝土强度等级", "")
                        If index <> -1 Then .ComboBoxEdit2.Text = getdata(index)
                        index = FindValue("地连墙方案地面标高", "")
                        If index <> -1 Then .TextEdit4.Text = getdata(index)
                        index = FindValue("地连墙方案基坑坑底标高", "")
                        If index <> -1 Then .TextEdit5.Text = getdata(index)
                        index = FindValue("地连墙方案地下连续墙顶标高", "")
                        If index <> -1 Then .TextEdit6.Text = getdata(index)
                        index = FindValue("地连墙方案嵌入深度", "")
                        If index <> -1 Then .TextEdit7.Text = getdata(index)
                        index = FindValue("地连墙方案地下水标高", "")
                        If index <> -1 Then .TextEdit8.Text = getdata(index)
                        ' The rows are as many as the layers named; each column is put back item by item.
                        index = FindValue("地连墙方案土名称", "")
                        If index <> -1 Then
                            .SpinEdit1.Text = getNumStr(getdata(index), ",")
                            .SetGridRows(Val(.SpinEdit1.Text))
                            For j As Integer = 0 To 4
                                index = FindValue(strLianXiuQiangTu(j), "")
                                If index <> -1 Then
                                    strText = getdata(index)
                                    For i As Integer = 1 To .dt.Rows.Count
                                        .dt.Rows(i - 1).Item(j + 1) = GetSubStr(strText, i, ",")
                                    Next
                                End If
                            Next
                        End If
                End Select
            End If
        End With
        Select Case UCase(clsForm.Name)
            ' The diaphragm wall form's designer part is not in the code: the fields that nothing
            ' reads (its other list, its group boxes) are kept under its control names.
            Case "FRMLIANXIUQIANG"
                TransferControls(blnToData, clsForm, "FRMLIANXIUQIANG.", Function(s As String) Array.IndexOf(strLianXiuQiangNamed, s) < 0)
        End Select
        gblnFilishData = True
    End Sub

    ' The soil table's columns 1 to 5, as the diaphragm wall scheme lists them.
    Private ReadOnly strLianXiuQiangTu As String() = {"地连墙方案土名称", "地连墙方案土层厚度", "地连墙方案重度", "地连墙方案内聚力", "地连墙方案内摩擦角"}
    ' The diaphragm wall form's controls that carry the scheme's named values.
    Private ReadOnly strLianXiuQiangNamed As String() = {"TextEdit1", "TextEdit2", "TextEdit3", "TextEdit4", "TextEdit5", "TextEdit6", "TextEdit7", "TextEdit8", "ComboBoxEdit2", "SpinEdit1", "GridControl1"}

End Module
