' Collects the inputs for a slab formwork support calculation, shows or enables controls for the
' chosen design code and support layout, and passes the calculation to an external executable.
' ShowMe sets the shared mode flags mblnWK, mblnJG and mblnShangHai. The combo handlers turn the
' selected code into the module-wide numbers m_nGuiFan and glngModSign, and each ends by calling
' setControl, which reads the same flags to lay out the form. Calc checks the inputs, saves the
' form data to a file and runs JS.exe. It reports only when JS.exe leaves its result file behind.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Partial Public Class frmSuportTemplate
    Inherits BaseForm

    ''' <summary>
    ''' Slab inputs checked by SlabCheckData: FLDays must be at least 2, and FLWidthRatio must not
    ''' exceed FLLength.
    ''' </summary>
    Public WithEvents FLLength As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl4 As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' blnWK selects the mode: 1 gives the WK layout, 2 gives JG, 3 gives JG with the ShangHai
    ''' variant, and any other value clears both flags. mblnShangHai is cleared first so that an
    ''' earlier call with 3 does not carry over.
    ''' </summary>
    Public Function ShowMe(Optional blnWK As Integer = 0) As Boolean
        mblnShangHai = False
        If blnWK = 1 Then
            mblnWK = True
            mblnJG = False
        ElseIf blnWK = 2 Then
            mblnWK = False
            mblnJG = True
        ElseIf blnWK = 3 Then
            mblnWK = False
            mblnJG = True
            mblnShangHai = True
        Else
            mblnWK = False
            mblnJG = False
        End If

        ' setCombo1 must run after the flags are set, because it adds the sixth code entry only
        ' when mblnWK is True.
        setCombo1()
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Function

    ''' <summary>
    ''' gstrReturnVal is cleared before the modal dialog so that a value left over from another
    ''' picker is not taken as a selection. The text changes only if the dialog sets a non-empty
    ''' value.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If

    End Sub

    ''' <summary>
    ''' Layout 1 disables the secondary-joist inputs (ButtonEdit1, TextEdit3, PopupContainerEdit3,
    ''' TextEdit2) and relabels Label9. Layout 2 is layout 0 with PopupContainerEdit1 enabled and
    ''' TextEdit2 disabled. TextEdit2 is enabled only for layout 0, which is also the only layout
    ''' where Calc checks it.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                Label9.Text = "次龙骨间隔距离(mm)"
                Label7.Enabled = True
                ButtonEdit1.Enabled = True
                Label8.Enabled = True
                TextEdit3.Enabled = True
                Label1.Enabled = True
                TextEdit4.Enabled = True
                Label6.Enabled = False
                PopupContainerEdit1.Enabled = False
                PopupContainerEdit3.Enabled = True
                Label4.Enabled = True
                TextEdit2.Enabled = True
            Case 1
                Label9.Text = "板底纵向钢管的间距距离(mm)"
                Label7.Enabled = False
                ButtonEdit1.Enabled = False
                Label8.Enabled = False
                TextEdit3.Enabled = False
                Label1.Enabled = True
                TextEdit4.Enabled = True
                Label6.Enabled = False
                PopupContainerEdit1.Enabled = False
                PopupContainerEdit3.Enabled = False
                Label4.Enabled = False
                TextEdit2.Enabled = False

            Case 2
                Label9.Text = "次龙骨间隔距离(mm)"
                Label7.Enabled = True
                ButtonEdit1.Enabled = True
                Label8.Enabled = True
                TextEdit3.Enabled = True
                Label1.Enabled = True
                TextEdit4.Enabled = True
                Label6.Enabled = True
                PopupContainerEdit1.Enabled = True
                PopupContainerEdit3.Enabled = True
                Label4.Enabled = False
                TextEdit2.Enabled = False

        End Select
        setControl()
        loadpic()

    End Sub

    ''' <summary>
    ''' Only index 1 asks for the steel-pipe temperature difference. Load never sets index 1, so the
    ''' prompt appears only when the user picks it.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        Dim rec As Integer
        Dim strReturn As String
        If ComboBoxEdit5.SelectedIndex = 1 Then

            ' FindValue returns -1 when the key is absent; in that case the prompt defaults to
            ' "2".
            rec = CInt(Data.FindValue("钢管的计算温差", ("")))
            If rec <> -1 Then
                strReturn = Data.getdata(rec)
            Else
                strReturn = "2"
            End If

            ' InputBox returns an empty string on Cancel, so cancelling leaves the stored value
            ' unchanged.
            strReturn = InputBox("钢管的计算温差△t(℃)", "上海规范", strReturn)
            If strReturn <> "" Then
                Call Data.SetValue("钢管的计算温差", strReturn, "")
            End If

        End If
        setControl()
    End Sub

    ''' <summary>
    ''' Maps the code index to the two globals: 0 gives (0, 1), 2 gives (5, 5), 3 gives (7, 7), 4
    ''' gives (8, 8), 5 (the WK-only entry) gives m_nGuiFan 4 and glngModSign 3, and index 1 gives
    ''' m_nGuiFan 3 with glngModSign 2 or 4 depending on gPublicType. The mode flags then override
    ''' this table.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If ComboBoxEdit1.SelectedIndex = 0 Then
            m_nGuiFan = 0
            glngModSign = 1
        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
            glngModSign = 5
            m_nGuiFan = 5
        ElseIf ComboBoxEdit1.SelectedIndex = 3 Then
            glngModSign = 7
            m_nGuiFan = 7
        ElseIf ComboBoxEdit1.SelectedIndex = 4 Then
            glngModSign = 8
            m_nGuiFan = 8
        ElseIf ComboBoxEdit1.SelectedIndex = 5 Then
            glngModSign = 3
            m_nGuiFan = 4
        Else
            If gPublicType = 9 Then glngModSign = 2 Else glngModSign = 4
            m_nGuiFan = 3
        End If
        ' The comparison binds tighter than And, so this reads mblnJG And (mblnShangHai = False).
        ' Example: mode 3 with index 3 first gives 7/7, skips this override, and then the ShangHai
        ' block sets 1/1.
        If mblnJG And mblnShangHai = False Then
            m_nGuiFan = 6
            glngModSign = 6
        End If

        If mblnShangHai Then
            m_nGuiFan = 1
            glngModSign = 1
        End If

        ' The load label and ButtonEdit6 are reset on every change, so the index 1 overrides below
        ' do not persist after the user picks another code.
        Label20.Enabled = True
        Label21.Text = "施工均布荷载标准值(kN/m^2)"
        ButtonEdit6.Enabled = True
        ButtonEdit6.Text = 0
        If ComboBoxEdit1.SelectedIndex = 1 Then
            Label20.Enabled = False
            ButtonEdit6.Enabled = False
            ' Index 1 fixes the personnel and equipment load at 2.5 and clears TextEdit17's Tag
            ' and highlight colour.
            TextEdit17.Text = 2.5
            Label21.Text = "施工人员及设备荷载标准值(kN/m2)"
            TextEdit17.Tag = ""
            TextEdit17.BackColor = Color.White
            btCal.Enabled = False
        End If
        ' btCal and ComboBoxEdit7 are available only for code index 0.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            btCal.Enabled = True
            Label32.Enabled = True
            ComboBoxEdit7.Enabled = True
        Else
            btCal.Enabled = False
            Label32.Enabled = False
            ComboBoxEdit7.Enabled = False
            Label35.Enabled = False
            TextEdit19.Enabled = False
        End If

        ' The three extra inputs appear only for indices 3 and 4. setControl runs after this and
        ' hides them again in JG mode.
        If ComboBoxEdit1.SelectedIndex = 3 Or ComboBoxEdit1.SelectedIndex = 4 Then
            Label52.Visible = True
            Label53.Visible = True
            Label54.Visible = True
            TextEdit32.Visible = True
            TextEdit33.Visible = True
            TextEdit34.Visible = True
        Else
            Label52.Visible = False
            Label53.Visible = False
            Label54.Visible = False
            TextEdit32.Visible = False
            TextEdit33.Visible = False
            TextEdit34.Visible = False
        End If

        setControl()
    End Sub

    ''' <summary>
    ''' With On Error Resume Next, runtime errors in later steps do not stop the method.
    ''' Err.Description is shown only when SaveDataToFile returns False.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim sResult As Integer
        Dim strMsg As String
        Dim cPath As String
        strMsg = ""
        On Error Resume Next
        If CheckData() = False Then Exit Sub
        If SlabCheckData() = False Then Exit Sub

        If ComboBoxEdit2.SelectedIndex = 0 Then
            ' Both spacings are scaled by 100 and rounded so they compare as integers to two
            ' decimals. Example: 1.20 and 0.40 give 120 Mod 40 = 0, which passes. 1.20 and 0.50
            ' give 120 Mod 50 = 20, which is rejected.
            If CLng(Math.Round(c2dbl(ButtonEdit4.Text) * 100)) Mod CLng(Math.Round(c2dbl(TextEdit2.Text) * 100)) <> 0 Then
                MsgBox("立杆纵向间距应该为板底横向钢管间距的整数倍！", MsgBoxStyle.OkOnly, "提示")
                TextEdit2.Focus()
                Exit Sub
            End If
        End If
        ' Copies the form values into Data before SaveDataToFile writes them out.
        Data.UpdateData(True, Me)
        If SaveDataToFile() = True Then
            ' The old result file is deleted first so that its presence afterwards can only come
            ' from this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            cPath = app.path & "\JS.exe 04" '临时操作
            sResult = Shell(cPath, vbHide, True)
            ' Shell waits for JS.exe to exit, followed by a short 500 ms pause. The report step below
            ' runs only if JS.exe has written CAL_XXXX.DAT; otherwise nothing is shown.
            System.Threading.Thread.Sleep(500)

            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' For calType 1 with gblnTable set, JG or ShangHai mode produces the table report
                ' through IsTableJSS, and any other mode goes through ShowOut. All remaining cases
                ' call WriteBook with type 14.
                If calType = 1 Then
                    If gblnTable = True Then
                        If mblnJG = True Or mblnShangHai = True Then
                            IsTableJSS(calType) '计算书
                        Else
                            ShowOut(GetProInfo, "10019", strMsg)
                        End If
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 14, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 14, Me, "")
                End If
            End If
        Else
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        End If
    End Sub

    Private Function CheckData() As Boolean
        CheckData = False

        ' Val reads only a leading number, so blank or non-numeric text gives 0 and fails the
        ' 0.001 threshold.
        If Val(TextEdit5.Text) < 0.001 Then
            MsgBox("面板计算长度应大于0!", MsgBoxStyle.OkOnly, "提示")
            TextEdit5.Focus()
            Exit Function
        End If
        CheckData = True
    End Function

    ''' <summary>
    ''' Both checks always run. Example: days "1" with width 6 and length 4 shows two messages, and
    ''' focus ends on FLWidthRatio.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        SlabCheckData = True
        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False
        End If
        If (Val(FLWidthRatio.Text) > Val(FLLength.Text)) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If
        Return SlabCheckData
    End Function

    ''' <summary>
    ''' Saves the form into Data, writes the project file through frmSupportBeam, and then starts
    ''' the drawing executable in the configuration folder at high priority. setControl hides this
    ''' button in WK mode, and Load hides it when gCFGLoad_No is set.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim cPath As String
        Data.UpdateData(True, Me)
        frmSupportBeam.WriteProFile(1)
        cPath = getCFGPath() & "pkpm3d.exe"
        If Not SuperShell(cPath, getCFGPath(), -1, ModShell.enSW.SW_NORMAL, ModShell.enPriority_Class.HIGH_PRIORITY_CLASS) Then
            MsgBox("画图出错!!")
            Exit Sub
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        MsgBox("木方贴在模板的边为截面宽度!", MsgBoxStyle.OkOnly, "提示")
    End Sub

    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then '存在
            ' The picked value is divided by 1000 and formatted to two decimals, so "1200" becomes
            ' "1.20". setControl shows these pick buttons only in WK mode.
            ButtonEdit2.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub
    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then
            ButtonEdit4.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If

    End Sub

    Private Sub ButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1062", True)
        If gstrReturnVal <> "" Then
            ButtonEdit5.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()

    End Sub

    ''' <summary>
    ''' Runs in three stages. First it applies the WK versus normal visibility. Next it swaps
    ''' between JG and standard control pairs. Last it applies per-code enabling and the JG and
    ''' ShangHai overrides. ShangHai is only set together with JG (ShowMe mode 3), so its block
    ''' adjusts the JG layout.
    ''' </summary>
    Private Sub setControl()
        Label31.Visible = False
        Label19.Visible = False
        If mblnWK Then
            ComboBoxEdit1.Visible = False
            ComboBoxEdit2.Visible = False
            Label31.Visible = True
            Label19.Visible = True
            SimpleButton1.Visible = False
            Label4.Enabled = False
            TextEdit11.Enabled = False

            ButtonEdit2.Properties.Buttons(0).Visible = True
            ButtonEdit4.Properties.Buttons(0).Visible = True
            ButtonEdit5.Properties.Buttons(0).Visible = True
        Else
            ComboBoxEdit1.Visible = True
            ComboBoxEdit2.Visible = True
            SimpleButton1.Visible = True
            Label4.Enabled = True
            TextEdit11.Enabled = True
            ButtonEdit2.Properties.Buttons(0).Visible = False
            ButtonEdit4.Properties.Buttons(0).Visible = False
            ButtonEdit5.Properties.Buttons(0).Visible = False

        End If
        ' The JG-only controls are hidden here first. In WK mode neither branch below runs, so
        ' they stay hidden.
        Label3.Visible = False
        ComboBoxEdit10.Visible = False
        Label39.Visible = False
        TextEdit22.Visible = False
        Label40.Visible = False
        TextEdit21.Visible = False
        Label36.Visible = False
        TextEdit20.Visible = False

        If mblnJG Then
            Label2.Visible = False
            ComboBoxEdit1.Visible = False
            Label3.Visible = True
            Label3.Text = "依据《建筑施工临时支撑结构技术规范》JGJ 300-2013"
            ComboBoxEdit9.Visible = False
            ComboBoxEdit10.Visible = True
            Label32.Visible = False
            Label39.Visible = True
            ComboBoxEdit7.Visible = False
            TextEdit22.Visible = True
            Label35.Visible = False
            Label40.Visible = True
            TextEdit19.Visible = False
            TextEdit21.Visible = True
            Label15.Visible = False
            Label36.Visible = True
            TextEdit11.Visible = False
            TextEdit20.Visible = True

            Label52.Visible = False
            Label53.Visible = False
            Label54.Visible = False
            TextEdit32.Visible = False
            TextEdit33.Visible = False
            TextEdit34.Visible = False
        ElseIf mblnWK = False Then
            Label2.Visible = True
            ComboBoxEdit1.Visible = True
            Label3.Visible = False

            ComboBoxEdit9.Visible = True
            ComboBoxEdit10.Visible = False
            Label32.Visible = True
            Label39.Visible = False
            ComboBoxEdit7.Visible = True
            TextEdit22.Visible = False
            Label35.Visible = True
            Label40.Visible = False
            TextEdit19.Visible = True
            TextEdit21.Visible = False
            Label15.Visible = True
            Label36.Visible = False
            TextEdit11.Visible = True
            TextEdit20.Visible = False


        End If
        ' Matches the ComboBoxEdit1 handler, where index 1 disables the construction-load field.
        If ComboBoxEdit1.SelectedIndex = 1 Then
            Label20.Enabled = False
        Else

        End If
        If ComboBoxEdit1.SelectedIndex = 1 Then
            ComboBoxEdit9.Enabled = False
        Else
            ComboBoxEdit9.Enabled = True
        End If
        ' The structural importance factor is used by codes 2 to 4 only, as in frmBeamGZ.
        If ComboBoxEdit1.SelectedIndex = 2 Or ComboBoxEdit1.SelectedIndex = 3 Or ComboBoxEdit1.SelectedIndex = 4 Then
            TextEdit23.Enabled = True
            Label37.Enabled = True
        Else
            TextEdit23.Enabled = False
            Label37.Enabled = False
        End If

        ' In JG mode every call resets TextEdit17 to 2.5, which overwrites any value the user
        ' typed.
        If mblnJG Then
            Label33.Enabled = True
            TextEdit17.Enabled = True
            Label21.Text = "施工均布荷载标准值(kN/m2)"
            TextEdit17.Text = 2.5
        End If


        ' ShangHai mode reuses Label36 for the temperature difference and disables the JG inputs
        ' it does not use, while re-enabling ButtonEdit6.
        If mblnShangHai Then
            Label3.Text = "上海市《钢管扣件式模板垂直支撑系统安全技术规程》2011"

            Label36.Text = "钢管的计算温差(°C)"
            TextEdit21.Enabled = False
            TextEdit22.Enabled = False
            Label40.Enabled = False

            ComboBoxEdit10.Enabled = False
            ButtonEdit6.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Places the form at the top-left, sets glngSign to 10 and resets m_nGuiFan. It then uses
    ''' gPublicType to choose between RadioGroup1 and ComboBoxEdit5. Only indices 0 and 2 are
    ''' assigned to ComboBoxEdit5 here, so loading never triggers the temperature prompt.
    ''' </summary>
    Private Sub frmSupportBan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Left = 0
        Me.Top = 0
        glngSign = 10

        m_nGuiFan = 0
        loadpic()
        setCombo1()
        ComboBoxEdit1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        If gPublicType = 9 Then
            ComboBoxEdit5.SelectedIndex = 2
            RadioGroup1.Visible = True
            ComboBoxEdit5.Visible = False
            Label24.Visible = False
            ComboBoxEdit1.Visible = False
            Label2.Visible = False
            Label3.Visible = True
        ElseIf gPublicType = 14 Then
            ComboBoxEdit5.SelectedIndex = 0
            RadioGroup1.Visible = False
            Label24.Visible = True
        Else
            ComboBoxEdit5.SelectedIndex = 0
            RadioGroup1.Visible = False
            ComboBoxEdit5.Visible = False
            Label24.Visible = False
        End If
        If gCFGLoad_No Then SimpleButton1.Visible = False
        setControl()

    End Sub


    ''' <summary>
    ''' The separator depends on whether app.path already ends in a backslash. Any layout index
    ''' other than 0, 1 or 2 leaves the current picture unchanged.
    ''' </summary>
    Private Sub loadpic()
        Dim strpath As String
        strpath = app.path
        If Strings.Right(strpath, 1) = "\" Then '以"\"结尾
            strpath = strpath & "bmp\"
        Else
            strpath = strpath & "/bmp/"
        End If

        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                SetPic(strpath & "SlabHigh1.bmp")
            Case 1
                SetPic(strpath & "SlabHgh5.bmp")
            Case 2
                If mblnWK Then
                    SetPic(strpath & "SlabWK1.bmp")
                Else
                    SetPic(strpath & "SlabHgh6.bmp")
                End If

        End Select
    End Sub

    ''' <summary>
    ''' The new image is assigned before the old one is disposed, so the control never holds a
    ''' disposed image. Disposing also releases the file that Image.FromFile keeps open.
    ''' </summary>
    Private Sub SetPic(ByVal strFile As String)
        Dim oldImage As Image = PictureEdit1.Image
        PictureEdit1.Image = Image.FromFile(strFile)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub


    ''' <summary>
    ''' The list is rebuilt on each call, so the WK code is present only in WK mode as index 5.
    ''' Indices 0 to 4 are the fixed codes, and index 3 is the default.
    ''' </summary>
    Private Sub setCombo1()
        With ComboBoxEdit1.Properties.Items
            .Clear()
            .Add("《扣件式钢管脚手架安全技术规范》")
            .Add("《建筑施工模板安全技术规范》")
            .Add("《混凝土结构工程施工规范》")
            .Add("《建筑施工脚手架安全技术统一标准》")
            .Add("《施工脚手架通用规范》GB55023-2022")

            If mblnWK Then .Add("《建筑施工碗扣式脚手架安全技术规范》")
        End With
        ComboBoxEdit1.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' When a selection was returned through gstrReturnVal, copies it into PopupContainerEdit1 and
    ''' closes that popup; an empty value leaves both unchanged.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

End Class
