Imports System.IO
Imports DevExpress
Partial Public Class frmTowerFA

    ''' <summary>
    ''' Shows any existing kind-1 picture for the current file before the form appears as a child of
    ''' the main MDI window.
    ''' </summary>
    Public Sub ShowMe()
        Call LoadOnePic("FuZhou1" & gCurFileName)
        Me.MdiParent = MdiMain.frmM
        Me.Show()

    End Sub

    ''' <summary>
    ''' The attachment-height grid must be initialised before SpinEdit1 or CheckData(2) touch its
    ''' rows.
    ''' </summary>
    Private Sub frmTowerFA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClingGrid1.InitData()

    End Sub

    ''' <summary>
    ''' Loads the sketch bitmaps from the bmp folder under app.path. If the path ends in a
    ''' backslash, "bmp\" is appended; otherwise "/bmp/" is appended. For example, "C:\App\" gives
    ''' "C:\App\bmp\" and "C:\App" gives "C:\App/bmp/".
    ''' </summary>
    Private Sub loadpic()
        Dim sPath As String
        sPath = app.path
        If Strings.Right(sPath, 1) = "\" Then
            sPath = sPath & "bmp\"
        Else
            sPath = sPath & "/bmp/"
        End If
        ' The current images are captured before they are replaced, so they can be disposed once
        ' the new ones are assigned.
        Dim oldPic1 As Image = PictureEdit1.Image
        Dim oldPic2 As Image = PictureEdit2.Image
        Dim oldPic3 As Image = PictureEdit3.Image
        ' Only indices 0 to 3 choose a new picture for PictureEdit1. Any other index, such as -1,
        ' leaves its current image in place.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            PictureEdit1.Image = Image.FromFile(sPath & "Z2.0.2.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
            PictureEdit1.Image = Image.FromFile(sPath & "Z2.0.1.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
            PictureEdit1.Image = Image.FromFile(sPath & "Z2.0.5.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 3 Then
            PictureEdit1.Image = Image.FromFile(sPath & "Z2.1.5.bmp")
        End If
        ' PictureEdit2 and PictureEdit3 get their fixed pictures on every call, so their previous
        ' images are always replaced.
        PictureEdit2.Image = Image.FromFile(sPath & "Z2.0.3.bmp")
        PictureEdit3.Image = Image.FromFile(sPath & "Z2.0.4.bmp")
        ' The identity check keeps the image still shown in PictureEdit1 from being disposed when
        ' the combo index chose no new picture.
        If oldPic1 IsNot Nothing AndAlso oldPic1 IsNot PictureEdit1.Image Then oldPic1.Dispose()
        If oldPic2 IsNot Nothing Then oldPic2.Dispose()
        If oldPic3 IsNot Nothing Then oldPic3.Dispose()
    End Sub

    ''' <summary>
    ''' Redisplays the stored kind-1 picture without redrawing it.
    ''' </summary>
    Private Sub BarSubItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        Call LoadOnePic("FuZhou1" & gCurFileName)
    End Sub

    ''' <summary>
    ''' Always draws kind 1 as a new drawing, with blnNew set to True, whether or not a previous one
    ''' exists.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Call UpdateData(True, Me)
        If Not CheckData(1) Then Exit Sub
        Call DealTu(1, True, "FuZhou1" & gCurFileName)
    End Sub

    ''' <summary>
    ''' Draws kind 1 as new only when the work path has no matching .T file. For example, if
    ''' gCurFileName is "A", it checks for "&lt;work&gt;\FuZhou1A.T". If that file exists, the
    ''' existing drawing is redrawn with blnNew set to False.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim sFile As String
        sFile = getWorkPath()
        Call UpdateData(True, Me)
        If Not CheckData(1) Then Exit Sub
        If Not File.Exists(sFile & "\FuZhou1" & gCurFileName & ".T") Then
            Call DealTu(1, True, "FuZhou1" & gCurFileName)
        Else
            Call DealTu(1, False, "FuZhou1" & gCurFileName)
        End If
    End Sub

    ''' <summary>
    ''' Redisplays the stored kind-2 picture without redrawing it.
    ''' </summary>
    Private Sub BarSubItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        Call LoadOnePic("FuZhou_li" & gCurFileName)
    End Sub

    ''' <summary>
    ''' Always starts a new kind-2 drawing after the grid heights pass CheckData(2).
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Call UpdateData(True, Me)
        If Not CheckData(2) Then Exit Sub
        Call DealTu(2, True, "FuZhou_li" & gCurFileName)
    End Sub

    ''' <summary>
    ''' Same new-or-existing decision as the kind-1 button, but it tests for the FuZhou_li .T file.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Dim sFile As String
        sFile = getWorkPath()
        Call UpdateData(True, Me)
        If Not CheckData(2) Then Exit Sub
        If Not File.Exists(sFile & "\FuZhou_li" & gCurFileName & ".T") Then
            Call DealTu(2, True, "FuZhou_li" & gCurFileName)
        Else
            Call DealTu(2, False, "FuZhou_li" & gCurFileName)
        End If
    End Sub

    ''' <summary>
    ''' Redisplays the stored kind-3 picture without redrawing it.
    ''' </summary>
    Private Sub BarSubItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        Call LoadOnePic("BanShiJiChu" & gCurFileName)
    End Sub

    ''' <summary>
    ''' Kind 3 also opens frmLBBaseGJ after validation. Drawing happens only when gstrReturnVal1 is
    ''' not empty once ShowMe returns.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Dim blnReturn As Boolean
        Call UpdateData(True, Me)
        blnReturn = CheckData(3)
        If Not blnReturn Then Exit Sub
        frmLBBaseGJ.ShowMe()
        blnReturn = (gstrReturnVal1 <> "")
        If blnReturn Then Call DealTu(3, True, "BanShiJiChu" & gCurFileName)
    End Sub

    ''' <summary>
    ''' When no BanShiJiChu .T file exists, frmLBBaseGJ is shown and drawing depends on
    ''' gstrReturnVal1, as in the button above. When the file exists, the existing drawing is
    ''' redrawn directly without opening that form.
    ''' </summary>
    Private Sub BarButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim sFile As String
        sFile = getWorkPath()
        Call UpdateData(True, Me)
        If Not CheckData(3) Then Exit Sub
        If Not File.Exists(sFile & "\BanShiJiChu" & gCurFileName & ".T") Then
            frmLBBaseGJ.ShowMe()
            If gstrReturnVal1 <> "" Then Call DealTu(3, True, "BanShiJiChu" & gCurFileName)
        Else
            DealTu(3, False, "BanShiJiChu" & gCurFileName)
        End If
    End Sub

    ''' <summary>
    ''' Draws one kind: it writes the parameter INI, runs the drawing command with the work path as
    ''' its folder, and shows the resulting picture. If WriteProFile returns False, nothing runs. If
    ''' SuperShell returns False, a message is shown and the old picture stays on screen.
    ''' </summary>
    Private Sub DealTu(lngSign As Integer, blnNew As Boolean, strName As String)
        Dim sFile As String = getWorkPath()
        ' Refreshes the stored values from the form so WriteProFile reads current input.
        Call UpdateData(True, Me)
        If WriteProFile(lngSign, blnNew, strName) = False Then Exit Sub
        Dim lngReturn As Boolean
        Dim strTmp As String
        ' With gblnDrawWithAcad set, a new drawing passes an empty command and an existing one
        ' passes its .dwg path from the work folder. Otherwise FangAnTu.exe in the application
        ' folder is run with the argument 20, whatever blnNew is.
        If gblnDrawWithAcad Then
            If blnNew Then
                strTmp = ""
            Else
                strTmp = sFile & "\" & strName & ".dwg"
            End If
        Else
            strTmp = app.path & "\FangAnTu.exe 20"
        End If

        lngReturn = SuperShell(strTmp, sFile & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS)
        If lngReturn = False Then
            MsgBox("画图出错!!")
            Exit Sub
        End If
        Call LoadOnePic(strName)
    End Sub

    ''' <summary>
    ''' Shows "&lt;work&gt;\&lt;FileName&gt;.wmf" if it exists; otherwise it clears the viewer, so a
    ''' picture from another kind or file is not left on screen.
    ''' </summary>
    Private Sub LoadOnePic(FileName As String)
        Dim sFile As String
        sFile = getWorkPath()
        If File.Exists(sFile & "\" & FileName & ".wmf") Then
            AxImageShow1.ShowImage(sFile & "\" & FileName & ".wmf")
        Else
            AxImageShow1.ClearPic()
        End If
    End Sub


    ''' <summary>
    ''' Checks the inputs of one drawing kind. It stops at the first failing rule, shows a message,
    ''' focuses the offending editor where one is named and returns False. It returns True when
    ''' every rule passes or when lngT is not 1, 2 or 3. The comparisons use "&lt;", so equal values
    ''' pass.
    ''' </summary>
    Private Function CheckData(Optional lngT As Long = 1) As Boolean
        CheckData = False
        Dim dblV As Double
        Select Case lngT
            Case 1
                ' Kind 1 requires TextEdit8 ≥ TextEdit10 ≥ TextEdit6, TextEdit8 ≥ TextEdit5,
                ' TextEdit4 ≥ TextEdit5 and TextEdit9 ≥ TextEdit10.
                If c2dbl(TextEdit8.Text) < c2dbl(TextEdit10.Text) Then MsgBox("b必须大于b4!") : TextEdit10.Focus() : Exit Function
                If c2dbl(TextEdit10.Text) < c2dbl(TextEdit6.Text) Then MsgBox("b4必须大于b5!") : TextEdit6.Focus() : Exit Function
                If c2dbl(TextEdit8.Text) < c2dbl(TextEdit5.Text) Then MsgBox("b必须大于b3!") : TextEdit5.Focus() : Exit Function
                If c2dbl(TextEdit4.Text) < c2dbl(TextEdit5.Text) Then MsgBox("b1必须大于b3!") : TextEdit5.Focus() : Exit Function
                If c2dbl(TextEdit9.Text) < c2dbl(TextEdit10.Text) Then MsgBox("b2必须大于b4!") : TextEdit10.Focus() : Exit Function
            Case 2
                ' The grid's own check runs first. Then column 1 of each row must be strictly
                ' greater than the row before it. For example, heights 10, 20, 20 fail at row 2
                ' because 20 ≤ 20. An empty grid skips the loop and passes.
                If Not ClingGrid1.CheckAllData() Then Exit Function
                For i As Integer = 0 To ClingGrid1.dt.Rows.Count - 1
                    If i = 0 Then
                        dblV = c2dbl(ClingGrid1.dt.Rows(i)(1).ToString())
                    Else
                        If c2dbl(ClingGrid1.dt.Rows(i)(1).ToString()) <= dblV Then MsgBox(ClingGrid1.dt.Rows(i)(0).ToString() & "的附着高度h" & CStr(i) & "必须大于" & ClingGrid1.dt.Rows(i - 1)(0) & "的附着高度h" & CStr(i - 1) & "!") : Exit Function
                        dblV = c2dbl(ClingGrid1.dt.Rows(i)(1).ToString())
                    End If
                    ' Only the last row is compared with TextEdit1, and its height must be less
                    ' than that value.
                    If i = ClingGrid1.dt.Rows.Count - 1 Then
                        If CInt(ClingGrid1.dt.Rows(i)(1).ToString()) >= c2dbl(TextEdit1.Text) Then MsgBox(ClingGrid1.dt.Rows(i)(0).ToString() & "的附着高度h" & CStr(i) & "必须小于塔吊总高度h!") : Exit Function
                    End If
                Next
            Case 3
                ' Kind 3 requires TextEdit16 ≥ 1.414 × TextEdit13, so t = 500 needs a ≥ 707. It
                ' also requires TextEdit12 ≥ 1.414 × TextEdit15 and TextEdit21 ≤ 1.414 ×
                ' TextEdit13.
                If c2dbl(TextEdit16.Text) < 1.414 * c2dbl(TextEdit13.Text) Then MsgBox("a必须大于t的1.414倍!") : TextEdit13.Focus() : Exit Function
                If c2dbl(TextEdit12.Text) < 1.414 * c2dbl(TextEdit15.Text) Then MsgBox("b必须大于c!") : TextEdit15.Focus() : Exit Function
                If c2dbl(TextEdit21.Text) > 1.414 * c2dbl(TextEdit13.Text) Then MsgBox("l2必须小于t的1.414倍!") : TextEdit21.Focus() : Exit Function
        End Select
        CheckData = True
    End Function

    ''' <summary>
    ''' Writes every stored parameter into TowFA.ini in the application folder through WINIF, in
    ''' sections Info, ClingPM, ClingLM, TowerJC and JCPJ. Info records the kind number, the new
    ''' flag as "True" or "False" from CStr, and the picture name. A FindValue result of -1 is
    ''' treated as an absent value and replaced by a default where one is given. The function
    ''' returns True once all writes complete.
    ''' </summary>
    Function WriteProFile(Optional CurTu As Integer = 1, Optional blnNew As Boolean = True, Optional strName As String = "") As Boolean
        Dim Winf As New WINIF
        Dim Fname As String
        Dim RetInf As String

        WriteProFile = False
        Fname = app.path
        ' Deleting the old file first keeps keys from an earlier run from surviving. For example,
        ' JCPJ keys would otherwise remain after the reinforcement selection is gone.
        If File.Exists(Fname & "/TowFA.ini") Then File.Delete(Fname & "/TowFA.ini") '删上次生成文件
        Winf.Fname = Fname & "/TowFA.ini"

        Winf.Lpname = "Info"
        RetInf = CStr(CurTu)
        Winf.WriString("CurTu", RetInf)
        RetInf = CStr(blnNew)
        Winf.WriString("BlnNew", RetInf)
        RetInf = strName
        Winf.WriString("strPicName", RetInf)

        Winf.Lpname = "ClingPM"
        RetInf = getdata(Data.FindValue("塔吊附着尺寸a", ""))
        Winf.WriString("a", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着尺寸b", ""))
        Winf.WriString("b", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着尺寸b1", ""))
        Winf.WriString("b1", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着尺寸b2", ""))
        Winf.WriString("b2", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着尺寸b3", ""))
        Winf.WriString("b3", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着尺寸b4", ""))
        Winf.WriString("b4", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着尺寸b5", ""))
        Winf.WriString("b5", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着尺寸d", ""))
        Winf.WriString("d", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着尺寸e", ""))
        Winf.WriString("e", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着类型", ""))
        Winf.WriString("ClingType", RetInf)
        RetInf = getdata(Data.FindValue("塔吊附着截面特征", ""))
        Winf.WriString("MaterType", RetInf)

        ' The main-limb section defaults to "∠2" when absent. Text containing "号" becomes "∠" plus
        ' the result of GetSubStr on "号", and text containing "槽" becomes the GetSubStr result on
        ' "槽". Any other text gets "钢筋" appended.
        If Data.FindValue("格构柱的主肢截面", "") = -1 Then
            RetInf = "∠2"
        Else
            RetInf = getdata(Data.FindValue("格构柱的主肢截面", ""))
            If InStr(1, RetInf, "号") <> 0 Then
                RetInf = "∠" & GetSubStr(RetInf, 1, "号")
            ElseIf InStr(1, RetInf, "槽") <> 0 Then
                RetInf = GetSubStr(RetInf, 1, "槽")
            Else
                RetInf = RetInf & "钢筋"
            End If
        End If
        Winf.WriString("ZZJieMian", RetInf)
        ' The lacing section follows the same "号" and "槽" rules, and text with "Ф" gets "钢筋"
        ' appended. Anything else is written as a plate, "缀板", followed by its width and height ×
        ' 1000. For example, width 0.25 and height 0.5 give "缀板250×500".
        If Data.FindValue("格构柱的缀条截面", "") = -1 Then
            RetInf = "∠2"
        Else
            RetInf = getdata(Data.FindValue("格构柱的缀条截面", ""))
            If InStr(1, RetInf, "号") <> 0 Then
                RetInf = "∠" & GetSubStr(RetInf, 1, "号")
            ElseIf InStr(1, RetInf, "槽") <> 0 Then
                RetInf = GetSubStr(RetInf, 1, "槽")
            ElseIf InStr(1, RetInf, "Ф") <> 0 Then
                RetInf = RetInf & "钢筋"
            Else
                RetInf = "缀板"
                RetInf = RetInf & CDbl(getdata(Data.FindValue("格构柱的缀板宽", ""))) * 1000
                RetInf = RetInf & "×" & CDbl(getdata(Data.FindValue("格构柱的缀板高", ""))) * 1000
            End If
        End If
        Winf.WriString("ZTJieMian", RetInf)
        ' The plate width and height keys are written as stored, with defaults 30 and 300, without
        ' the × 1000 scaling applied to the lattice sizes below.
        If Data.FindValue("格构柱的缀板宽", "") = -1 Then
            RetInf = "30"
        Else
            RetInf = getdata(Data.FindValue("格构柱的缀板宽", ""))
        End If
        Winf.WriString("ZBb", RetInf)
        If Data.FindValue("格构柱的缀板高", "") = -1 Then
            RetInf = "300"
        Else
            RetInf = getdata(Data.FindValue("格构柱的缀板高", ""))
        End If
        Winf.WriString("ZBh", RetInf)
        ' Lattice section sizes are stored in one unit and written × 1000, so 0.5 becomes 500.
        ' When a size is absent, "300" is written as is.
        If Data.FindValue("格构柱截面尺寸a", "") = -1 Then
            RetInf = "300"
        Else
            RetInf = CDbl(getdata(Data.FindValue("格构柱截面尺寸a", ""))) * 1000
        End If
        Winf.WriString("GGa", RetInf)
        If Data.FindValue("格构柱截面尺寸b", "") = -1 Then
            RetInf = "300"
        Else
            RetInf = CDbl(getdata(Data.FindValue("格构柱截面尺寸b", ""))) * 1000
        End If
        Winf.WriString("GGb", RetInf)
        If Data.FindValue("格构柱截面尺寸a", "") = -1 Then
            RetInf = "300"
        Else
            RetInf = CDbl(getdata(Data.FindValue("格构柱截面尺寸a", ""))) * 1000
        End If
        Winf.WriString("GGa", RetInf)

        ' Total height and burial depth are written × 1000. The per-level heights hi are copied as
        ' stored.
        Winf.Lpname = "ClingLM"
        RetInf = CDbl(getdata(Data.FindValue("塔吊总高度", ""))) * 1000
        Winf.WriString("H", RetInf)
        RetInf = getdata(Data.FindValue("塔吊各层附着高度hi", ""))
        Winf.WriString("hi", RetInf)
        RetInf = CDbl(getdata(Data.FindValue("塔吊埋深", ""))) * 1000
        Winf.WriString("h0", RetInf)

        ' Foundation dimensions are copied as stored, with no scaling or defaults.
        Winf.Lpname = "TowerJC"
        RetInf = getdata(Data.FindValue("梁板式基础边长b", ""))
        Winf.WriString("b", RetInf)
        RetInf = getdata(Data.FindValue("塔吊塔机桩中心距离", ""))
        Winf.WriString("c", RetInf)
        RetInf = getdata(Data.FindValue("梁板式基础基础上部中心部分正方形边长", ""))
        Winf.WriString("a", RetInf)
        RetInf = getdata(Data.FindValue("梁板式基础梁宽", ""))
        Winf.WriString("t", RetInf)
        RetInf = getdata(Data.FindValue("梁板式基础梁的高度", ""))
        Winf.WriString("h1", RetInf)
        RetInf = getdata(Data.FindValue("塔吊板底高度", ""))
        Winf.WriString("h2", RetInf)
        RetInf = getdata(Data.FindValue("塔吊桩边长", ""))
        Winf.WriString("d", RetInf)
        RetInf = getdata(Data.FindValue("塔吊地脚螺栓总长度", ""))
        Winf.WriString("l", RetInf)
        RetInf = getdata(Data.FindValue("塔吊地脚螺栓外露长度", ""))
        Winf.WriString("l1", RetInf)
        RetInf = getdata(Data.FindValue("塔吊地脚螺栓间距", ""))
        Winf.WriString("l2", RetInf)

        ' The reinforcement section is written only when n1 exists. The n2 to n6, d1 to d6 and f1
        ' to f6 values are then read without their own existence checks.
        Winf.Lpname = "JCPJ"
        If Data.FindValue("塔吊梁板式基础选筋n1", "") <> -1 Then
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋n1", ""))
            Winf.WriString("n1", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋d1", ""))
            Winf.WriString("d1", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋n2", ""))
            Winf.WriString("n2", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋d2", ""))
            Winf.WriString("d2", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋n3", ""))
            Winf.WriString("n3", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋d3", ""))
            Winf.WriString("d3", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋n4", ""))
            Winf.WriString("n4", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋d4", ""))
            Winf.WriString("d4", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋n5", ""))
            Winf.WriString("n5", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋d5", ""))
            Winf.WriString("d5", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋n6", ""))
            Winf.WriString("n6", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋d6", ""))
            Winf.WriString("d6", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋f1", ""))
            Winf.WriString("f1", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋f2", ""))
            Winf.WriString("f2", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋f3", ""))
            Winf.WriString("f3", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋f4", ""))
            Winf.WriString("f4", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋f5", ""))
            Winf.WriString("f5", RetInf)
            RetInf = getdata(Data.FindValue("塔吊梁板式基础选筋f6", ""))
            Winf.WriString("f6", RetInf)

        End If
        Winf = Nothing
        WriteProFile = True
    End Function

    ''' <summary>
    ''' Every change of sketch choice reloads all three pictures from disk.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Call loadpic()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit3 with the section sizes for the family chosen in ComboBoxEdit2. The label
    ''' and combo are re-enabled first, so leaving the lattice case undoes its disabling. An index
    ''' outside 0 to 3 leaves the list unchanged.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Label3.Enabled = True
        ComboBoxEdit3.Enabled = True
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                Label3.Text = "型号"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("10号工字钢")
                    .Properties.Items.Add("12.6号工字钢")
                    .Properties.Items.Add("14号工字钢")
                    .Properties.Items.Add("16号工字钢")
                    .Properties.Items.Add("18号工字钢")
                    .Properties.Items.Add("20a号工字钢")
                    .Properties.Items.Add("20b号工字钢")
                    .Properties.Items.Add("22a号工字钢")
                    .Properties.Items.Add("22b号工字钢")
                    .Properties.Items.Add("25a号工字钢")
                    .Properties.Items.Add("25b号工字钢")
                    .Properties.Items.Add("28a号工字钢")
                    .Properties.Items.Add("28b号工字钢")
                    .Properties.Items.Add("32a号工字钢")
                    .Properties.Items.Add("32b号工字钢")
                    .Properties.Items.Add("32c号工字钢")
                    .Properties.Items.Add("36a号工字钢")
                    .Properties.Items.Add("36b号工字钢")
                    .Properties.Items.Add("36c号工字钢")
                    .Properties.Items.Add("40a号工字钢")
                    .Properties.Items.Add("40b号工字钢")
                    .Properties.Items.Add("40c号工字钢")
                    .Properties.Items.Add("45a号工字钢")
                    .Properties.Items.Add("45b号工字钢")
                    .Properties.Items.Add("45c号工字钢")
                    .Properties.Items.Add("50a号工字钢")
                    .Properties.Items.Add("50b号工字钢")
                    .Properties.Items.Add("50c号工字钢")
                    .Properties.Items.Add("56a号工字钢")
                    .Properties.Items.Add("56b号工字钢")
                    .Properties.Items.Add("56c号工字钢")
                    .Properties.Items.Add("63a号工字钢")
                    .Properties.Items.Add("63b号工字钢")
                    .Properties.Items.Add("63c号工字钢")
                    ' For I-beams the first size is preselected.
                    .SelectedIndex = 0
                End With
            Case 1
                Label3.Text = "型号"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("[5槽钢")
                    .Properties.Items.Add("[6.3槽钢")
                    .Properties.Items.Add("[8槽钢")
                    .Properties.Items.Add("[10槽钢")
                    .Properties.Items.Add("[12.6槽钢")
                    .Properties.Items.Add("[14a槽钢")
                    .Properties.Items.Add("[14b槽钢")
                    .Properties.Items.Add("[16a槽钢")
                    .Properties.Items.Add("[16b槽钢")
                    .Properties.Items.Add("[18a槽钢")
                    .Properties.Items.Add("[18b槽钢")
                    .Properties.Items.Add("[20a槽钢")
                    .Properties.Items.Add("[20b槽钢")
                    .Properties.Items.Add("[22a槽钢")
                    .Properties.Items.Add("[22b槽钢")
                    .Properties.Items.Add("[25a槽钢")
                    .Properties.Items.Add("[25b槽钢")
                    .Properties.Items.Add("[25c槽钢")
                    .Properties.Items.Add("[28a槽钢")
                    .Properties.Items.Add("[28b槽钢")
                    .Properties.Items.Add("[28c槽钢")
                    .Properties.Items.Add("[32a槽钢")
                    .Properties.Items.Add("[32b槽钢")
                    .Properties.Items.Add("[32c槽钢")
                    .Properties.Items.Add("[36a槽钢")
                    .Properties.Items.Add("[36b槽钢")
                    .Properties.Items.Add("[36c槽钢")
                    .Properties.Items.Add("[40a槽钢")
                    .Properties.Items.Add("[40b槽钢")
                    .Properties.Items.Add("[40c槽钢")
                    ' Index 8 preselects "[16b槽钢".
                    .SelectedIndex = 8
                End With
            Case 2
                Label3.Text = "型号"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("2号角钢b×d×r=20×3×3.5mm")
                    .Properties.Items.Add("2号角钢b×d×r=20×4×3.5mm")
                    .Properties.Items.Add("2.5号角钢b×d×r=25×3×3.5mm")
                    .Properties.Items.Add("2.5号角钢b×d×r=25×4×3.5mm")
                    .Properties.Items.Add("3号角钢b×d×r=30×3×4.5mm")
                    .Properties.Items.Add("3号角钢b×d×r=30×4×4.5mm")
                    .Properties.Items.Add("3.6号角钢b×d×r=36×3×4.5mm")
                    .Properties.Items.Add("3.6号角钢b×d×r=36×4×4.5mm")
                    .Properties.Items.Add("3.6号角钢b×d×r=36×5×4.5mm")
                    .Properties.Items.Add("4号角钢b×d×r=40×3×5mm")
                    .Properties.Items.Add("4号角钢b×d×r=40×4×5mm")
                    .Properties.Items.Add("4号角钢b×d×r=40×5×5mm")
                    .Properties.Items.Add("4.5号角钢b×d×r=45×3×5mm")
                    .Properties.Items.Add("4.5号角钢b×d×r=45×4×5mm")
                    .Properties.Items.Add("4.5号角钢b×d×r=45×5×5mm")
                    .Properties.Items.Add("4.5号角钢b×d×r=45×6×5mm")
                    .Properties.Items.Add("5号角钢b×d×r=50×3×5.5mm")
                    .Properties.Items.Add("5号角钢b×d×r=50×4×5.5mm")
                    .Properties.Items.Add("5号角钢b×d×r=50×5×5.5mm")
                    .Properties.Items.Add("5号角钢b×d×r=50×6×5.5mm")
                    .Properties.Items.Add("5.6号角钢b×d×r=56×3×6mm")
                    .Properties.Items.Add("5.6号角钢b×d×r=56×4×6mm")
                    .Properties.Items.Add("5.6号角钢b×d×r=56×5×6mm")
                    .Properties.Items.Add("5.6号角钢b×d×r=56×8×6mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×4×7mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×5×7mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×6×7mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×8×7mm")
                    .Properties.Items.Add("6.3号角钢b×d×r=63×10×7mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×4×8mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×5×8mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×6×8mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×7×8mm")
                    .Properties.Items.Add("7号角钢b×d×r=70×8×8mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×5×9mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×6×9mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×7×9mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×8×9mm")
                    .Properties.Items.Add("7.5号角钢b×d×r=75×10×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×5×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×6×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×7×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×8×9mm")
                    .Properties.Items.Add("8号角钢b×d×r=80×10×9mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×6×10mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×7×10mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×8×10mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×10×10mm")
                    .Properties.Items.Add("9号角钢b×d×r=90×12×10mm")
                    ' Index 8 preselects the "3.6号" 36×5 angle.
                    .SelectedIndex = 8
                End With
            Case 3
                ' Lattice members are edited in frmGeGou, which is opened before the combination
                ' list is filled. The combo then shows the stored limb type, or 0 when absent, and
                ' is locked so it can only change through that form.
                frmGeGou.ShowMe(False, 1)
                Label3.Text = "格构"
                With ComboBoxEdit3
                    .Properties.Items.Clear()
                    .Properties.Items.Add("角钢+角钢缀条")
                    .Properties.Items.Add("槽钢+角钢缀条")
                    .Properties.Items.Add("角钢+缀板")
                    .Properties.Items.Add("槽钢+缀板")
                    .Properties.Items.Add("角钢+钢筋缀条")
                    .Properties.Items.Add("槽钢+钢筋缀条")
                End With
                If Data.FindValue("格构柱的主肢类型", "") <> -1 Then
                    ComboBoxEdit3.SelectedIndex = CInt(getdata(Data.FindValue("格构柱的主肢类型", "")))
                Else
                    ComboBoxEdit3.SelectedIndex = 0
                End If
                ComboBoxEdit3.Enabled = False

        End Select
    End Sub

    ''' <summary>
    ''' Indices below 6 only show an advisory message; the selection itself is kept.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        If ComboBoxEdit4.SelectedIndex < 6 Then
            MsgBox("建议不要选用C35以下型号，依据<<建筑机械使用安全规程>>(JGJ33-2001 4.4.2)")
        Else

        End If
    End Sub

    ''' <summary>
    ''' The grid's row count follows the spin value, one row per attachment level.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Call ClingGrid1.SetGridRows(CInt(SpinEdit1.Text))
    End Sub

    ''' <summary>
    ''' Validates with the kind-1 rules only, since CheckData defaults to 1. It then sets the output
    ''' flags, refreshes the stored values and has gclsOutPut write the report using the bmp folder,
    ''' the application folder, the number 36 and this form.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If Not CheckData() Then Exit Sub
        gblnWordBookOut = True
        gblnUnload = False
        Call UpdateData(True, Me)
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 36, Me, "")
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        ' Closing disposes the form, so ShowMe cannot reuse this instance afterwards.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' After the reinforcement form closes, the label reports whether n1 is now stored. That is the
    ''' same key that decides whether WriteProFile writes the JCPJ section.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        Call frmLBBaseGJ.ShowMe()
        If Data.FindValue("塔吊梁板式基础选筋n1", "") <> -1 Then
            Label27.Text = "已选钢筋"
        Else
            Label27.Text = "未选钢筋"
        End If
    End Sub

End Class
