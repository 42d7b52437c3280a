Imports SGJSnet
Imports System.Windows.Forms

' The tests of this assembly share 009's module state (Data's values, the current item, the main
' window) and Windows Forms, so they run one after the other.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Dialogs that a calculation form opens for one of its values: the form stores its inputs, the
' dialog computes the value from them and the form shows it afterwards.
Public Class DialogTests

    ' Runs the caller's button handler; while its dialog is open, fills the dialog and presses OK.
    Private Shared Sub RunWithDialog(Of T As Form)(ByVal caller As Form, ByVal strHandler As String, ByVal fill As Action(Of T))
        ' The callers here are not inside a main window.
        MdiMain.frmM = Nothing
        Dim tmr As New Timer With {.Interval = 50}
        Dim blnSeen As Boolean = False
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     Dim dlg As T = TryCast(f, T)
                                     If dlg IsNot Nothing AndAlso dlg.Visible Then
                                         tmr.Stop()
                                         blnSeen = True
                                         fill(dlg)
                                         CType(dlg.Controls("SimpleButton1"), Button).PerformClick()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            caller.GetType().GetMethod(strHandler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                .Invoke(caller, New Object() {caller, Nothing})
        Finally
            tmr.Dispose()
        End Try
        Assert.True(blnSeen, "the dialog did not open")
    End Sub

    <Fact>
    Public Sub InfluenceRadiusComesBackIntoTheDewateringForm()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10022&1&P1&工程一"
        Using frm As New frmYongWater
            frm.TextEdit7.Text = "4.00"   ' drawdown sw (m), shared with the dialog
            frm.TextEdit8.Text = "2.00"   ' permeability k (m/d)
            RunWithDialog(Of frmCalcuR)(frm, "ButtonEdit1_ButtonClick",
                                        Sub(dlg)
                                            Assert.Equal("4.00", dlg.TextEdit1.Text)
                                            dlg.ComboBoxEdit1.SelectedIndex = 0   ' phreatic
                                            dlg.TextEdit3.Text = "15"             ' aquifer H (m)
                                        End Sub)
            ' R = 2·sw·√(k·H) = 2 × 4 × √30
            Assert.Equal("43.82", frm.ButtonEdit1.Text)
        End Using

        ' A confined aquifer: R = 10·sw·√k, the thickness plays no part.
        Assert.Equal(10 * 4 * Math.Sqrt(2), frmCalcuR.GetR(1, 4, 2, 0), 6)
    End Sub

    ' The dialog ends by disposing itself inside its ShowDialog (here its 取消); the
    ' windows that ShowDialog disabled, the main window among them, are enabled again.
    <Fact>
    Public Sub ClosedDialogGivesTheMainWindowBack()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10022&1&P1&工程一"
        MdiMain.frmM = Nothing
        Using main As New Form, frm As New frmYongWater
            main.Show()
            RibbonToolTests.WhileShown(Of frmCalcuR)(Sub() frm.GetType().GetMethod("ButtonEdit1_ButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {frm, Nothing}),
                                                     Sub(dlg) dlg.SimpleButton2.PerformClick())
            Assert.True(main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SiteLivingWaterComesBackIntoTheTemporaryWaterForm()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10027&1&P1&工程一"
        Using frm As New frmTempWater
            RunWithDialog(Of frmTempWaterLive)(frm, "ButtonEdit3_ButtonClick",
                                               Sub(dlg)
                                                   dlg.TextEdit1.Text = "100"    ' people P1
                                                   dlg.ButtonEdit1.Text = "30"   ' quota N3 (L per person and shift)
                                                   dlg.TextEdit2.Text = "1.5"    ' K4
                                                   dlg.TextEdit3.Text = "2"      ' shifts t
                                               End Sub)
            ' q3 = P1·N3·K4 / (t·8·3600) = 4500 / 57600 L/s
            Assert.Equal("0.078", frm.ButtonEdit3.Text)
        End Using
        ' The dialog's inputs stay with the item.
        Assert.Equal("100", Data.getdata(Data.FindValue("生活施工工地高峰昼夜人数", "")))
    End Sub

    <Fact>
    Public Sub PanelAndBattenValuesGoToTheColumnFormworkKeys()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "100181&1&P1&工程一"
        Using frm As New frmPoleKCal
            RunWithDialog(Of frmMatterSelect)(frm, "SimpleButton4_Click", Sub(dlg) dlg.TextEdit1.Text = "18")
        End Using
        ' The column formwork writes the "材料选择…" group to JS.exe; the whole group is stored.
        Assert.Equal("18", Data.getdata(Data.FindValue("材料选择面板的厚度", "")))
        Assert.Equal("9000", Data.getdata(Data.FindValue("材料选择木方的弹性模量", "")))
        Assert.Equal(-1, Data.FindValue("盘扣式面板厚度", ""))
    End Sub

End Class
