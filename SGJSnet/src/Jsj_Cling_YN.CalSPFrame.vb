' Prepares input files for the external JS.exe calculator and turns its output into report text.
' CalSPFrame and CalPlatFrame follow the same sequence. They write a parameter file into the CFG
' folder and delete any old result file. Next they run JS.exe with a mode argument, waiting for it
' to exit. If a fresh result file then exists, they delete the parameter file. WritePlatBook later
' opens CAL_XXXX.DAT and passes one file handle through WriteBasicValue and the section writers in
' turn, so each reader continues where the previous one stopped.
Partial Public Class Jsj_Cling_YN
    Inherits ClsBK

    ''' <summary>
    ''' Index is written as the first line of the input file and also decides which result file this
    ''' run deletes and then looks for.
    ''' </summary>
    Private Sub CalSPFrame(ByVal strParma1 As String, ByVal strParma2 As String, ByVal Index As Integer)
        Dim strFileName As String
        Dim sucess As Boolean
        ' When the input file can't be written, JS.exe is never started and nothing is deleted.
        sucess = SaveDataToFile(strParma1, strParma2, Index)
        If sucess = True Then
            ' The text after the executable path is passed to JS.exe as its command-line argument.
            strFileName = app.path & "\JS.exe 102"
            ' Index 0 writes CAL_XXXX.DAT and index 1 CAL_XXXX1.DAT; only this run's file is
            ' removed first, as the report reads both.
            Dim strResult As String = getCFGPath() & If(Index = 0, "CAL_XXXX.DAT", "CAL_XXXX1.DAT")
            ' Shell waits for JS.exe to exit, and this half-second sleep follows before the
            ' result file is checked.
            If Dir(strResult) <> "" Then
                Kill(strResult)
            End If
            Shell(strFileName, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500)
            ' From here on sucess means that JS.exe produced this run's result file, not that the
            ' input was saved.
            sucess = (Dir(strResult) <> "")
            If sucess = True Then
                ' The input file is removed only when this run's result file exists; otherwise
                ' it stays in the CFG folder.
                If Dir(getCFGPath() & "CAL_ToolJSJ_SP_YN.dat") <> "" Then
                    Kill(getCFGPath() & "CAL_ToolJSJ_SP_YN.dat")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes eight lines to the input file: Index, five lookup values, then the two parameters
    ''' converted by c2dbl. Returns False without writing when getCFGPath is empty, or when any step
    ''' raises an error.
    ''' </summary>
    Private Function SaveDataToFile(ByVal strParma1 As String, ByVal strParma2 As String, ByVal Index As Integer) As Boolean
        On Error GoTo OK_ERROR
        Dim strPath As String
        Dim Filenum As Long
        strPath = getCFGPath()
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return (False)
        End If
        ' The result is set to True before writing, and only the error handler changes it back to
        ' False.
        SaveDataToFile = True
        Filenum = FreeFile()
        ' OpenMode.Output replaces any existing file. Windows file names ignore case, so this is
        ' the same file that CalSPFrame deletes as .dat.
        FileOpen(Filenum, getCFGPath() & "CAL_ToolJSJ_SP_YN.DAT", OpenMode.Output)
        PrintLine(Filenum, formatStr(Index, 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式架体最大提升跨距")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式桁架宽度")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式小桁架宽度")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式桁架截面属性")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式小桁架截面属性")), 15, "#"))
        PrintLine(Filenum, formatStr(c2dbl(strParma1), 15, "#"))
        PrintLine(Filenum, formatStr(c2dbl(strParma2), 15, "#"))
        FileClose(Filenum)
        Exit Function
OK_ERROR:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        ' Closes the handle so a failed write does not leave the file open.
        FileClose(Filenum)
    End Function

    ''' <summary>
    ''' Follows the same steps as CalPlatFrame's counterpart CalSPFrame, with mode argument 08,
    ''' input file CAL_TUnload.dat and the fixed result file CAL_XXXX.DAT.
    ''' </summary>
    Private Sub CalPlatFrame()
        Dim strFileName As String
        Dim sucess As Boolean
        sucess = SaveDataToFilePlat()
        If sucess = True Then
            strFileName = app.path & "\JS.exe 08"
            ' Deleting the old result first means the existence check after the run can only
            ' succeed if JS.exe wrote the file again.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
            Shell(strFileName, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500)
            sucess = (Dir(getCFGPath() & "CAL_XXXX.DAT") <> "")
            If sucess = True Then
                If Dir(getCFGPath() & "CAL_TUnload.dat") <> "" Then
                    Kill(getCFGPath() & "CAL_TUnload.dat")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The position of each line is the file format, so inserting, removing or reordering any
    ''' PrintLine shifts every later field that the calculator reads.
    ''' </summary>
    Private Function SaveDataToFilePlat() As Boolean
        On Error GoTo OK_ERROR
        Dim strPath As String
        Dim Filenum As Long
        strPath = getCFGPath()
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return (False)
        End If
        SaveDataToFilePlat = True
        Filenum = FreeFile()
        FileOpen(Filenum, getCFGPath() & "CAL_TUnload.DAT", OpenMode.Output)
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台面板自重标准值")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台栏杆挡脚手板自重标准值")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台容许承载力均布荷载")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台堆放集中荷载")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台长度")), 15, "#"))
        ' A literal 0 fills this position in the format.
        PrintLine(Filenum, formatStr(0, 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台宽度")), 15, "#"))
        Dim nd As Double
        ' The channel orientation code is folded into the channel model number. For example, model
        ' 16 becomes 116 for code 0, stays 16 for code 1 and becomes 216 for code 2. Val returns 0
        ' for non-numeric text, which selects the +100 case. Any other code writes no line at all.
        nd = Val(getdata(FindValue("平台式平台次梁槽钢槽口朝向")))
        If nd = 0 Then
            PrintLine(Filenum, formatStr(Val(getdata(FindValue("平台式平台次梁槽钢型号"))) + 100, 15, "#"))
        ElseIf nd = 1 Then
            PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台次梁槽钢型号")), 15, "#"))
        ElseIf nd = 2 Then
            PrintLine(Filenum, formatStr(Val(getdata(FindValue("平台式平台次梁槽钢型号"))) + 200, 15, "#"))
        End If
        Dim nd1 As Double
        ' The main-beam model uses the same orientation offsets as the secondary beam above.
        nd1 = Val(getdata(FindValue("平台式平台主梁槽钢槽口朝向")))
        If nd1 = 0 Then
            PrintLine(Filenum, formatStr(Val(getdata(FindValue("平台式平台主梁槽钢型号"))) + 100, 15, "#"))
        ElseIf nd1 = 1 Then
            PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台主梁槽钢型号")), 15, "#"))
        ElseIf nd1 = 2 Then
            PrintLine(Filenum, formatStr(Val(getdata(FindValue("平台式平台主梁槽钢型号"))) + 200, 15, "#"))
        End If
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台次梁型钢垂直架体间距")), 15, "#"))
        PrintLine(Filenum, formatStr(0, 15, "#"))
        ' The floor height is written twice, filling two consecutive positions.
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式建筑物层高")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式建筑物层高")), 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台拉杆节点与架体节点距离")), 15, "#"))

        ' From here to the end, apart from the tie-rod safety factor, every line is a fixed
        ' constant written at its required position.
        PrintLine(Filenum, formatStr(2, 15, "#"))
        PrintLine(Filenum, formatStr(1, 15, "#"))
        PrintLine(Filenum, formatStr(0, 15, "#"))
        PrintLine(Filenum, formatStr(3, 15, "#"))
        PrintLine(Filenum, formatStr(3, 15, "#"))
        PrintLine(Filenum, formatStr(0, 15, "#"))
        PrintLine(Filenum, formatStr(0, 15, "#"))
        PrintLine(Filenum, formatStr(1, 15, "#"))
        PrintLine(Filenum, formatStr(20, 15, "#"))
        PrintLine(Filenum, formatStr(1, 15, "#"))
        PrintLine(Filenum, formatStr(0, 15, "#"))
        PrintLine(Filenum, formatStr(0, 15, "#"))
        PrintLine(Filenum, formatStr(0, 15, "#"))
        PrintLine(Filenum, formatStr(0, 15, "#"))
        PrintLine(Filenum, formatStr(2, 15, "#"))
        PrintLine(Filenum, formatStr(getdata(FindValue("平台式平台拉杆安全系数")), 15, "#"))
        PrintLine(Filenum, formatStr(1, 15, "#"))
        PrintLine(Filenum, formatStr(1, 15, "#"))
        PrintLine(Filenum, formatStr(1.3, 15, "#"))

        PrintLine(Filenum, formatStr(1.5, 15, "#"))
        FileClose(Filenum)
        Exit Function
OK_ERROR:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        FileClose(Filenum)
        ' Unlike SaveDataToFile, the failure result is returned directly after the handle is
        ' closed.
        Return (False)
    End Function
    ''' <summary>
    ''' Reads the result file in sequence while writing the report into frmTestMyControl.MyRechTxt1.
    ''' The section calls must keep this order because each one consumes the next fields from the
    ''' shared handle. The Finally block closes the file even if a section raises an error.
    ''' </summary>
    Private Sub WritePlatBook(ByVal strWork As String)
        Dim FileNum As Integer
        Dim strWorkPath As String
        Dim strFile As String

        strWorkPath = strWork
        strFile = ""


        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator.
        strFile = strWork & "CAL_XXXX.DAT"
        FileNum = FreeFile()
        FileOpen(FileNum, strFile, OpenMode.Input)
        Try
        With frmTestMyControl.MyRechTxt1
            ' Must run first, because it consumes the leading fields of the file.
            WriteBasicValue(FileNum)
            SetHead_2(False)
            .InsertLineString("(一)、次梁的计算", False)
            SetDefault(False)
            ' WriteSecondBeam and WriteMainBeam take the two path arguments in opposite order.
            ' Here strWorkPath equals strWork, so both receive the same values.
            WriteSecondBeam(FileNum, strWorkPath, strWork)

            SetHead_2(False)
            .InsertLineString("(二)、主梁的计算", False)
            SetDefault(False)
            WriteMainBeam(FileNum, strWork, strWorkPath)

            SetHead_2(False)
            .InsertLineString("(三)、钢丝拉绳的内力计算:", False)
            SetDefault(False)
            WriteGan22Lian(FileNum, strWorkPath)

            SetHead_2(False)
            .InsertLineString("(四)、钢丝拉绳的强度计算:", False)
            SetDefault(False)
            WriteSengGan(FileNum, strWorkPath)

            SetHead_2(False)
            .InsertLineString("(五)、钢丝拉绳吊环的强度计算:", False)
            SetDefault(False)
            WriteDiaoHuan(FileNum, strWorkPath)

        End With

        Finally
        FileClose(FileNum)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the leading fields in a fixed order and writes the parameter paragraph. Several reads
    ''' only advance past a field without showing it, so removing one would misalign every later
    ''' value.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer)
        Dim fParam As Single
        Dim nParam As Integer
        Dim strParam As String
        strParam = ""
        ' The first field is read as text and not used.
        Input(nFileNum, strParam)
        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString("独立式卸料平台计算参数:", False)
            SetDefault(False)
            .InsertString("悬挂式卸料平台的计算参照连续梁的计算进行。", False)
            .InsertLineString("", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "卸料平台图01.wmf", 50, 50, True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "卸料平台图03.wmf", 50, 50, True, False)
            Input(nFileNum, fParam)
            .InsertString("卸料平台长度" & Format(fParam, "###0.00") & "m，", False)
            ' This value is overwritten at once by the next read, which gives the width.
            Input(nFileNum, fParam)
            Input(nFileNum, fParam)
            .InsertString("卸料平台宽度" & Format(fParam, "###0.00") & "m。", False)
            .InsertLineString("", False)
            ' 0 prints the hinged-joint sentence; any other value prints the fixed-joint sentence.
            Input(nFileNum, nParam)
            If nParam = 0 Then
                .InsertString("平台主钢梁与导轨结构端点连接部分按照铰接点计算。", False)
            Else
                .InsertString("平台主钢梁与导轨结构端点连接部分按照固接点计算。", False)
            End If
            .InsertLineString("", False)
            Input(nFileNum, strParam)
            .InsertString("次梁采用" & strParam & "，", False)
            Input(nFileNum, strParam)
            .InsertString("主梁采用" & strParam & "。", False)
            .InsertLineString("", False)
            Input(nFileNum, fParam)
            .InsertString("次梁间距" & Format(fParam, "###0.00") & "m，", False)
            Input(nFileNum, fParam)
            ' Values up to 0.001 take the first branch.
            If fParam <= 0.001 Then
                .InsertString("与主梁焊接连接。", False)
            Else
                .InsertString("外伸悬臂长度" & Format(fParam, "###0.00") & "m。", False)
            End If
            .InsertLineString("", False)
            Input(nFileNum, fParam)
            .InsertString("容许承载力均布荷载" & Format(fParam, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，", False)
            Input(nFileNum, fParam)
            .InsertString("最大堆放材料荷载" & Format(fParam, "###0.00") & "kN。", False)
            .InsertLineString("", False)
            ' This integer is skipped; only the following value is printed as the panel load.
            Input(nFileNum, nParam)
            Input(nFileNum, fParam)
            .InsertString("卸料平台面板自重荷载取" & Format(fParam, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            ' Another skipped integer precedes the railing load.
            Input(nFileNum, nParam)
            Input(nFileNum, fParam)
            .InsertString("栏杆自重荷载取" & Format(fParam, "###0.00") & "kN/m。", False)
            .InsertLineString("", False)
            ' This field is inserted into the report exactly as read.
            Input(nFileNum, strParam)
            .InsertString(strParam, False)
            .InsertLineString("", False)
            Input(nFileNum, fParam)
            .InsertString("钢拉杆距离主体结构" & Format(fParam, "###0.00") & "m，", False)
            ' The first of these two reads is discarded. The second is printed as the
            ' hanging-point height.
            Input(nFileNum, fParam)
            Input(nFileNum, fParam)
            .InsertString("钢拉杆吊点距离平台(建筑层高)" & Format(fParam, "###0.00") & "m。", False)
            .InsertLineString("", False)
        End With
    End Sub

End Class
