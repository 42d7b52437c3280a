' Collects the inputs for a slab formwork support check, then runs an external calculation engine
' and produces its output. ShowMe sets the mode flags mblnWK, mblnJG and mblnShangHai before the
' form is shown. setControl then uses those flags, along with the code chosen in ComboBoxEdit1 and
' the layout in ComboBoxEdit2, to decide which controls are visible or enabled. It is re-run after
' every combo change so that the mode always has the last word. Calc checks the inputs, syncs Data
' with the form, saves it and deletes any old CAL_XXXX.DAT. It then runs JS.exe with argument 04
' and builds output only if a new result file appears.
Partial Public Class frmSupportBan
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

    Public Function ShowMe(Optional ByVal blnWK As Integer = 0) As Boolean

        '0：无标记
        '1:碗扣
        '2：计规
        '3:上海规范
        mblnShangHai = False
        ' Mode 3 sets both mblnJG and mblnShangHai, so setControl applies the JG layout first and
        ' then the Shanghai text overrides. Any value other than 1, 2 or 3 clears both flags,
        ' giving the plain layout.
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

        ' The flags must be set before setCombo1, because it adds the sixth code entry only when
        ' mblnWK is True.
        setCombo1()
        MdiParent = frmM
        Show()
    End Function

    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        ' Clearing gstrReturnVal first means a value left over from an earlier picker is not
        ' applied when the dialog closes with nothing chosen.
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged

        ' Index 1 disables the secondary member inputs (ButtonEdit1, TextEdit3,
        ' PopupContainerEdit3, TextEdit2) and relabels Label9. TextEdit2 is enabled only for index
        ' 0, which is also the only layout whose spacing Calc checks.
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

                PopupContainerEdit3.Enabled = True '二次梁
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

                PopupContainerEdit3.Enabled = False '二次梁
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

                PopupContainerEdit3.Enabled = True '二次梁
                Label4.Enabled = False
                TextEdit2.Enabled = False
        End Select

        ' setControl runs after the per-layout settings so the mode flags can still hide controls.
        ' loadpic then swaps the diagram to match the new layout.
        setControl()
        loadpic()
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        Dim nIndex As Integer
        Dim nTemp As String

        ' For index 1, the user is prompted for the temperature difference stored under the key
        ' 钢管的计算温差. The prompt shows the stored value, or "2" when FindValue returns -1. An empty
        ' answer, as from Cancel, leaves the stored value unchanged.
        If ComboBoxEdit5.SelectedIndex = 1 Then
            nIndex = Data.FindValue("钢管的计算温差", "")
            If nIndex <> -1 Then
                nTemp = Data.getdata(nIndex)
            Else
                nTemp = "2"
            End If
            nTemp = InputBox("钢管的计算温差△t(℃)", "上海规范", nTemp)
            If nTemp <> "" Then
                Data.SetValue("钢管的计算温差", nTemp, "")
            End If


        End If
        setControl()

    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Index maps to (glngModSign, m_nGuiFan) as follows: 0 gives (1,0), 2 gives (5,5), 3 gives
        ' (7,7), 4 gives (8,8) and 5 gives (3,4). Any other index gives m_nGuiFan 3, with
        ' glngModSign 2 when gPublicType is 9 and 4 otherwise.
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
            If gPublicType = 9 Then
                glngModSign = 2
            Else
                glngModSign = 4
            End If
            m_nGuiFan = 3
        End If
        ' These mode overrides run after the index mapping. The Shanghai check comes last, so in
        ' mode 3 both values end as 1 whatever index is chosen. For example, index 3 in JG-only
        ' mode ends as 6/6.
        If mblnJG And Not mblnShangHai Then
            m_nGuiFan = 6
            glngModSign = 6
        End If
        If mblnShangHai Then
            m_nGuiFan = 1
            glngModSign = 1
        End If

        ' Load controls are reset on every code change, and ButtonEdit6 is cleared to 0. Index 1
        ' then disables it and forces TextEdit17 to 2.5, clearing its Tag and back colour.
        Label20.Enabled = True
        Label21.Text = "施工均布荷载标准值(kN/m^2)"
        ButtonEdit6.Enabled = True
        ButtonEdit6.Text = 0
        If ComboBoxEdit1.SelectedIndex = 1 Then
            Label20.Enabled = False

            ButtonEdit6.Enabled = False

            TextEdit17.Text = 2.5
            Label21.Text = "施工人员及设备荷载标准值(kN/m2)"
            TextEdit17.Tag = ""
            TextEdit17.BackColor = Color.White
            btCal.Enabled = False
        End If
        ' Only index 0 enables btCal and the ComboBoxEdit9/ComboBoxEdit7 pair. Label35 and
        ' TextEdit19 are disabled for the other indexes but are not re-enabled here for index 0.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            btCal.Enabled = True

            Label33.Enabled = True
            ComboBoxEdit9.Enabled = True
            Label32.Enabled = True
            ComboBoxEdit7.Enabled = True
        Else
            btCal.Enabled = False

            Label33.Enabled = False
            ComboBoxEdit9.Enabled = False
            Label32.Enabled = False
            ComboBoxEdit7.Enabled = False

            Label35.Enabled = False
            TextEdit19.Enabled = False
        End If

        ' 整体洞口受力验算按照钢销或者螺栓计算，新加的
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
        ' setControl runs last, so in JG mode it hides the three extra fields shown above, even
        ' when index 3 or 4 is selected.
        setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)

        Dim strCau_Name As String
        Dim varTmp As String
        Dim nTmp As Integer
        Dim strCalculationChapter As String
        Dim strBookBody As String
        Dim strText As String

        strCau_Name = ""
        strCalculationChapter = ""
        varTmp = ""
        strText = ""
        ' Because of On Error Resume Next, a failing step does not stop the sequence unless Err is
        ' checked after it.
        ' Err.Description is shown when SaveDataToFile returns something other than True, and when
        ' the old result file cannot be deleted or the engine cannot be started.
        On Error Resume Next

        ' Each check shows its own message before returning False, so Calc exits without saving
        ' anything.
        If CheckData() = False Then
            Exit Sub
        End If

        If SlabCheckData() = False Then
            Exit Sub
        End If
        '检查立杆纵向和横向间距

        If ComboBoxEdit2.SelectedIndex = 0 Then

            ' Both values are scaled to hundredths and rounded before Mod, which avoids
            ' floating-point remainders. For example, 0.90 and 0.30 give 90 Mod 30 = 0 and pass,
            ' while 0.90 and 0.40 give 90 Mod 40 = 10 and are rejected.
            If Math.Round(c2dbl(ButtonEdit4.Text) * 100) Mod Math.Round(c2dbl(TextEdit2.Text) * 100) <> 0 Then
                MsgBox("立杆纵向间距应该为板底横向钢管间距的整数倍！", vbOKOnly, "提示")
                TextEdit2.Focus()
                Exit Sub
            End If

        End If

        ' Data is brought in line with the form before SaveDataToFile, so the engine reads the
        ' values currently on screen.
        Data.UpdateData(True, Me)

        If SaveDataToFile() = True Then
            ' Clearing Err means an error left over from an earlier step under Resume Next is not
            ' reported as a failure to delete the old file.
            Err.Clear()
            ' Deleting the old result first ensures that the Dir$ check after the engine runs only
            ' succeeds if this run wrote a new file.
            If Dir$(getCFGPath & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath & "CAL_XXXX.DAT")  '删除计算数据文件
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
                Exit Sub
            End If
            strCau_Name = app.path & "\JS.exe 04"
            ' Shell is called with Wait set to True, so it returns only after the engine has
            ' exited. The result file is checked after that.
            nTmp = Shell(strCau_Name, AppWinStyle.MinimizedFocus, True)
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
                Exit Sub
            End If

            ' Pauses 500 ms after the engine exits, before the result file is checked.
            Call System.Threading.Thread.Sleep(500)
            If Dir$(getCFGPath & "CAL_XXXX.DAT") <> "" Then  '生成计算结果或生成简图

                ' With calType 1 and gblnTable set, JG and Shanghai modes go through IsTableJSS
                ' and return. Other modes pass the project info and "10019" to ShowOut. Without
                ' gblnTable, or for any other calType, WriteBook builds the book from the bmp
                ' folder with 14 and this form.
                If calType = 1 Then
                    If gblnTable Then
                        If mblnJG = True Or mblnShangHai = True Then

                            IsTableJSS(calType)
                            Return

                        Else

                            strBookBody = GetProInfo()
                            varTmp = "10019"
                            ShowOut(strBookBody, varTmp, strCau_Name)
                        End If
                    Else
                        '得到计算书书体，只需调用此函数即可
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 14, Me)
                    End If
                Else
                    '批量处理时生成计算书
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 14, Me)
                End If

            End If
        Else
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        End If
    End Sub

    Private Function CheckData() As Boolean

        ' Val reads only a leading number, so empty or non-numeric text counts as 0 and fails the
        ' 0.001 minimum.
        CheckData = False

        If Val(TextEdit5.Text) < 0.001 Then
            MsgBox("面板计算长度应大于0!", vbOKOnly, "提示")
            TextEdit5.Focus()
            Exit Function

        Else
            CheckData = True

        End If

    End Function

    Private Function SlabCheckData() As Boolean
        ' Both checks always run. If both fail, two messages appear and focus ends on
        ' FLWidthRatio. For example, 1.5 days fails the first check, and a width of 6 with a
        ' length of 4 fails the second.
        SlabCheckData = True

        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False

        End If

        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False

        End If

    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim strTemp As String
        ' Data is synced and the project file is written through frmSupportBeam before the drawing
        ' program is started from the config folder at high priority. A False return from
        ' SuperShell shows the error message.
        Data.UpdateData(True, Me)
        frmSupportBeam.WriteProFile(1)
        strTemp = getCFGPath() & "pkpm3d.exe"

        If SuperShell(strTemp, getCFGPath(), -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) = False Then
            MsgBox("画图出错!!")
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick

        ' This button only shows a hint that the side of the timber against the formwork is the
        ' section width.
        MsgBox("木方贴在模板的边为截面宽度!", vbOKOnly, "提示")
    End Sub


    ''' <summary>
    ''' The picker is opened with "1060", and the returned value is divided by 1000 and shown to two
    ''' decimals, so "900" becomes "0.90". setControl shows this button only in WK mode.
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick

        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then
            ButtonEdit2.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Same picker and scaling as ButtonEdit2, writing into the longitudinal spacing that Calc
    ''' checks against TextEdit2.
    ''' </summary>
    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then
            ButtonEdit4.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Same scaling as ButtonEdit2, but the picker is opened with "1062".
    ''' </summary>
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

    Private Sub setControl()

        ' The order matters. First come the WK settings, then the JG or plain swap, then the
        ' code-dependent enabling, then the JG load default, and last the Shanghai overrides. When
        ' mblnWK is True and mblnJG is False, the swap branch is skipped, so those controls keep
        ' their previous state.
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


        'set jgj control
        Label3.Visible = False
        ' JG-only controls are hidden up front so they stay hidden unless mblnJG is True.
        ComboBoxEdit10.Visible = False

        Label39.Visible = False
        TextEdit22.Visible = False

        Label40.Visible = False
        TextEdit21.Visible = False

        Label36.Visible = False
        TextEdit20.Visible = False


        ' JG mode swaps each plain control for its JG counterpart. ComboBoxEdit9 becomes
        ' ComboBoxEdit10, ComboBoxEdit7 becomes TextEdit22, TextEdit19 becomes TextEdit21 and
        ' TextEdit11 becomes TextEdit20, each with its matching label.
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

            ' 整体洞口受力验算按照钢销或者螺栓计算，新加的
            Label52.Visible = False
            Label53.Visible = False
            Label54.Visible = False
            TextEdit32.Visible = False
            TextEdit33.Visible = False
            TextEdit34.Visible = False

        ElseIf Not mblnWK Then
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

        If ComboBoxEdit1.SelectedIndex = 1 Then
            Label20.Enabled = False
        End If

        ' The structural importance factor is used by codes 2 to 4 only, as in frmBeamGZ.
        If ComboBoxEdit1.SelectedIndex = 2 Or ComboBoxEdit1.SelectedIndex = 3 Or ComboBoxEdit1.SelectedIndex = 4 Then
            TextEdit23.Enabled = True
            Label37.Enabled = True
        Else
            TextEdit23.Enabled = False
            Label37.Enabled = False
        End If

        ' CheckEdit1 on Wind_JSJ1 is hidden on every call.
        With Wind_JSJ1
            .CheckEdit1.Visible = False

        End With

        ' In JG mode, each setControl call sets TextEdit17 back to 2.5, replacing any value typed
        ' earlier.
        If mblnJG Then
            Label33.Enabled = True
            TextEdit17.Enabled = True
            Label21.Text = "施工均布荷载标准值(kN/m2)"
            TextEdit17.Text = 2.5
        End If


        ' Relabels Label36 for the temperature difference and disables the JG inputs that do not
        ' apply. ButtonEdit6 is re-enabled here even if the code handler disabled it.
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

    Private Sub frmSupportBan_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Left = 0
        Me.Top = 0

        ' Positions the form at the top left and sets glngSign to 10 and m_nGuiFan to 0. The
        ' visible controls then depend on gPublicType: 9 shows RadioGroup1 and the code label
        ' instead of ComboBoxEdit5, 14 shows ComboBoxEdit5, and any other value hides both.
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

        If gCFGLoad_No Then
            SimpleButton1.Visible = False
        End If
        ' setControl runs after the gPublicType choices, so the mode flags decide the final
        ' visibility.
        setControl()
    End Sub

    Private Sub loadpic()
        Dim strPath As String
        strPath = app.path
        ' The separator follows the end of app.path. "C:\App\" becomes "C:\App\bmp\", while
        ' "C:\App" becomes "C:\App/bmp/".
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If


        ' Each layout has its own diagram, and layout 2 uses a separate picture in WK mode. With
        ' no layout selected, the current picture stays.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                SetPic(strPath & "SlabHigh1.bmp")
            Case 1
                SetPic(strPath & "SlabHgh5.bmp")
            Case 2
                If mblnWK Then

                    SetPic(strPath & "SlabWK1.bmp")
                Else
                    SetPic(strPath & "SlabHgh6.bmp")
                End If
        End Select


    End Sub

    Private Sub SetPic(ByVal strFile As String)
        Dim imgOld As Image = Me.PictureEdit1.Image
        ' Copying into a new Bitmap lets the loaded image be disposed at once, which releases the
        ' file that Image.FromFile holds. The old image is disposed only after the control has
        ' been given the new one.
        Using imgFile As Image = Image.FromFile(strFile)
            Me.PictureEdit1.Image = New Bitmap(imgFile)
        End Using
        If imgOld IsNot Nothing Then imgOld.Dispose()
    End Sub


    Private Sub setCombo1()

        ' Five codes are always listed, plus a sixth only in WK mode, so index 5 in the
        ' ComboBoxEdit1 handler can only be reached in WK mode. The default selection is index 3.
        With ComboBoxEdit1.Properties.Items
            .Clear()
            .Add("《扣件式钢管脚手架安全技术规范》")
            .Add("《建筑施工模板安全技术规范》")
            .Add("《混凝土结构工程施工规范》")
            .Add("《建筑施工脚手架安全技术统一标准》")
            .Add("《施工脚手架通用规范》GB55023-2022")
            If mblnWK Then
                .Add("《建筑施工碗扣式脚手架安全技术规范》")
            End If
            ComboBoxEdit1.SelectedIndex = 3 '修改国范默认
        End With
    End Sub

    Public Overrides Sub TuoLangMatter()
        ' An empty gstrReturnVal leaves the text unchanged and the popup open.
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Public Overrides Sub SecondBeamMatter()
        ' Same rule as TuoLangMatter, applied to the secondary beam popup.
        If gstrReturnVal <> "" Then
            PopupContainerEdit3.Text = gstrReturnVal
            PopupContainerEdit3.ClosePopup()
        End If
    End Sub


End Class
