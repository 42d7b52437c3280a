' Collects the dimensions and keel and through-hole spacings of a large formwork panel, then draws
' or refreshes one of seven picture variants and writes a report. Each drawing command first
' copies control values into Data. It then writes TowFA.ini in the application folder and launches
' either the CAD drawing path or FangAnTu.exe. Finally it shows the resulting .wmf from the work
' folder. The report button writes the same ini in a different layout, with spacings split into
' numbered items, before calling gclsOutPut.WriteBook. strPath is filled only in Load, so every
' handler that builds a file path relies on Load having run first.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Public Class frmBigMB
    Inherits BaseForm
    ''' <summary>
    ''' Work folder from getWorkPath; all .T, .dwg and .wmf names are built under it with a
    ''' backslash separator.
    ''' </summary>
    Dim strPath As String

    Private Sub frmBigMB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strPath = getWorkPath()
        setControl()
    End Sub
    ''' <summary>
    ''' Index 0 labels the outer keel spacing as vertical and the inner as horizontal; any other
    ''' index swaps both. Only captions change: WriteProFile still reads the same Data keys, so how
    ''' a stored spacing is interpreted depends on this selection.
    ''' </summary>
    Private Sub setControl()
        If Me.ComboBoxEdit1.SelectedIndex = 0 Then
            Me.Label6.Text = "外龙骨竖向间距(mm)"
            Me.Label7.Text = "内龙骨水平间距(mm)"
        Else
            Me.Label6.Text = "外龙骨水平间距(mm)"
            Me.Label7.Text = "内龙骨竖向间距(mm)"
        End If
    End Sub
    ''' <summary>
    ''' Submenu items only display an already generated picture and write nothing. The variants map
    ''' to drawing codes as MB_Big0..MB_Big5 → 14..19 and MB_Big → 13.
    ''' </summary>
    Private Sub BarSubItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        LoadOnePic("MB_Big0")
    End Sub
    ''' <summary>
    ''' The "new" command always asks for a fresh drawing (blnNew True), regardless of existing
    ''' files.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Data.UpdateData(True, Me)
        DealTu(14,True,"MB_Big0")
    End Sub
    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Data.UpdateData(True, Me)
        ' Redraws in place only when the variant's .T file already exists in the work folder; for
        ' example, with no MB_Big0.T present, this falls back to DealTu(14, True, "MB_Big0").
        If Not System.IO.File.Exists(strPath+"\MB_Big0.T") Then
            DealTu(14,True,"MB_Big0")
        Else
            DealTu(14,False,"MB_Big0")
        End If
    End Sub
    Private Sub BarSubItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        LoadOnePic("MB_Big1")
    End Sub
    Private Sub BarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Data.UpdateData(True, Me)
        DealTu(15,True,"MB_Big1")
    End Sub
    Private Sub BarButtonItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Data.UpdateData(True, Me)
        If Not System.IO.File.Exists(strPath+"\MB_Big1.T") Then
            DealTu(15,True,"MB_Big1")
        Else
            DealTu(15,False,"MB_Big1")
        End If
    End Sub
    Private Sub BarSubItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        LoadOnePic("MB_Big2")
    End Sub
    Private Sub BarButtonItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Data.UpdateData(True, Me)
        DealTu(16,True,"MB_Big2")
    End Sub
    Private Sub BarButtonItem6_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Data.UpdateData(True, Me)
        If Not System.IO.File.Exists(strPath+"\MB_Big2.T") Then
            DealTu(16,True,"MB_Big2")
        Else
            DealTu(16,False,"MB_Big2")
        End If
    End Sub
    Private Sub BarSubItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem4.ItemClick
        LoadOnePic("MB_Big3")
    End Sub
    Private Sub BarButtonItem7_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Data.UpdateData(True, Me)
        DealTu(17,True,"MB_Big3")
    End Sub
    Private Sub BarButtonItem8_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Data.UpdateData(True, Me)
        If Not System.IO.File.Exists(strPath+"\MB_Big3.T") Then
            DealTu(17,True,"MB_Big3")
        Else
            DealTu(17,False,"MB_Big3")
        End If
    End Sub
    Private Sub BarSubItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem5.ItemClick
        LoadOnePic("MB_Big4")
    End Sub
    Private Sub BarButtonItem9_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        Data.UpdateData(True, Me)
        DealTu(18,True,"MB_Big4")
    End Sub
    Private Sub BarButtonItem10_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        Data.UpdateData(True, Me)
        If Not System.IO.File.Exists(strPath+"\MB_Big4.T") Then
            DealTu(18,True,"MB_Big4")
        Else
            DealTu(18,False,"MB_Big4")
        End If
    End Sub
    Private Sub BarSubItem6_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem6.ItemClick
        LoadOnePic("MB_Big5")
    End Sub
    Private Sub BarButtonItem11_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        Data.UpdateData(True, Me)
        DealTu(19,True,"MB_Big5")
    End Sub
    Private Sub BarButtonItem12_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        Data.UpdateData(True, Me)
        If Not System.IO.File.Exists(strPath+"\MB_Big5.T") Then
            DealTu(19,True,"MB_Big5")
        Else
            DealTu(19,False,"MB_Big5")
        End If
    End Sub
    Private Sub BarSubItem7_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem7.ItemClick
        LoadOnePic("MB_Big")
    End Sub
    Private Sub BarButtonItem13_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        Data.UpdateData(True, Me)
        DealTu(13,True,"MB_Big")
    End Sub
    Private Sub BarButtonItem14_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        Data.UpdateData(True, Me)
        If Not System.IO.File.Exists(strPath+"\MB_Big.T") Then
            DealTu(13,True,"MB_Big")
        Else
            DealTu(13,False,"MB_Big")
        End If
    End Sub
    ''' <summary>
    ''' Shared drawing path. Writes TowFA.ini, starts the drawing program, then reloads the picture
    ''' named strName. lngSign becomes CurTu in the ini, and blnNew chooses between a fresh drawing
    ''' and reopening the existing one.
    ''' </summary>
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)
        Dim strFileName As String
        Data.UpdateData(True, Me)
        ' Nothing is launched unless the ini write reports success; WriteProFile sets True once it
        ' reaches its end.
        If WriteProFile(lngSign, blnNew, strName) Then
            If gblnDrawWithAcad Then
                ' With CAD drawing, a new drawing starts with an empty file name, while an update
                ' opens strName.dwg from the work folder.
                If blnNew Then
                    strFileName = ""
                Else
                    strFileName = strPath & "\" & strName + ".dwg"
                End If
            Else
                ' FangAnTu.exe always gets argument 20, so the variant and new/update choice reach
                ' it only through CurTu, BlnNew and strPicName in TowFA.ini.
                strFileName = app.path() & "\FangAnTu.exe 20"
            End If
            ' Runs with the work folder as its directory. On failure a message is shown and the
            ' picture is not refreshed.
            If Not SuperShell(strFileName, strPath+"\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) Then
                MsgBox("画图出错!!")
                Exit Sub
            End If
            LoadOnePic(strName)
        End If
    End Sub
    ''' <summary>
    ''' Shows FileName.wmf from the work folder; if it does not exist, nothing happens and the
    ''' previous image stays on screen.
    ''' </summary>
    Private Sub LoadOnePic(ByVal FileName As String)
        If System.IO.File.Exists(strPath & "\" & FileName & ".wmf") Then
            AxImageShow1.ShowImage(strPath & "\" & FileName & ".wmf")
        End If
    End Sub
    ''' <summary>
    ''' Report-side ini writer. Unlike WriteProFile it has no strPicName and expands each spacing
    ''' list into a count key plus numbered item keys.
    ''' </summary>
    Public Function WriteProFile_PM(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True) As Boolean
        Dim myini As New WINIF
        Dim aa As Integer, kk As Long, strdata As String, strFile As String
        WriteProFile_PM = False
        strFile = app.path()
        ' The old file is deleted first so keys left from an earlier write, such as extra numbered
        ' items from a longer list, cannot survive into this one.
        If System.IO.File.Exists(strFile + "/TowFA.ini") Then
            System.IO.File.Delete(strFile + "/TowFA.ini")
        End If
        myini.Fname = strFile + "/TowFA.ini"
        myini.Lpname = "Info"
        ' Option Strict Off lets the integer and later the Boolean convert implicitly to text, so
        ' BlnNew is stored as the Boolean's string form.
        strdata = CurTu
        myini.WriString("CurTu", strdata)
        strdata = blnNew
        myini.WriString("BlnNew", strdata)
        myini.Lpname = "Data1" '大模板
        'm_nDLL
        strdata = Data.getdata(Data.FindValue("大模板长度", ""))
        myini.WriString("m_nDLL", strdata)
        'm_nDHH
        strdata = Data.getdata(Data.FindValue("大模板宽度", ""))
        myini.WriString("m_nDHH", strdata)
        'm_nMark_Long
        strdata = Data.getdata(Data.FindValue("大模板背楞方向", ""))
        myini.WriString("m_nMark_Long", strdata)
        '外龙骨水平间距
        strdata = Data.getdata(Data.FindValue("大模板外龙骨水平间距", ""))
        ' kk is read after this call as the number of comma-separated items in the returned
        ' string.
        strdata = DealStr(strdata, kk)
        myini.WriString("nums_Out_Long", kk)
        ' Writes one key per item, numbered from 1; for example, a returned "300,300,400" with kk
        ' = 3 gives nums_Out_Long=3 and fDst_Out_Long1..3 = 300, 300, 400. When kk is 0 the loop
        ' writes no item keys.
        For aa = 1 To kk
            myini.WriString("fDst_Out_Long" & aa, GetSubStr(strdata, aa, ","))
        Next
        '内龙骨竖向间距
        strdata = Data.getdata(Data.FindValue("大模板内龙骨竖向间距", ""))
        strdata = DealStr(strdata, kk)
        myini.WriString("nums_In_Long", kk)
        For aa = 1 To kk
            myini.WriString("fDst_In_Long" & aa, GetSubStr(strdata, aa, ","))
        Next
        '穿墙孔水平间距
        strdata = Data.getdata(Data.FindValue("大模板穿墙孔水平间距", ""))
        strdata = DealStr(strdata, kk)
        myini.WriString("nums_CQK_Line", kk)
        For aa = 1 To kk
            myini.WriString("fDst_CQK_Line" & aa, GetSubStr(strdata, aa, ","))
        Next

        myini = Nothing
        WriteProFile_PM = True
    End Function

    ''' <summary>
    ''' Drawing-side ini writer used by DealTu: the Info section carries CurTu, BlnNew and
    ''' strPicName, and the three spacing lists go into Data1 as single unsplit strings.
    ''' </summary>
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True, Optional ByVal strName As String = "") As Boolean
        Dim myini As New WINIF
        Dim strdata As String, strFile As String
        strFile = app.path()
        If System.IO.File.Exists(strFile + "/TowFA.ini") Then
            System.IO.File.Delete(strFile + "/TowFA.ini")
        End If
        myini.Fname = strFile + "/TowFA.ini"
        myini.Lpname = "Info"
        ' CurTu and blnNew are stored through implicit conversion to text, as in WriteProFile_PM.
        strdata = CurTu
        myini.WriString("CurTu", strdata)
        strdata = blnNew
        myini.WriString("BlnNew", strdata)
        strdata = strName
        myini.WriString("strPicName", strdata)
        myini.Lpname = "Data1" '大模板
        'm_nDLL
        strdata = Data.getdata(Data.FindValue("大模板长度", ""))
        myini.WriString("m_nDLL", strdata)
        'm_nDHH
        strdata = Data.getdata(Data.FindValue("大模板宽度", ""))
        myini.WriString("m_nDHH", strdata)
        'm_nMark_Long
        strdata = Data.getdata(Data.FindValue("大模板背楞方向", ""))
        myini.WriString("m_nMark_Long", strdata)
        '内龙骨竖向间距
        strdata = Data.getdata(Data.FindValue("大模板内龙骨竖向间距", ""))
        ' Spacings are copied as entered, so any item splitting has to happen in the program that
        ' reads this file.
        myini.WriString("sInLong", strdata)
        '外龙骨水平间距
        strdata = Data.getdata(Data.FindValue("大模板外龙骨水平间距", ""))
        myini.WriString("sOutLong", strdata)
        '穿墙孔水平间距
        strdata = Data.getdata(Data.FindValue("大模板穿墙孔水平间距", ""))
        myini.WriString("sCQKLine", strdata)

        myini = Nothing

        WriteProFile = True
    End Function

    ''' <summary>
    ''' Keeps the spacing captions in step with the selected back-keel direction.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        setControl()
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Global flags are set before the report call so WriteBook runs in word-book output mode
        ' without unloading.
        gblnWordBookOut = True
        gblnUnload = False
        Data.UpdateData(True, Me)
        ' Writes the report-side ini; its Boolean result is ignored. WriteBook then runs with the
        ' bmp subfolder, the application folder and report code 34.
        WriteProFile_PM(1, True)
        gclsOutPut.WriteBook(app.path() + "\bmp\", app.path() + "\", 34, Me, "")
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Closes the form by disposing it; nothing is saved here.
        Me.Dispose()
    End Sub
End Class
