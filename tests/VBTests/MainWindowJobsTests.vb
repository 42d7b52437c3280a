Imports SGJSnet
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

' The main window's own jobs (issue 13): the project file, the project tree, the ribbon's tools and
' the programs it starts, run through frmMainDev's handlers as a user's clicks run them.
Public Class MainWindowJobsTests

    ' The system database, made from the run-time script as the build makes SGJSSYS.dll.
    Private Shared Function OpenSysDatabase(<CallerFilePath> Optional ByVal strHere As String = "") As System.Data.SQLite.SQLiteConnection
        Dim strDb As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dll")
        Dim conn As New System.Data.SQLite.SQLiteConnection("Data Source=" & strDb)
        conn.Open()
        Using cmd As New System.Data.SQLite.SQLiteCommand(File.ReadAllText(Path.Combine(Path.GetDirectoryName(strHere), "../../009_SGJSnet/RunTime/SGJSSYS.sql")), conn)
            cmd.ExecuteNonQuery()
        End Using
        Return conn
    End Function

    Private Shared Function Run(ByVal obj As Object, ByVal strName As String, ParamArray args() As Object) As Object
        Return obj.GetType().GetMethod(strName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(obj, args)
    End Function

    ' A popup command of the project tree acts on the node under the mouse (ListHit).
    Private Shared Sub PopupOn(ByVal frm As frmMainDev, ByVal node As TreeListNode, ByVal strHandler As String)
        Dim hit As New TreeListHitInfo
        hit.GetType().GetProperty("Node").SetValue(hit, node)
        frm.GetType().GetField("ListHit", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, hit)
        Run(frm, strHandler, frm, Nothing)
    End Sub

    ' Answers the program's dialogs in turn as a user does: each step waits for a visible form
    ' that it recognises, fills it and presses a button.
    Private Class DialogAnswers
        Implements IDisposable
        Private ReadOnly steps As New List(Of Func(Of Form, Boolean))
        Private WithEvents tmr As New Timer With {.Interval = 50, .Enabled = True}

        Public Sub Add(ByVal stepAnswer As Func(Of Form, Boolean))
            steps.Add(stepAnswer)
        End Sub

        ' A step may open the next dialog (a nested message loop), so it leaves the list first.
        Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            If steps.Count = 0 Then Return
            Dim stepAnswer As Func(Of Form, Boolean) = steps(0)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If f.Visible Then
                    steps.RemoveAt(0)
                    If stepAnswer(f) Then Exit For
                    steps.Insert(0, stepAnswer)
                End If
            Next
        End Sub

        Public ReadOnly Property Left As Integer
            Get
                Return steps.Count
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            tmr.Dispose()
        End Sub
    End Class

    Private Shared Function Press(ByVal f As Control, ByVal strText As String) As Boolean
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text = strText Then
                CType(c, Button).PerformClick()
                Return True
            End If
            If Press(c, strText) Then Return True
        Next
        Return False
    End Function

    ' The input box of Microsoft.VisualBasic: its text field and OK.
    Private Shared Function AnswerInput(ByVal f As Form, ByVal strTitle As String, ByVal strAnswer As String) As Boolean
        If f.Text <> strTitle Then Return False
        For Each c As Control In f.Controls
            If TypeOf c Is TextBox Then c.Text = strAnswer
        Next
        Return Press(f, "OK")
    End Function

    Private Shared Function ItemNodes(ByVal nodes As TreeListNodes) As List(Of TreeListNode)
        Dim lst As New List(Of TreeListNode)
        For Each nd As TreeListNode In nodes
            If nd.Tag.ToString.StartsWith("I,") Then lst.Add(nd)
            lst.AddRange(ItemNodes(nd.Nodes))
        Next
        Return lst
    End Function

    ' The main window as "SGJSnet.exe 999" shows it (test edition), on the run-time system database;
    ' its start wizard is answered by the caller's steps.
    Private Shared Function ShowMainWindow() As frmMainDev
        MdiMain.sysConn = OpenSysDatabase()
        MdiMain.CmdArr(0) = "999" : MdiMain.CmdArr(1) = ""
        MdiMain.gPublicType = 999 : MdiMain.gVersion = 999
        MdiMain.blnMsgboxTest = True
        MdiMain.mstrFileName = ""
        MdiMain.ThisApp = "SGJS" : MdiMain.ThisKey = "File"
        mdlPublic.gclsOutPut = New clsOutPut
        Dim frm As New frmMainDev
        MdiMain.frmM = frm
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' Closing the main window asks whether to save, but not when the web platform started it.
    Private Shared Sub CloseMainWindow(ByVal frm As frmMainDev)
        MdiMain.CmdArr(0) = "/PKPM_WEBCMIS" : MdiMain.CmdArr(1) = "test"
        frm.Close()
        frm.Dispose()
        MdiMain.CmdArr(0) = "999" : MdiMain.CmdArr(1) = ""
    End Sub

    ' Jobs 1 and 2: the start wizard makes a new project file; a module added from the tool tree,
    ' its form's values, a renamed and a pasted copy of the item are saved; the wizard's recent
    ' file reopens it with the same tree, and reopening the item gives its form the same values.
    <Fact(Skip:="Under Mono the shown main window raises its close prompt during this run and the test host waits on it (issue 13, open)")>
    Public Sub ProjectFileKeepsTreeNamesAndValues()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Dim frm As frmMainDev = Nothing
        Try
            Using answers As New DialogAnswers
                answers.Add(Function(f) TypeOf f Is frmProManiger AndAlso Do2(Sub() CType(f, frmProManiger).RadioGroup1.SelectedIndex = 0, Sub() CType(f, frmProManiger).SimpleButton1.PerformClick()))
                answers.Add(Function(f) TypeOf f Is frmNewPro AndAlso Do2(Sub()
                                                                              CType(f, frmNewPro).TextEdit1.Text = "一号楼"
                                                                              CType(f, frmNewPro).txtPath.Text = strDir
                                                                          End Sub, Sub() CType(f, frmNewPro).SimpleButton1.PerformClick()))
                frm = ShowMainWindow()
                Assert.Equal(0, answers.Left)
            End Using
            Dim strFile As String = MdiMain.mstrFileName
            Assert.True(File.Exists(strFile))
            Assert.Equal("一号楼", frm.lstPro.Nodes(0)(0).ToString)

            ' A double click on 临时设施 / 工地临时供水计算 in the tool tree.
            Dim nd As TreeListNode = frm.AddProItemFromTool(Change2Key("7", True) & "," & Change2Key("10027", True) & ",临时设施,工地临时供水计算", True, False)
            frm.OpenDialog(nd.Tag)
            CType(frm.ActiveMdiChild, frmTempWater).ButtonEdit1.Text = "0.25"
            ' Rename, copy and paste from the tree's popup menu, then Save.
            Using answers As New DialogAnswers
                answers.Add(Function(f) AnswerInput(f, "更改项目名称", "一号楼供水"))
                PopupOn(frm, nd, "iPopRenameProj_ItemClick")
            End Using
            PopupOn(frm, nd, "iPopCopyProj_ItemClick")
            PopupOn(frm, nd.ParentNode, "iPopPasteProj_ItemClick")
            Run(frm, "iSave_ItemClick", frm, Nothing)
            CloseMainWindow(frm)

            ' A new main window: the wizard's recent file.
            Using answers As New DialogAnswers
                answers.Add(Function(f) TypeOf f Is frmProManiger AndAlso Do2(Sub() Assert.Equal(strFile, CType(f, frmProManiger).lvLastFile.Items(0).Text), Sub() CType(f, frmProManiger).SimpleButton1.PerformClick()))
                frm = ShowMainWindow()
            End Using
            Assert.Equal(strFile, MdiMain.mstrFileName)
            Dim lst As List(Of TreeListNode) = ItemNodes(frm.lstPro.Nodes)
            Assert.Equal(2, lst.Count)
            Assert.Equal("一号楼供水", lst(0)(0).ToString)
            Assert.Equal("临时设施", lst(0).ParentNode(0).ToString)
            Assert.Equal("一号楼", lst(0).RootNode(0).ToString)
            frm.lstPro.SetFocusedNode(lst(0))
            Run(frm, "lstPro_DoubleClick", frm, EventArgs.Empty)
            Assert.Equal("0.25", CType(frm.ActiveMdiChild, frmTempWater).ButtonEdit1.Text)
        Finally
            If frm IsNot Nothing Then CloseMainWindow(frm)
            Directory.Delete(strDir, True)
        End Try
    End Sub

    Private Shared Function Do2(ByVal fill As Action, ByVal press As Action) As Boolean
        fill()
        press()
        Return True
    End Function

    ' Job 3: the ribbon's 法规 and 危险源 open the reference viewer on the 资料表 records of their book.
    <Fact>
    Public Sub ReferenceViewerListsTheBooksRecords()
        MdiMain.sysConn = OpenSysDatabase()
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
