Imports System.Reflection
Imports System.Windows.Forms
Imports OBTEREL

' The tests share the program's module state (the project lists, the open database, the main
' window's default instance), so they run one after the other.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Temporary site electricity (005), the main window's other jobs: save as, import of an old
' project, the acceptance tables, the panels' Excel exports, project information and settings,
' the device and parts catalogues, and adding and pasting lines and equipment. Each job runs
' through the handler its menu item or button calls; its modal windows are answered in turn.
Public Class ElectricityJobsTests

    Private Shared ReadOnly Property Main As MDIMain
        Get
            Return OBTEREL.My.MyProject.Forms.MDIMain
        End Get
    End Property

    ' Runs a job; each modal window it opens is handed to the next answer. A modal window with no
    ' answer left is cancelled and fails the test, so nothing is left open.
    Private Shared Sub RunAnswering(ByVal job As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim i As Integer = 0
        Dim strExtra As String = Nothing
        Dim answered As New Dictionary(Of Form, Date)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each x As Form In answered.Keys.ToList()
                                     If Not x.Visible Then
                                         answered.Remove(x)
                                     ElseIf (Date.Now - answered(x)).TotalSeconds > 10 Then
                                         ' An answer that did not close its window: cancelled, and the test fails.
                                         strExtra = "still open: " & x.GetType().Name & " " & x.Text
                                         x.DialogResult = DialogResult.Cancel
                                     End If
                                 Next
                                 Dim open As New List(Of Form)
                                 For Each f As Form In Application.OpenForms
                                     open.Add(f)
                                 Next
                                 For Each f As Form In open
                                     If f.Visible AndAlso f.Modal AndAlso Not answered.ContainsKey(f) Then
                                         answered(f) = Date.Now
                                         If i < answers.Length Then
                                             i += 1
                                             answers(i - 1)(f)
                                         Else
                                             strExtra = f.GetType().Name & " " & f.Text
                                             f.DialogResult = DialogResult.Cancel
                                         End If
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            job()
        Finally
            tmr.Dispose()
        End Try
        Assert.Null(strExtra)
        Assert.Equal(answers.Length, i)
    End Sub

    ' A message box answered with the given button.
    Private Shared Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ' A file dialog given a file name and accepted with its Open or Save button (clicked once the
    ' answer is back, so a message the dialog shows is answered too).
    Private Shared Function FileName(ByVal strFile As String) As Action(Of Form)
        Return Sub(f)
                   For Each c As Control In f.Controls
                       Dim cmb As ComboBox = TryCast(c, ComboBox)
                       If cmb IsNot Nothing AndAlso cmb.DropDownStyle = ComboBoxStyle.DropDown Then cmb.Text = strFile
                   Next
                   f.BeginInvoke(New Action(Sub() CType(f.AcceptButton, Button).PerformClick()))
               End Sub
    End Function

    Private Shared Sub Invoke(ByVal target As Object, ByVal strHandler As String, ByVal e As Object)
        target.GetType().GetMethod(strHandler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {Nothing, e})
    End Sub

    ' Raises a form's event through its On... method, as Windows Forms does.
    Private Shared Sub Raise(ByVal f As Form, ByVal strOn As String)
        GetType(Form).GetMethod(strOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    ' 另存为: the saved project is copied under the name given in the save dialog, which becomes
    ' the open project.
    <Fact>
    Public Sub SaveAsWritesTheProjectUnderTheNewName()
        Dim strDir As String = ElectricityTests.NewSite(1)
        IsProjDirty = False
        Dim strNew As String = strDir & "copy.OBTEREL"
        ' The dialog opens in the project's folder (the program sets no folder without a cfg path).
        Main.CommonDialog1Save.InitialDirectory = strDir
        RunAnswering(Sub() Invoke(Main, "mnuFileSaveAs_ItemClick", Nothing), FileName(strNew))

        Assert.Equal(strNew, sCur_DB_Name)
        Dbcon.Close()
        CommonData_Init()
        Assert.True(ConnectDatabase())
        ReadDatabase()
        Assert.Equal("Site One", sCur_PRJ_Name)
        Assert.Equal("塔式起重机 QTZ63", EG(1).Device.Name)
        Dbcon.Close()
    End Sub

    ' 导入旧版本: a 3.0 project (no main-box table, trunk lines without length or main box) is
    ' copied over the open project and brought up to the current layout; it gets one main box,
    ' and its line and box cables, laid in air as the mended rows say, are sized.
    <Fact>
    Public Sub OldProjectIsImportedOverTheOpenOne()
        Dim strDir As String = ElectricityTests.NewSite(1)
        Dim strOpen As String = sCur_DB_Name
        Dim strOld As String = strDir & "old.mdb"
        File.WriteAllBytes(strOld, New Byte() {})
        Dim con As New ADODB.Connection
        con.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strOld)
        For Each strSql As String In {
            "CREATE TABLE 总信息 (Version varchar(50), PrjName varchar(255))",
            "INSERT INTO 总信息 VALUES ('3.0', 'Old Site')",
            "CREATE TABLE 干线表 (ID counter, Name varchar(255), Num_FPX int, Kx single, Cosin_Fai single, VType int, WireType int)",
            "INSERT INTO 干线表 (Name, Num_FPX, Kx, Cosin_Fai, VType, WireType) VALUES ('老干线', 1, 0.7, 0.8, 1, 2)",
            "CREATE TABLE 分配箱表 (ID counter, Name varchar(255), Num_EG int, Kx single, Cosin_Fai single, Len single, GXID int, VType int, WireType int)",
            "INSERT INTO 分配箱表 (Name, Num_EG, Kx, Cosin_Fai, Len, GXID, VType, WireType) VALUES ('老分配箱', 1, 0.7, 0.8, 20, 0, 1, 2)",
            "CREATE TABLE 电机组表 (ID counter, Name varchar(255), GroupID int, Pe single, Kx single, Jc single, Jc1 single, Cosin_Fai single, Num int, FPXID int, VType int, Len single)",
            "INSERT INTO 电机组表 (Name, GroupID, Pe, Kx, Jc, Jc1, Cosin_Fai, Num, FPXID, VType, Len) VALUES ('蛙式打夯机 HW-60', 1, 3, 0.7, 1, 1, 0.68, 1, 0, 1, 3)",
            "CREATE TABLE 工程设置 (ID counter, 场外线路电压 single, 导线温度 single, 允许电压降 single, 增容系数 single, 总线长度 single, 同期系数 single, 保护级别 int, 小功率电机 int, 干线需要系数 single, 干线功率因素 single, 分配箱需要系数 single, 分配箱功率因素 single, 总线 int, 普通线芯材料 int, 普通绝缘材料 int, 普通敷设方式 int, 普通套管直径 int, 成套敷设方式 int, 成套绝缘材料 int, 成套线芯材料 int)",
            "INSERT INTO 工程设置 (场外线路电压, 导线温度, 允许电压降, 增容系数, 总线长度, 同期系数, 保护级别, 小功率电机, 干线需要系数, 干线功率因素, 分配箱需要系数, 分配箱功率因素, 总线, 普通线芯材料, 普通绝缘材料, 普通敷设方式, 普通套管直径, 成套敷设方式, 成套绝缘材料, 成套线芯材料) VALUES (10, 1, 0.05, 1.1, 20, 0.9, 1, 1, 0.7, 0.8, 0.7, 0.8, 2, 1, 2, 1, 50, 1, 1, 1)"}
            con.Execute(strSql)
        Next
        con.Close()
        GetType(MDIMain).GetField("arMRUList", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Main, New MRUArrayList(New Panel, Nothing, Nothing))

        Main.CommonDialog1Open.InitialDirectory = strDir
        RunAnswering(Sub() Invoke(Main, "mnuOpenOld3_ItemClick", Nothing), Press(DialogResult.OK), FileName(strOld))

        Assert.Equal(strOpen, sCur_DB_Name)
        Assert.Equal("Old Site", sCur_PRJ_Name)
        Assert.Equal("总配箱", ZPX.Single().Name)
        Assert.Equal(1, ZPX(0).Num_GX)
        Assert.Equal("老干线", GX.Single().Name)
        Assert.Equal(30, GX(0).Len_Renamed)
        Assert.Equal("老分配箱", FPX.Single().Name)
        Assert.Equal("蛙式打夯机 HW-60", EG.Single().Device.Name)
        Assert.Equal("老分配箱", Main.trnNode.Nodes.Find("FPX0", True).Single().Text)
        InitCal()
        Assert.Equal("VV-3×10+2×6", GX(0).sWire)
        Assert.Equal("VV-3×10+2×6", FPX(0).sWire)
        Dbcon.Close()
    End Sub

    ' 验收表格: the table opens with its cells after the Cell control's registration message (the
    ' stand-in refuses every registration), in the main window's panel.
    <Fact>
    Public Sub AcceptanceTableOpensWithItsCells()
        Using f As New frmCell
            ' frmCell is a child of the main window, which is not shown here, so Show raises no Load
            ' and no Activated: the tests raise them.
            RunAnswering(Sub()
                             Raise(f, "OnLoad")
                             f.LoadFile(ElectricityTests.ExeDir & "\doc\tab1.cll", "绝缘电阻测验记录")
                         End Sub, Press(DialogResult.OK))
            Assert.Equal("绝缘电阻测验记录", f.Cell1.GetCellString(1, 1, 0))
            Assert.Equal("回路名称", f.Cell1.GetCellString(1, 4, 0))
            Assert.Equal("绝缘电阻测验记录", f.Cell1.GetSheetLabel(0))
            ' Active, the table shows in the main window in front of the node editors; leaving it
            ' takes only the table away.
            Raise(f, "OnActivated")
            Assert.Same(Main.SplitContainer1.Panel2, f.Cell1.Parent)
            Assert.Equal(0, Main.SplitContainer1.Panel2.Controls.GetChildIndex(f.Cell1))
            Raise(f, "OnDeactivate")
            Assert.Null(f.Cell1.Parent)
            Assert.Same(Main.SplitContainer1.Panel2, Main.XtraTabMain.Parent)
        End Using
    End Sub

    ' The first sheet of a written .xls, row by row, cells as text.
    Private Shared Function ReadSheet(ByVal strFile As String) As List(Of String())
        Dim rows As New List(Of String())
        Using fs As New FileStream(strFile, FileMode.Open, FileAccess.Read)
            Dim sh As NPOI.SS.UserModel.ISheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
            For r As Integer = 0 To sh.LastRowNum
                Dim cells As New List(Of String)
                If sh.GetRow(r) IsNot Nothing Then
                    For c As Integer = 0 To sh.GetRow(r).LastCellNum - 1
                        cells.Add(If(sh.GetRow(r).GetCell(c) Is Nothing, "", sh.GetRow(r).GetCell(c).ToString()))
                    Next
                End If
                rows.Add(cells.ToArray())
            Next
        End Using
        Return rows
    End Function

    ' 导出Excel on the main box's 用电量统计表: the table's rows, with the crane's current and breaker.
    <Fact>
    Public Sub MainBoxLoadTableIsExportedToExcel()
        Dim strDir As String = ElectricityTests.NewSite(1)
        InitCal()
        sCurrentNodeText = "总配箱1"
        Dim strXls As String = strDir & "zpx.xls"
        Using p As New PKPMZPX
            p.LoadZPX(0)
            RunAnswering(Sub() Invoke(p, "XtraTabControl1_CustomHeaderButtonClick", Nothing), FileName(strXls), Press(DialogResult.OK))
        End Using
        Dim rows As List(Of String()) = ReadSheet(strXls)
        Assert.Equal("项目", rows(0)(0))
        Dim crane As String() = rows.Single(Function(r) r.Length > 0 AndAlso r(0).StartsWith("塔式起重机"))
        Assert.Equal("153.76", crane(2))
        Assert.Contains("DZ20Y-200/3300-180A", crane)
        Dbcon.Close()
    End Sub

    ' 导出Excel on the trunk line's 采购统计表: the parts to buy under the line, with their counts.
    <Fact>
    Public Sub TrunkLinePurchaseListIsExportedToExcel()
        Dim strDir As String = ElectricityTests.NewSite(1)
        InitCal()
        sCurrentNodeText = "干线1"
        Dim strXls As String = strDir & "gx.xls"
        Using p As New PKPMGX
            p.LoadGX(0)
            p.XtraTabControl1.SelectedTabPageIndex = 1
            RunAnswering(Sub() Invoke(p, "XtraTabControl1_CustomHeaderButtonClick", Nothing), FileName(strXls), Press(DialogResult.OK))
        End Using
        Dim rows As List(Of String()) = ReadSheet(strXls)
        Assert.Equal("物品名称", rows(0)(0))
        ' The 180 A breaker on the line, in the box and for the crane; 30 m + 20 m + 3 m of the cable.
        Assert.Equal({"DZ20Y-200/3300-180A", "3", "开关"}, rows.Single(Function(r) r(0) = "DZ20Y-200/3300-180A"))
        Assert.Equal({"VV-3×70+2×35", "53", "成套电缆"}, rows.Single(Function(r) r(0) = "VV-3×70+2×35"))
        Dbcon.Close()
    End Sub

    ' The trunk line's 用电量统计表 lists a box that has no equipment yet, beside the one that has.
    <Fact>
    Public Sub TrunkLineLoadTableListsABoxWithoutEquipment()
        ElectricityTests.NewSite(1)
        FPX.Add(New dFPX With {.Name = "分配箱2", .GXID = 0, .Num_EG = 0, .Kx = 0.7, .Cosin_Fai = 0.8, .Len_Renamed = 20, .VType = 1, .WireType = 2,
                                .WireCore_Type = 1, .CableFS_Type = 1, .WireFS_Type = 1, .WireInsuType = 1, .CableInsuType = 1, .TaoDia = 50, .CrePos = 1})
        iCur_Num_FPX = 2 : GX(0).Num_FPX = 2
        InitCal()
        Using p As New PKPMGX
            p.LoadGX(0)
            Assert.NotNull(p.TreeList1.FindNodeByFieldValue("projectName", "分配箱2"))
            Assert.NotNull(p.TreeList1.FindNodeByFieldValue("projectName", "分配箱1"))
        End Using
        Dbcon.Close()
    End Sub

    ' 工程信息: the dialog's values become the project's and are saved with it.
    <Fact>
    Public Sub ProjectInformationIsSavedWithTheProject()
        ElectricityTests.NewSite(1)
        Using dlg As New dlgPrjInfo
            dlg.Show()
            Assert.Equal("Site One", dlg.txtPrjName.Text)
            dlg.txtAddress.Text = "北京市"
            dlg.txtPreparer.Text = "张工"
            dlg.OK_Button.PerformClick()
        End Using
        Assert.True(IsProjDirty)
        SaveDatabase()
        Dbcon.Close()
        CommonData_Init()
        Assert.True(ConnectDatabase())
        ReadDatabase()
        Assert.Equal("北京市", sCur_PRJ_Address)
        Assert.Equal("张工", sCur_Preparer)
        Dbcon.Close()
    End Sub

    ' 工程设置: the ampacity factor picked in dlgK0's table (65 °C conductor, 35 °C air: 1.09)
    ' comes back through dlgK into the settings, and OK makes it the project's Kt.
    <Fact>
    Public Sub ProjectSettingsTakeTheAmpacityFactorFromTheTable()
        Kt = 1
        Using dlg As New dlgProjOpt
            dlg.Show()
            RunAnswering(Sub() dlg.Command1.PerformClick(),
                         Sub(f) f.BeginInvoke(New Action(Sub() CType(f, dlgK).Command1.PerformClick())),
                         Sub(f) ClickWhenActive(f, FindLabel(f, "1.09")))
            Assert.Equal("1.09", dlg.txtWorkTem.Text)
            dlg.cmdOK.PerformClick()
        End Using
        Assert.Equal(1.09F, Kt)
        Assert.True(IsProjDirty)
    End Sub

    ' Mono's Close does nothing while another modal window is the active one, and the window
    ' manager takes a moment to make a new dialog active, so the click waits for that, as a user's
    ' click on the dialog would.
    Private Shared Sub ClickWhenActive(ByVal f As Form, ByVal c As Control)
        Dim act As Form = Form.ActiveForm
        If act Is Nothing OrElse act Is f OrElse Not act.Modal Then
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        ElseIf f.Visible Then
            f.BeginInvoke(New Action(Sub() ClickWhenActive(f, c)))
        End If
    End Sub

    Private Shared Function FindLabel(ByVal parent As Control, ByVal strText As String) As Label
        For Each c As Control In parent.Controls
            If TypeOf c Is Label AndAlso c.Text = strText Then Return c
            Dim lbl As Label = FindLabel(c, strText)
            If lbl IsNot Nothing Then Return lbl
        Next
        Return Nothing
    End Function

    ' 设备参数: 增加 adds a device to the library, which 确定 takes into the program's list.
    <Fact>
    Public Sub DeviceLibraryTakesANewDevice()
        ElectricityTests.NewSite(1)
        Dbcon.Close()
        Dim n As Integer = Device.Count
        Using f As New frmDevDB
            f.grdDev.OptionsBehavior.Editable = True
            f.Show()
            f.cmdInsert.PerformClick()
            f.cmdOK.PerformClick()
        End Using
        Assert.Equal(n + 1, iCur_Num_Dev)
        Assert.Equal("新设备", Device(n).Name)
        Assert.Equal(n, iCur_Ind_Dev)
        Assert.Equal("塔式起重机 QTZ63", Device(1).Name)
    End Sub

    ' 电器件参数: a breaker added on the 自动开关 page joins the breakers the calculation picks from;
    ' the next calculation gives the crane's 153.76 A line the new 180 A frame before the 200 A ones.
    <Fact>
    Public Sub PartsCatalogueTakesANewBreaker()
        ElectricityTests.NewSite(1)
        InitCal()
        Dim n As Integer = Switch.Count
        Using f As New frmDevice
            f.Show()
            CType(f.tabPara.TabPages(2).Controls(0), DataGridView).Rows.Add("CM1-180/3300-180A", "180", "180")
            f.cmdOK.PerformClick()
        End Using
        Assert.Equal(n + 1, iCur_Num_Swi)
        Assert.Equal(180.0F, Switch(n).Iz)
        InitCal()
        Assert.Equal("CM1-180/3300-180A", EG(1).Switch.Name)
        Dbcon.Close()
    End Sub

    ' 增加节点 on a main box: the trunk line panel opens for a new line; 保存 adds it under the box.
    ' (The main window is not shown here, so its buttons' handlers are called as their clicks do.)
    <Fact>
    Public Sub AddingATrunkLineUnderTheMainBox()
        ElectricityTests.NewSite(1)
        TreeNode_Refresh()
        sCurrentNodeKey = "ZPX0"
        sCurrentNodeText = "总配箱1"
        RunAnswering(Sub()
                         Invoke(Main, "ContextAddNode_Click", EventArgs.Empty)
                         Main.Pkpmgx1.txtName.Text = "干线B"
                         Invoke(Main.Pkpmgx1, "cmdOK_Click", EventArgs.Empty)
                     End Sub)
        Assert.Equal(2, CInt(iCur_Num_GX))
        Assert.Equal("干线B", GX(1).Name)
        Assert.Equal(0, GX(1).ZPXID)
        Assert.Equal(2, ZPX(0).Num_GX)
        Assert.Equal("干线B", Main.trnNode.Nodes.Find("ZPX0", True).Single().Nodes("GX1").Text)
        Dbcon.Close()
    End Sub

    ' 复制节点 on a trunk line, 粘贴节点 on the main box: the copy carries its box and equipment,
    ' which the calculation sizes as the original.
    <Fact>
    Public Sub PastingACopiedTrunkLineCopiesItsBoxAndEquipment()
        ElectricityTests.NewSite(1)
        TreeNode_Refresh()
        Main.sCopyKey = "GX0"
        GetType(MDIMain).GetField("curNode", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Main, Main.trnNode.Nodes.Find("ZPX0", True).Single())
        RunAnswering(Sub() Invoke(Main, "ContextPasteNode_Click", EventArgs.Empty), Press(DialogResult.Yes))

        Assert.Equal("干线2", GX(1).Name)
        Assert.Equal(2, ZPX(0).Num_GX)
        Assert.Equal(1, FPX(1).GXID)
        Assert.Equal(4, iCur_Num_EG)
        Assert.Equal(1, EG(3).FPXID)
        Assert.Equal("塔式起重机 QTZ63", EG(3).Device.Name)
        Assert.Equal(153.76, Math.Round(EG(3).Ijs, 2))
        Assert.Equal("分配箱2", Main.trnNode.Nodes.Find("GX1", True).Single().Nodes("FPX1").Text)
        Dbcon.Close()
    End Sub

    ' 复制节点 on the second main box, 粘贴节点 on the first: the copy goes between them, and it
    ' carries the second box's line, not the first's, and its protector position.
    <Fact>
    Public Sub PastingAMainBoxBeforeItsSourceCopiesItsLines()
        ElectricityTests.NewSite(2)
        ZPX.Add(New dZPX With {.Name = "总配箱2", .Num_GX = 1, .Kx = 0.7, .Len_Renamed = 20, .WireType = 2, .WireCore_Type = 1, .CableFS_Type = 1,
                                .WireFS_Type = 1, .WireInsuType = 1, .CableInsuType = 1, .TaoDia = 50, .SwiType = 2, .CreClass = 1, .CrePos = 1})
        ZPX(0).Num_GX = 1
        GX(1).ZPXID = 1
        TreeNode_Refresh()
        Main.sCopyKey = "ZPX1"
        GetType(MDIMain).GetField("curNode", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Main, Main.trnNode.Nodes.Find("ZPX0", True).Single())
        RunAnswering(Sub() Invoke(Main, "ContextPasteNode_Click", EventArgs.Empty), Press(DialogResult.Yes))

        Assert.Equal({"总配箱1", "总配箱3", "总配箱2"}, ZPX.Select(Function(z) z.Name))
        Assert.Equal(1, ZPX(1).CrePos)
        Assert.Equal({0, 2, 1}, GX.Select(Function(g) CInt(g.ZPXID)))
        Assert.Equal(2, FPX(2).GXID)
        Assert.Equal("干线3", Main.trnNode.Nodes.Find("ZPX1", True).Single().Nodes("GX2").Text)
        Dbcon.Close()
    End Sub

    ' 粘贴节点 selects the pasted line, and 删除【干线2】 right after deletes that line alone.
    <Fact>
    Public Sub DeletingRightAfterAPasteDeletesThePastedLine()
        ElectricityTests.NewSite(1)
        TreeNode_Refresh()
        Main.sCopyKey = "GX0"
        sCurrentNodeKey = "ZPX0"
        GetType(MDIMain).GetField("curNode", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Main, Main.trnNode.Nodes.Find("ZPX0", True).Single())
        RunAnswering(Sub() Invoke(Main, "ContextPasteNode_Click", EventArgs.Empty), Press(DialogResult.Yes))
        RunAnswering(Sub() Invoke(Main, "ContextDelNode_Click", EventArgs.Empty))

        Assert.Equal("总配箱1", ZPX.Single().Name)
        Assert.Equal("干线1", GX.Single().Name)
        Assert.Equal(2, iCur_Num_EG)
        Dbcon.Close()
    End Sub

    ' 增加 in a distribution box: the device picked in the library joins the box as a new group.
    <Fact>
    Public Sub AddingEquipmentToADistributionBox()
        ElectricityTests.NewSite(1)
        TreeNode_Refresh()
        iCur_Ind_GX = -1
        iCur_Ind_FPX = 0
        sCurrentNodeKey = "FPX0"
        sCurrentNodeText = "分配箱1"
        Main.Pkpmfpx1.LoadFPX(0)
        Dim iDev As Integer = Device.FindIndex(Function(d) d.Name = "混凝土搅拌机 JZC350")
        RunAnswering(Sub() Invoke(Main.Pkpmfpx1, "cmdInsert_Click", EventArgs.Empty),
                     Sub(f)
                         CType(f, frmDevDB).grdDev.FocusedRowHandle = iDev
                         CType(f, frmDevDB).cmdOK.PerformClick()
                     End Sub)
        RunAnswering(Sub() Assert.True(Main.Pkpmfpx1.SaveFPX(True)))

        Assert.Equal(3, iCur_Num_EG)
        Assert.Equal("混凝土搅拌机 JZC350", EG(2).Device.Name)
        Assert.Equal(0, EG(2).FPXID)
        Assert.Equal(3, FPX(0).Num_EG)
        Dbcon.Close()
    End Sub

    ' 设备 table of a box: a quantity typed in the grid stays in the row when the edit ends (the
    ' grid's CellValueChanged handler posts the row) and is saved with the box.
    <Fact>
    Public Sub EquipmentQuantityTypedInTheGridIsSaved()
        ElectricityTests.NewSite(1)
        TreeNode_Refresh()
        iCur_Ind_FPX = 0
        sCurrentNodeText = "分配箱1"
        Using f As New Form, p As New PKPMFPX With {.Dock = DockStyle.Fill}
            f.Controls.Add(p)
            f.Show()
            p.LoadFPX(0)
            p.GridControl1.CurrentCell = p.GridControl1.Rows(0).Cells("GridColumn3")
            p.GridControl1.BeginEdit(True)
            p.GridControl1.EditingControl.Text = "3"
            p.GridControl1.EndEdit()
            RunAnswering(Sub() Assert.True(p.SaveFPX(True)))
        End Using
        Assert.Equal(3, EG(0).Num)
        Dbcon.Close()
    End Sub

End Class
