Imports SGJSnet

' The system database SGJSSYS.dll as the build makes it from its script (the password MainInterface
' sets is kept, not applied, by the SQLite stand-in), read through the program's own helpers and its
' tool tree; and a form built on the VB6 control-array stand-in.
Public Class SystemDatabaseTests

    <Fact>
    Public Sub ToolTreeListsTheEditionsModulesFromMenuTable()
        MdiMain.sysConn = OpenRunTimeDatabase("SGJSSYS.sql")
        Assert.Equal("落地式钢管脚手架计算", GetSQLiteString(MdiMain.sysConn, "Select mshowtext From MenuTable Where mid='20023'"))

        MdiMain.gVersion = 0
        Using frm As New frmMainDev
            frm.GetType().GetMethod("loadTreeNodNew", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, Nothing)
            Dim node = frm.LstMenu.FindNodeByFieldValue("mid", "20023")
            Assert.Equal("落地式钢管脚手架计算", node.GetValue("mname"))
            Assert.Equal("0", node.ParentNode.GetValue("mid"))
            Assert.True(node.GetValue("mtype").Equals(2))
            ' The general edition leaves out the winter-construction modules (mVersion 3).
            Assert.Null(frm.LstMenu.FindNodeByFieldValue("mid", "12"))
        End Using
    End Sub

    ' frmParamTable11 holds its values in a control array (LabelArray): a click on a label hands back
    ' its text, or the fixed number the form gives for some entries.
    <Fact>
    Public Sub ParameterTableLabelClickHandsBackItsValue()
        Using frm As New frmParamTable11
            Assert.Equal("+22", frm.LabValue(8).Text)
            Dim click = GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            click.Invoke(frm.LabValue(8), {EventArgs.Empty})
            Assert.Equal("+22", gstrReturnVal)
        End Using
        Using frm As New frmParamTable11
            GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.LabValue(68), {EventArgs.Empty})
            Assert.Equal("9", gstrReturnVal)
        End Using
    End Sub

End Class
