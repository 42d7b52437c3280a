' Collects inputs for a cantilevered steel section, writes them to a text file, runs the external
' JS.exe with argument 17 and turns its result into a report. The load handler and the two combo
' handlers keep the section-size list, the enabled controls and the preview pictures in step with
' the user's choices. Calc first copies the controls into Data, then SaveDataToFile reads Data
' back with FindValue, so the form must be updated before the file is written. After JS.exe exits,
' a report is produced only if CAL_XXXX.DAT exists, and then the input, result and picture files
' are deleted.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmXuanTiaoXinGang
    ''' <summary>
    ''' Acts only when Index is 3, the value every caller here passes. It rebuilds ComboBoxEdit3
    ''' from ComboBoxEdit2: index 0 gives 34 I-beam sizes, 1 or 2 give 30 channel sizes, and any
    ''' other index leaves the list as it is.
    ''' </summary>
    Private Sub Combo2Click(ByVal Index As Integer)
        If Index = 3 Then
            Select Case ComboBoxEdit2.SelectedIndex
                Case 0
                    Label14.Text = "工字钢型号"
                    With ComboBoxEdit3.Properties.Items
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
                        ' Clear drops the selection, so a size is picked again; index 0 is
                        ' "10号工字钢".
                        ComboBoxEdit3.SelectedIndex = 0
                    End With
                Case 1, 2
                    Label14.Text = "槽钢型号"
                    With ComboBoxEdit3.Properties.Items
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
                        ' Index 8 selects "[16b槽钢", counting from "[5槽钢" at 0.
                        ComboBoxEdit3.SelectedIndex = 8
                    End With
            End Select
        End If
    End Sub
    ''' <summary>
    ''' First enables the whole group, then disables by ComboBoxEdit1: index 0 disables Label3,
    ''' Label9 and PopupContainerEdit2; any other index disables Label11, Label10, ComboBoxEdit4 and
    ''' ComboBoxEdit5. The pictures are reloaded because PictureEdit2 depends on the same choice.
    ''' </summary>
    Public Sub setControl()
        Label11.Enabled = True
        Label10.Enabled = True
        Label9.Enabled = True

        ComboBoxEdit4.Enabled = True
        ComboBoxEdit5.Enabled = True
        PopupContainerEdit2.Enabled = True

        Label3.Enabled = True

        If ComboBoxEdit1.SelectedIndex = 0 Then
            Label3.Enabled = False

            Label9.Enabled = False

            PopupContainerEdit2.Enabled = False
        Else
            Label11.Enabled = False
            Label10.Enabled = False

            ComboBoxEdit4.Enabled = False
            ComboBoxEdit5.Enabled = False
        End If
        loadpic()
    End Sub
    ''' <summary>
    ''' When calType is 1 and gblnTable is set, the report goes through ShowOut with an empty
    ''' jspath. Every other case calls WriteBook with code 23.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim bmpPath As String = ""
        Dim jspath As String = ""
        ' Pulls the control values into Data, since SaveDataToFile reads only from Data.
        Call Data.UpdateData(True, Me)
        If SaveDataToFile() Then
            ' Removing any old result first means the later existence check succeeds only if this
            ' run of JS.exe wrote the file.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            bmpPath = app.path + "\JS.exe 17"
            ' Wait set to True with a timeout of -1 blocks here until JS.exe exits.
            Shell(bmpPath, AppWinStyle.MinimizedFocus, True, -1)
            ' Shell waits for JS.exe to exit. The result file is checked only once, 500 ms after
            ' that. If it is absent, no report is written and the input file is left in place.
            Call System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then '计算书
                    If gblnTable Then
                        ShowOut(GetProInfo(), "20034", jspath)
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 23, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 23, Me, "")
                End If
                ' No Dir check is needed here because SaveDataToFile created this file earlier in
                ' the same call.
                Kill(getCFGPath() & "CAL_TXuanYang.DAT")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
                ' The WMF files may be absent. Kill raises an error on a missing file, so each one
                ' is checked first.
                If Dir(getCFGPath() + "CA_LBEAM.WMF") <> "" Then
                    Kill(getCFGPath() + "CA_LBEAM.WMF")
                End If
                If Dir(getCFGPath() + "MM_LBEAM.WMF") <> "" Then
                    Kill(getCFGPath() + "MM_LBEAM.WMF")
                End If
                If Dir(getCFGPath() + "QQ_LBEAM.WMF") <> "" Then
                    Kill(getCFGPath() + "QQ_LBEAM.WMF")
                End If
                If Dir(getCFGPath() + "VV_LBEAM.WMF") <> "" Then
                    Kill(getCFGPath() + "VV_LBEAM.WMF")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the global glngSign, fills the size list for the current section type and applies the
    ''' enabled states, which also load the pictures.
    ''' </summary>
    Private Sub frmXuanTiaoXinGang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        glngSign = 15
        Combo2Click(3)
        setControl()
        loadpic()
    End Sub
    ''' <summary>
    ''' Builds the picture folder by appending "bmp\" when app.path ends in a backslash and "/bmp/"
    ''' otherwise. PictureEdit2 shows XuanYangL.jpg for ComboBoxEdit1 index 0 and XuanYangZ.jpg for
    ''' any other index.
    ''' </summary>
    Private Sub loadpic()
        Dim abc As String
        abc = app.path
        If Strings.Right(abc, 1) = "\" Then
            abc = abc & "bmp\"
        Else
            abc = abc & "/bmp/"
        End If
        ' The old images are held until their replacements are set and are then disposed.
        ' Image.FromFile keeps its file open until the image is disposed.
        Dim oldImg1 As Image = PictureEdit1.Image, oldImg2 As Image = PictureEdit2.Image, oldImg3 As Image = PictureEdit3.Image
        PictureEdit1.Image = Image.FromFile(abc & "XuanYaA.bmp")
        If oldImg1 IsNot Nothing Then oldImg1.Dispose()
        PictureEdit3.Image = Image.FromFile(abc & "XuanYangF.jpg")
        If oldImg3 IsNot Nothing Then oldImg3.Dispose()
        If ComboBoxEdit1.SelectedIndex = 0 Then
            PictureEdit2.Image = Image.FromFile(abc & "XuanYangL.jpg")
        Else
            PictureEdit2.Image = Image.FromFile(abc & "XuanYangZ.jpg")
        End If
        If oldImg2 IsNot Nothing Then oldImg2.Dispose()
    End Sub
    ''' <summary>
    ''' Returns False when getCFGPath is empty or when any statement fails. On Error jumps to wrong,
    ''' which closes the file and shows Err.Description. Each PrintLine writes one 15-wide field per
    ''' line, so the order of the calls fixes the line order of the file.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo wrong
        Dim FileNum As Integer
        Dim cfgPath As String
        cfgPath = getCFGPath()
        If cfgPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        SaveDataToFile = True
        FileNum = FreeFile()
        FileOpen(FileNum, cfgPath & "CAL_TXuanYang.DAT", OpenMode.Output)
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型架手架排距离", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型脚手架联梁传递支座力", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型脚手架联梁传递支座力外侧", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型支点P距离建筑角点", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型点0与Q距离D2", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型阳角型钢的长度", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型双排脚手架的内架距离墙", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型点M与点Q距离D1", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型型钢支撑形式", "")), 15, "#", True))
        ' Section type 0 adds 200 to the model value, 1 writes it unchanged and 2 adds 100. For
        ' example, type 0 with model 5 writes 205. Any other type writes no line, which moves
        ' every later line up by one.
        Dim TempVar As Double = Val(Data.getdata(Data.FindValue("悬挑架阳角型型钢截面特征", "")))
        If TempVar = 0 Then
            PrintLine(FileNum, formatStr(Val(Data.getdata(Data.FindValue("悬挑架阳角型工字钢型号", ""))) + 200, 15, "#", True))
        ElseIf TempVar = 1 Then
            PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角型工字钢型号", "")), 15, "#", True))
        ElseIf TempVar = 2 Then
            PrintLine(FileNum, formatStr(Val(Data.getdata(Data.FindValue("悬挑架阳角型工字钢型号", ""))) + 100, 15, "#", True))
        End If
        '二期
        If Data.FindValue("悬挑式钢管长", "") = -1 Then
            PrintLine(FileNum, formatStr("500", 15, "#", True))
            PrintLine(FileNum, formatStr("100.00", 15, "#", True))
            PrintLine(FileNum, formatStr("10.00", 15, "#", True))
        Else
            TempVar = Val(Data.getdata(Data.FindValue("悬挑式截面类型", "")))
            If TempVar = 0 Then
                PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑式角钢型号", "")), 15, "#", True))
            ElseIf TempVar = 2 Then
                PrintLine(FileNum, formatStr("500", 15, "#", True))
            ElseIf TempVar = 1 Then
                PrintLine(FileNum, formatStr(Val(Data.getdata(Data.FindValue("悬挑式槽钢型号", ""))) + 600, 15, "#", True))
            End If
            PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑式钢管长", "")), 15, "#", True))
            PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑式钢管宽", "")), 15, "#", True))
        End If
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角钢丝绳规格型号", "")), 15, "#", True))
        PrintLine(FileNum, formatStr(Data.getdata(Data.FindValue("悬挑架阳角钢丝绳公称抗拉强度", "")), 15, "#", True))

        FileClose(FileNum)
        Exit Function
wrong:
        ' FileNum is still 0 only when the error came before FreeFile, and then there is nothing
        ' to close.
        If FileNum <> 0 Then FileClose(FileNum)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
    End Function
    ''' <summary>
    ''' Changing the section type refills and reselects the size list.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Combo2Click(3)
    End Sub

    ''' <summary>
    ''' Changing the support form switches which inputs are enabled and which picture is shown.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        setControl()
    End Sub

    ''' <summary>
    ''' Copies the selection into the popup and closes it. An empty gstrReturnVal leaves the text
    ''' unchanged and the popup open.
    ''' </summary>
    Public Overrides Sub FinishSelJM()
        If gstrReturnVal <> "" Then
            PopupContainerEdit2.Text = gstrReturnVal
            PopupContainerEdit2.ClosePopup() '窗体上的弹出控件关闭。
        End If
    End Sub
End Class
