' Drives a slab formwork-support calculation that can follow either of two standards. ShowMe picks
' the standard through mblnSH, and Activated then shows or hides controls to match. The combo
' handlers switch which inputs are enabled and which diagram is shown. Calc checks the inputs
' against the standard's limits and saves the data. It then runs JS.exe and waits for it to exit,
' turns the result file into a report, and deletes the work files. Picker dialogs pass their
' choice back through gstrReturnVal, which each handler clears before opening the dialog.
Partial Public Class frmSupportBan_SH
    Inherits SGJSnet.BaseForm

    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents FrmMuFangParam1 As SGJSnet.frmMuFangParam
    Public WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FrmTopMatterSel1 As SGJSnet.frmTopMatterSel
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' False until the first Activated event has finished. While false, Activated applies a default
    ''' to ComboBoxEdit5, so later re-activations keep the user's choice. ShowMe clears it again.
    ''' </summary>
    Private mblnActivated As Boolean

    ''' <summary>
    ''' A blnSH of 1 selects the SH standard with module sign 9, and any other value selects module
    ''' sign 2. The combo is filled before Show, and Show raises Load and then Activated.
    ''' </summary>
    Public Sub ShowMe(Optional ByVal blnSH As Integer = 0)
        mblnSH = blnSH
        mblnActivated = False

        If mblnSH = 1 Then
            glngModSign = 9
            Label2.Text = "依据《石油化工设备混凝土基础工程施工技术规程》SH/T 3608-2011"
        Else
            glngModSign = 2
            Label2.Text = "依据浙江省工程建设标准《建筑施工扣件式钢管模板支架技术规程》DB33/1035-2018"

        End If

        setCombo1()
        Me.MdiParent = MdiMain.frmM
        Me.Show()

    End Sub
    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        Label29.Enabled = CheckEdit1.Checked
        Label30.Enabled = CheckEdit1.Checked
        Label32.Enabled = CheckEdit1.Checked
        ButtonEdit3.Enabled = CheckEdit1.Checked
        TextEdit1.Enabled = CheckEdit1.Checked
        PopupContainerEdit3.Enabled = CheckEdit1.Checked

    End Sub
    ''' <summary>
    ''' Index 1 switches the spacing label to steel-pipe wording and disables the joist inputs.
    ''' TextEdit2 is enabled only for index 0, the only layout that Calc checks for an integer
    ''' multiple. PopupContainerEdit1 is enabled only for index 2. The shared control states and the
    ''' diagram are refreshed afterwards.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                Label9.Text = "次龙骨木方间隔距离(mm)"
                Label7.Enabled = True
                ButtonEdit1.Enabled = True
                Label8.Enabled = True
                ButtonEdit7.Enabled = True
                Label1.Enabled = True
                TextEdit4.Enabled = True
                Label6.Enabled = False
                PopupContainerEdit1.Enabled = False
                Label4.Enabled = True
                TextEdit2.Enabled = True

            Case 1
                Label9.Text = "板底纵向钢管的间距距离(mm)"
                Label7.Enabled = False
                ButtonEdit1.Enabled = False
                Label8.Enabled = False
                ButtonEdit7.Enabled = False
                Label1.Enabled = True
                TextEdit4.Enabled = True
                Label6.Enabled = False
                PopupContainerEdit1.Enabled = False
                Label4.Enabled = False
                TextEdit2.Enabled = False
            Case 2
                Label9.Text = "次龙骨木方间隔距离(mm)"
                Label7.Enabled = True
                ButtonEdit1.Enabled = True
                Label8.Enabled = True
                ButtonEdit7.Enabled = True
                Label1.Enabled = True
                TextEdit4.Enabled = True
                Label6.Enabled = True
                PopupContainerEdit1.Enabled = True
                Label4.Enabled = False
                TextEdit2.Enabled = False

        End Select

        Call setControl()
        Call loadpic()

    End Sub
    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        Dim l As Integer, strTmp As String

        ' mblnShow is set in Activated, so selection changes made before the form is shown do not
        ' open the prompt.
        If Not mblnShow Then Exit Sub

        ' Index 1 asks for the temperature difference. The prompt is prefilled with the stored
        ' value when FindValue finds one (it returns -1 otherwise), or with 2. An empty answer, as
        ' on Cancel, leaves the stored value unchanged.
        If ComboBoxEdit5.SelectedIndex = 1 Then

            l = CInt(Data.FindValue("钢管的计算温差", ""))
            If l <> -1 Then
                strTmp = Data.getdata(l)
            Else
                strTmp = "2"
            End If

            strTmp = InputBox("钢管的计算温差△t(℃)", "上海规范", strTmp)

            If strTmp <> "" Then
                Data.SetValue("钢管的计算温差", strTmp, "")
            End If
        End If

        Call setControl()
    End Sub
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strRes As String
        Dim strCmd, strErr As String
        ' With Resume Next, a statement that fails, such as CDbl on empty text, is skipped and
        ' execution continues with the next one.
        On Error Resume Next
        strErr = ""
        strRes = ""
        If mblnSH = 0 Then
            ' Indices 5, 6 and anything above 7 add the wall-thickness warning. Index 7 is exempt.
            If ComboBoxEdit3.SelectedIndex > 4 And ComboBoxEdit3.SelectedIndex <> 7 Then
                strErr = "规范3.1.2规定钢管壁厚不得小于3.0mm" & vbCr
            End If

            ' Spacings are in metres: 1.5 exceeds 1.2 and adds a line. Warnings build up into one
            ' message, and answering No stops the calculation.
            If CDbl(ButtonEdit2.Text) > 1.2 Then
                strErr = strErr & "规范6.1.5规定立杆的横向间距不应该大于1.2m" & vbCr
            End If

            If CDbl(ButtonEdit4.Text) > 1.2 Then
                strErr = strErr & "规范6.1.5规定立杆的纵向间距不应该大于1.2m" & vbCr
            End If

            If CDbl(ButtonEdit5.Text) > 1.8 Then
                strErr = strErr & "规范6.1.6规定歩距不应该大于1.8m" & vbCr
            End If

            If strErr <> "" Then
                strErr = strErr & "      是否继续计算?"
                If MsgBox(strErr, MsgBoxStyle.YesNo, "提示") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        If ComboBoxEdit2.SelectedIndex = 0 Then
            ' Both values are scaled by 100 before Mod. For example, 1.2 and 0.4 give 120 Mod 40 =
            ' 0 and pass, while 1.2 and 0.5 give 120 Mod 50 = 20, so a message is shown and focus
            ' moves to TextEdit2.
            If c2dbl(ButtonEdit4.Text) * 100 Mod (c2dbl(TextEdit2.Text) * 100) <> 0 Then
                MsgBox("立杆纵向间距应该为板底横向钢管间距的整数倍！", , "提示")
                TextEdit2.Focus()
                Exit Sub
            End If
        End If

        ' Copies the control values into Data so that SaveDataToFile writes the current inputs.
        Call Data.UpdateData(True, Me)
        If SaveDataToFile() Then
            ' Deletes any old result first, so a result file found after the run can only come
            ' from this run.
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() + "CAL_XXXX.DAT")
            End If
            '运行计算
            strCmd = app.path + "\JS.exe " & "05"
            ' Shell waits for JS.exe to exit; results are read only if the file exists
            ' after that and the fixed 500 ms pause.
            Shell(strCmd, AppWinStyle.NormalFocus, True)
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
                ' Only calType 1 with gblnTable set builds the table output under code 20027.
                ' Every other case writes the book report.
                If calType = 1 Then
                    If gblnTable Then
                        Call ShowOut(GetProInfo(), "20027", strRes)
                    Else
                        gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 15, Me)
                    End If

                Else
                    gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 15, Me)

                End If
                ' Both work files are removed after output, so the next run starts without them.
                Kill(getCFGPath() + "CAL_TBAN.DAT")
                Kill(getCFGPath() + "CAL_XXXX.DAT")

            End If
        Else
            MsgBox(Err().Description, MsgBoxStyle.Exclamation, "错误")
        End If
    End Sub

    ''' <summary>
    ''' Writes the project file through frmSupportBeam, then launches the drawing executable from
    ''' the configuration folder at high priority. A False return from SuperShell shows an error.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim strTmp As String
        Call Data.UpdateData(True, Me)
        Call frmSupportBeam.WriteProFile(0)
        strTmp = getCFGPath() + "pkpm3d.exe"
        If SuperShell(strTmp, getCFGPath, -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) = False Then
            MsgBox("画图出错!!")
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        MsgBox("木方贴在模板的边为截面宽度!", , "提示")
    End Sub

    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        ' Cleared before the modal dialog opens, so a value that is still empty afterwards means
        ' nothing was chosen and the text is kept.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)

        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub
    Private Sub ButtonEdit2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)

        If gstrReturnVal <> "" Then
            ' The dialog returns millimetres, which are shown in metres: 900 becomes "0.90".
            ButtonEdit2.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    Private Sub ButtonEdit4_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then
            ButtonEdit4.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    Private Sub ButtonEdit5_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        gstrReturnVal = ""
        ' Uses parameter code 1062 for the step height, where the two spacing buttons use 1060.
        frmParamShow.ShowMe2("1062", True)
        If gstrReturnVal <> "" Then
            ButtonEdit5.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    Private Sub ButtonEdit7_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick

    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()
    End Sub

    Private Sub frmSupportBan_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' From this point, ComboBoxEdit5 changes are handled. Setting index 2 or 0 below does not
        ' reach the prompt, because only index 1 prompts.
        mblnShow = False
        mblnShow = True
        Label2.Visible = True
        If mblnSH = 0 Then
            If Not mblnActivated Then ComboBoxEdit5.SelectedIndex = 2
            RadioGroup1.Visible = True
            ComboBoxEdit5.Visible = False
            Label24.Visible = False
            ComboBoxEdit1.Visible = False
        Else
            ' Under the SH standard, Label24 is shown only when gPublicType is 14. That branch
            ' does not hide ComboBoxEdit5, while the other branch does.
            If MdiMain.gPublicType = 14 Then
                If Not mblnActivated Then ComboBoxEdit5.SelectedIndex = 0
                RadioGroup1.Visible = False
                Label24.Visible = True
            Else
                If Not mblnActivated Then ComboBoxEdit5.SelectedIndex = 0
                RadioGroup1.Visible = False
                ComboBoxEdit5.Visible = False
                Label24.Visible = False
            End If
        End If
        If MdiMain.gCFGLoad_No = True Then
            SimpleButton1.Visible = False
        End If
        Call setControl()
        mblnActivated = True
    End Sub
    ''' <summary>
    ''' Resets the control states shared by all layouts and hides the spacing picker buttons.
    ''' Choosing index 1 in ComboBoxEdit1 disables Label20 and enables the TextEdit5 input with its
    ''' label.
    ''' </summary>
    Private Sub setControl()

        Label19.Visible = False
        ComboBoxEdit2.Visible = True
        SimpleButton1.Visible = Not MdiMain.gCFGLoad_No
        Label4.Enabled = True
        TextEdit11.Enabled = True
        ButtonEdit2.Properties.Buttons(0).Visible = False
        ButtonEdit4.Properties.Buttons(0).Visible = False
        ButtonEdit5.Properties.Buttons(0).Visible = False
        If ComboBoxEdit1.SelectedIndex = 1 Then
            Label20.Enabled = False
        Else
            Label20.Enabled = True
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
    ''' Places the form at the top-left of the MDI area and sets the global signs. Load refills
    ''' ComboBoxEdit1, which resets its selection to the first item.
    ''' </summary>
    Private Sub frmSupportBan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = 0
        Me.Top = 0
        glngSign = 10
        m_nGuiFan = 0
        Call loadpic()
        setCombo1()
    End Sub
    Private Sub loadpic()
        Dim strTmp As String
        strTmp = app.path()
        ' Adds the bmp folder with or without a separator, depending on whether app.path already
        ' ends in a backslash.
        If Strings.Right(strTmp, 1) = "\" Then
            strTmp = strTmp + "bmp\"
        Else
            strTmp = strTmp + "\bmp\"
        End If
        Dim oldImg As System.Drawing.Image = PictureEdit1.Image
        ' A SelectedIndex of -1 matches no case and leaves the current image in place. Index 2
        ' shows a different diagram when mblnWK is set.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                PictureEdit1.Image = System.Drawing.Image.FromFile(strTmp + "SlabHigh1_ZJ.bmp")
            Case 1
                PictureEdit1.Image = System.Drawing.Image.FromFile(strTmp + "SlabHgh5_ZJ.bmp")
            Case 2
                If mblnWK Then
                    PictureEdit1.Image = System.Drawing.Image.FromFile(strTmp + "SlabWK1.bmp")
                Else
                    PictureEdit1.Image = System.Drawing.Image.FromFile(strTmp + "SlabHgh6_ZJ.bmp")
                End If
        End Select
        ' The replaced image is disposed only if it was a different object, which releases the
        ' bitmap it held.
        If oldImg IsNot Nothing AndAlso oldImg IsNot PictureEdit1.Image Then oldImg.Dispose()
    End Sub
    ''' <summary>
    ''' Holds two items, plus a third only when mblnWK is set. Every call resets the selection to
    ''' the first item, so a previous choice is lost.
    ''' </summary>
    Private Sub setCombo1()
        With ComboBoxEdit1.Properties.Items
            .Clear()
            .Add("《扣件式钢管脚手架安全技术规范》")
            .Add("《建筑施工模板安全技术规范》")
            If mblnWK Then .Add("《建筑施工碗扣式脚手架安全技术规范》")
            ComboBoxEdit1.SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' When a selection has been returned, it is written into PopupContainerEdit1 and the popup is
    ''' closed. An empty return leaves the field unchanged.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

End Class
