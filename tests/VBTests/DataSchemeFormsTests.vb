Imports SGJSnet
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports DocumentFormat.OpenXml.Packaging

' The scheme forms (UpdateData_FA, _FA1, _FA2) and the petrochemical forms (UpdateDataSH)
' keep their fields under the names that the scheme writers and the solver's input file read. A
' scheme form opens from the scheme tree's id as 009's main window opens it, its fields are typed
' in and its 方案 button writes the .docx; the scheme's questions (no saved book to add, a template
' file missing) are answered OK.
Public Class DataSchemeFormsTests
    Implements IDisposable

    Private ReadOnly frmMain As frmMainDev
    Private WithEvents tmr As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New()
        app = New App1
        frmMain = New frmMainDev
        MdiMain.frmM = frmMain
        gclsOutPut = New clsOutPut
        gblnSigleCalc = False
        blnWordBook = True
        gstrCurPro = "〖1〗一号楼"
        ReDim Data.mstrdata(0), Data.mProData(0)
        Data.CurSubPro = "A&1&P1&一号楼"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Dispose()
        For Each f As Form In frmMain.MdiChildren
            f.Dispose()
        Next
        frmMain.Dispose()
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal AndAlso x.GetType().Name = "MessageBoxForm")
        If f IsNot Nothing Then f.BeginInvoke(New MethodInvoker(Sub() f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()))
    End Sub

    Private Shared Function Member(ByVal obj As Object, ByVal strName As String) As Object
        Return obj.GetType().GetProperty(strName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(obj)
    End Function

    ' Opens the scheme of strId, types the values (control name, text) and presses 方案; the
    ' text of the .docx written.
    Private Function SchemeText(ByVal strId As String, ParamArray values() As String) As String
        frmMain.OpenNode(Change2Key(strId, True))
        Dim frm As Form = frmMain.MdiChildren.Last()
        For i As Integer = 0 To values.Length - 1 Step 2
            CType(Member(frm, values(i)), Control).Text = values(i + 1)
        Next
        gFangAnFileName = ""
        frm.GetType().GetMethod("SimpleButton1_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {frm, EventArgs.Empty})
        Application.DoEvents()
        Assert.True(File.Exists(gFangAnFileName), strId & ": no scheme written")
        Try
            Using doc As WordprocessingDocument = WordprocessingDocument.Open(gFangAnFileName, False)
                Return doc.MainDocumentPart.Document.Body.InnerText
            End Using
        Finally
            File.Delete(gFangAnFileName)
        End Try
    End Function

    <Fact>
    Public Sub DiscLockBeamSupportSchemeHoldsTheTypedBeam()
        Dim strText As String = SchemeText("A11022", "TextEdit14", "300", "TextEdit15", "800", "TextEdit9", "6.5")
        Assert.Contains("梁宽300mm，梁高800mm", strText)
        Assert.Contains("脚手架搭设高度6.5m", strText)
    End Sub

    <Fact>
    Public Sub SteelSupportSchemeHoldsTheChosenForms()
        Dim strText As String = SchemeText("A11108", "ComboBoxEdit1", "钢管支撑", "ComboBoxEdit3", "重叠连接")
        Assert.Contains("钢支撑形式为：钢管支撑", strText)
        Assert.Contains("水平纵横支撑连接形式为：重叠连接", strText)
    End Sub

    ' The writers name a table's cells from (1, 1, 1), as Word does; the .docx writer took them from 0.
    <Fact>
    Public Sub DiaphragmWallSchemeFillsItsSoilTable()
        Dim strText As String = SchemeText("A11101", "TextEdit1", "101")
        Assert.Contains("连续墙总长度:101m", strText)
        Assert.Contains("序号土名称土层厚度(m)", strText)
    End Sub

    <Fact>
    Public Sub TowerCraneSchemeHoldsTheNumberOfAttachments()
        Assert.Contains("附墙道数：3", SchemeText("A11501", "SpinEdit1", "3"))
    End Sub

    ' The petrochemical forms are on no tree of this build: 双排标准扣件脚手架计算 is made as its ShowMe
    ' would, not shown (its Load wants the pictures the test host lacks), and its 计算书 writes
    ' CAL_TKOUJIAN.DAT before it starts JS.exe, which is not beside the test host.
    <Fact>
    Public Sub PetrochemicalScaffoldWritesTheTypedSpacingsToTheSolver()
        Using frm As New frmKouJianJSJ_SH
            frm.MdiParent = frmMain
            frm.JsJ_DS1.TextEdit2.Text = "1.5"
            frm.JsJ_DS1.TextEdit1.Text = "1.05"
            frm.JsJ_DS1.TextEdit4.Text = "24"
            Try
                frm.Calc(0)
            Catch ex As FileNotFoundException
            End Try
        End Using
        Dim strFile As String = getCFGPath() & "CAL_TKOUJIAN.DAT"
        Dim lines As String() = File.ReadAllLines(strFile)
        File.Delete(strFile)
        Assert.Equal({"1.5############", "1.05###########"}, lines.Skip(4).Take(2).ToArray())
        Assert.Equal("24#############", lines(9))
    End Sub

End Class
