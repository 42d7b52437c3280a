' Collects the input for a beam formwork check, writes it to a fixed-layout data file, runs an
' external calculation program and turns that program's result into a report. The two combo boxes
' drive ComboClick, which swaps the diagram and enables the controls that fit the chosen layout
' and support section. Calc needs its steps in this order: CheckData, then UpdateData(True) so
' Data holds the form's values, then SaveDataToFile, then the program run, then the report. The
' report step and the cleanup of the temporary files run only if CAL_XXXX.DAT exists after the
' run. m_fLiveL_XiShu is shared between RadioGroup1, which sets it to 1.4 or 1.3, and the popup,
' which reads it to preselect the radio group.
Partial Public Class frmBeamZZCalcu_SH
    Public m_fLiveL_XiShu As Double

    Private Sub frmBeamZZCalcu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngSign = 9
    End Sub

    ''' <summary>
    ''' Index 2 comes from a ComboBoxEdit1 change and Index 3 from a ComboBoxEdit2 change; any other
    ''' value falls through and changes nothing.
    ''' </summary>
    Private Sub ComboClick(ByVal Index As Integer)
        ' If a bitmap is missing, Image.FromFile throws, and execution resumes at the next
        ' statement, so the remaining control toggling still runs and PictureEdit1 keeps its
        ' previous image.
        On Error Resume Next
        Dim BasePath As String
        BasePath = app.path()
        ' An application path ending in a backslash gets "bmp\"; any other gets "/bmp/", so
        ' "C:\App" becomes "C:\App/bmp/".
        If Microsoft.VisualBasic.Right(BasePath, 1) = "\" Then
            BasePath = BasePath + "bmp\"
        Else
            BasePath = BasePath + "/bmp/"
        End If

        ' First the support-section inputs are disabled and Label9 and Label24 are enabled; each
        ' case below then overrides part of this starting state.
        If (Index = 2) Then
            Label9.Enabled = True
            Label24.Enabled = True
            Label17.Enabled = False
            Label20.Enabled = False
            Label19.Enabled = False
            TextEdit15.Enabled = False
            TextEdit16.Enabled = False
            TextEdit17.Enabled = False
            Select Case ComboBoxEdit1.SelectedIndex
                Case 0
                    PictureEdit1.Image = Image.FromFile(BasePath + "Beam_MB1.bmp")
                    Label14.Text = "穿梁螺栓的计算跨度(mm)"
                    Label15.Enabled = True
                    Label16.Enabled = True
                    SpinEdit1.Enabled = True
                    TextEdit14.Enabled = True
                    Label18.Enabled = False
                    ComboBoxEdit2.Enabled = False
                Case 1
                    PictureEdit1.Image = Image.FromFile(BasePath + "Beam_MB2.bmp")
                    Label14.Text = "穿梁螺栓的计算跨度(mm)"
                    ' Only layout 1 also greys out Label9 and Label24, on top of the starting
                    ' state.
                    Label9.Enabled = False
                    Label24.Enabled = False
                    Label15.Enabled = True
                    Label16.Enabled = True
                    SpinEdit1.Enabled = True
                    TextEdit14.Enabled = True
                    Label18.Enabled = False
                    ComboBoxEdit2.Enabled = False
                Case 2
                    PictureEdit1.Image = Image.FromFile(BasePath + "Beam_MB3.bmp")
                    ' Layout 2 is the only one that enables the support-section fields and
                    ' ComboBoxEdit2 while disabling the bolt inputs (SpinEdit1, TextEdit14);
                    ' Label14 switches to the bottom-form support span.
                    Label14.Text = "梁底模顶撑的计算跨度(mm)"
                    Label17.Enabled = True
                    Label20.Enabled = True
                    Label19.Enabled = True
                    TextEdit15.Enabled = True
                    TextEdit16.Enabled = True
                    TextEdit17.Enabled = True
                    Label15.Enabled = False
                    Label16.Enabled = False
                    SpinEdit1.Enabled = False
                    TextEdit14.Enabled = False
                    Label18.Enabled = True
                    ComboBoxEdit2.Enabled = True
                Case 3
                    PictureEdit1.Image = Image.FromFile(BasePath + "Beam_MB4.bmp")
                    Label14.Text = "穿梁螺栓的计算跨度(mm)"
                    Label15.Enabled = True
                    Label16.Enabled = True
                    SpinEdit1.Enabled = True
                    TextEdit14.Enabled = True
                    Label18.Enabled = False
                    ComboBoxEdit2.Enabled = False
            End Select
            ' Shape index 0 is a width-type section, so TextEdit16 is enabled only under layout 2.
            ' For example, layout 0 with shape 0 evaluates to False and leaves the field disabled.
            ' Any other shape index is a diameter, so the field stays off.
            If ComboBoxEdit2.SelectedIndex = 0 Then
                Label20.Enabled = (ComboBoxEdit1.SelectedIndex = 2)
                TextEdit16.Enabled = (ComboBoxEdit1.SelectedIndex = 2)
                Label17.Text = "梁模板顶撑的截面宽度(mm)"
            Else
                Label20.Enabled = False
                TextEdit16.Enabled = False
                Label17.Text = "梁模板顶撑的截面直径(mm)"
            End If
        ElseIf (Index = 3) Then
            ' Unlike the Index 2 path, this branch enables TextEdit16 for shape 0 without looking
            ' at ComboBoxEdit1.
            If ComboBoxEdit2.SelectedIndex = 0 Then
                Label20.Enabled = True
                TextEdit16.Enabled = True
                Label17.Text = "梁模板顶撑的截面宽度(mm)"
            Else
                Label20.Enabled = False
                TextEdit16.Enabled = False
                Label17.Text = "梁模板顶撑的截面直径(mm)"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Layout 2 is the only layout with a check. The two texts are compared as strings, so "600"
    ''' and "600.0" count as different. On a mismatch the user is told, focus moves to TextEdit13
    ''' and False is returned, which makes Calc stop before anything is written.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = False

        If ComboBoxEdit1.SelectedIndex = 2 Then
            If TextEdit11.Text <> TextEdit13.Text Then
                MsgBox("[梁底模顶撑的计算跨度]必须等于[梁底模板木方的间距]!", , "提示")
                TextEdit13.Focus()
                Exit Function
            End If
        End If

        Return True
    End Function

    Private Sub ButtonEdit2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        ' The shared return value is cleared first, so a dialog that closes without choosing
        ' leaves ButtonEdit2 unchanged instead of taking a stale value. SaveDataToFile later reads
        ' the text with Val.
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1024", True)
        If gstrReturnVal <> "" Then
            ButtonEdit2.Text = gstrReturnVal
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' The same UpdateData(True) call Calc makes before reading Data is made here, so the
        ' pressure dialog sees the current form values; the False call after the dialog closes
        ' runs the reverse direction.
        Data.UpdateData(True, Me)
        Call frmConcreteYLCal_SH.ShowMe()
        Data.UpdateData(False, Me)
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ComboClick(2)
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ComboClick(3)
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()
    End Sub

    ''' <summary>
    ''' calType 1 with gblnTable set produces the report through ShowOut with the project name;
    ''' every other combination uses gclsOutPut.WriteBook.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strErr As String = ""
        Dim strReTempFile As String, strPROJECTNAME As String

        If Me.CheckData = False Then
            Exit Sub
        End If

        Data.UpdateData(True, Me)
        If SaveDataToFile() = False Then
            Exit Sub
        End If
        ' Any result file left over is removed before the run, so a CAL_XXXX.DAT found afterwards
        ' must have been produced by this run.
        If Dir(getCFGPath + "CAL_XXXX.DAT") <> "" Then
            Kill(getCFGPath + "CAL_XXXX.DAT")
        End If
        ' The program path is built from app.path with "02" passed as its single argument.
        strReTempFile = app.path + "\JS.exe 02"
        ' Shell waits for the engine to finish before the result file is checked. If CAL_XXXX.DAT
        ' is not there by then, the method returns with no message and the input files stay on
        ' disk.
        Shell(strReTempFile, AppWinStyle.MinimizedFocus, True)
        ' There is a further half-second pause after the program exits before the result file is
        ' checked.
        System.Threading.Thread.Sleep(500)
        If Dir(getCFGPath + "CAL_XXXX.DAT") <> "" Then
            If calType = 1 Then
                If gblnTable = True Then
                    strPROJECTNAME = GetProInfo()
                    strReTempFile = "10017"
                    Call ShowOut(strPROJECTNAME, strReTempFile, strErr)
                Else
                    gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 12, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 12, Me, "")
            End If
            ' These two files are deleted without a Dir check because both exist at this point;
            ' Kill raises an error on a missing file, so the optional XXX1/XXX2 outputs are each
            ' checked first.
            Kill(getCFGPath + "CAL_TBeam.dat")
            Kill(getCFGPath + "CAL_XXXX.DAT")
            If Dir(getCFGPath + "CAL_XXX1.DAT") <> "" Then
                Kill(getCFGPath + "CAL_XXX1.DAT")
            End If
            If Dir(getCFGPath + "CAL_XXX1.WMF") <> "" Then
                Kill(getCFGPath + "CAL_XXX1.WMF")
            End If
            If Dir(getCFGPath + "CAL_XXX2.DAT") <> "" Then
                Kill(getCFGPath + "CAL_XXX2.DAT")
            End If
            If Dir(getCFGPath + "CAL_XXX2.WMF") <> "" Then
                Kill(getCFGPath + "CAL_XXX2.WMF")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one value per line to CAL_TBeam.DAT, each padded to 15 characters with '#'. A value's
    ''' meaning comes only from its line position, so adding, dropping or reordering a line shifts
    ''' every later value. On failure the method returns False and Calc stops.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo lcErr
        Dim sCalPath As String
        Dim ll_fh As Integer

        sCalPath = getCFGPath()
        ' With no configuration path the method returns before any file is opened.
        If sCalPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return (False)
        End If

        ' The result is set to True before writing begins; the error handler is the only path that
        ' turns it back to False.
        SaveDataToFile = True
        ' ll_fh stays 0 until FreeFile assigns a number, which lets the handler tell whether a
        ' file was opened.
        ll_fh = FreeFile()
        FileOpen(ll_fh, sCalPath & "CAL_TBeam.DAT", OpenMode.Output, OpenAccess.Default)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁截面宽度")), 15, "#", True))                          '梁截面宽度
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁截面高度")), 15, "#", True))                          '梁截面高度
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁计算长度")), 15, "#", True))                          '梁计算长度

        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁新浇混凝土")), 15, "#", True))                        '梁新浇混凝土侧压力标准值	(kN/m2)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁倾倒混凝土")), 15, "#", True))                        '梁倾倒混凝土侧压力标准值	(kN/m2)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁龙骨材料")), 15, "#", True))                            '梁龙骨材料
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁模板顶撑的截面形式")), 15, "#", True))                '梁模板顶撑的截面形式
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁龙骨截面宽度")), 15, "#", True))                      '梁龙骨截面宽度	(mm)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁龙骨截面高度")), 15, "#", True))                      '梁龙骨截面高度	(mm)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁龙骨截面壁厚")), 15, "#", True))                      '梁龙骨截面壁厚	(mm)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁龙骨截面直径")), 15, "#", True))                      '梁龙骨截面直径	(mm)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁龙骨截面惯性矩")), 15, "#", True))                    '梁龙骨截面惯性矩	(cm^4)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁龙骨截面抵抗矩")), 15, "#", True))                    '梁龙骨截面抵抗矩	(mm^4)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁支撑楞根数")), 15, "#", True))                        '梁支撑楞根数
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁箍的间距")), 15, "#", True))                          '梁箍的间距	(mm)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁模板自重")), 15, "#", True))                          '梁模板自重	(kN/m2)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁混凝土自重")), 15, "#", True))                        '梁混凝土自重	(kN/m3)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁钢筋自重")), 15, "#", True))                          '梁钢筋自重	(kN/m3)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁施工荷载")), 15, "#", True))                          '梁施工荷载	(kN/m2)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁底模面板的计算距离")), 15, "#", True))                '梁底模面板的计算距离
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁侧龙骨的计算跨度")), 15, "#", True))                    '梁侧龙骨的计算跨度
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁穿墙螺栓的直径")), 15, "#", True))                    '梁穿墙螺栓的直径
        ' A constant "0" entry fills this slot in place of a data value.
        PrintLine(ll_fh, "0##############")
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁底侧模面板厚度")), 15, "#", True))                    '梁底侧模面板厚度	(mm)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁面板的弹性模量")), 15, "#", True))                    '梁面板的弹性模量	(N/mm2)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁面板抗弯强度值")), 15, "#", True))                    '梁面板抗弯强度值	(N/mm2)
        ' When Data has no entry for the pressure-position height (FindValue returns -1), seven
        ' literal values are written instead. Both branches write exactly seven lines, so the
        ' positions of the later lines stay the same. The literals are already padded to 15
        ' characters, like the formatStr output.
        If Data.FindValue("梁侧压力计算位置到顶面的高度") <> -1 Then
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("混凝土的重力密度")), 15, "#", True))                    '混凝土的重力密度	(kN/m3)
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("混凝土的初凝时间")), 15, "#", True))                    '混凝土的初凝时间	(h)
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("混凝土的入模温度")), 15, "#", True))                    '混凝土的入模温度	(℃)
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("混凝土的浇筑速度")), 15, "#", True))                    '混凝土的浇筑速度	(m/h)
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁侧压力计算位置到顶面的高度")), 15, "#", True))        '梁侧压力计算位置到顶面的高度
            PrintLine(ll_fh, "1.00###########")
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("混凝土坍落度影响修正系数")), 15, "#", True))            '混凝土坍落度影响修正系数
        Else
            PrintLine(ll_fh, "24.00##########")
            PrintLine(ll_fh, "0.00###########")
            PrintLine(ll_fh, "20.0###########")
            PrintLine(ll_fh, "2.50###########")
            PrintLine(ll_fh, "1.20###########")
            PrintLine(ll_fh, "1.00###########")
            PrintLine(ll_fh, "0.85###########")
        End If


        ' Same pattern: eight lines from Data when the support-type entry exists, otherwise eight
        ' padded literals in the same slots.
        If Data.FindValue("梁钢管支撑型式") <> -1 Then
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁钢管支撑型式")), 15, "#", True))
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁抗压强度设计值")), 15, "#", True))
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁插销孔管壁承压强度设计值")), 15, "#", True))
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁插销抗剪强度设计值")), 15, "#", True))
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁最大使用长度")), 15, "#", True))
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁最大偏心距")), 15, "#", True))
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁插销孔直径")), 15, "#", True))
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁插销直径")), 15, "#", True))
        Else
            PrintLine(ll_fh, "0##############")
            PrintLine(ll_fh, "215.00#########")
            PrintLine(ll_fh, "320.00#########")
            PrintLine(ll_fh, "125.00#########")
            PrintLine(ll_fh, "3062.00########")
            PrintLine(ll_fh, "25.00##########")
            PrintLine(ll_fh, "15.00##########")
            PrintLine(ll_fh, "12.00##########")
        End If
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("穿梁螺栓的排数")), 15, "#", True))                      '穿梁螺栓的排数
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁底模板龙骨形式")), 15, "#", True))                    '梁底模板龙骨形式
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁侧模板木方的间距")), 15, "#", True))                   '梁侧模板木方的间距	(mm)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁侧模面板厚度")), 15, "#", True))                       '梁侧模面板厚度	(mm)
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁侧面板的弹性模量")), 15, "#", True))                   '梁侧面板的弹性模量
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁侧面板抗弯强度值")), 15, "#", True))                   '梁侧面板抗弯强度值
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁模板顶撑的截面宽度")), 15, "#", True))                 '梁模板顶撑的截面宽度
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁模板顶撑的截面高度")), 15, "#", True))                  '梁模板顶撑的截面高度
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("梁模板顶撑的计算长度")), 15, "#", True))                  '梁模板顶撑的计算长度	(mm)
        ' Seven material lines from Data, or seven literal lines in the same positions when the
        ' panel-thickness entry is missing.
        If Data.FindValue("材料选择面板的厚度") <> -1 Then
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("材料选择面板的厚度")), 15, "#", True))                  '材料选择面板的厚度	(mm)
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("材料选择面板剪切强度设计值")), 15, "#", True))          '材料选择面板剪切强度设计值
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("材料选择面板抗弯强度设计值")), 15, "#", True))          '材料选择面板抗弯强度设计值
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("材料选择面板的弹性模量")), 15, "#", True))              '材料选择面板的弹性模量	(N/mm2)
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("材料选择木方抗剪强度设计值")), 15, "#", True))          '材料选择木方抗剪强度设计值
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("材料选择木方抗弯强度设计值")), 15, "#", True))        '材料选择木方抗弯强度设计值
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("材料选择木方的弹性模量")), 15, "#", True))              '材料选择木方的弹性模量	(N/mm2)
        Else
            PrintLine(ll_fh, "15.00##########")
            PrintLine(ll_fh, "1.40###########")
            PrintLine(ll_fh, "17.0###########")
            PrintLine(ll_fh, "9000###########")
            PrintLine(ll_fh, "1.70###########")
            PrintLine(ll_fh, "17.0###########")
            PrintLine(ll_fh, "9000###########")
        End If
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("柱模板面板计算方式")), 15, "#", True))              '柱模板面板计算方式
        ' The factor line depends on the number in ButtonEdit2. For "3", or an empty or
        ' non-numeric text (Val gives 0), the fixed "1.40" is written; for "5" the stored factor
        ' is written.
        If Val(ButtonEdit2.Text) <= 4 Then
            PrintLine(ll_fh, "1.40###########") '柱模板面板活荷载分项系数
        Else
            PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("柱模板面板活荷载分项系数")), 15, "#", True))   '柱模板面板活荷载分项系数
        End If
        PrintLine(ll_fh, formatStr(Data.getdata(Data.FindValue("结构重要性系数")), 15, "#", True))                       '结构重要性系数
        ' The importance factor is also kept in the global gfImp_XiShu as a Double, converted from
        ' the same Data entry just written.
        gfImp_XiShu = c2dbl(Data.getdata(Data.FindValue("结构重要性系数")))
        ' The file is closed here, so it is complete and flushed before Calc starts the external
        ' program.
        FileClose(ll_fh)
        Exit Function
lcErr:
        ' Any runtime error while writing closes the file if it was opened and shows the message.
        ' Lines written before the error stay in the file, but Calc does not run the program
        ' because False is returned.
        If ll_fh <> 0 Then FileClose(ll_fh)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        Return (False)
    End Function

    Private Sub PopupContainerEdit1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit1.Popup
        ' The handler is detached while the radio group is preselected. Otherwise setting
        ' SelectedIndex would fire RadioGroup1_SelectedIndexChanged, which rewrites the factor and
        ' closes the popup as soon as it opens.
        RemoveHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
        ' Only an exact 1.4 selects the first option; any other value, including the initial 0,
        ' selects the second.
        If m_fLiveL_XiShu = 1.4 Then
            RadioGroup1.SelectedIndex = 0
        Else
            RadioGroup1.SelectedIndex = 1
        End If
        AddHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ' Index 0 stores 1.4 and any other index stores 1.3; the popup is then closed because the
        ' choice is complete.
        If RadioGroup1.SelectedIndex = 0 Then
            m_fLiveL_XiShu = 1.4
        Else
            m_fLiveL_XiShu = 1.3
        End If

        PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ' Closes the popup on any selection.
        PopupContainerEdit2.ClosePopup()
    End Sub
End Class
