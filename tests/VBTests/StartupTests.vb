Imports SGJSnet

' 009's main window opens a calculation module through frmMainDev.OpenNode, which hands the menu
' id to MenuInterface.mnuInterface: the module's form opens inside the main window with the layout
' of that id, and the status bar names it.
Public Class StartupTests

    <Fact>
    Public Sub OpenNodeOpensTheFormOfTheMenuIdWithItsLayout()
        mdlPublic.app = New App1
        Dim frmMain As New frmMainDev
        MdiMain.frmM = frmMain
        Try
            ' Tree keys come in letter form (Change2Key); OpenNode turns them back into the id.
            frmMain.OpenNode(Change2Key("20051", True))
            Dim frm As System.Windows.Forms.Form = Array.Find(frmMain.MdiChildren, Function(f) TypeOf f Is frmUnloadMatterL)
            Assert.NotNull(frm)
            Assert.Equal("满堂扣件脚手架计算", frm.Text)
            Assert.Equal(frm.Text, MdiMain.gFunName)
            frm.Close()

            ' The same form opens as the unloading platform for 20027.
            Assert.Equal("落地式卸料平台计算", MenuInterface.mnuInterface("20027").Text)
            Assert.Null(MenuInterface.mnuInterface("no such id"))

            ' Forms whose designer part is not in the code open with the fields their code names; so do
            ' the 石化脚手架 forms (SH…), SH20104 and SH20111 on the one form, whose Load lays it out by blnSH.
            For Each strId As String In New String() {"10095", "A11503", "A11505", "A11506", "SH20111", "SH20108", "SH20103", "SH20104", "SH20101", "SH20109"}
                frmMain.OpenNode(Change2Key(strId, True))
                frm = Array.Find(frmMain.MdiChildren, Function(f) f.Text = MdiMain.gFunName)
                Assert.NotEmpty(frm.Controls.Find("TextEdit1", True))
                If strId = "SH20111" Then Assert.Equal(1, mdlPublic.blnSH)
                frm.Close()
            Next
        Finally
            For Each f As System.Windows.Forms.Form In frmMain.MdiChildren
                f.Close()
            Next
            frmMain.Dispose()
        End Try
    End Sub

End Class
