Imports SGJSnet
Imports System.Windows.Forms
Imports System.Linq

' The formwork, tower-crane foundation and other forms routed to UpdateDataTemplate,
' UpdateDataSavage(1), UpdateDataGeneralMJ, UpdateDataJsJ, UpdateDataSuspendLoad and
' UpdataDataUnLoadMatter2023 keep what is typed under the names their input files and books read.
Public Class DataFormworkTests
    Implements IDisposable

    ''' <summary>
    ''' Main window shared by the class's tests; each Open looks for its form among this window's
    ''' MDI children, and Dispose frees it after the children.
    ''' </summary>
    Private ReadOnly frmMain As frmMainDev

    ''' <summary>
    ''' xUnit runs this before every test, so each test gets its own main window. The pictures are
    ''' placed and the app object is set before any form's Load runs. MdiMain.frmM points at the new
    ''' window before OpenNode is called.
    ''' </summary>
    Public Sub New()
        PlaceRunTimePictures()
        mdlPublic.app = New App1
        frmMain = New frmMainDev
        MdiMain.frmM = frmMain
        ' ReDim without Preserve drops every value an earlier form stored through Data.UpdateData,
        ' leaving a single empty slot.
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "T&1&P1&工程一"
    End Sub

    ''' <summary>
    ''' The child forms are disposed first, so none outlives the main window that owns it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In frmMain.MdiChildren
            f.Dispose()
        Next
        frmMain.Dispose()
    End Sub

    ' A module opened from the tool tree as a double click opens it.
    Private Function Open(Of T As Form)(ByVal strId As String) As T
        ' Array.Find returns Nothing when no open child is of type T, so an id that opens another
        ' form makes the test fail later on a null reference.
        frmMain.OpenNode(Change2Key(strId, True))
        Return CType(Array.Find(frmMain.MdiChildren, Function(f) TypeOf f Is T), T)
    End Function

    ' The calculation book of a module that computes in VB (calType 2: the book window).
    Private Shared Function Book(ByVal frm As BaseForm) As String
        ' These globals are reset on every call, so a second Book call on the same form starts
        ' from a fresh output object and control.
        frmTestMyControl = New frmTestMyControl1
        gclsOutPut = New clsOutPut
        gblnSigleCalc = False
        blnWordBook = True
        frm.Calc(2)
        ' The text is read before frmBk is closed; a later call then opens its own book window
        ' rather than reading this one.
        Dim strBook As String = frmBk.frmBookOut.Text
        frmBk.Close()
        Return strBook
    End Function

    <Fact>
    Public Sub ColumnFormworkBookComputesFromTheTypedValuesAndPourSpeed()
        Dim frm As frmTemplateDesign = Open(Of frmTemplateDesign)("100181")
        frm.TextEdit1.Text = "600" : frm.TextEdit2.Text = "500"
        frm.TextEdit4.Text = "50" : frm.TextEdit5.Text = "100" : frm.TextEdit6.Text = "250"
        frm.ButtonEdit1.Text = "30" : frm.ButtonEdit2.Text = "2"
        glngSign = 18   ' as the form's Load sets it for the dialog
        ' The lateral pressure dialog (新浇混凝土侧压力) keeps its values as it closes.
        Dim pour = Sub(ByVal strSpeed As String)
                       Using dlg As New frmConcreteYLCal
                           dlg.TextEdit1.Text = "24" : dlg.TextEdit2.Text = "5" : dlg.TextEdit3.Text = "20"
                           dlg.TextEdit4.Text = strSpeed : dlg.TextEdit7.Text = "0.85" : dlg.TextEdit5.Text = "3"
                           Data.UpdateData(True, dlg)
                       End Using
                   End Sub
        ' With speed 4, F1 = 0.22×24×5×0.85×√4 = 26.4×0.85×2 = 44.88, which the book must show.
        pour("4")

        Dim strBook As String = Book(frm)
        Assert.Contains("柱断面长度B=600mm", strBook)
        Assert.Contains("木方间距l=250mm", strBook)
        Assert.Contains("V──混凝土的浇筑速度，取4m/h", strBook)
        ' The book's other case is γc×H = 24×3 = 72.00, checked next.
        Assert.Contains("F1=44.88kN/m2", strBook)   ' 0.22×24×5×0.85×√4
        Assert.Contains("依据公式2可得  F1=72.00kN/m2", strBook)   ' γc×H = 24×3

        ' Halving √V from 2 to 1 halves F1 to 22.44, showing the book follows the speed stored in
        ' the dialog.
        pour("1")
        Assert.Contains("F1=22.44kN/m2", Book(frm))
    End Sub

    <Fact>
    Public Sub PileFoundationBookComputesFromThePileLength()
        Dim frm As FRMPEGBASE_GF = Open(Of FRMPEGBASE_GF)("10001")
        With frm.TowerParam1
            .ComboBoxEdit1.SelectedIndex = 1             ' 按塔吊说明书计算
            .TextEdit3.Text = "40" : .TextEdit4.Text = "1.6" : .TextEdit1.Text = "450" : .TextEdit2.Text = "60"
            .PopupContainerEdit1.Text = "630" : .PopupContainerEdit2.Text = "800"
            .TextEdit5.Text = "1500" : .TextEdit6.Text = "1800" : .TextEdit7.Text = "500"
            .TextEdit11.Text = "30" : .TextEdit13.Text = "450" : .TextEdit12.Text = "70"
        End With
        frm.TextEdit5.Text = "5" : frm.TextEdit11.Text = "1.35" : frm.TextEdit12.Text = "200"
        frm.TextEdit13.Text = "-1" : frm.TextEdit14.Text = "-3" : frm.TextEdit15.Text = "0.5"
        frm.ComboBoxEdit4.Text = "C35" : frm.ComboBoxEdit5.Text = "C30"
        frm.TextEdit16.Text = "0.8" : frm.TextEdit17.Text = "3.2" : frm.PopupContainerEdit1.Text = "0"
        frm.ComboBoxEdit6.Text = "HRB400" : frm.TextEdit1.Text = "360" : frm.ComboBoxEdit11.Text = "20"
        frm.ComboBoxEdit12.Text = "12" : frm.PopupContainerEdit3.Text = "0.65"
        frm.ComboBoxEdit3.Text = "HRB400" : frm.TextEdit2.Text = "360" : frm.ComboBoxEdit2.Text = "25"
        frm.ComboBoxEdit10.Text = "150" : frm.ComboBoxEdit16.Text = "20" : frm.ComboBoxEdit15.Text = "150"
        frm.TextEdit19.Text = "50" : frm.ComboBoxEdit13.Text = "20" : frm.ComboBoxEdit14.Text = "8"
        frm.SpinEdit1.Text = "1"                         ' one soil layer
        ' The single row matches SpinEdit1's count of one layer. Its third and fourth cells are
        ' the 50 and 1000 that appear in the Ra line below.
        frm.TuGrid1.dt.Rows(0).ItemArray = New Object() {"粘土", "30", "50", "1000"}
        frm.TextEdit20.Text = "10"
        Dim strBook As String = Book(frm)
        Assert.Contains("桩入土深度:10m", strBook)
        ' The book gives 3.20×(10×50) = 1600 and 1000×0.64 = 640, so Ra = 2240.00kN at a 10 m
        ' depth.
        Assert.Contains("Ra=3.20×(10×50)+1000×0.64=2240.00kN", strBook)   ' u·qsa·l + qpa·Ap

        frm.TextEdit20.Text = "20"
        ' At 20 m, 3.20×1000 + 640 = 3840.00kN, so only the side term grows with the length.
        Assert.Contains("Ra=3.20×(20×50)+1000×0.64=3840.00kN", Book(frm))
    End Sub

    <Fact>
    Public Sub LiftingPointBookComputesFromTheColumnLength()
        Dim frm As frmDiaoDian = Open(Of frmDiaoDian)("10095")
        frm.ComboBoxEdit1.SelectedIndex = 0              ' 一点绑扎起吊
        frm.TextEdit1.Text = "6100" : frm.TextEdit2.Text = "400" : frm.TextEdit3.Text = "500"
        Dim strBook As String = Book(frm)
        Assert.Contains("柱截面高度 h=500mm", strBook)
        ' 0.3×6100 = 1830 is computed from the typed column length of 6100.
        Assert.Contains("0.3l=0.3×6100=1830mm", strBook)
        Assert.Contains("故吊点位置在离柱一端1900mm 处", strBook)
    End Sub

    <Fact>
    Public Sub PileStabilityInputFileHoldsTheFieldsAndTables()
        Dim frm As frmPegSteady = Open(Of frmPegSteady)("100031")
        frm.TextEdit1.Text = "-8" : frm.TextEdit2.Text = "6" : frm.TextEdit7.Text = "1800"
        frm.ComboBoxEdit1.SelectedIndex = 1              ' 矩形荷载
        frm.InitData2()                                  ' the support table, as the form's Load makes it
        frm.SpinEdit3.Text = "2"
        frm.dt_zc.Rows(0)(1) = "-2" : frm.dt_zc.Rows(0)(2) = "120"
        frm.dt_zc.Rows(1)(1) = "-5" : frm.dt_zc.Rows(1)(2) = "150"
        Data.UpdateData(True, frm)
        ' SaveDataToFile is non-public, so it is reached through reflection. Its Boolean result
        ' must be True before the file is read.
        Assert.True(CBool(frm.GetType().GetMethod("SaveDataToFile", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, Nothing)))
        Dim strLines() As String = File.ReadAllLines(getCFGPath() & "CAL_PegSteady.DAT")
        ' The file is deleted before any assertion, so a failed check does not leave it behind for
        ' the next run.
        File.Delete(getCFGPath() & "CAL_PegSteady.DAT")
        Assert.Equal(New String() {"-8", "6"}, strLines.Take(2).ToArray())
        Assert.Equal("1800", strLines(6))
        Assert.Equal("1", strLines(8))
        ' The support table's rows end the file: their count, then elevation and force of each.
        Assert.Equal(New String() {"2##############", "-2", "120", "-5", "150"}, strLines.Skip(strLines.Length - 5).ToArray())
    End Sub

    <Fact>
    Public Sub BeamSupportInputFileHoldsTheTypedValues()
        ' Each tested line index below is fixed by the order in which SaveDataToFile writes its
        ' values.
        Dim frm As frmBeamA = Open(Of frmBeamA)("10021")
        frm.TextEdit14.Text = "0.35" : frm.TextEdit15.Text = "0.9"
        frm.ComboBoxEdit7.Text = "0.9" : frm.TextEdit9.Text = "8.5"
        frm.yTubeD.Text = "48.3" : frm.yTubeT.Text = "3.2"
        Data.UpdateData(True, frm)
        Assert.True(CBool(frm.GetType().GetMethod("SaveDataToFile", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, Nothing)))
        Dim strLines() As String = File.ReadAllLines(getCFGPath() & "CAL_TLKBEAMA.DAT")
        File.Delete(getCFGPath() & "CAL_TLKBEAMA.DAT")
        ' Beam width and height, the pole spacing along the beam, the height, the pole's tube.
        Assert.Equal(New String() {"0.35", "0.9"}, strLines.Skip(10).Take(2).ToArray())
        ' The 0.9 at index 13 comes from ComboBoxEdit7. The 0.9 at index 11 comes from TextEdit15,
        ' so the two stay apart even though both hold 0.9.
        Assert.Equal("0.9", strLines(13))
        Assert.Equal("8.5", strLines(18))
        ' The tube diameter and wall thickness land at indices 23 and 24, after the height of 8.5
        ' at index 18.
        Assert.Equal(New String() {"48.3", "3.2"}, strLines.Skip(23).Take(2).ToArray())
    End Sub

End Class
