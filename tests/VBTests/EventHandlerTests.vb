Imports SGJSnet
Imports System.Windows.Forms

' Events of 009's forms that had no handler joined: each test raises one through its
' control and sees the handler's effect.
Public Class EventHandlerTests

    <Fact>
    Public Sub WinterConcreteLoadFillsTheFormAndTheFirstTwoStepsCompute()
        MdiMain.frmM = Nothing
        app = New App1
        Dim frm As New frmDJSG_CSWD
        Try
            frm.Show()                                       ' Load
            Assert.Equal("150", frm.gw_c.Text)
            Assert.Equal(1, CType(frm.whc_c.DataSource, DataTable).Rows.Count)
            Assert.False(frm.XtraTabControl1.TabPages(1).PageEnabled)

            frm.cmdCal_0.PerformClick()
            ' T0 = [0.92(300·5 + 700·20 + 1200·(-5)) + 4.2·60·(150 - 35 - 24) + 4.2·35·20
            '       - 2.1·24·5 - 335·24] / (4.2·150 + 0.92·2200); the stone is frozen
            Assert.Equal("9.92", frm.t0_c1.Text)
            Assert.Equal("9.92", frm.t0_c2.Text)
            Assert.True(frm.XtraTabControl1.TabPages(1).PageEnabled)

            frm.XtraTabControl1.SelectedTabPageIndex = 1
            frm.cmdCal_1.PerformClick()
            ' T1 = T0 - 0.16 (T0 - Ti), Ti = 10
            Assert.Equal("9.93", frm.t1_c1.Text)
            Assert.Equal("9.93", frm.t1_c2.Text)

            ' Back-solving the water temperature from that mixture temperature gives the 60 ℃ back.
            frm.XtraTabControl1.SelectedTabPageIndex = 0
            frm.xz1.SelectedIndex = 1
            frm.t0_c1.Text = "9.917"
            frm.cmdCal_0.PerformClick()
            Assert.Equal("60.00", frm.tw_c.Text)
        Finally
            frm.Dispose()
            zKilltmpFile()      ' the step files the calculations wrote beside the program
        End Try
    End Sub

    <Fact>
    Public Sub ElectricHeatingPowerOnTheDefaultsIncludesTheReserveFactor()
        MdiMain.frmM = Nothing
        app = New App1
        Dim frm As New frmDJSG_DJJR
        Try
            frm.Show()                                       ' Load: qz = 15700, t = 5
            frm.cmdCal.PerformClick()
            ' p1 = 1.25·qz / (3.617·t) = 1.25·15700 / 18.085, the default result Load shows
            Assert.Equal("1085.15", frm.p1_c.Text)
        Finally
            frm.Dispose()
            zKilltmpFile()
        End Try
    End Sub

    <Fact>
    Public Sub SteamPipeTotalHeatAddsTheIsothermalLossOnce()
        MdiMain.frmM = Nothing
        app = New App1
        Dim frm As New frmDJSG_MGMB
        Try
            frm.Show()                                       ' Load: z1 = z2 = 10
            frm.cmdCal.PerformClick()
            ' q6 = q4 + q5·z2 = 50859.20 + 535.936·10
            Assert.Equal("56218.56", frm.q6_c.Text)
        Finally
            frm.Dispose()
            zKilltmpFile()
        End Try
    End Sub

    <Fact>
    Public Sub BeamSupportLoadCodeLocksItsFactorsAndDataTakesTheForm()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10021&1&P1&工程一"
        Using frm As New frmBeamA
            frm.Combo_Load.SelectedIndex = 0       ' GB50068
            Assert.Equal("1.30", frm.TDeadLoad.Text)
            Assert.False(frm.TLiveLoad.Enabled)
            frm.Combo_Load.SelectedIndex = 1       ' custom factors
            Assert.True(frm.TLiveLoad.Enabled)

            ' Data routes the form by its name, so the beam width goes under the name its input
            ' file and book read.
            frm.TextEdit14.Text = "0.35"
            Data.UpdateData(True, frm)
            Assert.Equal("0.35", Data.getdata(Data.FindValue("LKB梁截面宽度", "")))
        End Using
    End Sub

    <Fact>
    Public Sub DiscLockSlabSupportRockGroundGivesFactorOne()
        Using frm As New frmDbPanKouManTang2021
            frm.ComboBoxEdit20.SelectedIndex = 1   ' clay
            frm.ComboBoxEdit19.SelectedIndex = 1   ' on fill
            Assert.Equal("0.5", frm.PopupContainerEdit2.Text)
            frm.ComboBoxEdit20.SelectedIndex = 2   ' rock, concrete
            Assert.Equal("1.0", frm.PopupContainerEdit2.Text)
            Assert.False(frm.ComboBoxEdit19.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DiscLockCantileverMainBeamKindRefillsItsSections()
        Using frm As New frmPanKouXT
            frm.ComboBoxEdit2.SelectedIndex = 1    ' channel
            Assert.Equal("主梁槽钢型号", frm.Label5.Text)
            Assert.Equal("[16a槽钢", frm.ComboBoxEdit1.Text)
        End Using
    End Sub

    ' The click starts JSJ\SGJSJS.exe -MJ beside the program: clicked in a child process run from 009's
    ' build folder, as ExternalProgramTests clicks frmMainDev's items.
    <Fact>
    Public Sub TestMainWindowScaffoldButtonStartsItsProgram()
        Dim strArgs() As String = ExternalProgramTests.ClickAndFindStarted("复杂脚手架", "SGJSJS.exe", GetType(EventHandlerTests).GetMethod(NameOf(ClickTestWindowScaffold)))
        Assert.Equal(ExternalProgramTests.MainProgramFolder() & "\JSJ\SGJSJS.exe", strArgs(1))
        Assert.Equal("-MJ", strArgs(2))
    End Sub

    ' Run in the child process.
    Public Shared Sub ClickTestWindowScaffold(ByVal strCaption As String)
        Using frm As New frmMainDevTest
            frm.iJSJ.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub MixProportionLoadJoinsThePopups()
        MdiMain.frmM = Nothing
        Dim frm As New frmPHBCommon
        Try
            frm.Show()
            Assert.Same(frm.PopupContainerControl3, frm.PopupContainerEdit3.Properties.PopupControl)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DiaphragmWallTableKeepsItsRowNumbersClosed()
        Using frm As New frmLianXiuQiang
            Dim dt As New DataTable
            dt.Columns.Add("序号")
            dt.Columns.Add("名称")
            dt.Rows.Add("1", "")
            frm.GridControl1.DataSource = dt
            frm.Show()
            Dim grid As DataGridView = frm.GridControl1
            grid.CurrentCell = grid.Rows(0).Cells(0)
            Assert.False(grid.BeginEdit(False))
            grid.CurrentCell = grid.Rows(0).Cells(1)
            Assert.True(grid.BeginEdit(False))
        End Using
    End Sub

    <Fact>
    Public Sub WindProvinceChangeClearsTheCity()
        Using wind As New Wind_JSJ
            wind.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"北京", "云南"})
            wind.ComboBoxEdit2.Text = "北京市"
            wind.ComboBoxEdit3.SelectedIndex = 1
            Assert.Equal("", wind.ComboBoxEdit2.Text)
        End Using
    End Sub

End Class
