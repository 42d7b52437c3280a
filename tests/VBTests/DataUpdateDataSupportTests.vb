Imports SGJSnet
Imports System.Reflection

' The scaffold and support forms on Data.UpdateDataSupport keep their values under the
' names their input files and reports read. 落地式钢管脚手架 (20023) is opened as the tool tree
' opens it, values are typed, and the first steps of its Calc run: UpdateData, then SaveDataToFile,
' which writes CAL_TKOUJIAN.DAT for JS.exe (the test host has no JS.exe to start after it).
Public Class DataUpdateDataSupportTests

    <Fact>
    Public Sub ScaffoldValuesReachTheSolversFileAndComeBack()
        mdlPublic.app = New App1
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "20023&1&P1&工程一"
        PlaceRunTimePictures()   ' the pictures the form's Load shows
        Dim frmMain As New frmMainDev
        MdiMain.frmM = frmMain
        Try
            frmMain.OpenNode(Change2Key("20023", True))
            Dim frm As frmKouJianJSJ = Array.Find(frmMain.MdiChildren, Function(f) TypeOf f Is frmKouJianJSJ)
            frm.Txt_La.Text = "1.5"            ' 立杆纵向间距
            frm.Txt_Lb.Text = "1.05"           ' 立杆横距
            frm.Txt_High.Text = "24"
            frm.Wind_JSJ1.PopupContainerEdit3.Text = "0.45"
            frm.LTextEdit16.Text = "424"       ' wall tie section area
            Data.UpdateData(True, frm)
            frm.GetType().GetMethod("SaveDataToFile", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing)

            Dim lines() As String = File.ReadAllLines(Path.Combine(app.path(), "CAL_TKOUJIAN.DAT"))
            Assert.Equal("1.5############", lines(6))
            Assert.Equal("1.05###########", lines(7))
            Assert.Equal("24#############", lines(11))
            Assert.Equal("0.45###########", lines(15))
            Assert.Equal("424", Data.getdata(Data.FindValue("连墙件截面积", "")))

            ' Reopened, the form shows the stored values again.
            frm.Txt_La.Text = ""
            frm.LTextEdit16.Text = ""
            Data.UpdateData(False, frm)
            Assert.Equal("1.5", frm.Txt_La.Text)
            Assert.Equal("424", frm.LTextEdit16.Text)
        Finally
            For Each f As System.Windows.Forms.Form In frmMain.MdiChildren
                f.Dispose()
            Next
            frmMain.Dispose()
        End Try
    End Sub

    ' 悬挑式脚手架 (frmXuanTiaoJSJ): the wall ties' "3步3跨" pattern (index 2) spaces them three
    ' steps high and three bays wide.
    <Fact>
    Public Sub CantileverWallTiesOfThreeStepsAndBaysTakeTheirSpacing()
        Using frm As New frmXuanTiaoJSJ
            frm.Txt_h.Text = "1.8"
            frm.Txt_La.Text = "1.5"
            frm.LComboBoxEdit1.SelectedIndex = 2
            Assert.Equal("5.4", frm.LTextEdit6.Text)     ' vertical: 3 × h
            Assert.Equal("4.5", frm.LTextEdit5.Text)     ' horizontal: 3 × La
        End Using
    End Sub

End Class
