' Collects input for a ground-standing scaffold scheme and shows a preview picture picked by the
' wall-tie layout. It checks the spacing rules, then either writes a report or writes TowFA.ini
' and launches an external drawing program. On load, the form reads the scaffold kind from
' MdiMain.y_PK_WK, sets the title, shows or hides the fastener-only inputs and loads the preview.
' loadPic sets mstrFileName and mstrPicRect, which the report button and WriteProFile read later.
' Each drawing menu item goes through DealTu, which runs UpdateData, WriteProFile and SuperShell
' in that order and then shows the resulting .wmf. Dialogs pass results back through the globals
' gstrReturnVal and gstrReturnVal1.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmDKouJianJSJ
    ''' <summary>
    ''' Set from gstrReturnVal after the frmHengXiangTip dialog in the cross-section drawing
    ''' handlers.
    ''' </summary>
    Public mLouChen As String
    ''' <summary>
    ''' Passed with mhii and mBlnJiaoCuo to frmZhongXiangTip.ShowMe by the elevation drawing
    ''' handlers.
    ''' </summary>
    Public mbii As String
    Public mhii As String
    Public mBlnJiaoCuo As Integer
    ''' <summary>
    ''' Base name of the current wall-tie picture set by loadPic. It is the report's return value,
    ''' the default strPicName in the INI, and the drawing name used by BarButtonItem1 and
    ''' BarButtonItem2.
    ''' </summary>
    Dim mstrFileName As String
    ''' <summary>
    ''' Four comma-separated numbers written to the INI as strOther. The RuKou and MaDao handlers
    ''' overwrite it, so it no longer matches the loaded picture until loadPic runs again.
    ''' </summary>
    Dim mstrPicRect As String '图片左上顶点的位置
    ''' <summary>
    ''' Work folder from getWorkPath, where the .T, .dwg and .wmf drawing files are looked for.
    ''' loadPic declares a local of the same name, so that routine leaves this field alone.
    ''' </summary>
    Dim strPath As String
    ''' <summary>
    ''' Scaffold kind: 0 shows the fastener-only inputs and picture; any other value hides them.
    ''' </summary>
    Dim m_PK_WK As Integer = 0
    ''' <summary>
    ''' 0 for kind 0 and 1 for every other kind; DealTu passes it to WriteProFile as nType.
    ''' </summary>
    Dim m_JSJ_Type As Integer = 0

    Private Sub frmDKouJianJSJ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' m_PK_WK must be set before loadPic, which branches on it. Values above 2, or negative
        ' ones, fall into the last title branch.
        m_PK_WK = MdiMain.y_PK_WK
        '首先判断是何种脚手架
        If m_PK_WK = 0 Then
            Me.Text = "落地式扣件脚手架方案"
            m_JSJ_Type = 0
        ElseIf m_PK_WK = 1 Then
            Me.Text = "落地式盘扣脚手架方案"
            m_JSJ_Type = 1
        ElseIf m_PK_WK = 2 Then
            Me.Text = "落地式碗扣脚手架方案"
            m_JSJ_Type = 1
        Else
            Me.Text = "落地式轮扣脚手架方案"
            m_JSJ_Type = 1
        End If
        strPath = getWorkPath()


        setCombo(m_PK_WK)

        loadPic()
    End Sub

    ''' <summary>
    ''' nType 0 shows the fastener-only controls and any other value hides them. A hidden
    ''' RadioGroup1 keeps its SelectedIndex, and loadPic and CheckData still read it.
    ''' </summary>
    Private Sub setCombo(ByVal nType As Integer)
        If nType = 0 Then
            Me.RadioGroup1.Visible = True
            Me.Label8.Visible = True
            Me.Label10.Visible = True
            Me.Label15.Visible = True
            Me.ComboBoxEdit3.Visible = True
            Me.SpinEdit1.Visible = True
            Me.ComboBoxEdit6.Visible = True
        Else
            Me.RadioGroup1.Visible = False
            Me.Label8.Visible = False
            Me.Label10.Visible = False
            Me.Label15.Visible = False
            Me.ComboBoxEdit3.Visible = False
            Me.SpinEdit1.Visible = False
            Me.ComboBoxEdit6.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the bmp folder path from app.path, using a backslash-ended or slash form depending on
    ''' how app.path ends. It then swaps both pictures, disposing each old image only after the
    ''' control holds the new one. Image.FromFile throws if a file is missing.
    ''' </summary>
    Private Sub loadPic()
        Dim strPath As String
        Dim lngFile As Integer

        strPath = app.path
        If Strings.Right(strPath, 1) = "\" Then
            strPath += "bmp\"
        Else
            strPath += "/bmp/"
        End If

        ' The old images are captured first so they can be disposed once they are no longer
        ' displayed.
        Dim oldPic1 As Image = PictureEdit1.Image
        Dim oldPic2 As Image = PictureEdit2.Image
        If m_PK_WK = 0 Then
            PictureEdit2.Image = Image.FromFile(strPath & "小横杆在上.jpg")
        Else
            PictureEdit2.Image = Image.FromFile(strPath & "WK-JSJ-1.bmp")
        End If
        If oldPic2 IsNot Nothing AndAlso oldPic2 IsNot PictureEdit2.Image Then oldPic2.Dispose()

        ' Indexes 0 to 2 each have two variants, picked by whether RadioGroup1 is at index 1;
        ' indexes 3 to 8 ignore the radio. Example: index 1 with radio index 0 loads LianQiang05.
        ' Index -1 or anything above 8 matches no case and leaves the picture, mstrFileName and
        ' mstrPicRect unchanged.
        lngFile = ComboBoxEdit2.SelectedIndex
        Select Case lngFile
            Case 0
                If RadioGroup1.SelectedIndex = 1 Then
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang01.bmp")
                    mstrFileName = "LianQiang01"
                    mstrPicRect = "32127,34231,37419,38843"
                Else
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang02.bmp")
                    mstrFileName = "LianQiang02"
                    mstrPicRect = "35477,26740,40471,31288"
                End If
            Case 1
                If RadioGroup1.SelectedIndex = 1 Then
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang03.bmp")
                    mstrFileName = "LianQiang03"
                    mstrPicRect = "30996,29578,36331,34141"
                Else
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang05.bmp")
                    mstrFileName = "LianQiang05"
                    mstrPicRect = "31325,30805,36398,35441"
                End If
            Case 2
                If RadioGroup1.SelectedIndex = 1 Then
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang04.bmp")
                    mstrFileName = "LianQiang04"
                    mstrPicRect = "30799,27325,37227,32133"
                Else

                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang06.bmp")
                    mstrFileName = "LianQiang06"
                    mstrPicRect = "32839,30706,38506,35334"
                End If
            Case 3
                PictureEdit1.Image = Image.FromFile(strPath & "LianQiang08.bmp")
                mstrFileName = "LianQiang08"
                mstrPicRect = "28993,26592,32035,28645"

            Case 4
                PictureEdit1.Image = Image.FromFile(strPath & "LianQiang09.bmp")
                mstrFileName = "LianQiang09"
                mstrPicRect = "31617,34734,34565,36688"

            Case 5
                PictureEdit1.Image = Image.FromFile(strPath & "LianQiang10.bmp")
                mstrFileName = "LianQiang10"
                mstrPicRect = "32281,32985,34998,35271"

            Case 6
                PictureEdit1.Image = Image.FromFile(strPath & "LianQiang11.bmp")
                mstrFileName = "LianQiang11"
                mstrPicRect = "25100,32985,28670,35400"
            Case 7
                PictureEdit1.Image = Image.FromFile(strPath & "LianQiang12.bmp")
                mstrFileName = "LianQiang12"
                mstrPicRect = "-15,305,6712,7787"
            Case 8
                PictureEdit1.Image = Image.FromFile(strPath & "LianQiang13.bmp")
                mstrFileName = "LianQiang13"
                mstrPicRect = "23745,20473,28511,27298"


        End Select
        ' When no case matched, PictureEdit1 still holds oldPic1, and the IsNot test keeps that
        ' displayed image from being disposed.
        If oldPic1 IsNot Nothing AndAlso oldPic1 IsNot PictureEdit1.Image Then oldPic1.Dispose()
    End Sub

    ''' <summary>
    ''' Refreshes the picture along with the name and rectangle that later drawing and report calls
    ''' use.
    ''' </summary>
    Private Sub ComboBoxEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.EditValueChanged
        loadPic()
    End Sub

    ''' <summary>
    ''' Any button other than the dropdown arrow shows a hint on the order in which the bars are
    ''' laid. The kind is compared through its enum name text.
    ''' </summary>
    Private Sub ComboBoxEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit3.ButtonClick
        If e.Button.Kind.ToString <> "Combo" Then
            MsgBox("南方地区通常采用小横杆上铺设大横杆的方式；北方相反，" & vbCrLf & "传力方式各不同，具体根据当地情况选择进行计算。", , "提示")
        End If
    End Sub

    ''' <summary>
    ''' Index 0 and any other index give Label10 different wording for the count being entered.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        If ComboBoxEdit3.SelectedIndex = 0 Then
            Label10.Text = "大横杆上小横杆根数"
        Else
            Label10.Text = "小横杆上大横杆根数"
        End If
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared first, so the text changes only if the dialog leaves a non-empty
    ''' value in the global.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1080", True)
        If gstrReturnVal <> "" Then Me.ButtonEdit1.Text = gstrReturnVal
    End Sub

    ''' <summary>
    ''' Returns True only when every rule passes. Each failure shows a message and exits with False.
    ''' CDbl throws on text that is not a number.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim dblTemp As Double

        CheckData = False

        If TextEdit3.Text > TextEdit2.Text Then
            ' The rules are checked in order: a step above 2 needs a pole spacing of at most 1.2,
            ' otherwise a step above 1.8 needs at most 1.5. Example: step 1.9 with spacing 1.6
            ' fails the second rule.
            If CDbl(TextEdit3.Text) > 2 And CDbl(TextEdit2.Text) > 1.2 Then
                MsgBox("当步距大于2.0m时，立杆间距必须小于或等于1.2m")
                TextEdit2.SelectAll()
                Exit Function
            ElseIf CDbl(TextEdit3.Text) > 1.8 And CDbl(TextEdit2.Text) > 1.5 Then
                MsgBox("当步距大于1.8m时，立杆间距必须小于或等于1.5m")
                TextEdit2.SelectAll()
                Exit Function
            End If
        End If


        ' A secondary-pole height of zero skips the rule; any other height must be at least three
        ' steps. Example: a step of 1.8 needs at least 5.4.
        If CDbl(TextEdit6.Text) < 3 * CDbl(TextEdit3.Text) And CDbl(TextEdit6.Text) <> 0 Then
            MsgBox("双管立杆中副立杆的高度不应低于3步!")
            TextEdit6.SelectAll()
            Exit Function
        End If

        ' Starts from spacing times step, then multiplies by the cells each wall tie covers for
        ' the ComboBoxEdit1 index: 0 gives ×4, 1 gives ×6, 2 gives ×9. Example: 1.5 × 1.8 = 2.7,
        ' and index 1 gives 16.2, which passes.
        dblTemp = CDbl(TextEdit2.Text) * CDbl(TextEdit3.Text)
        ' Radio index 0 applies the 50 m split with area limits of 40 and 27. Any other index
        ' checks only heights up to 24 m, so taller heights skip the wall-tie checks there.
        If RadioGroup1.SelectedIndex = 0 Then
            If CDbl(Me.TextEdit5.Text) <= 50 Then
                If ComboBoxEdit1.SelectedIndex = 3 Then
                    MsgBox("当搭设高度小于50m时，不能选择4步3跨，超出连墙件允许最大竖向间距!")
                    Exit Function
                ElseIf ComboBoxEdit1.SelectedIndex = 0 Then
                    dblTemp = 4 * dblTemp
                ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
                    dblTemp = 6 * dblTemp
                ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
                    dblTemp = 9 * dblTemp
                End If
                If dblTemp > 40 Then
                    MsgBox("当搭设高度小于50m时，每根连墙件的覆盖面积不应该大于40，请修改步距或跨距或连墙件布置或立杆间距!")
                    Exit Function
                End If
            Else
                ' Above 50 m, indexes 2 and 3 are rejected outright, so only ×4 or ×6 reaches the
                ' limit of 27. Example: 1.5 × 1.8 × 6 = 16.2 passes.
                If ComboBoxEdit1.SelectedIndex = 3 Or ComboBoxEdit1.SelectedIndex = 2 Then
                    MsgBox("当搭设高度大于50m时，不能选择3步3跨或3步3跨，超出连墙件允许最大竖向间距!")
                    Exit Function
                ElseIf ComboBoxEdit1.SelectedIndex = 0 Then
                    dblTemp = 4 * dblTemp
                ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
                    dblTemp = 6 * dblTemp
                End If
                If dblTemp > 27 Then
                    MsgBox("当搭设高大度于50m时，每根连墙件的覆盖面积不应该大于27，请修改步距或跨距或连墙件布置或立杆间距!")
                    Exit Function
                End If
            End If
        Else
            If CDbl(TextEdit5.Text) <= 24 Then
                If ComboBoxEdit1.SelectedIndex = 3 Then
                    MsgBox("当搭设高度不大于24m时，不能选择4步3跨，超出连墙件允许最大竖向间距!")
                    Exit Function
                ElseIf ComboBoxEdit1.SelectedIndex = 0 Then
                    dblTemp = 4 * dblTemp
                ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
                    dblTemp = 6 * dblTemp
                ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
                    dblTemp = 9 * dblTemp
                End If
                If dblTemp > 40 Then
                    MsgBox("当搭设高度不大于24m时，每根连墙件的覆盖面积不应该大于40，请修改步距或跨距或连墙件布置!")
                    Exit Function
                End If
            End If
        End If


        ' Reached only when no rule has rejected the input.
        CheckData = True
    End Function


    ''' <summary>
    ''' Wall-tie cases 0 to 2 depend on the radio, so the picture must be reloaded.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup1.SelectedIndexChanged
        loadPic()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' The globals are set before validation, so gstrReturnVal holds the picture name even when
        ' CheckData fails.
        gblnWordBookOut = True
        gblnUnload = False
        gstrReturnVal = mstrFileName
        If CheckData() = False Then Exit Sub
        ' The form values are stored only after validation passes, then WriteBook builds the
        ' report from the bmp folder and the app folder.
        Call UpdateData(True, Me)
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 31, Me, "")
    End Sub
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' lngSign is written to the INI as CurTu. A False from WriteProFile stops the routine before
    ''' anything is launched, and the form values are updated before the INI is written.
    ''' </summary>
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)
        Dim strFileName As String

        Call UpdateData(True, Me)
        If WriteProFile(lngSign, blnNew, strName, m_JSJ_Type) = False Then Exit Sub


        ' In the gblnDrawWithAcad path, a new drawing gets an empty file name and an existing one
        ' opens <work>\name.dwg. Otherwise FangAnTu.exe is run with argument 20 whether or not
        ' blnNew is set.
        If gblnDrawWithAcad = True Then
            If blnNew = True Then
                strFileName = ""
            Else
                strFileName = strPath & "\" & strName & ".dwg"
            End If
        Else
            strFileName = app.path & "\FangAnTu.exe 20"
        End If

        ' On failure an error is shown and the preview is not refreshed. On success, name.wmf is
        ' loaded from the work folder.
        If SuperShell(strFileName, getWorkPath() & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) = False Then MsgBox("画图出错!!") : Exit Sub
        Call LoadOnePic(strName)
    End Sub

    ''' <summary>
    ''' Shows &lt;work&gt;\FileName.wmf only if it exists; otherwise the viewer keeps what it showed
    ''' before.
    ''' </summary>
    Private Sub LoadOnePic(ByVal FileName As String)
        If System.IO.File.Exists(strPath & "\" & FileName & ".wmf") = True Then
            AxImageShow1.ShowImage(strPath & "\" & FileName & ".wmf")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds app.path\TowFA.ini. The Info section gets the drawing code, the new flag, the
    ''' picture name, the type and the rectangle. The Data section gets stored parameters, with
    ''' lengths in metres converted to millimetres. The only assignment of False comes before any
    ''' work, so a finished run returns True and a conversion error raises instead.
    ''' </summary>
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True _
                                 , Optional ByVal strName As String = "", Optional ByVal nType As Integer = 0) As Boolean
        Dim objINI As New WINIF
        Dim dlbui As String
        Dim dlbhi As String
        Dim blnQiao As Boolean
        Dim i As Long
        Dim strBi As String
        Dim strHi As String
        Dim strString As String
        Dim strValue As String
        Dim Appath As String
        Dim intValue As String

        WriteProFile = False
        Appath = app.path
        ' Deleting the old file first keeps keys from an earlier run out of the new file.
        If System.IO.File.Exists(Appath & "\TowFA.ini") = True Then
            System.IO.File.Delete(Appath & "\TowFA.ini")
        End If

        objINI.Fname = Appath & "\TowFA.ini"

        objINI.Lpname = "Info"
        strString = CurTu
        objINI.WriString("CurTu", strString)

        ' A Boolean converts to "True" or "False" text.
        strString = blnNew
        objINI.WriString("BlnNew", strString)

        ' An empty strName falls back to the current picture name.
        If strName = "" Then
            strString = mstrFileName
        Else
            strString = strName
        End If
        objINI.WriString("strPicName", strString)
        strString = nType
        objINI.WriString("m_JSJ_Type", strString)
        ' LianQiang07 gets a fixed rectangle. Every other name uses mstrPicRect, which the RuKou
        ' and MaDao handlers set just before drawing.
        If strName = "LianQiang07" Then
            strString = "8000,-2500,10700,360"
        Else
            strString = mstrPicRect
        End If
        objINI.WriString("strOther", strString)

        objINI.Lpname = "Data"
        strString = FindValue("扣件式脚手架布置", "")
        strString = getData(strString)
        objINI.WriString("blnSuanPai", strString)
        strValue = FindValue("扣件式步距", "")
        strString = getData(strValue)
        ' Example: a step of 1.8 is written as 1800. dlbhi keeps the text in metres as the divisor
        ' for the unit heights below.
        objINI.WriString("dblhi", CDbl(strString) * 1000)
        dlbhi = strString
        strValue = FindValue("扣件式楼层参数", "")
        strString = getData(strValue)
        objINI.WriString("Hi", strString)
        strValue = FindValue("扣件式立杆的纵距", "")
        strString = getData(strValue)
        objINI.WriString("dblbi", CDbl(strString) * 1000)
        ' dlbui keeps the longitudinal spacing in metres as the divisor for the span counts below.
        dlbui = strString
        strValue = FindValue("扣件式立杆的横距", "")
        strString = getData(strValue)
        objINI.WriString("dblPi", CDbl(strString) * 1000)
        strValue = FindValue("扣件式内排架距离墙体长度", "")

        strString = getData(strValue)
        objINI.WriString("DisToWall", CDbl(strString) * 1000)
        strValue = FindValue("扣件式双管的高度", "")
        strString = getData(strValue)
        objINI.WriString("DblH", CDbl(strString) * 1000)
        strValue = FindValue("扣件式横杆布置", "")
        strString = getData(strValue)
        objINI.WriString("lngBigUP", strString)
        strValue = FindValue("扣件式脚手架搭设高度", "")
        strString = getData(strValue)

        objINI.WriString("H", CDbl(strString) * 1000)
        strValue = FindValue("扣件式各脚手架单元的步数", "")
        strString = getData(strValue)
        strHi = ""
        For i = 1 To getNumStr(strString, ",")
            ' A quotient with a fractional part is rounded up to the next whole step; rounding to
            ' six places keeps 8.4/1.2 at 7. Example: "9,4.5" with a step of "1.5" give 6 and 3.
            If Int(c2dbl(GetSubStr(strString, i, ",")) / dlbhi) < Math.Round(c2dbl(GetSubStr(strString, i, ",")) / dlbhi, 6) Then
                blnQiao = True
            Else
                blnQiao = False
            End If
            If strHi = "" Then
                ' CInt(True) is -1 in Visual Basic, so subtracting it adds one step when blnQiao
                ' is set.
                strHi = Int(c2dbl(GetSubStr(strString, i, ",")) / dlbhi) - CInt(blnQiao)
            Else
                ' Str puts a leading space before a non-negative number, while the first item has
                ' none. So "9,4.5" becomes "6, 3", and the reader of hii must accept spaces after
                ' commas.
                strHi = strHi & "," & Str(Int(c2dbl(GetSubStr(strString, i, ",")) / dlbhi) - CInt(blnQiao))
            End If
        Next
        objINI.WriString("hii", strHi)


        strValue = FindValue("扣件式各脚手架单元的跨数", "")
        strString = getData(strValue)
        strBi = ""
        ' Same conversion for lengths divided by the spacing. Example: "15,7.5" with a spacing of
        ' 1.5 gives "10, 5".
        For i = 1 To getNumStr(strString, ",")
            If Int(c2dbl(GetSubStr(strString, i, ",")) / dlbui) < Math.Round(c2dbl(GetSubStr(strString, i, ",")) / dlbui, 6) Then
                blnQiao = True
            Else
                blnQiao = False
            End If
            If strBi = "" Then
                strBi = Int(c2dbl(GetSubStr(strString, i, ",")) / dlbui) - CInt(blnQiao)
            Else
                strBi = strBi & "," & Str(Int(c2dbl(GetSubStr(strString, i, ",")) / dlbui) - CInt(blnQiao))
            End If
        Next
        objINI.WriString("bii", strBi)

        strValue = FindValue("扣件式连墙件布置", "")
        strString = getData(strValue)
        intValue = strString
        ' Layout codes 0, 1 and 2 map lngLanBi and lngLanHi to 2/2, 3/2 and 3/3. Any other code
        ' writes neither key.
        If intValue = CStr(0) Then
            objINI.WriString("lngLanBi", "2")
            objINI.WriString("lngLanHi", "2")
        ElseIf intValue = CStr(1) Then
            objINI.WriString("lngLanBi", "3")
            objINI.WriString("lngLanHi", "2")
        ElseIf intValue = CStr(2) Then
            objINI.WriString("lngLanBi", "3")
            objINI.WriString("lngLanHi", "3")
        End If

        strValue = FindValue("扣件式各脚手架连墙件的分布", "")
        strString = getData(strValue)
        ' The stored distribution value is copied to the INI unchanged.
        objINI.WriString("BlnJiaoCuo", strString)

        objINI = Nothing
        WriteProFile = True
    End Function

    Private Sub BarSubItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        ' Opening the submenu stores the form values and shows the existing preview without
        ' redrawing.
        Call UpdateData(True, Me)
        Call LoadOnePic(mstrFileName)
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' Always starts a new drawing with code 23 for the current wall-tie picture.
        Call DealTu(23, True, mstrFileName)
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ' An existing .T file in the work folder means the drawing is regenerated from it; without
        ' one, a new drawing is started.
        If System.IO.File.Exists(strPath & "\" & mstrFileName & ".T") = False Then
            Call DealTu(23, True, mstrFileName)
        Else
            Call DealTu(23, False, mstrFileName)
        End If
    End Sub

    Private Sub BarSubItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        Call UpdateData(True, Me)
        Call LoadOnePic("JSJ_LiMian")
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        frmZhongXiangTip.ShowMe(mbii, mhii, mBlnJiaoCuo)
        ' Drawing proceeds only when gstrReturnVal1 is non-empty after the dialog. This handler
        ' does not clear it, so the check sees whatever value was last left there.
        If gstrReturnVal1 <> "" Then Call DealTu(21, True, "JSJ_LiMian")
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        ' Without a .T file the parameter dialog is shown first; with one, the elevation is
        ' redrawn directly without the dialog.
        If System.IO.File.Exists(strPath & "\JSJ_LiMian.T") = False Then
            frmZhongXiangTip.ShowMe(mbii, mhii, mBlnJiaoCuo)
            If gstrReturnVal1 <> "" Then Call DealTu(21, True, "JSJ_LiMian")
        Else
            Call DealTu(21, False, "JSJ_LiMian")
        End If
    End Sub

    Private Sub BarSubItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        Call UpdateData(True, Me)
        Call LoadOnePic("JSJ_HengXiang")
    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        gstrReturnVal = ""
        frmHengXiangTip.ShowMe(1)
        ' mLouChen takes the dialog's gstrReturnVal, but the decision to draw rests on
        ' gstrReturnVal1, which is not cleared here.
        mLouChen = gstrReturnVal
        If gstrReturnVal1 <> "" Then Call DealTu(22, True, "JSJ_HengXiang")
    End Sub

    Private Sub BarButtonItem10_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        ' Same pattern with code 22: the dialog runs only when no .T file exists yet.
        If System.IO.File.Exists(strPath & "\JSJ_HengXiang.T") = False Then
            gstrReturnVal = ""
            frmHengXiangTip.ShowMe(1)
            mLouChen = gstrReturnVal
            If gstrReturnVal1 <> "" Then Call DealTu(22, True, "JSJ_HengXiang")
        Else
            Call DealTu(22, False, "JSJ_HengXiang")
        End If
    End Sub

    Private Sub BarSubItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem4.ItemClick
        Call UpdateData(True, Me)
        Call LoadOnePic("JSJ_LiGan")
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        ' Code 20 draws JSJ_LiGan without any dialog.
        Call DealTu(20, True, "JSJ_LiGan")
    End Sub

    Private Sub BarButtonItem11_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        If System.IO.File.Exists(strPath & "\JSJ_LiGan.T") = False Then
            Call DealTu(20, True, "JSJ_LiGan")
        Else
            Call DealTu(20, False, "JSJ_LiGan")
        End If
    End Sub

    Private Sub BarSubItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem5.ItemClick
        Call UpdateData(True, Me)
        Call LoadOnePic("LianQiang07")
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        ' Uses code 23 like the wall-tie pictures, and WriteProFile gives this name its own fixed
        ' rectangle.
        Call DealTu(23, True, "LianQiang07")
    End Sub

    Private Sub BarButtonItem12_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        If System.IO.File.Exists(strPath & "\LianQiang07.T") = False Then
            Call DealTu(23, True, "LianQiang07")
        Else
            Call DealTu(23, False, "LianQiang07")
        End If
    End Sub

    Private Sub BarSubItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem6.ItemClick
        Call UpdateData(True, Me)
        Call LoadOnePic("RuKou")
    End Sub

    Private Sub BarButtonItem78_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        ' The rectangle must be set before DealTu because WriteProFile writes it as strOther. It
        ' stays changed afterwards, so a later wall-tie drawing uses it until loadPic runs.
        mstrPicRect = "-104863,-15416,51870,187423"
        Call DealTu(29, True, "RuKou")
    End Sub

    Private Sub BarButtonItem13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        mstrPicRect = "-104863,-15416,51870,187423"
        ' Sets the same rectangle as the new-drawing handler, then picks new or existing based on
        ' RuKou.T.
        If System.IO.File.Exists(strPath & "\RuKou.T") = False Then
            Call DealTu(29, True, "RuKou")
        Else
            Call DealTu(29, False, "RuKou")
        End If
    End Sub

    Private Sub BarSubItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem7.ItemClick
        Call UpdateData(True, Me)
        Call LoadOnePic("MaDao")
    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        ' Same as the RuKou handler, with its own rectangle and drawing code 28.
        mstrPicRect = "102131,-52037,193734,87917"
        Call DealTu(28, True, "MaDao")
    End Sub

    Private Sub BarButtonItem14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        mstrPicRect = "102131,-52037,193734,87917"
        ' An existing MaDao.T means the drawing is redrawn from it rather than created new.
        If System.IO.File.Exists(strPath & "\MaDao.T") = False Then
            Call DealTu(28, True, "MaDao")
        Else
            Call DealTu(28, False, "MaDao")
        End If
    End Sub
End Class
