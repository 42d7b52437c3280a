Imports SGJSnet
Imports System.Windows.Forms

' The main window's own jobs, run through their own forms' code.
Public Class MainWindowJobsTests

    ' The ribbon's 法规 and 危险源 open the reference viewer on the 资料表 records of their book.
    <Fact>
    Public Sub ReferenceViewerListsTheBooksRecords()
        MdiMain.sysConn = OpenRunTimeDatabase("SGJSSYS.sql")
        MdiMain.gPublicType = 0
        MdiMain.frmM = Nothing
        Dim frm As New frmRef
        Try
            frm.ShowMe("0001")
            Assert.Equal("法规", frm.Text)
            Assert.Equal({"安全生产法律", "建设工程安全规章"}, frm.tvRef.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Dim nd As TreeNode = frm.tvRef.Nodes(0).Nodes(0)
            Assert.Equal("中华人民共和国安全生产法", nd.Text)
            frm.ShowRef(nd)
            Assert.StartsWith("第一条", frm.refBook.frmBookOut.Text)

            frm.ShowMe("0002")
            Assert.Equal("危险源", frm.Text)
            Assert.Equal("立杆基础沉降", frm.tvRef.Nodes(0).Nodes(0).Text)
        Finally
            frm.Close()
        End Try
    End Sub

End Class
