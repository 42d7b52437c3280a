' Collects input for a slab formwork support check under either the SH/T 3608 rules or the
' Zhejiang DB33/1035 rules, runs an external calculator and writes its report. ShowMe picks the
' rule set before the form is shown, and Load reads that choice to decide which inputs appear. The
' layout and wind-rule combo handlers switch inputs on and off, then call setControl and loadpic
' to refresh the remaining controls and the diagram. Calc saves the form, runs JS.exe and writes
' the report only if the result file appears. The button handlers and TuoLangMatter take dialog
' results from the shared gstrReturnVal.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmSuportTemplate_SH
    Inherits BaseForm
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Wind_JSJ1 As Wind_JSJ
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FrmMuFangParam1 As frmMuFangParam
    Public WithEvents FrmTopMatterSel1 As frmTopMatterSel
    Public WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Label21 As System.Windows.Forms.Label

    ''' <summary>
    ''' mblnSH must be set before Me.Show, because the Load handler fired by the first Show reads it
    ''' to choose which controls to show. A value of 1 selects module sign 9; any other value
    ''' selects 2.
    ''' </summary>
    Sub ShowMe(Optional ByVal blnSH As Integer = 0)
        mblnSH = blnSH
        If mblnSH = 1 Then
            glngModSign = 9                                                     '国标—现浇板模板支架
            Label2.Text = "依据《石油化工设备混凝土基础工程施工技术规程》SH/T 3608-2011"
        Else
            glngModSign = 2                                                     '省标—现浇板模板支架
            Label2.Text = "依据浙江省工程建设标准《建筑施工扣件式钢管模板支架技术规程》DB33/1035-2018"
        End If
        setCombo1()
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Sub

    ''' <summary>
    ''' Each layout index enables the inputs that layout needs. setControl runs afterwards, so its
    ''' settings win where both touch a control; for example, Label4 ends up enabled for every
    ''' index.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0                               '木方置于钢管上
                Label9.Text = "次龙骨木方间隔距离(mm)"
                Label7.Enabled = True
                ButtonEdit1.Enabled = True
                Label8.Enabled = True
                TextEdit3.Enabled = True
                Label1.Enabled = True
                TextEdit4.Enabled = True

                Label6.Enabled = False
                PopupContainerEdit1.Enabled = False
                Label4.Enabled = True
                TextEdit2.Enabled = True
            Case 1        '钢管横放
                Label9.Text = "板底纵向钢管的间距距离(mm)"
                Label7.Enabled = False
                ButtonEdit1.Enabled = False
                Label8.Enabled = False
                TextEdit3.Enabled = False
                Label1.Enabled = True
                TextEdit4.Enabled = True

                Label6.Enabled = False
                PopupContainerEdit1.Enabled = False
                Label4.Enabled = False
                TextEdit2.Enabled = False
            Case 2                      '钢管横放 次龙骨方置于钢管上
                Label9.Text = "次龙骨木方间隔距离(mm)"
                Label7.Enabled = True
                ButtonEdit1.Enabled = True
                Label8.Enabled = True
                TextEdit3.Enabled = True
                Label1.Enabled = True
                TextEdit4.Enabled = True

                Label6.Enabled = True
                PopupContainerEdit1.Enabled = True
                Label4.Enabled = False
                TextEdit2.Enabled = False
        End Select
        setControl()

        loadpic()
    End Sub
    ''' <summary>
    ''' Only index 1 asks for the temperature difference. The default is the stored value, or "2"
    ''' when none is stored. InputBox returns "" on Cancel, so cancelling keeps the stored value.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        Dim nRet As Integer
        Dim strValue As String
        If ComboBoxEdit5.SelectedIndex = 1 Then
            nRet = FindValue("钢管的计算温差", "")
            If nRet <> -1 Then strValue = getdata(nRet) Else strValue = "2"
            strValue = InputBox("钢管的计算温差△t(℃)", "上海规范", strValue)
            If strValue <> "" Then
                SetValue("钢管的计算温差", strValue, "")
            End If
        End If
        setControl()

    End Sub


    ''' <summary>
    ''' calType 1 asks for the calculation book. Other values still write the report through
    ''' WriteBook with the same template code.
    ''' </summary>
    Overrides Sub Calc(calType As Integer)
        Dim str = ""

        ' Because errors are ignored, execution continues after a failed step, and only a failed
        ' SaveDataToFile reports Err.Description.
        On Error Resume Next
        If CheckData() = False Then Exit Sub

        ' Works in hundredths to avoid remainders from fractions. For example, 0.90 and 0.30 give
        ' 90 Mod 30 = 0, which is accepted; 0.90 and 0.40 give 10, which is rejected.
        If Me.ComboBoxEdit2.SelectedIndex = 0 Then
            If Math.Round(c2dbl(Me.ButtonEdit4.Text) * 100) Mod Math.Round(c2dbl(Me.TextEdit2.Text) * 100) <> 0 Then
                MsgBox("立杆纵向间距应该为板底横向钢管间距的整数倍！", MsgBoxStyle.OkOnly, "提示")
                Me.TextEdit2.Focus()
                Exit Sub
            End If
        End If

        '保存默认文件
        UpdateData(True, Me)
        If Me.SaveDataToFile = True Then            '增加保存文件信息
            ' Removing the old result first means that a CAL_XXXX.DAT found afterwards was written
            ' by this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim strFile As String
            ' The argument 04 is passed to the calculator on its command line.
            strFile = app.path & "\JS.exe 04"
            ' Shell waits for the calculator to finish. If the result file is not
            ' there by then, no report is written and no files are deleted.
            Shell(strFile, AppWinStyle.MinimizedFocus, True)
            ' Waits briefly after the process exits before checking whether the result file
            ' exists.
            Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then     '输出计算书
                    ' When gblnTable is set, the report goes through ShowOut with code "10019";
                    ' otherwise it goes through WriteBook.
                    If gblnTable Then
                        ShowOut(GetProInfo, "10019", str)
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 14, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 14, Me, "")
                End If

                ' Both data files are removed only after a report has been produced from them.
                Kill(getCFGPath() & "CAL_TTemplate.DAT")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        Else
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        End If
    End Sub
    Private Function CheckData() As Boolean
        Dim ret As Boolean
        ret = False
        ret = True


        CheckData = ret

    End Function

    ''' <summary>
    ''' Writes the project file from the current form values, then starts the drawing program in the
    ''' config folder with high priority. A False return from SuperShell gives an error message.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim strCMD As String
        Dim ret As Boolean

        UpdateData(True, Me)
        frmSupportBeam.WriteProFile(1)

        strCMD = getCFGPath() & "pkpm3d.exe"
        ret = SuperShell(strCMD, getCFGPath(), -1, ModShell.enSW.SW_NORMAL, ModShell.enPriority_Class.HIGH_PRIORITY_CLASS)
        If ret = False Then
            MsgBox("画图出错!!")
        Else
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        MsgBox("木方贴在模板的边为截面宽度!", MsgBoxStyle.OkOnly, "提示")
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared first, so a dialog closed without a choice leaves the text
    ''' unchanged. The returned value is divided by 1000 and shown to two decimals; for example,
    ''' "900" becomes "0.90".
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then ButtonEdit2.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
    End Sub
    Private Sub ButtonEdit4_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then ButtonEdit4.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
    End Sub

    ''' <summary>
    ''' Same pattern as ButtonEdit2, but uses parameter code "1062".
    ''' </summary>
    Private Sub ButtonEdit5_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1062", True)
        If gstrReturnVal <> "" Then ButtonEdit5.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")

    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()
    End Sub

    ''' <summary>
    ''' Resets the shared control states after any layout or rule change. Only ComboBoxEdit1 index 1
    ''' enables the Label5/TextEdit5 input.
    ''' </summary>
    Private Sub setControl()

        Label19.Visible = False

        ComboBoxEdit2.Visible = True
        SimpleButton1.Visible = True
        Label4.Enabled = True
        TextEdit11.Enabled = True

        ' The first button of each of these three editors is hidden, so their values are typed
        ' rather than picked.
        ButtonEdit2.Properties.Buttons(0).Visible = False
        ButtonEdit4.Properties.Buttons(0).Visible = False
        ButtonEdit5.Properties.Buttons(0).Visible = False

        If ComboBoxEdit1.SelectedIndex = 1 Then
            Label20.Enabled = False
        Else
        End If

        If ComboBoxEdit1.SelectedIndex = 1 Then
            Label5.Enabled = True
            TextEdit5.Enabled = True
        Else
            Label5.Enabled = False
            TextEdit5.Enabled = False
        End If
        Wind_JSJ1.CheckEdit1.Visible = False
    End Sub

    ''' <summary>
    ''' Places the form at the top-left of the MDI parent and rebuilds the rule list. It then
    ''' chooses which wind-load inputs appear, based on mblnSH as set by ShowMe.
    ''' </summary>
    Private Sub frmSupportBan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = 0
        Me.Top = 0

        glngSign = 10
        m_nGuiFan = 0

        loadpic()
        setCombo1()

        '启用底部提示
        Label2.Visible = True

        If mblnSH = 0 Then
            ' Setting SelectedIndex raises the ComboBoxEdit5 handler. Indices 2 and 0 skip its
            ' prompt, so loading the form never opens the input box.
            Me.ComboBoxEdit5.SelectedIndex = 2         '20110309changed 使之选择50年一遇，不再可选
            RadioGroup1.Visible = True
            ComboBoxEdit5.Visible = False
            Label24.Visible = False
            ComboBoxEdit1.Visible = False
        Else


            ' With the SH rules, ComboBoxEdit5 and its label stay visible only when the form is
            ' opened with gPublicType 14.
            If MdiMain.gPublicType = 14 Then     '审图连接过来
                ComboBoxEdit5.SelectedIndex = 0
                RadioGroup1.Visible = False
                Label24.Visible = True

            Else

                ComboBoxEdit5.SelectedIndex = 0
                RadioGroup1.Visible = False
                ComboBoxEdit5.Visible = False
                Label24.Visible = False
            End If

        End If

        ' gCFGLoad_No hides the drawing button. setControl then runs last, but in this file it
        ' sets SimpleButton1 visible.
        If MdiMain.gCFGLoad_No = True Then Me.SimpleButton1.Visible = False
        setControl()

    End Sub

    ''' <summary>
    ''' Builds the bmp folder path with exactly one separator, whether or not app.path ends in a
    ''' backslash.
    ''' </summary>
    Private Sub loadpic()
        Dim strFile As String
        strFile = app.path

        If Strings.Right(strFile, 1) = "\" Then
            strFile = strFile & "bmp\"
        Else
            strFile = strFile & "\bmp\"
        End If

        Dim oldImg As Image = PictureEdit1.Image
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0 '木方置于钢管上
                PictureEdit1.Image = Image.FromFile(strFile & "SlabHigh1_ZJ.bmp")
            Case 1 '钢管横放
                PictureEdit1.Image = Image.FromFile(strFile & "SlabHgh5_ZJ.bmp")
            Case 2 '钢管横放 次龙骨木方置于钢管上
                ' mblnWK selects a separate diagram for layout 2 only.
                If mblnWK = True Then
                    PictureEdit1.Image = Image.FromFile(strFile & "SlabWK1.bmp")
                Else
                    PictureEdit1.Image = Image.FromFile(strFile & "SlabHgh6_ZJ.bmp")
                End If


        End Select
        ' Image.FromFile keeps its file open until the image is disposed, so the replaced image is
        ' released here. It is disposed only when it differs from the new one.
        If oldImg IsNot Nothing AndAlso oldImg IsNot PictureEdit1.Image Then oldImg.Dispose()
    End Sub

    ''' <summary>
    ''' The list is cleared before refilling, so repeated calls from ShowMe and Load do not
    ''' duplicate items. The third rule appears only when mblnWK is set.
    ''' </summary>
    Private Sub setCombo1()

        With ComboBoxEdit1.Properties.Items
            .Clear()
            .Add("《扣件式钢管脚手架安全技术规范》")
            .Add("《建筑施工模板安全技术规范》")
            If mblnWK Then
                .Add("《建筑施工碗扣式脚手架安全技术规范》")
            End If

            ComboBoxEdit1.SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Called after a material is picked. A non-empty gstrReturnVal fills the popup editor and
    ''' closes it; an empty value leaves both untouched.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub
End Class
