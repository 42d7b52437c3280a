Imports System.IO.Compression
Imports System.Reflection
Imports System.Windows.Forms
Imports OBTEREL

' Temporary site electricity (005): a project with a main box, a trunk line, a distribution box and
' two pieces of equipment is made from the template, saved and reopened; the load calculation sizes
' the equipment lines, and the report carries the results. The catalogue is the shipped DevDB.mdb.
Public Class ElectricityTests

    Friend Shared ReadOnly ExeDir As String = Path.GetDirectoryName(GetType(MDIMain).Assembly.Location)

    ' What the program does at start (catalogue) and for 新建 (template copy, settings), then what
    ' the three panels add: a main box, a trunk line, a box with a tower crane and a rammer.
    Friend Shared Function NewSite(ByVal nGX As Integer) As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(strDir)
        Device.Clear() : DeviceKind.Clear() : Switch.Clear() : DaoSwi.Clear() : Fuse.Clear()
        CrePrt.Clear() : Cable.Clear() : Wire.Clear() : Transformer.Clear()
        InitWireArea()
        ConnectDevDB()
        ReadDevDB()
        ReadParaFormDB()

        FileExt = ".OBTEREL"
        CreatProjectDataFile(strDir, "site", ExeDir & "\Database\WDW_DB.mdb")
        sCur_DB_Name = strDir & "site.OBTEREL"
        sCur_File_Name = strDir & "site"
        Assert.True(ConnectDatabase())
        CommonData_Init()
        ReadProjSetting()

        ZPX.Add(New dZPX With {.Name = "总配箱1", .Num_GX = nGX, .Kx = fDef_ZPX_Kx, .Len_Renamed = 20, .WireType = 2, .WireCore_Type = 1,
                                .CableFS_Type = 1, .WireFS_Type = 1, .WireInsuType = 1, .CableInsuType = 1, .TaoDia = 50, .SwiType = 2, .CreClass = 1, .CrePos = 1})
        For j As Integer = 0 To nGX - 1
            GX.Add(New dGX With {.Name = "干线" & (j + 1), .ZPXID = 0, .Num_FPX = 1, .Kx = 0.7, .Cosin_Fai = 0.8, .Len_Renamed = 30, .VType = 1, .WireType = 2,
                                  .WireCore_Type = 1, .CableFS_Type = 1, .WireFS_Type = 1, .WireInsuType = 1, .CableInsuType = 1, .TaoDia = 50})
            FPX.Add(New dFPX With {.Name = "分配箱" & (j + 1), .GXID = j, .Num_EG = 2, .Kx = 0.7, .Cosin_Fai = 0.8, .Len_Renamed = 20, .VType = 1, .WireType = 2,
                                    .WireCore_Type = 1, .CableFS_Type = 1, .WireFS_Type = 1, .WireInsuType = 1, .CableInsuType = 1, .TaoDia = 50, .CrePos = 1})
            For Each strName As String In {"蛙式打夯机 HW-60", "塔式起重机 QTZ63"}
                Dim d As dDevice = Device.Find(Function(x) x.Name = strName)
                Dim g As New dElect_Group With {.Num = 1, .GroupID = EG.Count + 1, .FPXID = j, .Len_Renamed = 3, .WireType = 2, .WireCore_Type = 1,
                                                .CableFS_Type = 1, .CableInsuType = 1, .TaoDia = 50}
                g.Device = New dDevice With {.Name = d.Name, .sPe = d.sPe, .Pe = d.Pe, .Kx = d.Kx, .Jc = d.Jc, .Jc1 = d.Jc1,
                                             .Cosin_Fai = d.Cosin_Fai, .VType = d.VType, .Type = d.Type}
                EG.Add(g)
            Next
        Next
        iCur_Num_GX = GX.Count : iCur_Num_FPX = FPX.Count : iCur_Num_EG = EG.Count
        sCur_PRJ_Name = "Site One"
        SaveDatabase()
        Return strDir
    End Function

    <Fact>
    Public Sub SavedProjectReopensWithItsTree()
        Dim strDir As String = NewSite(1)
        CommonData_Init()
        Assert.True(ConnectDatabase())
        ReadDatabase()

        Assert.Equal("Site One", sCur_PRJ_Name)
        Assert.Equal("总配箱1", ZPX.Single().Name)
        Assert.Equal(0, GX.Single().ZPXID)
        Assert.Equal(1, GX(0).Num_FPX)
        Assert.Equal(0, FPX.Single().GXID)
        Assert.Equal(2, iCur_Num_EG)
        Assert.Equal("塔式起重机 QTZ63", EG(1).Device.Name)
        Assert.Equal(0.25F, EG(1).Device.Jc1)
        Dbcon.Close()
    End Sub

    ' CalEG: Ijs = Pe·√(Jc/Jc1) (rounded to 0.01 kW) / (1.732·Uxi·cosφ); the cable is the first by
    ' ampacity above Ijs·Kt, the breaker the first by rating with I ≥ Ijs and a trip setting ≥ 1.1·Ijs.
    <Fact>
    Public Sub LoadCalculationSizesTheCraneLine()
        NewSite(1)
        InitCal()

        ' By hand: 48·√(0.4/0.25) = 60.72 kW; 60.72 / (1.732 × 0.38 × 0.6) = 153.76 A.
        Assert.Equal(153.76, Math.Round(EG(1).Ijs, 2))
        ' Without a duty-cycle conversion: 3 / (1.732 × 0.38 × 0.68) = 6.70 A.
        Assert.Equal(6.7, Math.Round(EG(0).Ijs, 2))
        Assert.Equal("3×70+2×35", EG(1).Cable.Section)       ' 171 A; 3×50+2×25 carries only 138 A
        Assert.Equal("DZ20Y-200/3300-180A", EG(1).Switch.Name) ' 160 A < 1.1 × 153.76 A
        Assert.Equal("VV-3×70+2×35", EG(1).sWire)
        Dbcon.Close()
    End Sub

    ' Protection class 2 gives the trunk line a leakage protector; back at class 1 a new run drops it.
    <Fact>
    Public Sub RerunAfterClassChangeDropsTheTrunkProtector()
        NewSite(1)
        ZPX(0).CreClass = 2
        InitCal()
        Assert.NotEqual("未选择", GX(0).Creep_Prot.Name)
        ZPX(0).CreClass = 1
        InitCal()
        Assert.Equal("未选择", GX(0).Creep_Prot.Name)
        Dbcon.Close()
    End Sub

    <Fact>
    Public Sub ReportCarriesCurrentBreakerAndCable()
        Dim strDir As String = NewSite(1)
        InitCal()
        sCur_RTF_Name = strDir & "site.docx"
        WriteBookNew()

        Dim strXml As String
        Using zip As ZipArchive = ZipFile.OpenRead(strDir & "site.docx")
            Using r As New StreamReader(zip.GetEntry("word/document.xml").Open())
                strXml = System.Text.RegularExpressions.Regex.Replace(r.ReadToEnd(), "<[^>]+>", "")
            End Using
        End Using
        Assert.Contains("工程名称：Site One", strXml)
        Assert.Contains("= 153.76A", strXml)
        Assert.Contains("选择开关箱内开关为DZ20Y-200/3300-180A", strXml)
        Assert.Contains("选择VV-3×70+2×35", strXml)
        Dbcon.Close()
    End Sub

    ' Deleting the first trunk line drops its box and equipment; the second line's box and its
    ' equipment follow the renumbering.
    <Fact>
    Public Sub DeletingATrunkLineRenumbersTheRest()
        NewSite(2)
        DelGX(0, 0)

        Assert.Equal("干线2", GX.Single().Name)
        Assert.Equal(1, iCur_Num_GX)
        Assert.Equal(1, ZPX(0).Num_GX)
        Assert.Equal("分配箱2", FPX.Single().Name)
        Assert.Equal(0, FPX(0).GXID)
        Assert.Equal(2, iCur_Num_EG)
        Assert.All(EG, Sub(g) Assert.Equal(0, g.FPXID))
        Dbcon.Close()
    End Sub

    ' Project settings: dlgK gives the ampacity factor K = √((θm − θ2) / (θm − θ1)).
    <Fact>
    Public Sub AmpacityFactorFromTemperatures()
        Using dlg As New dlgK
            dlg.Show()
            dlg.tText0.Text = "65"
            dlg.tText1.Text = "25"
            dlg.tText2.Text = "30"
            dlg.cmdOK.PerformClick()
            Dim k As Double = GetType(dlgK).GetField("mK", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg)
            Assert.Equal(Math.Sqrt(35 / 40), k, 6)
        End Using
    End Sub

    ' Without /PKPM_WEBCMIS the start-up runs the dongle check; with no dongle it refuses.
    <Fact>
    Public Sub DongleCheckRefusesWithoutAKey()
        Dim main As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(MDIMain))
        Dim ok As Boolean = GetType(MDIMain).GetMethod("CheckDog", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, New Object() {False})
        Assert.False(ok)
    End Sub

    ' 临电规范: the code texts open from Doc\CodePart*.rtf in the viewer; after 生成 the viewer shows the report.
    <Fact>
    Public Sub ViewerShowsCodeTextAndReport()
        Using f As New frmTestMyControl
            f.ShowMe(ExeDir & "\Doc\CodePart1.rtf")
            Assert.Contains("总则", f.TextControl1.Text)
            Dim strDir As String = NewSite(1)
            InitCal()
            sCur_RTF_Name = strDir & "site.docx"
            WriteBookNew()
            Dbcon.Close()
            f.LoadFile(sCur_RTF_Name)
            Assert.Contains("选择开关箱内开关为DZ20Y-200/3300-180A", f.TextControl1.Text)
        End Using
    End Sub

    ' frmSelect: choosing another breaker for the crane's line in the tree changes the equipment's breaker.
    <Fact>
    Public Sub SelectFormAdjustsTheCraneBreaker()
        NewSite(1)
        InitCal()
        Using f As New frmSelect
            f.Show()
            f.TreeList1.FocusedNode = f.TreeList1.FindNodeByFieldValue("sn", "eg1")
            f.TreeList1.FocusedColumn = f.TreeList1.Columns("switch_Renamed")
            f.cmbSwitch.Items.Add("DZ20Y-200/3300-160A")
            Dim cmb As New ComboBox
            cmb.Items.Add("DZ20Y-200/3300-160A")
            cmb.SelectedIndex = 0
            GetType(frmSelect).GetMethod("cmbSwitch_SelectedIndexChanged", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {cmb, EventArgs.Empty})
        End Using
        Assert.Equal("DZ20Y-200/3300-160A", EG(1).Switch.Name)
        Dbcon.Close()
    End Sub

    ' Recent projects: the newest first, one entry per file, nine at most unless pinned.
    <Fact>
    Public Sub RecentProjectsKeepNineNewestAndPinned()
        Dim strFile As String = Path.GetTempFileName()
        File.WriteAllLines(strFile, {"a.OBTEREL,true", "b.OBTEREL,false"})
        Dim mru As New MRUArrayList(New Panel, Nothing, Nothing)
        mru.Init(strFile, "")
        For i As Integer = 1 To 9
            mru.InsertElement("p" & i & ".OBTEREL")
        Next
        mru.InsertElement("P9.obterel")
        Assert.Equal("P9.obterel", mru(0))
        Assert.Equal(10, mru.Count)
        Assert.Contains("a.OBTEREL", mru.ToArray())
        Assert.DoesNotContain("b.OBTEREL", mru.ToArray())
    End Sub

End Class
