Imports SGJSnet
Imports System.Windows.Forms

' Issue 25: the formwork, tower-crane foundation and other forms routed to UpdateDataTemplate,
' UpdateDataSavage(1), UpdateDataGeneralMJ, UpdateDataJsJ, UpdateDataSuspendLoad and
' UpdataDataUnLoadMatter2023 keep what is typed under the names their input files and books read.
Public Class DataFormworkTests
    Implements IDisposable

    Private ReadOnly frmMain As frmMainDev

    Public Sub New()
        mdlPublic.app = New App1
        frmMain = New frmMainDev
        MdiMain.frmM = frmMain
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "T&1&P1&工程一"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In frmMain.MdiChildren
            f.Dispose()
        Next
        frmMain.Dispose()
    End Sub

    ' A module opened from the tool tree as a double click opens it.
    Private Function Open(Of T As Form)(ByVal strId As String) As T
        frmMain.OpenNode(Change2Key(strId, True))
        Return CType(Array.Find(frmMain.MdiChildren, Function(f) TypeOf f Is T), T)
    End Function

    ' The calculation book of a module that computes in VB (calType 2: the book window).
    Private Shared Function Book(ByVal frm As BaseForm) As String
        frmTestMyControl = New frmTestMyControl1
        gclsOutPut = New clsOutPut
        gblnSigleCalc = False
        blnWordBook = True
        frm.Calc(2)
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
        ' The lateral pressure dialog (新浇混凝土侧压力) keeps its values as it closes.
        Dim pour = Sub(ByVal strSpeed As String)
                       Using dlg As New frmConcreteYLCal
                           dlg.TextEdit1.Text = "24" : dlg.TextEdit2.Text = "5" : dlg.TextEdit3.Text = "20"
                           dlg.TextEdit4.Text = strSpeed : dlg.TextEdit7.Text = "0.85"
                           Data.UpdateData(True, dlg)
                       End Using
                   End Sub
        pour("4")

        Dim strBook As String = Book(frm)
        Assert.Contains("柱断面长度B=600mm", strBook)
        Assert.Contains("木方间距l=250mm", strBook)
        Assert.Contains("V──混凝土的浇筑速度，取4m/h", strBook)
        Assert.Contains("F1=44.88kN/m2", strBook)   ' 0.22×24×5×0.85×√4

        pour("1")
        Assert.Contains("F1=22.44kN/m2", Book(frm))
    End Sub

End Class
