Imports SGJSnet
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms

' Issue 34: the module forms opened from the main window showed blank and faint captions and
' drop-downs with no items. A DevExpress control paints in its own appearance, not in its form's
' (the forms' white Appearance.ForeColor, their 10.5-point font), and its captions and list items
' show even where Mono's own controls would leave out a line of Chinese text taller than their box;
' a value box's text does not run under the button on its left; a radio group's choices stay inside it.
Public Class AppearanceTests
    Implements IDisposable

    Private ReadOnly frmMain As frmMainDev

    Public Sub New()
        PlaceRunTimePictures()
        mdlPublic.app = New App1
        frmMain = New frmMainDev
        MdiMain.frmM = frmMain
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In frmMain.MdiChildren
            f.Dispose()
        Next
        frmMain.Dispose()
    End Sub

    Private Function Open(Of T As Form)(ByVal strId As String) As T
        frmMain.OpenNode(Change2Key(strId, True))
        Return CType(Array.Find(frmMain.MdiChildren, Function(f) TypeOf f Is T), T)
    End Function

    <Fact>
    Public Sub DevExpressControlsTakeTheirOwnFontAndTextColour()
        ' 伸缩缝间距: a white form; its buttons and the labels on its DevExpress panel are not white.
        Dim slot As frmSlotSpace = Open(Of frmSlotSpace)("10006")
        slot.ForeColor = slot.Appearance.ForeColor      ' as it loads in a shown main window
        Assert.Equal(Color.White, slot.ForeColor)
        Assert.Equal(SystemColors.ControlText, slot.OkCancel_H1.SimpleButton2.ForeColor)
        Assert.Equal(SystemColors.ControlText, slot.Label12.ForeColor)
        ' 落地式脚手架方案: a 10.5-point form; its buttons keep their own 9-point font.
        Dim scheme As frmDKouJianJSJ = Open(Of frmDKouJianJSJ)("A11202")
        Assert.Equal(10.5F, scheme.Font.Size)
        Assert.Equal(9.0F, scheme.SimpleButton1.Font.Size)
    End Sub

    <Fact>
    Public Sub ChineseCaptionsAndListItemsShowWhereTheyAreTallerThanTheirBox()
        ' 单壁钢板桩围堰: the 21-pixel 土参数列表 button draws its caption.
        Dim frm As frmSingleBanPeg = Open(Of frmSingleBanPeg)("S10101")
        Dim btn As DevExpress.XtraEditors.SimpleButton = frm.SimpleButton1
        Using bmp As New Bitmap(btn.Width, btn.Height)
            btn.DrawToBitmap(bmp, New Rectangle(Point.Empty, btn.Size))
            Dim dark As Integer = 0
            For x As Integer = 4 To btn.Width - 5
                For y As Integer = 4 To btn.Height - 5
                    If bmp.GetPixel(x, y).GetBrightness() < 0.3 Then dark += 1
                Next
            Next
            Assert.True(dark > 20, "no caption drawn")
        End Using
        ' 碗扣式板模板支架: the 钢筋级别 list's items are each as tall as their text.
        Dim lst As DevExpress.XtraEditors.ComboBoxEdit = Open(Of frmWanKouZCJ)("201706003").FLSteelLevel
        Assert.True(lst.ItemHeight >= TextRenderer.MeasureText("Ⅰ级钢筋", lst.Font).Height)
    End Sub

    <Fact>
    Public Sub ValueBoxTextStartsBesideItsLeftButton()
        ' 爆破: 钻孔深度 has a button on its left; once shown, it stands beside the box, not over its text.
        Dim edit As DevExpress.XtraEditors.PopupContainerEdit = Open(Of frmBaoPoGeneral)("S10701").PopupContainerEdit1
        Dim right As Integer = edit.Right
        Dim handle As IntPtr = edit.Handle
        Dim btn As Control = edit.Parent.Controls.Cast(Of Control)().Single(Function(c) c IsNot edit AndAlso c.Right = edit.Left AndAlso c.Top = edit.Top)
        Assert.True(btn.Width >= 16)
        Assert.Equal(right, edit.Right)
        Assert.Empty(edit.Controls.Cast(Of Control)().Where(Function(c) c.Left < btn.Width))
    End Sub

    <Fact>
    Public Sub RadioGroupKeepsItsChoicesInsideOnceScaled()
        ' 大断面柱模板: the section picker, scaled to Mono's fonts, still shows all ten kinds (自定义类型 last).
        Dim grp As DevExpress.XtraEditors.RadioGroup = Open(Of frmPoleKCal)("10016").FrmSecondMatterSel1.RadioGroup1
        Assert.Equal(10, grp.Controls.Count)
        For Each rb As Control In grp.Controls
            Assert.True(grp.ClientRectangle.Contains(rb.Bounds), rb.Text & " " & rb.Bounds.ToString())
        Next
    End Sub

End Class
