Imports SGJSnet
Imports System.Reflection
Imports System.Drawing
Imports System.Windows.Forms

' The main window's ribbon tools: the appendix and parameter tables, the safety
' checklist, the book styles, version notes and news, skins, dock toggles and About, each run
' through its own form's code as the ribbon item (or tool-tree item) opens it.
Public Class RibbonToolTests

    ' Runs the opener; while the modal window of type T is open, checks it and closes it, unless
    ' the check has closed it already.
    Friend Shared Sub WhileShown(Of T As Form)(ByVal opener As Action, ByVal check As Action(Of T))
        Dim tmr As New Timer With {.Interval = 50}
        Dim blnSeen As Boolean = False
        Dim exCheck As Exception = Nothing
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     Dim dlg As T = TryCast(f, T)
                                     If dlg IsNot Nothing AndAlso dlg.Visible AndAlso dlg.Modal Then
                                         tmr.Stop()
                                         blnSeen = True
                                         Dim blnClosing As Boolean = False
                                         Dim onClosing As FormClosingEventHandler = Sub() blnClosing = True
                                         AddHandler dlg.FormClosing, onClosing
                                         Try
                                             check(dlg)
                                         Catch ex As Exception
                                             exCheck = ex
                                         End Try
                                         RemoveHandler dlg.FormClosing, onClosing
                                         If Not blnClosing Then dlg.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            opener()
        Finally
            tmr.Dispose()
        End Try
        Assert.True(blnSeen, GetType(T).Name & " did not open")
        If exCheck IsNot Nothing Then Throw New Exception("check failed: " & exCheck.Message, exCheck)
    End Sub

    Private Shared Function Invoke(ByVal obj As Object, ByVal strMethod As String, ParamArray args() As Object) As Object
        Return obj.GetType().GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(obj, args)
    End Function

    ' 工具 → 附录表: the chosen appendix page opens as a table (ParamTable, Cell buffer).
    <Fact>
    Public Sub AppendixListOpensTheChosenParameterTable()
        MdiMain.sysConn = OpenRunTimeDatabase("SGJSSYS.sql")
        MdiMain.frmM = Nothing
        Using frm As New frmAddendaTable
            frm.ComboBoxEdit3.SelectedIndex = 1
            WhileShown(Of frmParamShow)(Sub() Invoke(frm, "SimpleButton1_Click", frm, EventArgs.Empty),
                                        Sub(dlg)
                                            Assert.Equal("地基承载力修正系数表", dlg.Text)
                                            Assert.Equal("中砂、粗砂、砾砂和碎石土", dlg.AxCell1.GetCellString(1, 3, 0))
                                            Assert.Equal("3.0", dlg.AxCell1.GetCellString(2, 3, 0))
                                            ' The window is sized to the table: its three columns and borders.
                                            Assert.Equal(3 * dlg.AxCell1.GetColWidth(1, 1, 0) + 36, dlg.Width)
                                        End Sub)
        End Using
    End Sub

    ' 附录表 → 地基承载力特征值 opens frmTable; a double click on a range hands back its lower bound.
    <Fact>
    Public Sub BearingCapacityTableHandsBackTheLowerBoundOfARange()
        MdiMain.sysConn = OpenRunTimeDatabase("SGJSSYS.sql")
        MdiMain.frmM = Nothing
        mdlPublic.gstrReturnVal = ""
        Using frm As New frmAddendaTable
            frm.ComboBoxEdit3.SelectedIndex = 6
            WhileShown(Of frmTable)(Sub() Invoke(frm, "SimpleButton1_Click", frm, EventArgs.Empty),
                                    Sub(dlg)
                                        ' Clay opens first.
                                        Assert.Equal("粘性土承载力特征值fk(kPa)", dlg.Label3.Text)
                                        Assert.Equal("475", dlg.AxCell1.GetCellString(2, 2, 0))
                                        dlg.ComboBoxEdit1.SelectedIndex = 0
                                        Assert.Equal("1500～2500", dlg.AxCell1.GetCellString(3, 2, 0))
                                        Invoke(dlg, "AxCell1_MouseDClick", dlg.AxCell1, New AxCELL50Lib._DCell2000Events_MouseDClickEvent(3, 2))
                                    End Sub)
        End Using
        Assert.Equal("1500", mdlPublic.gstrReturnVal)
        ' A range whose lower bound is negative keeps its minus sign.
        Using tbl As New frmTable
            Assert.Equal("-5", Invoke(tbl, "GetMidValue", "-5～-3"))
        End Using
    End Sub

    ' 附录 → 钢丝绳参数表 (10035) and 钢结构计算参数表 (10038): the parameter page of the first entry.
    <Fact>
    Public Sub AppendixItemsOpenTheirParameterPages()
        MdiMain.sysConn = OpenRunTimeDatabase("SGJSSYS.sql")
        MdiMain.frmM = Nothing
        WhileShown(Of frmAddendaRing)(Sub() MenuInterface.mnuInterface("10035"),
                                      Sub(dlg)
                                          Application.DoEvents()
                                          Assert.Equal("钢丝绳容许拉力及安全系数", dlg.Text)
                                          Assert.Contains("缆风绳 K=3.5", dlg.refBook.Text)
                                          ' 6×37+1, the 19.5mm rope of 0.9mm wires (K=8: 20.2kN, as in the page's own example).
                                          Assert.Equal({"141.16", "132.7", "197.5", "162.0", "46.3", "32.4", "20.2", "16.2"},
                                                       {dlg._LabValue1_367, dlg._LabValue1_368, dlg._LabValue1_369, dlg._LabValue1_360, dlg._LabValue1_361, dlg._LabValue1_362, dlg._LabValue1_363, dlg._LabValue1_364}.Select(Function(l) l.Text).ToArray())
                                      End Sub)
        WhileShown(Of frmAddendaRing)(Sub() MenuInterface.mnuInterface("10038"),
                                      Sub(dlg)
                                          Application.DoEvents()
                                          Assert.Equal("钢材的强度设计值", dlg.Text)
                                          Assert.Contains("Q235钢", dlg.refBook.Text)
                                      End Sub)
    End Sub

    ' 安全检查表: the checklist tree from SYSDATAAQ, a checklist filled in from its template and
    ' saved in the project's .aqxcgx, then opened again from the list.
    <Fact>
    Public Sub SafetyChecklistIsFilledInAndSavedBesideTheProject()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        MdiMain.mstrFileName = Path.Combine(strDir, "工程一.XAJS")
        File.WriteAllText(MdiMain.mstrFileName, "<PKPM/>")
        ' The project's checklist database, as frmViewSafe copies it from SGJSAQ.dll.
        OpenRunTimeDatabase("SGJSAQ.sql", Path.Combine(strDir, "工程一.aqxcgx")).Close()
        Using frm As New frmViewSafe
            ' What Load opens from the program folder.
            frm.GetType().GetField("aqSysConn", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, OpenRunTimeDatabase("SYSDATAAQ.sql"))
            Invoke(frm, "loadAQDB")
            Invoke(frm, "loadCellTree", "", True, Nothing)
            Dim ndRoot As DevExpress.XtraTreeList.Nodes.TreeListNode = frm.tvCell.Nodes(0)
            Assert.Equal("脚手架检查", ndRoot(0).ToString())
            Assert.Equal({"扣件式钢管脚手架检查表", "悬挑式脚手架检查表"}, ndRoot.Nodes.Cast(Of DevExpress.XtraTreeList.Nodes.TreeListNode)().Select(Function(n) n(0).ToString()).ToArray())

            ' The template of the checklist.
            Invoke(frm, "LoadTVCell", ndRoot.Nodes(0))
            Assert.Equal("检查日期", frm.AxCell1.GetCellString(1, 3, 0))
            Assert.Equal(0, frm.lvCell.Items.Count)

            ' 新建; the date cell (cell对应表: fdType 8) takes today's date when it is selected.
            Invoke(frm, "biAdd_ItemClick", frm, Nothing)
            Invoke(frm, "AxCell1_SelChanged", frm.AxCell1, New AxCELL50Lib._DCell2000Events_SelChangedEvent(1, 1, 2, 3))
            Assert.Equal(Date.Today.ToString("yyyy-MM-dd"), frm.AxCell1.GetCellString(2, 3, 0))
            frm.AxCell1.SetCellString(2, 5, 0, "合格")

            ' 保存 asks for the name (default 001).
            WhileShown(Of Form)(Sub() Invoke(frm, "biSave_ItemClick", frm, Nothing),
                                Sub(dlg)
                                    Dim txt As TextBox = AllControls(dlg).OfType(Of TextBox)().Single()
                                    Assert.Equal("001", txt.Text)
                                    txt.Text = "一号架"
                                    dlg.AcceptButton.PerformClick()
                                End Sub)
            Assert.Equal("一号架", frm.lvCell.Items(0).SubItems(1).Text)
            Assert.True(frm.biEdit.Enabled)

            ' The saved checklist opens again from the list.
            frm.AxCell1.ResetContent()
            Invoke(frm, "LoadCELL", CShort(1), frm.lvCell.Items(0).Text)
            Assert.Equal("合格", frm.AxCell1.GetCellString(2, 5, 0))
            Assert.Equal(Date.Today.ToString("yyyy-MM-dd"), frm.AxCell1.GetCellString(2, 3, 0))
        End Using
    End Sub

    Private Shared Iterator Function AllControls(ByVal ctl As Control) As IEnumerable(Of Control)
        For Each c As Control In ctl.Controls
            Yield c
            For Each cc As Control In AllControls(c)
                Yield cc
            Next
        Next
    End Function

    ' 计算书样式 (…): without a BKSet.xml the dialog starts from the default styles and previews them.
    <Fact>
    Public Sub BookStyleDialogPreviewsTheStyles()
        Using frm As New frmBKSet
            frm.Show()
            Assert.Equal("21.75号宋体  粗体", frm.ButtonEdit1.Text)
            Assert.StartsWith("落地式钢管脚手架计算书", frm.frmBookOut.Text)
            ' 标题2 shows its own settings group in the place of 标题1's.
            frm.ComboBoxEdit1.SelectedIndex = 1
            Assert.True(frm.GroupControl2.Visible)
            Assert.Equal(frm.GroupControl1.Location, frm.GroupControl2.Location)
            frm.Close()
        End Using
    End Sub

    ' 升版说明 and the news panel: the version notes, and the system's VerTable row for the edition.
    <Fact>
    Public Sub VersionNotesAndNewsPanelShowTheVersionText()
        Using frm As New frmAboutUpdate
            Assert.StartsWith("V6.2.0 升版说明", frm.RichTextBox1.Text)
        End Using
        MdiMain.sysConn = OpenRunTimeDatabase("SGJSSYS.sql")
        Using frmMain As New frmMainDev
            MdiMain.frmM = frmMain
            MdiMain.gPublicType = 0
            FileUpDown.ShowNews()
            Assert.Equal("V6.2.0 升版说明：新增盘扣式脚手架计算；计算书样式可保存。", frmMain.MemoEdit1.Text)
            MdiMain.gPublicType = 1
            FileUpDown.ShowNews()
            Assert.Equal("V6.2.0 冬期施工版升版说明：成熟度法计算。", frmMain.MemoEdit1.Text)
            MdiMain.gPublicType = 0
        End Using
        MdiMain.frmM = Nothing
    End Sub

    ' 窗体风格: the skin is applied, and the colour-scheme item shows only with an Office 2010 skin.
    <Fact>
    Public Sub SkinChoiceSetsTheSkinAndTheSchemeItem()
        Using frmMain As New frmMainDev
            frmMain.biStyle.EditValue = "Office 2016 Dark"
            Assert.Equal("Office 2016 Dark", DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSkinName)
            Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Never, frmMain.beScheme.Visibility)
            frmMain.biStyle.EditValue = "Office 2010 Blue"
            Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Always, frmMain.beScheme.Visibility)
        End Using
    End Sub

    ' 窗口 → 工程管理区: hiding the panel keeps its size, showing it again restores that size.
    <Fact>
    Public Sub DockToggleRestoresThePanelSize()
        Using frmMain As New frmMainDev
            Dim fldSize As FieldInfo = GetType(frmMainDev).GetField("ProjStyle", BindingFlags.Instance Or BindingFlags.NonPublic)
            ' Before Load has stored the panel's size, the toggle leaves the panel alone.
            frmMain.DockProj.Size = New Size(250, 300)
            frmMain.iWinProj.Checked = Not frmMain.iWinProj.Checked
            Assert.Equal(Size.Empty, fldSize.GetValue(frmMain))
            frmMain.iWinProj.Checked = True
            ' As Load stores it.
            fldSize.SetValue(frmMain, frmMain.DockProj.Size)
            frmMain.DockProj.Size = New Size(280, 300)
            frmMain.iWinProj.Checked = False
            Assert.Equal(New Size(280, 300), fldSize.GetValue(frmMain))
            frmMain.DockProj.Size = New Size(100, 300)
            frmMain.iWinProj.Checked = True
            Assert.Equal(New Size(280, 300), frmMain.DockProj.Size)
        End Using
    End Sub

    ' 帮助 → 关于: the program's title and version; 确定 ends the dialog and gives the main window back.
    <Fact>
    Public Sub AboutClosesAndGivesTheMainWindowBack()
        mdlPublic.app = New App1
        Using owner As New Form
            owner.Show()
            Using frm As New frmAbout
                WhileShown(Of frmAbout)(Sub() frm.ShowDialog(owner),
                                        Sub(dlg)
                                            Assert.Contains("版本 " & Application.ProductVersion, dlg.Label1.Text)
                                            dlg.SimpleButton1.PerformClick()
                                        End Sub)
            End Using
            Assert.True(owner.Enabled)
            owner.Close()
        End Using
    End Sub

End Class
