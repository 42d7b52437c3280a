Imports SGJSnet
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms

' The wheel-, bowl- and disc-lock forms keep what is typed into them under the named
' values that their solver input files read (UpdateDataLunKouJSJ, UpdateDataWanKouJSJ,
' UpdateDataPanKouJSJ, UpdateDataPanKouJSJ2021). Each test opens one form of a handler as the main
' window opens a menu id, types values, stores them as the form's Calc does (Data.UpdateData) and
' lets the form's own SaveDataToFile write the input file beside the program.
Public Class DataLockFormsTests
    Implements IDisposable

    Private ReadOnly frmMain As frmMainDev
    Private ReadOnly lstFiles As New List(Of String)

    Public Sub New()
        PlaceRunTimePictures()   ' the pictures the forms' Load shows
        mdlPublic.app = New App1
        ReDim Data.mstrdata(0)
        frmMain = New frmMainDev
        MdiMain.frmM = frmMain
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In frmMain.MdiChildren
            f.Close()
        Next
        frmMain.Dispose()
        For Each strFile As String In lstFiles
            If File.Exists(strFile) Then File.Delete(strFile)
        Next
    End Sub

    ' The form of a menu id, opened by the main window.
    Private Function Open(Of T As Form)(ByVal strId As String) As T
        frmMain.OpenNode(Change2Key(strId, True))
        Return CType(Array.Find(frmMain.MdiChildren, Function(f) TypeOf f Is T), T)
    End Function

    ' The lines of the input file that the form's SaveDataToFile writes from the stored values.
    Private Function InputLines(ByVal frm As Form, ByVal strFile As String) As String()
        Data.UpdateData(True, frm)
        lstFiles.Add(Path.Combine(Application.StartupPath, strFile))
        Assert.True(CBool(frm.GetType().GetMethod("SaveDataToFile", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing)))
        Return File.ReadAllLines(lstFiles(lstFiles.Count - 1)).Select(Function(s) s.Trim("#"c, " "c)).ToArray()
    End Function

    <Fact>
    Public Sub WheelLockScaffoldWritesTypedValuesToItsInputFile()
        Dim frm As frmBJLunKouJSJ = Open(Of frmBJLunKouJSJ)("202111001")
        frm.ComboBoxEdit6.SelectedIndex = 3
        frm.TextEdit1.Text = "24.5"
        frm.Wind_JSJ1.PopupContainerEdit3.Text = "0.45"
        Dim lines() As String = InputLines(frm, "CAL_BJLKJsj.DAT")
        Assert.Equal({"1.2", "24.5", "0.45"}, {lines(3), lines(16), lines(18)})
    End Sub

    <Fact>
    Public Sub BowlLockScaffoldWritesTheSpacingOfItsListAndTypedValues()
        Dim frm As frmWanKouJSJ = Open(Of frmWanKouJSJ)("201706001")
        frm.ComboBoxEdit6.SelectedIndex = 2
        frm.TextEdit1.Text = "30"
        frm.Wind_JSJ1.PopupContainerEdit3.Text = "0.45"
        Dim lines() As String = InputLines(frm, "CAL_TWANKOU.DAT")
        Assert.Equal({"1.2", "30", "0.45"}, {lines(5), lines(15), lines(17)})
    End Sub

    <Fact>
    Public Sub DiscLockBeamSupport2018WritesTypedValuesToItsInputFile()
        Dim frm As frmPanKouBeam2018 = Open(Of frmPanKouBeam2018)("201801003")
        frm.TextEdit22.Text = "1.1"
        frm.TextEdit23.Text = "1.5"
        frm.ComboBoxEdit2.SelectedIndex = 1
        Dim lines() As String = InputLines(frm, "CAL_TPANKOUBEAMNEW.DAT")
        Assert.Equal({"1.1", "1.5", "8"}, {lines(1), lines(9), lines(18)})
    End Sub

    <Fact>
    Public Sub DiscLockSlabSupport2021WritesTypedValuesToItsInputFile()
        Dim frm As frmPanKouZCJ2021 = Open(Of frmPanKouZCJ2021)("202108007")
        frm.ComboBoxEdit9.SelectedIndex = 1
        frm.TextEdit28.Text = "1.1"
        frm.ComboBoxEdit6.SelectedIndex = 3
        Dim lines() As String = InputLines(frm, "CAL_TPANKOUZCJ.DAT")
        Assert.Equal({"1", "1.1", "1.2"}, {lines(0), lines(1), lines(7)})
        ' The handler's cantilever form has its load panel on the form, where it can be typed into.
        Assert.IsType(Of frmPanKouXT2021)(New frmPanKouXT2021().HeZhai_JSJ1.FindForm())
    End Sub

End Class
