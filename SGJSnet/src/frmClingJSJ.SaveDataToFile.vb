' Writes the form's scaffold input values into fixed-layout DAT files in the CFG folder and runs
' JS.exe on them. It then loads the pictures JS.exe writes into three picture editors. Edit-change
' handlers drive the flow: each calls SetD, CalSPFrame, or both. CalSPFrame refreshes the stored
' values with UpdateData, writes the frame file, frees the current images, runs JS.exe with
' argument 101 and waits for it, then reloads the images. Nothing runs while gblnFilishData is
' False.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports VB = Microsoft.VisualBasic
Partial Public Class frmClingJSJ
    Inherits BaseForm

    ''' <summary>
    ''' These editors show images read from files that JS.exe rewrites, so ReleasePic must clear
    ''' them before each run.
    ''' </summary>
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit

    ''' <summary>
    ''' Writes one formatted value per line with no keys, so each field is identified only by its
    ''' position. Reordering or inserting a line shifts every later field.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error after this point jumps to errhand, which shows Err.Description,
        ' returns False and closes the file number.
        On Error GoTo errhand

        ' The folder is joined directly to the file name, so any trailing separator must come from
        ' getCFGPath.
        Dim cfgpath As String = getCFGPath()
        ' With no CFG path the method warns and returns before any file is opened.
        If cfgpath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
            Return False
        End If

        Dim ok As Boolean = True

        ' FreeFile supplies an unused file number, and OpenMode.Output creates or truncates the
        ' file.
        Dim file As Integer = FreeFile()
        FileOpen(file, cfgpath & "CAL_ToolCling.DAT", OpenMode.Output)

        ' Each labelled value is looked up with FindValue, read with getdata, then padded by
        ' formatStr to width 15 with "#".
        PrintLine(file, formatStr(getdata(FindValue("附着式钢管类型")), 15, "#", True)) '1
        PrintLine(file, formatStr(getdata(FindValue("附着式立杆的纵距")), 15, "#", True)) '2
        PrintLine(file, formatStr(getdata(FindValue("附着式立杆的横距")), 15, "#", True)) '3
        PrintLine(file, formatStr(getdata(FindValue("附着式步距")), 15, "#", True)) '4
        PrintLine(file, formatStr(getdata(FindValue("附着式脚手架布置")), 15, "#", True)) '5
        PrintLine(file, formatStr(getdata(FindValue("附着式连墙件布置")), 15, "#", True)) '6
        PrintLine(file, formatStr(getdata(FindValue("附着式脚手架搭设高度")), 15, "#", True)) '7
        PrintLine(file, formatStr(getdata(FindValue("附着式双管的高度")), 15, "#", True)) '8
        PrintLine(file, formatStr(getdata(FindValue("附着式小横杆上大横杆根数")), 15, "#", True)) '9

        PrintLine(file, formatStr(getdata(FindValue("附着式是否计算风载")), 15, "#", True)) '10
        PrintLine(file, formatStr(getdata(FindValue("附着式基本风压")), 15, "#", True)) '11
        PrintLine(file, formatStr(getdata(FindValue("附着式地面粗糙度类别")), 15, "#", True)) '12
        PrintLine(file, formatStr(getdata(FindValue("附着式脚手架类型")), 15, "#", True)) '13
        PrintLine(file, formatStr(getdata(FindValue("附着式风荷载高度变化系数")), 15, "#", True)) '14
        PrintLine(file, formatStr(getdata(FindValue("附着式风荷载体型系数")), 15, "#", True)) '15

        PrintLine(file, formatStr(getdata(FindValue("附着式脚手板类型")), 15, "#", True)) '16
        PrintLine(file, formatStr(getdata(FindValue("附着式脚手板自重标准值")), 15, "#", True)) '17
        PrintLine(file, formatStr(getdata(FindValue("附着式栏杆档板类型")), 15, "#", True)) '18
        PrintLine(file, formatStr(getdata(FindValue("附着式栏杆脚手板标准值")), 15, "#", True)) '19
        PrintLine(file, formatStr(getdata(FindValue("附着式安全网自重标准值")), 15, "#", True)) '20

        PrintLine(file, formatStr(getdata(FindValue("附着式脚手板的铺设层数")), 15, "#", True)) '21
        PrintLine(file, formatStr(getdata(FindValue("附着式均布荷载标准值")), 15, "#", True)) '22
        PrintLine(file, formatStr(getdata(FindValue("附着式同时施工层数")), 15, "#", True)) '23
        ' These four literals fill positions 24 to 27 whatever the form holds. Positions 28 to 30
        ' come from the form, 31 and 32 are zeros, and 33 to 41 come from liststr, giving 41
        ' lines.
        PrintLine(file, formatStr("1", 15, "#", True))
        PrintLine(file, formatStr("0.4", 15, "#", True))
        PrintLine(file, formatStr("0.25", 15, "#", True))
        PrintLine(file, formatStr("170", 15, "#", True))


        PrintLine(file, formatStr(getdata(FindValue("附着式横杆布置")), 15, "#", True))
        PrintLine(file, formatStr(getdata(FindValue("附着式连墙件类型")), 15, "#", True))
        PrintLine(file, formatStr(getdata(FindValue("附着式内排架距离墙体长度")), 15, "#", True))
        PrintLine(file, formatStr("0", 15, "#", True))
        PrintLine(file, formatStr("0", 15, "#", True))

        Dim liststr As String

        liststr = ""
        ' Nine lines are written every time, taking comma-separated pieces 1 to 9 of liststr in
        ' order.
        PrintLine(file, formatStr(GetSubStr(liststr, 1, ","), 15, "#", True))
        PrintLine(file, formatStr(GetSubStr(liststr, 2, ","), 15, "#", True))
        PrintLine(file, formatStr(GetSubStr(liststr, 3, ","), 15, "#", True))
        PrintLine(file, formatStr(GetSubStr(liststr, 4, ","), 15, "#", True))
        PrintLine(file, formatStr(GetSubStr(liststr, 5, ","), 15, "#", True))
        PrintLine(file, formatStr(GetSubStr(liststr, 6, ","), 15, "#", True))
        PrintLine(file, formatStr(GetSubStr(liststr, 7, ","), 15, "#", True))
        PrintLine(file, formatStr(GetSubStr(liststr, 8, ","), 15, "#", True))
        PrintLine(file, formatStr(GetSubStr(liststr, 9, ","), 15, "#", True))

        ' Closing flushes the buffered lines to disk before True is returned.
        FileClose(file)
        Return ok
' Reached only through On Error. The function result is set to False here, and the file is closed
' before leaving.
errhand:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
        SaveDataToFile = False
        FileClose(file)
    End Function

    ''' <summary>
    ''' TextEdit2 and ComboBoxEdit5 only call SetD, while TextEdit4 and TextEdit7 also rerun the
    ''' frame calculation.
    ''' </summary>
    Private Sub TextEdit2_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit2.EditValueChanged
        SetD()
    End Sub

    Private Sub TextEdit4_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit4.EditValueChanged
        SetD()
        CalSPFrame()
    End Sub

    Private Sub TextEdit7_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit7.EditValueChanged
        SetD()
        CalSPFrame()
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        SetD()
    End Sub

    ''' <summary>
    ''' If SaveDataToFile_M fails, JS.exe is not run and the current pictures stay on screen.
    ''' </summary>
    Public Overrides Sub CalSPFrame()
        Dim path As String
        ' While this flag is False, every handler that calls this method does nothing.
        If (gblnFilishData = False) Then Exit Sub
        ' Called before saving so that the getdata reads inside SaveDataToFile_M come after it.
        UpdateData(True, Me)
        If SaveDataToFile_M() Then
            path = app.path & "\JS.exe 101"
            ' The current pictures are released first so that JS.exe can overwrite its files.
            ' Shell is called with Wait set to True and returns only when JS.exe has exited, so
            ' its pictures are written before loadMainPic reads them. The 500 ms sleep follows.
            ReleasePic(PictureEdit1)
            ReleasePic(PictureEdit2)
            ReleasePic(PictureEdit3)
            Shell(path, AppWinStyle.MinimizedFocus, True)
            Threading.Thread.Sleep(500)
            Call loadMainPic()
        End If
    End Sub
    ''' <summary>
    ''' Image.FromFile keeps each file open while its image lives, which is why ReleasePic disposes
    ''' the images before JS.exe runs again.
    ''' </summary>
    Private Sub loadMainPic()
        Dim filepath As String = app.path
        ' A path without a trailing backslash gets one appended, so the file names below can be
        ' joined directly.
        If VB.Right(filepath, 1) = "\" Then
        Else
            filepath = filepath & "\"
        End If

        PictureEdit3.Image = Image.FromFile(filepath & "Kuang2_LBEAM.WMF")
        PictureEdit1.Image = Image.FromFile(filepath & "Kuang1_LBEAM.WMF")
        PictureEdit2.Image = Image.FromFile(filepath & "bmp\35.0.6.bmp")
    End Sub
    ''' <summary>
    ''' The editor is detached from the image before disposal, so it never holds a disposed image.
    ''' An empty editor is allowed.
    ''' </summary>
    Private Sub ReleasePic(ByVal pe As DevExpress.XtraEditors.PictureEdit)
        Dim old As Image = pe.Image
        pe.Image = Nothing
        If old IsNot Nothing Then old.Dispose()
    End Sub
    ''' <summary>
    ''' Writes seven lines to the frame file: a fixed "2", then the count, span and width of the
    ''' horizontal frame, then those of the main frame. Unlike SaveDataToFile, an error returns
    ''' False with no message.
    ''' </summary>
    Private Function SaveDataToFile_M() As Boolean
        On Error GoTo errhand

        Dim cfgpath As String = getCFGPath()
        If cfgpath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
            Return False
        End If

        Dim ok As Boolean = True
        Dim width, height As Single
        Dim nkua As Integer

        nkua = getdata(FindValue("附着式主框架跨数"))
        height = getdata(FindValue("附着式建筑物层高"))
        width = getdata(FindValue("附着式主框架跨度"))

        Dim file As Integer
        file = FreeFile()
        ' This file has its own fixed layout, so positions matter here just as in SaveDataToFile.
        FileOpen(file, cfgpath & "CAL_ToolJSJ_SP_Frame.DAT", OpenMode.Output)

        PrintLine(file, formatStr("2", 15, "#", True))
        PrintLine(file, formatStr(getdata(FindValue("附着式水平架跨数")), 15, "#", True))
        PrintLine(file, formatStr(getdata(FindValue("附着式水平架跨度")), 15, "#", True))
        PrintLine(file, formatStr(getdata(FindValue("附着式水平架宽度")), 15, "#", True))
        PrintLine(file, formatStr(getdata(FindValue("附着式主框架跨数")), 15, "#", True))
        PrintLine(file, formatStr(getdata(FindValue("附着式主框架跨度")), 15, "#", True))
        PrintLine(file, formatStr(getdata(FindValue("附着式主框架宽度")), 15, "#", True))

        FileClose(file)

        Return ok
errhand:
        SaveDataToFile_M = False
        FileClose(file)
    End Function


    ''' <summary>
    ''' These four handlers only rerun the frame calculation and do not call SetD.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        CalSPFrame()
    End Sub

    Private Sub TextEdit5_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit5.EditValueChanged
        CalSPFrame()
    End Sub

    Private Sub SpinEdit2_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit2.EditValueChanged
        CalSPFrame()
    End Sub

    Private Sub TextEdit8_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit8.EditValueChanged
        CalSPFrame()
    End Sub
End Class
