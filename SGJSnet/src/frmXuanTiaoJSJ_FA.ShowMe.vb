' Sets up the cantilever scaffold calculation window, keeps its input controls and preview
' pictures in step with the user's choices, and routes toolbar and menu clicks to the shared
' drawing routines LoadOnePic and DealTu. ShowMe runs first: it fixes m_JSJ_Type, glngSign and the
' caption, then shows the form, which triggers the Load handler that caches strPath and disables
' dependent inputs. loadpic sets mstrFileName and mstrPicRect, and several toolbar handlers later
' pass these to DealTu. The "show" style handlers look for a "<name>.T" file under strPath to
' decide whether DealTu gets True or False, and the dialog-driven handlers exchange results
' through gstrReturnVal and gstrReturnVal1.
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraBars
Imports System.IO
Imports SGJSnet.AutoSize

Imports DevExpress.XtraEditors.DXErrorProvider

Imports System.Drawing.Printing
Imports System.Drawing

Imports System.Windows.Forms

Imports DevExpress.XtraEditors.Controls

Partial Public Class frmXuanTiaoJSJ_FA
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below (CheckEdit1, CheckEdit2,
    ''' ComboBoxEdit16) can bind to these controls.
    ''' </summary>
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit16 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit

#Region "启动函数"
    ''' <summary>
    ''' lngSign 1 selects the layout that uses GroupControl4 and glngSign 19; 2 selects
    ''' GroupControl3 and glngSign 20; any other value leaves glngSign and the caption as they were.
    ''' </summary>
    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean

        Dim strTitls As String = ""

        ' m_PK_WK 0 gives m_JSJ_Type 0; values 1, 2 and anything else all give m_JSJ_Type 1 and
        ' differ only in the caption prefix.
        If m_PK_WK = 0 Then
            strTitls = "扣件式"
            m_JSJ_Type = 0
        ElseIf m_PK_WK = 1 Then
            strTitls = "盘扣式"
            m_JSJ_Type = 1
        ElseIf m_PK_WK = 2 Then
            strTitls = "碗扣式"
            m_JSJ_Type = 1
        Else
            strTitls = "轮扣式"
            m_JSJ_Type = 1
        End If

        ' Hidden first so that GroupControl3 is visible only when lngSign is 2; GroupControl4 is
        ' only ever made visible here, never hidden.
        GroupControl3.Visible = False

        If lngSign = 1 Then      '悬挑脚手架--立杆作用在悬挑主梁
            GroupControl4.Visible = True
            ' glngSign is read by CheckData, where only 20 triggers the checks.
            glngSign = 19
            Me.Text = strTitls & "悬挑脚手架计算[立杆作用在悬挑主梁]"
        ElseIf lngSign = 2 Then '悬挑脚手架--立杆作用在次梁
            GroupControl3.Visible = True

            Me.Text = strTitls & "悬挑脚手架计算[立杆作用在次梁]"
            glngSign = 20
        End If

        ' Show raises Load on the first display, so any code that runs during that call sees
        ' blnShowDlg as False; it turns True only after Show returns.
        blnShowDlg = False
        ' MdiParent has to be set before Show so that the form opens inside the main MDI window.
        Me.MdiParent = MdiMain.frmM
        Me.Show()
        blnShowDlg = True
    End Function
#End Region

#Region "相关初始化"
    Private Sub frmXuanTiaoJSJ_FA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureEdit2.EditValue = ""
        ' strPath is cached here and used by every ".T" existence check in the toolbar handlers.
        strPath = getWorkPath()
        setControlEnable()
    End Sub

    '设置参数是否可用
    Private Sub setControlEnable()
        ' The first four lines are overridden by the last four, so all eight controls end up
        ' disabled; the CheckEdit1 and CheckEdit2 handlers enable them again.
        Label25.Enabled = True
        TextEdit10.Enabled = True     '次梁
        Label26.Enabled = True
        SpinEdit2.Enabled = True      '跨数
        Label28.Enabled = False
        TextEdit12.Enabled = False
        Label27.Enabled = False
        TextEdit11.Enabled = False
        Label25.Enabled = False
        TextEdit10.Enabled = False    '次梁
        Label26.Enabled = False
        SpinEdit2.Enabled = False     '跨数
    End Sub

    ''' <summary>
    ''' Picks the preview bitmap from ComboBoxEdit2 (cases 0–8) and, for cases 0–2, from
    ''' ComboBoxEdit4 (0 or other). For example, ComboBoxEdit2 = 1 with ComboBoxEdit4 = 1 loads
    ''' LianQiang05. An index with no case, such as -1, changes nothing.
    ''' </summary>
    Private Sub loadpic()
        Dim strPath As String
        strPath = app.path
        ' app.path may or may not end with a backslash; this branch adds "bmp\" in the first case
        ' and "/bmp/" in the second.
        If VB.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If

        ' Image.FromFile keeps the bitmap file locked until the image is disposed, so the previous
        ' image is held here and released after it is replaced.
        Dim oldImage As Image = PictureEdit1.Image
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                If ComboBoxEdit4.SelectedIndex = 0 Then
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang01.bmp")
                    mstrFileName = "LianQiang01"
                    mstrPicRect = "32127,34231,37419,38843"
                Else
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang02.bmp")
                    mstrFileName = "LianQiang02"
                    mstrPicRect = "35477,26740,40471,31288"
                End If
            Case 1
                If ComboBoxEdit4.SelectedIndex = 0 Then
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang03.bmp")
                    mstrFileName = "LianQiang03"
                    mstrPicRect = "30996,29578,36331,34141"
                Else
                    PictureEdit1.Image = Image.FromFile(strPath & "LianQiang05.bmp")
                    mstrFileName = "LianQiang05"
                    mstrPicRect = "31325,30805,36398,35441"
                End If
            Case 2
                If ComboBoxEdit4.SelectedIndex = 0 Then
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
                mstrPicRect = "35792,33465,28960,35722"
            Case 7
                PictureEdit1.Image = Image.FromFile(strPath & "LianQiang12.bmp")
                mstrFileName = "LianQiang12"
                mstrPicRect = "-15,305,6712,7787"
            Case 8
                PictureEdit1.Image = Image.FromFile(strPath & "LianQiang13.bmp")
                mstrFileName = "LianQiang13"
                mstrPicRect = "23745,20473,28511,27298"
        End Select
        ' The old image is disposed only if a case actually put a new one in place; when no case
        ' matched, the same object is still on screen and is kept.
        If oldImage IsNot Nothing AndAlso oldImage IsNot PictureEdit1.Image Then oldImage.Dispose()
    End Sub

    '输入合理性检查
    Private Function CheckData() As Boolean
        ' Returns False at the first failing rule, after showing its message. With glngSign 19, no
        ' rules run and the result is True.
        CheckData = False

        If glngSign = 20 Then
            ' For example, TextEdit6 = 1.5 fails; 2 passes, because only values strictly below 2
            ' are rejected.
            If c2dbl(TextEdit6.Text) < 2 Then
                VB.MsgBox("主梁间距几倍于立杆间距必须不小于2!")
                Exit Function
            End If

            ' With ComboBoxEdit4 index 0, TextEdit1 is compared against TextEdit9; otherwise
            ' TextEdit4 is, since TextEdit4 is enabled only in that mode. Equal values pass; 1.0
            ' against 1.2 fails.
            If ComboBoxEdit4.SelectedIndex = 0 Then
                If c2dbl(TextEdit1.Text) < c2dbl(TextEdit9.Text) Then
                    VB.MsgBox("立杆到墙的距离必须大于阳台作为锚固长度!")
                    Exit Function
                End If
            Else
                If c2dbl(TextEdit4.Text) < c2dbl(TextEdit9.Text) Then
                    VB.MsgBox("双排架内立杆距离墙必须大于阳台作为锚固长度!")
                    Exit Function
                End If
            End If
        End If

        CheckData = True
    End Function
#End Region

#Region "悬挑工具栏及菜单事件<立杆作用在悬挑主梁上>"

    ''工具栏
    Private Sub BarSubItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        ' Every menu handler in this region runs Data.UpdateData(True, Me) before LoadOnePic, so
        ' Data and the form are synchronized before the picture loads.
        Data.UpdateData(True, Me)
        ' mstrFileName comes from the last successful loadpic.
        LoadOnePic(mstrFileName)
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' Always passes True; BarButtonItem2 passes False instead when the drawing file already
        ' exists.
        DealTu(23, True, mstrFileName)
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ' The file checked is derived from the current picture, e.g. mstrFileName "LianQiang03"
        ' means strPath\LianQiang03.T.
        If Not File.Exists(strPath & "\" & mstrFileName & ".T") Then
            DealTu(23, True, mstrFileName)
        Else
            DealTu(23, False, mstrFileName)
        End If
    End Sub

    '菜单
    Private Sub BarSubItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        Data.UpdateData(True, Me)
        LoadOnePic("JSJ_LiMian_XuanT")
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        ' DealTu runs only if the dialog leaves gstrReturnVal1 non-empty.
        frmZhongXiangTip.ShowMe(mbii, mhii, mBlnJiaoCuo)
        If gstrReturnVal1 <> "" Then DealTu(24, True, "JSJ_LiMian_XuanT")
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        ' The dialog is shown only when the .T file is absent; otherwise DealTu is called with
        ' False and no prompt.
        If Not File.Exists(strPath & "\JSJ_LiMian_XuanT.T") Then
            frmZhongXiangTip.ShowMe(mbii, mhii, mBlnJiaoCuo)
            If gstrReturnVal1 <> "" Then DealTu(24, True, "JSJ_LiMian_XuanT")
        Else
            DealTu(24, False, "JSJ_LiMian_XuanT")
        End If
    End Sub

    '菜单
    Private Sub BarSubItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        Data.UpdateData(True, Me)
        LoadOnePic("JSJ_HengXiang_XuanT")
    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        ' gstrReturnVal is cleared so that mLouChen becomes empty unless frmHengXiangTip sets it;
        ' the draw condition tests gstrReturnVal1, which this handler does not reset.
        gstrReturnVal = ""
        frmHengXiangTip.ShowMe(2)
        mLouChen = gstrReturnVal
        If gstrReturnVal1 <> "" Then DealTu(26, True, "JSJ_HengXiang_XuanT")
    End Sub

    Private Sub BarButtonItem10_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        If Not File.Exists(strPath & "\JSJ_HengXiang_XuanT.T") Then
            gstrReturnVal = ""
            frmHengXiangTip.ShowMe(2)
            mLouChen = gstrReturnVal
            If gstrReturnVal1 <> "" Then DealTu(26, True, "JSJ_HengXiang_XuanT")
        Else
            DealTu(26, False, "JSJ_HengXiang_XuanT")
        End If
    End Sub

    '菜单
    Private Sub BarSubItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem4.ItemClick
        Data.UpdateData(True, Me)
        LoadOnePic("JSJ_LiGan_XuanT")
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        ' Code 25 needs no dialog, unlike codes 24 and 26.
        DealTu(25, True, "JSJ_LiGan_XuanT")
    End Sub

    Private Sub BarButtonItem11_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        If Not File.Exists(strPath & "\JSJ_LiGan_XuanT.T") Then
            DealTu(25, True, "JSJ_LiGan_XuanT")
        Else
            DealTu(25, False, "JSJ_LiGan_XuanT")
        End If
    End Sub

    '菜单
    Private Sub BarSubItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem5.ItemClick
        Data.UpdateData(True, Me)
        LoadOnePic("LianQiang07")
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        ' Uses the fixed name LianQiang07 with code 23 and leaves mstrFileName untouched, so
        ' BarButtonItem1 still uses the loadpic choice.
        DealTu(23, True, "LianQiang07")
    End Sub

    Private Sub BarButtonItem12_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        If Not File.Exists(strPath & "\LianQiang07.T") Then
            DealTu(23, True, "LianQiang07")
        Else
            DealTu(23, False, "LianQiang07")
        End If
    End Sub

    Private Sub BarSubItem6_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem6.ItemClick
        ' strTDPath is passed to frmSelT.ShowMe below.
        Dim strTDPath As String = "", blnRoundL As Boolean, strCurItem As String, Ini As WINIF, blnOut As Boolean
        Dim CFGPath As String

        Dim picType As String = ""

        Data.UpdateData(True, Me)

        blnRoundL = CheckEdit1.Checked  '是否设有穿墙拉环
        blnOut = CheckEdit2.Checked
        ' Index 0 of ComboBoxEdit13 (the same box that switches ComboBoxEdit12 to the I-beam list)
        ' counts as hasInBed.
        Dim hasInBed As Boolean = IIf(ComboBoxEdit13.SelectedIndex = 0, True, False)

        ' The eight branches give picType = 1 + 4·(not hasInBed) + 2·(not blnRoundL) + (not
        ' blnOut). For example, True/False/True gives "3" and False/True/False gives "6".
        If (hasInBed = True) And (blnRoundL = True) And (blnOut = True) Then
            picType = "1"
        ElseIf (hasInBed = True) And (blnRoundL = True) And (blnOut = False) Then
            picType = "2"
        ElseIf (hasInBed = True) And (blnRoundL = False) And (blnOut = True) Then
            picType = "3"
        ElseIf (hasInBed = True) And (blnRoundL = False) And (blnOut = False) Then
            picType = "4"
        ElseIf (hasInBed = False) And (blnRoundL = True) And (blnOut = True) Then
            picType = "5"
        ElseIf (hasInBed = False) And (blnRoundL = True) And (blnOut = False) Then
            picType = "6"
        ElseIf (hasInBed = False) And (blnRoundL = False) And (blnOut = True) Then
            picType = "7"
        ElseIf (hasInBed = False) And (blnRoundL = False) And (blnOut = False) Then
            picType = "8"
        End If

        ' The type is written to Data before frmSelT opens.
        Data.SetValue("悬挑式锚固类型", picType, "")   '写入type

        CFGPath = getCFGPath()
        Dim strPath2 As String = getWorkPath()

        ' The anchorage length is converted with c2dbl and tested against zero: "0" gives fValue
        ' "True", and "1.5" gives "False".
        Dim strLenM As String = Data.getdata(Data.FindValue("悬挑式水平支撑梁锚固长度", ""))
        strLenM = c2dbl(strLenM)
        Dim fValue As String
        If strLenM = 0 Then
            fValue = "True"
        Else
            fValue = "False"
        End If

        Dim antiExt As String
        ' Semicolon-separated argument: app folder with a trailing backslash, work path, fValue,
        ' picType, then the app folder again. For example: "<app>\;<work>;True;3;<app>\".
        antiExt = app.path & "\;" & strPath2 & ";" & fValue & ";" & picType & ";" & app.path & "\"

        frmSelT.ShowMe(antiExt, strTDPath, 0, True)

        ' After the selector closes, the item it chose is read from key CurItem2 in section Info
        ' of TowFA.ini in the app folder; an empty value loads nothing.
        Ini = New WINIF()
        CFGPath = app.path()
        Ini.Fname = app.path() & "\TowFA.ini"
        Ini.Lpname = "Info"
        strCurItem = Ini.GetString("CurItem2", "")
        If strCurItem <> "" Then
            LoadOnePic(strCurItem)
        End If
    End Sub

    Private Sub BarSubItem7_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem7.ItemClick
        Data.UpdateData(True, Me)
        LoadOnePic("MaDao")
    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        ' mstrPicRect is overwritten with a fixed value for DealTu code 28 and keeps that value
        ' until loadpic runs again.
        mstrPicRect = "102131,-60937,193734,87917"
        DealTu(28, True, "MaDao")
    End Sub

    Private Sub BarButtonItem14_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        mstrPicRect = "102131,-60937,193734,87917"
        ' The same existence check used elsewhere, here applied to MaDao.T.
        If Not File.Exists(strPath & "\MaDao.T") Then
            DealTu(28, True, "MaDao")
        Else
            DealTu(28, False, "MaDao")
        End If
    End Sub
#End Region

#Region "相关事件,如ComboBoxEdit3事件,用来显示提示信息"

    Private Sub ComboBoxEdit3_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit3.ButtonClick
        ' Any button other than the dropdown arrow shows the tip about southern versus northern
        ' bar layering.
        If e.Button.Kind.ToString <> "Combo" Then
            VB.MsgBox("南方地区通常采用小横杆上铺设大横杆的方式；北方相反，" & vbCrLf & _
                  "传力方式各不同，具体根据当地情况选择进行计算。", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' The label wording follows the layering order chosen in this box.
        If ComboBoxEdit3.SelectedIndex = 0 Then
            Label10.Text = "大横杆上小横杆根数"
        Else
            Label10.Text = "小横杆上大横杆根数"
        End If
    End Sub

    ''' <summary>
    ''' Each checkbox enables its own inputs, and the four shared inputs stay enabled while either
    ''' one is checked. For example, unchecking CheckEdit1 with CheckEdit2 still checked keeps
    ''' TextEdit10 and SpinEdit2 enabled.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        Label25.Enabled = True
        TextEdit10.Enabled = True     '次梁
        Label26.Enabled = True
        SpinEdit2.Enabled = True      '跨数
        Label28.Enabled = CheckEdit1.Checked
        TextEdit12.Enabled = CheckEdit1.Checked
        PopupContainerEdit1.Enabled = CheckEdit1.Checked
        ComboBoxEdit15.Enabled = CheckEdit1.Checked

        If CheckEdit1.Checked = False And CheckEdit2.Checked = False Then
            Label25.Enabled = False
            TextEdit10.Enabled = False    '次梁
            Label26.Enabled = False
            SpinEdit2.Enabled = False     '跨数
        End If
        ' Repaints the second picture so that it reflects the new checkbox state.
        PictureEdit2.Refresh()
    End Sub

    Private Sub CheckEdit2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        Label25.Enabled = True
        TextEdit10.Enabled = True
        Label26.Enabled = True
        SpinEdit2.Enabled = True
        Label27.Enabled = CheckEdit2.Checked
        TextEdit11.Enabled = CheckEdit2.Checked
        PopupContainerEdit2.Enabled = CheckEdit2.Checked
        ComboBoxEdit14.Enabled = CheckEdit2.Checked

        ' Same rule as in CheckEdit1's handler: the shared inputs are disabled only when both
        ' boxes are unchecked.
        If CheckEdit1.Checked = False And CheckEdit2.Checked = False Then
            Label25.Enabled = False
            TextEdit10.Enabled = False    '次梁
            Label26.Enabled = False
            SpinEdit2.Enabled = False     '跨数
        End If

        PictureEdit2.Refresh()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        loadpic()
    End Sub

    ''' <summary>
    ''' Switching the mode replaces any value the user typed in TextEdit12 with that mode's default:
    ''' 5.00 m for distance, 30 degrees for angle.
    ''' </summary>
    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        If ComboBoxEdit15.SelectedIndex = 0 Then
            Label28.Text = "上部拉绳点与墙支点的距离(m)"
            TextEdit12.Text = "5.00"
        Else
            Label28.Text = "拉绳与水平钢梁的夹角(度)"
            TextEdit12.Text = "30"
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the lower support: TextEdit11 is reset to 5.00 m or 30 degrees.
    ''' </summary>
    Private Sub ComboBoxEdit14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit14.SelectedIndexChanged
        If ComboBoxEdit14.SelectedIndex = 0 Then
            Label27.Text = "下部支点与墙支点的距离(m)"
            TextEdit11.Text = "5.00"
        Else
            Label27.Text = "斜撑与水平钢梁的夹角(度)"
            TextEdit11.Text = "30"
        End If
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged

        ' Indexes 1 and 2 share 0.35; an index outside 0–3 leaves ButtonEdit1 unchanged.
        Select Case ComboBoxEdit9.SelectedIndex
            Case 0
                ButtonEdit1.Text = 0.3
            Case 1, 2
                ButtonEdit1.Text = 0.35
            Case 3
                ButtonEdit1.Text = 0.15
        End Select
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' Index 0 enables a single spacing input; any other index also enables TextEdit4, which
        ' CheckData then validates.
        If ComboBoxEdit4.SelectedIndex = 0 Then
            Label2.Text = "立杆到墙的距离(m)"
            Label5.Enabled = False
            TextEdit4.Enabled = False
        Else
            Label2.Text = "立杆的横距或排距(m)"
            Label5.Enabled = True
            TextEdit4.Enabled = True
        End If
        ' The preview depends on this box for ComboBoxEdit2 cases 0–2, so the picture is reloaded.
        loadpic()
    End Sub

    Private Sub ComboBoxEdit16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit16.SelectedIndexChanged
        ' Index 0 fills ComboBoxEdit17 with the I-beam list and any other index with the channel
        ' list; the next two handlers apply the same rule to ComboBoxEdit12 and ComboBoxEdit10.
        If ComboBoxEdit16.SelectedIndex = 0 Then
            Label34.Text = "工字钢型号"
            SetCombListG(ComboBoxEdit17)
        Else
            Label34.Text = "槽钢型号"
            SetCombListC(ComboBoxEdit17)
        End If
    End Sub

    Private Sub ComboBoxEdit13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit13.SelectedIndexChanged
        If ComboBoxEdit13.SelectedIndex = 0 Then
            Label19.Text = "工字钢型号"
            SetCombListG(ComboBoxEdit12)
        Else
            Label19.Text = "槽钢型号"
            SetCombListC(ComboBoxEdit12)
        End If
    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        If ComboBoxEdit11.SelectedIndex = 0 Then
            Label17.Text = "工字钢型号"
            SetCombListG(ComboBoxEdit10)
        Else
            Label17.Text = "槽钢型号"
            SetCombListC(ComboBoxEdit10)
        End If
    End Sub

#End Region

End Class
