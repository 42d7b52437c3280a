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
        With clsForm
            If blnToData Then
                Select Case UCase(.Name)
                    Case "FRMSTEELSUPPER"
                        ' The scheme prints each choice by its text.
                        SetValue("钢支撑钢支撑形式", .ComboBoxEdit1.Text, "")
                        SetValue("钢支撑支撑钢型号", .ComboBoxEdit2.Text, "")
                        SetValue("钢支撑水平纵横支撑连接形式", .ComboBoxEdit3.Text, "")
                        SetValue("钢支撑钢支撑连接形式", .ComboBoxEdit4.Text, "")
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
                End Select
            End If
        End With
        Select Case UCase(clsForm.Name)
            ' The diaphragm wall form's designer part is not in the code: no label, tip or line of
            ' its code ties one of its fields to a name the scheme reads (地连墙方案连续墙总长度 …),
            ' so its fields are kept under the form's own control names.
            Case "FRMLIANXIUQIANG"
                UpdateFormControls(blnToData, clsForm)
        End Select
        gblnFilishData = True
    End Sub

End Module
