' Dialog for tower crane attachment and foundation input that validates the entered dimensions,
' writes them to TowFA.ini and launches a drawing step, then shows the resulting .wmf preview.
' Three drawings share one flow: a toolbar item previews the existing picture, and two buttons
' regenerate it, one always as new and one as new only when no matching .T file exists in the work
' directory. Each generate path runs UpdateData, then CheckData for its drawing, then DealTu,
' which calls WriteProFile before starting the drawing program. Every file name is a fixed prefix
' plus gCurFileName, so the same name ties the ini request, the .T check and the .wmf preview
' together.
Partial Public Class frmTowerFA_Sa
    ''' <summary>
    ''' Loads the preview for drawing 1 before the form is attached to the MDI parent and shown, so
    ''' the image is already there when the window opens.
    ''' </summary>
    Public Sub ShowMe()
        LoadOnePic("FuZhou1_Sa" & gCurFileName)
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Sub

    ''' <summary>
    ''' The grid is initialised on load, and SpinEdit1 later resizes it.
    ''' </summary>
    Private Sub frmTowerFA_Sa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClingGrid1.InitData()
    End Sub

    ''' <summary>
    ''' Picks the schematic for PictureEdit1 from ComboBoxEdit1's index, for example index 2 loads
    ''' Z2.0.5.bmp, and always reloads the two fixed pictures.
    ''' </summary>
    Private Sub loadpic()
        Dim sSection As New WINIF
        Dim Filename As String = getCFGPath()

        sSection.Fname = Filename & "/TowFA_Size.ini"
        sSection.Lpname = "W1H"
        Dim strPicPath As String = app.path
        ' The separator style follows the end of app.path: "C:\App\" gives "C:\App\bmp\", while
        ' "C:\App" gives "C:\App/bmp/".
        If Strings.Right(strPicPath, 1) = "\" Then
            strPicPath = strPicPath & "bmp\"
        Else
            strPicPath = strPicPath & "/bmp/"
        End If

        ' The current images are kept so they can be disposed once replaced; an image from
        ' Image.FromFile holds its file open until it is disposed.
        Dim oldPic1 As Image = PictureEdit1.Image
        Dim oldPic2 As Image = PictureEdit2.Image
        Dim oldPic3 As Image = PictureEdit3.Image
        ' Any index outside 0–3, such as -1 when nothing is selected, leaves PictureEdit1 showing
        ' its old image.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            PictureEdit1.Image = Image.FromFile(strPicPath & "Z2.0.2.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
            PictureEdit1.Image = Image.FromFile(strPicPath & "Z2.0.1.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
            PictureEdit1.Image = Image.FromFile(strPicPath & "Z2.0.5.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 3 Then
            PictureEdit1.Image = Image.FromFile(strPicPath & "Z2.1.5.bmp")
        End If

        PictureEdit2.Image = Image.FromFile(strPicPath & "Z2.0.3.bmp")
        PictureEdit3.Image = Image.FromFile(strPicPath & "Z2.0.6.bmp")
        ' An old image is disposed only when the control now shows a different one, so the picture
        ' left in place by an unmatched index stays usable.
        If oldPic1 IsNot Nothing AndAlso PictureEdit1.Image IsNot oldPic1 Then oldPic1.Dispose()
        If oldPic2 IsNot Nothing AndAlso PictureEdit2.Image IsNot oldPic2 Then oldPic2.Dispose()
        If oldPic3 IsNot Nothing AndAlso PictureEdit3.Image IsNot oldPic3 Then oldPic3.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the saved preview of drawing 1 without regenerating it.
    ''' </summary>
    Private Sub BarSubItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        LoadOnePic("FuZhou1_Sa" & gCurFileName)
    End Sub

    ''' <summary>
    ''' Always regenerates drawing 1 as new (blnNew True), whether or not earlier output exists.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        UpdateData(True, Me)
        If Not CheckData() Then Exit Sub
        DealTu(1, True, "FuZhou1_Sa" & gCurFileName)

    End Sub

    ''' <summary>
    ''' Regenerates drawing 1, as new only when the .T file is missing; otherwise DealTu gets blnNew
    ''' False and the existing drawing is reused.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim sDefaultWorkDir As String
        sDefaultWorkDir = getWorkPath()
        UpdateData(True, Me)
        If Not CheckData() Then Exit Sub

        ' For a work directory "D:\w" and gCurFileName "01", the file checked is
        ' "D:\w\FuZhou1_Sa01.T".
        If System.IO.File.Exists(sDefaultWorkDir & "\FuZhou1_Sa" & gCurFileName & ".T") = False Then

            DealTu(1, True, "FuZhou1_Sa" & gCurFileName)
        Else
            DealTu(1, False, "FuZhou1_Sa" & gCurFileName)

        End If
    End Sub

    ''' <summary>
    ''' Shows the saved preview of drawing 2, the attachment-height elevation.
    ''' </summary>
    Private Sub BarSubItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        LoadOnePic("FuZhou_li_Sa" & gCurFileName)
    End Sub

    ''' <summary>
    ''' Drawing 2 is validated with CheckData(2), the grid height rules, and always regenerated as
    ''' new.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        UpdateData(True, Me)
        If Not CheckData(2) Then Exit Sub
        DealTu(2, True, "FuZhou_li_Sa" & gCurFileName)

    End Sub

    ''' <summary>
    ''' Same new-or-update choice as drawing 1, keyed on FuZhou_li_Sa plus gCurFileName with a .T
    ''' extension.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Dim sDefaultWorkDir As String
        sDefaultWorkDir = getWorkPath()
        UpdateData(True, Me)
        If Not CheckData(2) Then Exit Sub
        If System.IO.File.Exists(sDefaultWorkDir & "\FuZhou_li_Sa" & gCurFileName & ".T") = False Then

            DealTu(2, True, "FuZhou_li_Sa" & gCurFileName)
        Else
            DealTu(2, False, "FuZhou_li_Sa" & gCurFileName)

        End If
    End Sub

    ''' <summary>
    ''' Shows the saved preview of the foundation drawing, which DealTu handles as sign 4.
    ''' </summary>
    Private Sub BarSubItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        LoadOnePic("SavageJiChu_Sa" & gCurFileName)
    End Sub

    ''' <summary>
    ''' After validation, frmSaBaseGJ is opened; if it leaves gstrReturnVal1 empty, nothing is
    ''' drawn.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        UpdateData(True, Me)

        If Not CheckData(3) Then Exit Sub
        frmSaBaseGJ.ShowMe()
        If gstrReturnVal1 <> "" Then
            DealTu(4, True, "SavageJiChu_Sa" & gCurFileName)
        End If
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim sDefaultWorkDir As String
        sDefaultWorkDir = getWorkPath()
        UpdateData(True, Me)

        If Not CheckData(3) Then Exit Sub
        ' The frmSaBaseGJ step runs only on the new path; when the .T file exists the drawing is
        ' updated directly without opening it.
        If System.IO.File.Exists(sDefaultWorkDir & "\SavageJiChu_Sa" & gCurFileName & ".T") = False Then
            frmSaBaseGJ.ShowMe()
            If gstrReturnVal1 <> "" Then
                DealTu(4, True, "SavageJiChu_Sa" & gCurFileName)
            End If
        Else
            DealTu(4, False, "SavageJiChu_Sa" & gCurFileName)

        End If
    End Sub

    ''' <summary>
    ''' Central drawing routine: lngSign selects the drawing (1, 2 or 4), blnNew chooses create
    ''' versus update, and strName is the shared base name for the .dwg and .wmf files.
    ''' </summary>
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)
        Dim Path As String
        Dim sDefaultWorkDir As String

        sDefaultWorkDir = getWorkPath()
        UpdateData(True, Me)

        ' Nothing is launched unless WriteProFile returns True, so the drawing program always
        ' reads an ini written for this request.
        If WriteProFile(lngSign, blnNew, strName) Then
            ' With gblnDrawWithAcad, the launch target is empty for a new drawing and the existing
            ' .dwg in the work directory for an update. Otherwise FangAnTu.exe in the application
            ' folder is started with argument 20.
            If gblnDrawWithAcad Then
                If blnNew Then
                    Path = ""
                Else
                    Path = sDefaultWorkDir & "\" & strName & ".dwg"
                End If
            Else
                Path = app.path & "\FangAnTu.exe 20"
            End If
            ' The process runs with the work directory plus a trailing backslash as its working
            ' folder. On failure a message is shown and the preview is not reloaded.
            If Not SuperShell(Path, sDefaultWorkDir & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) Then
                MsgBox("画图出错!!")
                Exit Sub
            Else
                ' On success the preview is reloaded from strName.wmf, so it shows whatever the
                ' drawing step left in the work directory.
                LoadOnePic(strName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows FileName.wmf from the work directory, or clears the viewer when that file does not
    ''' exist, so a stale picture never stays up.
    ''' </summary>
    Private Sub LoadOnePic(ByVal FileName As String)
        Dim sDefaultWorkDir As String
        sDefaultWorkDir = getWorkPath()
        If System.IO.File.Exists(sDefaultWorkDir & "\" & FileName & ".wmf") = True Then
            Me.AxImageShow1.ShowImage(sDefaultWorkDir & "\" & FileName & ".wmf")
        Else
            Me.AxImageShow1.ClearPic()
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first broken rule after a message, and for most rules focuses the field
    ''' to fix. lngT picks the rule group: 1 attachment sizes, 2 grid heights, 3 foundation.
    ''' </summary>
    Private Function CheckData(Optional ByVal lngT As Long = 1) As Boolean
        Dim dblPrevH As Double
        Dim x As Integer
        CheckData = False
        Select Case lngT
            Case 1
                ' Each test uses strict <, so equal values pass. The order enforced is b ≥ b4 ≥
                ' b5, b ≥ b3, b1 ≥ b3 and b2 ≥ b4. For example b = 5 with b4 = 6 fails at the
                ' first check.
                If c2dbl(TextEdit8.Text) < c2dbl(TextEdit10.Text) Then
                    MsgBox("b必须大于b4!")
                    TextEdit10.Focus()
                    Exit Function
                End If
                If c2dbl(TextEdit10.Text) < c2dbl(TextEdit6.Text) Then
                    MsgBox("b4必须大于b5!")
                    TextEdit6.Focus()
                    Exit Function
                End If
                If c2dbl(TextEdit8.Text) < c2dbl(TextEdit5.Text) Then
                    MsgBox("b必须大于b3!")
                    TextEdit5.Focus()
                    Exit Function
                End If
                If c2dbl(TextEdit4.Text) < c2dbl(TextEdit5.Text) Then
                    MsgBox("b1必须大于b3!")
                    TextEdit5.Focus()
                    Exit Function
                End If
                If c2dbl(TextEdit9.Text) < c2dbl(TextEdit10.Text) Then
                    MsgBox("b2必须大于b4!")
                    TextEdit10.Focus()
                    Exit Function
                End If
            Case 2
                ' The grid's own CheckAllData runs first. Then column 1 heights must rise strictly
                ' from row to row: heights 10, 20, 20 fail at row 2, and the message names rows by
                ' column 0.
                If ClingGrid1.CheckAllData = False Then Exit Function
                For x = 0 To ClingGrid1.dt.Rows.Count - 1
                    If x = 0 Then
                        dblPrevH = c2dbl(ClingGrid1.dt.Rows(x).Item(1).ToString())
                    Else
                        If c2dbl(ClingGrid1.dt.Rows(x).Item(1).ToString()) <= dblPrevH Then
                            MsgBox(ClingGrid1.dt.Rows(x).Item(0).ToString() + "的附着高度h" & CStr(x) & "必须大于" & ClingGrid1.dt.Rows(x - 1).Item(0) & "的附着高度h" & (x - 1) & "!")
                            Exit Function
                        End If
                        dblPrevH = c2dbl(ClingGrid1.dt.Rows(x).Item(1).ToString())
                    End If
                    ' Only the last row is compared with the total height in TextEdit1, which is
                    ' enough once the heights are known to rise. An empty grid skips the loop and
                    ' passes.
                    If x = ClingGrid1.dt.Rows.Count - 1 Then
                        If CInt(ClingGrid1.dt.Rows(x).Item(1).ToString()) >= c2dbl(TextEdit1.Text) Then
                            MsgBox(ClingGrid1.dt.Rows(x).Item(0).ToString() + "的附着高度h" & CStr(x) + "必须小于塔吊总高度h!")
                            Exit Function
                        End If
                    End If
                Next
            Case 3
                ' The foundation width must be at least 1.414 times a; with a = 2, any b below
                ' 2.828 is rejected.
                If TextEdit12.Text < (1.414 * TextEdit13.Text) Then
                    MsgBox("b必须大于a!")
                    TextEdit13.Focus()
                    Exit Function
                End If
        End Select
        CheckData = True
    End Function


    ''' <summary>
    ''' Rebuilds TowFA.ini in the application folder as the parameter hand-off to the drawing step.
    ''' Each value is looked up with FindValue and read through getdata, and FindValue returning -1
    ''' is treated as an absent value.
    ''' </summary>
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True, Optional ByVal strName As String = "") As Boolean
        Dim strPath As String
        Dim sSection As New WINIF

        WriteProFile = False
        strPath = app.path
        ' The old file is deleted first, so sections written only conditionally, such as JCPJ,
        ' cannot carry over from an earlier run.
        If Dir(strPath & "/TowFA.ini") <> "" Then Kill(strPath & "/TowFA.ini")
        sSection.Fname = strPath & "/TowFA.ini"
        sSection.Lpname = "Info"
        Dim strT As String
        strT = CStr(CurTu)

        ' The Info section tells the drawing step which drawing to build, whether it is new (CStr
        ' gives "True" or "False"), and the base file name.
        sSection.WriString("CurTu", strT)
        strT = CStr(blnNew)
        sSection.WriString("BlnNew", strT)
        strT = strName
        sSection.WriString("strPicName", strT)


        ' The attachment sizes a through e and the two type values are written as returned, with
        ' no unit scaling.
        sSection.Lpname = "ClingPM"
        strT = getdata(FindValue("塔吊附着尺寸a", ""))
        sSection.WriString("a", strT)
        strT = getdata(FindValue("塔吊附着尺寸b", ""))
        sSection.WriString("b", strT)
        strT = getdata(FindValue("塔吊附着尺寸b1", ""))
        sSection.WriString("b1", strT)
        strT = getdata(FindValue("塔吊附着尺寸b2", ""))
        sSection.WriString("b2", strT)
        strT = getdata(FindValue("塔吊附着尺寸b3", ""))
        sSection.WriString("b3", strT)
        strT = getdata(FindValue("塔吊附着尺寸b4", ""))
        sSection.WriString("b4", strT)
        strT = getdata(FindValue("塔吊附着尺寸b5", ""))
        sSection.WriString("b5", strT)
        strT = getdata(FindValue("塔吊附着尺寸d", ""))
        sSection.WriString("d", strT)
        strT = getdata(FindValue("塔吊附着尺寸e", ""))
        sSection.WriString("e", strT)
        strT = getdata(FindValue("塔吊附着类型", ""))
        sSection.WriString("ClingType", strT)
        strT = getdata(FindValue("塔吊附着截面特征", ""))
        sSection.WriString("MaterType", strT)

        ' Main-chord section text: absent gives "∠2". Text containing 号 becomes ∠ plus the part
        ' GetSubStr extracts around 号, text containing 槽 keeps the part extracted around 槽, and
        ' anything else gets 钢筋 appended.
        If FindValue("格构柱的主肢截面", "") = -1 Then
            strT = "∠2"
        Else
            strT = getdata(FindValue("格构柱的主肢截面", ""))
            If InStr(1, strT, "号") <> 0 Then
                strT = "∠" & GetSubStr(strT, 1, "号")
            ElseIf InStr(1, strT, "槽") <> 0 Then
                strT = GetSubStr(strT, 1, "槽")
            Else
                strT = strT & "钢筋"
            End If
        End If
        sSection.WriString("ZZJieMian", strT)

        ' Lacing follows the same 号 and 槽 rules, and Ф text gets 钢筋 appended. Any other text is
        ' treated as a batten plate, with width and height times 1000: 0.03 and 0.3 give
        ' "缀板30×300".
        If FindValue("格构柱的缀条截面", "") = -1 Then
            strT = "∠2"
        Else
            strT = getdata(FindValue("格构柱的缀条截面", ""))
            If InStr(1, strT, "号") <> 0 Then
                strT = "∠" & GetSubStr(strT, 1, "号")
            ElseIf InStr(1, strT, "槽") <> 0 Then
                strT = GetSubStr(strT, 1, "槽")
            ElseIf InStr(1, strT, "Ф") <> 0 Then
                strT = strT & "钢筋"
            Else
                strT = "缀板"
                strT = strT & CStr((CDbl(getdata(FindValue("格构柱的缀板宽", ""))) * 1000))
                strT = strT & "×" & CStr((CDbl(getdata(FindValue("格构柱的缀板高", ""))) * 1000))
            End If
        End If
        sSection.WriString("ZTJieMian", strT)
        ' When present, ZBb and ZBh are written exactly as getdata returns them. When absent they
        ' default to 30 and 300.
        If FindValue("格构柱的缀板宽", "") = -1 Then
            strT = "30"
        Else
            strT = getdata(FindValue("格构柱的缀板宽", ""))
        End If
        sSection.WriString("ZBb", strT)
        If FindValue("格构柱的缀板高", "") = -1 Then
            strT = "300"
        Else
            strT = getdata(FindValue("格构柱的缀板高", ""))
        End If
        sSection.WriString("ZBh", strT)

        ' Lattice column sizes are multiplied by 1000, so 0.4 is written as "400". The default
        ' when absent is 300.
        If FindValue("格构柱截面尺寸a", "") = -1 Then
            strT = "300"
        Else
            strT = CStr((CDbl(getdata(FindValue("格构柱截面尺寸a", ""))) * 1000))
        End If
        sSection.WriString("GGa", strT)
        If FindValue("格构柱截面尺寸b", "") = -1 Then
            strT = "300"
        Else
            strT = CStr((CDbl(getdata(FindValue("格构柱截面尺寸b", ""))) * 1000))
        End If
        sSection.WriString("GGb", strT)

        ' Total height H and embedment h0 are multiplied by 1000, so H = 45 becomes "45000". The
        ' list of per-level heights hi is passed through unchanged.
        sSection.Lpname = "ClingLM"
        strT = CStr((CDbl(getdata(FindValue("塔吊总高度", ""))) * 1000))
        sSection.WriString("H", strT)
        strT = getdata(FindValue("塔吊各层附着高度hi", ""))
        sSection.WriString("hi", strT)

        strT = CStr((CDbl(getdata(FindValue("塔吊埋深", ""))) * 1000))
        sSection.WriString("h0", strT)


        ' Foundation width, pile spacing, thickness, pile side and the three anchor-bolt lengths
        ' are written raw. Note that b, a and d reuse key names from ClingPM but in a different
        ' section.
        sSection.Lpname = "TowerJC"
        strT = getdata(FindValue("宽度", ""))
        sSection.WriString("b", strT)
        strT = getdata(FindValue("塔吊天然基础塔机桩中心距离", ""))
        sSection.WriString("a", strT)
        strT = getdata(FindValue("厚度", ""))
        sSection.WriString("h1", strT)
        strT = getdata(FindValue("塔吊天然基础桩边长", ""))
        sSection.WriString("d", strT)

        strT = getdata(FindValue("塔吊天然基础地脚螺栓总长度", ""))
        sSection.WriString("l", strT)
        strT = getdata(FindValue("塔吊天然基础地脚螺栓外露长度", ""))
        sSection.WriString("l1", strT)
        strT = getdata(FindValue("塔吊天然基础地脚螺栓间距", ""))
        sSection.WriString("l2", strT)


        ' The reinforcement section is written only when n1 exists, and then all fifteen n, d and
        ' f keys are written together.
        sSection.Lpname = "JCPJ"
        If FindValue("塔吊天然基础选筋n1", "") <> -1 Then
            strT = getdata(FindValue("塔吊天然基础选筋n1", ""))
            sSection.WriString("n1", strT)

            strT = getdata(FindValue("塔吊天然基础选筋d1", ""))
            sSection.WriString("d1", strT)
            strT = getdata(FindValue("塔吊天然基础选筋n2", ""))
            sSection.WriString("n2", strT)

            strT = getdata(FindValue("塔吊天然基础选筋d2", ""))
            sSection.WriString("d2", strT)
            strT = getdata(FindValue("塔吊天然基础选筋n3", ""))
            sSection.WriString("n3", strT)

            strT = getdata(FindValue("塔吊天然基础选筋d3", ""))
            sSection.WriString("d3", strT)
            strT = getdata(FindValue("塔吊天然基础选筋n4", ""))
            sSection.WriString("n4", strT)

            strT = getdata(FindValue("塔吊天然基础选筋d4", ""))
            sSection.WriString("d4", strT)
            strT = getdata(FindValue("塔吊天然基础选筋n5", ""))
            sSection.WriString("n5", strT)

            strT = getdata(FindValue("塔吊天然基础选筋d5", ""))
            sSection.WriString("d5", strT)

            strT = getdata(FindValue("塔吊天然基础选筋f1", ""))
            sSection.WriString("f1", strT)
            strT = getdata(FindValue("塔吊天然基础选筋f2", ""))
            sSection.WriString("f2", strT)
            strT = getdata(FindValue("塔吊天然基础选筋f3", ""))
            sSection.WriString("f3", strT)
            strT = getdata(FindValue("塔吊天然基础选筋f4", ""))
            sSection.WriString("f4", strT)
            strT = getdata(FindValue("塔吊天然基础选筋f5", ""))
            sSection.WriString("f5", strT)

        End If
        sSection = Nothing
        WriteProFile = True
    End Function

    ''' <summary>
    ''' Changing the attachment type redraws the schematic pictures.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        loadpic()
    End Sub

    ''' <summary>
    ''' Rebuilds ComboBoxEdit3's list for the section kind chosen in ComboBoxEdit2 and selects a
    ''' default. An index outside 0–3 re-enables the controls but leaves the list as it was.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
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
                    ' Default index 8 selects "[16b槽钢".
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
                    ' Default index 8 selects the 3.6号 angle with a 36×5×4.5mm section.
                    .SelectedIndex = 8
                End With
            Case 3
                ' The lattice form opens before the stored main-chord type is read. That type is
                ' used directly as the index into the six lattice options, so it must lie in 0–5,
                ' and the combo is then locked.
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
                If FindValue("格构柱的主肢类型", "") <> -1 Then
                    ComboBoxEdit3.SelectedIndex = CInt(getdata(FindValue("格构柱的主肢类型", "")))
                Else
                    ComboBoxEdit3.SelectedIndex = 0
                End If
                ComboBoxEdit3.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Indexes below 6 trigger an advisory and return focus, but the selection is kept; both
    ''' branches simply leave the handler.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        If ComboBoxEdit4.SelectedIndex < 6 Then
            MsgBox("建议不要选用C35以下型号，依据<<建筑机械使用安全规程>>(JGJ33-2001 4.4.2)")
            ComboBoxEdit4.Focus()
            Exit Sub
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The spin value sets the grid row count directly, so each change adds or removes attachment
    ''' rows.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ClingGrid1.SetGridRows(CInt(SpinEdit1.Text))
    End Sub

    ''' <summary>
    ''' The report is produced only after the attachment size rules (group 1) pass. The global flags
    ''' are set and UpdateData runs before WriteBook receives the bmp folder, the application folder
    ''' and this form.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If CheckData() = False Then Exit Sub
        gblnWordBookOut = True
        gblnUnload = False
        UpdateData(True, Me)
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 36, Me, "")
    End Sub

    ''' <summary>
    ''' Closing is done by disposing the form, which also releases its controls and any images they
    ''' hold.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dispose()
    End Sub
End Class
