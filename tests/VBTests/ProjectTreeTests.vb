Imports SGJSnet
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

' The project file (Open, Save As, the recent files of the application menu
' and of the start wizard) and the project tree (rename, delete, copy and paste, the project's
' information), run through 009's main window as a user's clicks run them. The window is shown, so
' its Load fills the trees and its Shown runs the start wizard; the dialogs are answered as a user
' answers them. At the end the window is disposed, not closed: Close asks "save and exit?" in a
' modal message box, Dispose raises no FormClosing.
Public Class ProjectTreeTests
    Implements IDisposable

    Private Const WaterValue As String = "用水量工程用水量"   ' the value frmTempWater keeps for ButtonEdit1

    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    Private frmMain As frmMainDev

    Public Sub New()
        Directory.CreateDirectory(strDir)
        ' The recent files are kept in a settings section of this test's own, removed at the end.
        MdiMain.ThisApp = "SGJSTest" & Guid.NewGuid().ToString("N")
        MdiMain.ThisKey = "File"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseMainWindow()
        Try
            DeleteSetting(MdiMain.ThisApp)
        Catch ex As Exception
            ' No recent file was written.
        End Try
        Directory.Delete(strDir, True)
    End Sub

    ' ---- the window and its members ----

    ' A designer member of the program's forms (Friend or Private).
    Private Shared Function Member(Of T)(ByVal obj As Object, ByVal strName As String) As T
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim p As PropertyInfo = obj.GetType().GetProperty(strName, flags)
        If p IsNot Nothing Then Return CType(p.GetValue(obj), T)
        Return CType(obj.GetType().GetField(strName, flags).GetValue(obj), T)
    End Function

    Private Shared Sub Run(ByVal obj As Object, ByVal strName As String, ParamArray args() As Object)
        obj.GetType().GetMethod(strName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(obj, args)
    End Sub

    Private Shared Function Tree(ByVal frm As frmMainDev) As TreeList
        Return Member(Of TreeList)(frm, "lstPro")
    End Function

    ' The tab of the open form of type T chosen, as a click on it chooses it.
    Private Shared Sub ChooseTab(Of T As Form)(ByVal frm As frmMainDev)
        Dim mgr As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager = Member(Of DevExpress.XtraTabbedMdi.XtraTabbedMdiManager)(frm, "XtraTabbedMdiManager1")
        mgr.SelectedPage = mgr.Pages.Cast(Of DevExpress.XtraTabbedMdi.XtraMdiTabPage).Single(Function(p) TypeOf p.MdiChild Is T)
    End Sub

    ' The "I" nodes of the project tree, top to bottom.
    Private Shared Function ItemNodes(ByVal nodes As TreeListNodes) As List(Of TreeListNode)
        Dim lst As New List(Of TreeListNode)
        For Each nd As TreeListNode In nodes
            If CStr(nd.Tag).StartsWith("I,") Then lst.Add(nd)
            lst.AddRange(ItemNodes(nd.Nodes))
        Next
        Return lst
    End Function

    ' A popup command of the project tree acts on the node the right click was on (ListHit).
    Private Shared Sub PopupOn(ByVal frm As frmMainDev, ByVal node As TreeListNode, ByVal strHandler As String)
        Dim hit As New TreeListHitInfo
        hit.GetType().GetProperty("Node").SetValue(hit, node)
        frm.GetType().GetField("ListHit", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, hit)
        Run(frm, strHandler, frm, Nothing)
    End Sub

    ' The main window as "SGJSnet.exe 999" shows it (the test edition) on the run-time system
    ' database; the steps answer its start wizard.
    Private Function ShowMainWindow(ParamArray wizard() As Func(Of Form, Boolean)) As frmMainDev
        CloseMainWindow()
        MdiMain.sysConn = OpenRunTimeDatabase("SGJSSYS.sql", Path.Combine(strDir, Guid.NewGuid().ToString("N") & ".dll"))
        MdiMain.CmdArr(0) = "999" : MdiMain.CmdArr(1) = ""
        MdiMain.gPublicType = 999 : MdiMain.gVersion = 999
        MdiMain.cfgDestInterrupt = 999
        MdiMain.gUpMode = 3
        MdiMain.blnMsgboxTest = True
        MdiMain.mstrFileName = ""
        MdiMain.PKPMWORKPATH = strDir
        mdlPublic.app = New App1
        mdlPublic.gclsOutPut = New clsOutPut
        ReDim Data.mProItemData(0), Data.mstrdata(0), Data.mSubProData(0), Data.mProData(0), Data.mDirData(0)
        Using answers As New DialogAnswers(wizard)
            frmMain = New frmMainDev
            MdiMain.frmM = frmMain
            frmMain.Show()
            answers.WaitDone()
        End Using
        Return frmMain
    End Function

    Private Sub CloseMainWindow()
        If frmMain Is Nothing Then Return
        frmMain.Dispose()
        frmMain = Nothing
        MdiMain.frmM = Nothing
        MdiMain.sysConn.Close()
    End Sub

    ' A double click on 临时设施 / 工地临时供水计算 in the tool tree (LstMenu_MouseDoubleClick):
    ' the item joins the project tree and its form opens; the user types the water demand.
    Private Shared Function AddWaterItem(ByVal frm As frmMainDev, ByVal strValue As String) As TreeListNode
        Dim nd As TreeListNode = frm.AddProItemFromTool(Change2Key("7", True) & "," & Change2Key("10027", True) & ",临时设施,工地临时供水计算", True, False)
        frm.OpenDialog(CStr(nd.Tag))
        CType(frm.ActiveMdiChild, frmTempWater).ButtonEdit1.Text = strValue
        Return nd
    End Function

    ' A double click on 临时设施 / 供水管径计算 in the tool tree: the item joins the project tree (the
    ' caller opens it).
    Private Shared Function PipeItemFromTool(ByVal frm As frmMainDev) As TreeListNode
        Return frm.AddProItemFromTool(Change2Key("7", True) & "," & Change2Key("10061", True) & ",临时设施,供水管径计算", True, False)
    End Function

    ' 工地临时供水计算1 and 供水管径计算1 in tabs, the water item's chosen: opening the pipe item closes
    ' the water item's tab, and a double click on it in the project tree opens it again. Gives back
    ' the pipe item's node.
    Private Shared Function WaterAndPipeInTabs(ByVal frm As frmMainDev) As TreeListNode
        Dim nd As TreeListNode = AddWaterItem(frm, "0.25")
        Dim ndPipe As TreeListNode = PipeItemFromTool(frm)
        frm.OpenDialog(CStr(ndPipe.Tag))
        Tree(frm).SetFocusedNode(nd)
        Run(frm, "lstPro_DoubleClick", frm, EventArgs.Empty)   ' 供水管径计算1's tab stays open
        Return ndPipe
    End Function

    Private Shared Function ItemKey(ByVal nd As TreeListNode) As String
        Return GetSubStr(CStr(nd.Tag), 2, ",")
    End Function

    ' ---- the dialogs ----

    ' Answers the dialogs in turn as a user does: a step takes the open modal form it knows, fills it
    ' and presses a button. A dialog that no step takes is closed after a few seconds and recorded,
    ' so that no test waits on it.
    Private Class DialogAnswers
        Implements IDisposable
        Private ReadOnly steps As New List(Of Func(Of Form, Boolean))
        Private ReadOnly seen As New Dictionary(Of Form, Date)
        Private blnPending As Boolean
        Public ReadOnly Unexpected As New List(Of String)
        Private WithEvents tmr As New Timer With {.Interval = 50, .Enabled = True}

        Public Sub New(ParamArray answers() As Func(Of Form, Boolean))
            steps.AddRange(answers)
        End Sub

        ' The dialog answered is the last modal one opened (the one in front). A timer does not tick
        ' again while its Tick runs, and a step may open the next dialog in a nested message loop:
        ' so the step runs from the window's message queue, after the Tick.
        Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            If blnPending Then Return
            Dim frm As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
            If frm Is Nothing Then Return
            If Not seen.ContainsKey(frm) Then seen(frm) = Now
            If (Now - seen(frm)).TotalSeconds > 5 Then
                Dim fText As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Unexpected.Add(frm.GetType().Name & ": " & frm.Text & If(fText Is Nothing, "", " " & CStr(fText.GetValue(frm))))
                frm.Close()
            ElseIf steps.Count > 0 Then
                Dim stepAnswer As Func(Of Form, Boolean) = steps(0)
                steps.RemoveAt(0)
                blnPending = True
                frm.BeginInvoke(New MethodInvoker(Sub()
                                                      blnPending = False
                                                      If Not stepAnswer(frm) Then steps.Insert(0, stepAnswer)
                                                  End Sub))
            End If
        End Sub

        ' Lets the window's own message handling run until every step has answered.
        Public Sub WaitDone()
            Dim tEnd As Date = Now.AddSeconds(10)
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop Until steps.Count = 0 OrElse Now > tEnd
            Application.DoEvents()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            tmr.Dispose()
            Assert.Empty(Unexpected)
            Assert.Empty(steps)
        End Sub
    End Class

    Private Shared Function Press(ByVal c As Control, ByVal strText As String) As Boolean
        For Each k As Control In c.Controls
            If TypeOf k Is Button AndAlso k.Text = strText Then
                CType(k, Button).PerformClick()
                Return True
            End If
            If Press(k, strText) Then Return True
        Next
        Return False
    End Function

    ' The message box's button.
    Private Shared Function Answer(ByVal strButton As String) As Func(Of Form, Boolean)
        Return Function(f) f.GetType().Name = "MessageBoxForm" AndAlso Press(f, strButton)
    End Function

    ' The input box of Microsoft.VisualBasic: its title, text field and OK.
    Private Shared Function InputAnswer(ByVal strTitle As String, ByVal strAnswer As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.Text <> strTitle Then Return False
                   f.Controls.OfType(Of TextBox)().Single().Text = strAnswer
                   Return Press(f, "OK")
               End Function
    End Function

    ' The open or save dialog: the file's path typed into its name field, then Open or Save.
    Private Shared Function FileAnswer(ByVal strFile As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.GetType().Name <> "DialogForm" Then Return False
                   f.Controls.OfType(Of ComboBox)().Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = strFile
                   CType(f.AcceptButton, Button).PerformClick()
                   Return True
               End Function
    End Function

    ' frmNewPro: the project's name and address, then its OK (创建 / 确定).
    Private Shared Function ProjectAnswer(ByVal strName As String, Optional ByVal strPath As String = Nothing, Optional ByVal strAddress As String = Nothing, Optional ByVal lstShown As List(Of String) = Nothing) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is frmNewPro Then Return False
                   If lstShown IsNot Nothing Then lstShown.AddRange({Member(Of Control)(f, "TextEdit1").Text, Member(Of Control)(f, "TextEdit2").Text})
                   Member(Of Control)(f, "TextEdit1").Text = strName
                   If strPath IsNot Nothing Then Member(Of Control)(f, "txtPath").Text = strPath
                   If strAddress IsNot Nothing Then Member(Of Control)(f, "TextEdit2").Text = strAddress
                   Member(Of Button)(f, "SimpleButton1").PerformClick()
                   Return True
               End Function
    End Function

    ' The start wizard: 新建 (0), 打开 (1) or 最近 (2, the file strChoose or the first) and OK; the
    ' recent files it lists are kept.
    Private Shared Function WizardAnswer(ByVal intChoice As Integer, Optional ByVal lstRecent As List(Of String) = Nothing, Optional ByVal strChoose As String = Nothing) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is frmProManiger Then Return False
                   Dim lv As ListView = Member(Of ListView)(f, "lvLastFile")
                   If lstRecent IsNot Nothing Then lstRecent.AddRange(lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   Member(Of DevExpress.XtraEditors.RadioGroup)(f, "RadioGroup1").SelectedIndex = intChoice
                   If strChoose IsNot Nothing Then lv.FindItemWithText(strChoose).Selected = True
                   Member(Of Button)(f, "SimpleButton1").PerformClick()
                   Return True
               End Function
    End Function

    ' The wizard's new project file 一号楼.XAJS in this test's folder.
    Private Function ShowWithNewProject() As frmMainDev
        ShowMainWindow(WizardAnswer(0), ProjectAnswer("一号楼", strDir))
        Assert.Equal(Path.Combine(strDir, "一号楼.XAJS"), MdiMain.mstrFileName)
        Return frmMain
    End Function

    ' ---- the jobs ----

    ' Save As writes a copy under the name typed into the save dialog, Open loads a file
    ' chosen in the open dialog, a click on a recent file of the application menu opens it, and
    ' the start wizard lists the recent files, newest first, and opens the one chosen.
    <Fact>
    Public Sub SaveAsOpenAndRecentFiles()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim strFile As String = MdiMain.mstrFileName
        AddWaterItem(frm, "0.25")
        Run(frm, "iSave_ItemClick", frm, Nothing)

        Dim strCopy As String = Path.Combine(strDir, "一号楼副本.XAJS")
        Using answers As New DialogAnswers(FileAnswer(Path.Combine(strDir, "一号楼副本")))
            Run(frm, "iSaveAs_ItemClick", frm, Nothing)
        End Using
        Assert.Equal(strCopy, MdiMain.mstrFileName)
        Assert.Contains("(" & strCopy & ")", frm.Text)
        Data.Loadata(strCopy)
        Assert.Equal("0.25", Data.getdata(Data.FindValue(WaterValue, Data.CurSubPro)))

        Using answers As New DialogAnswers(FileAnswer(strFile))
            Run(frm, "iOpen_ItemClick", frm, Nothing)
        End Using
        Assert.Equal(strFile, MdiMain.mstrFileName)
        Assert.Equal("工地临时供水计算1", ItemNodes(Tree(frm).Nodes).Single()(0).ToString)

        ' The application menu's recent files, newest first; a click on the copy opens it.
        Assert.Equal({strFile, strCopy}, frm.arMRUList.Cast(Of String).ToArray())
        Dim lblCopy As DevExpress.XtraBars.Ribbon.AppMenuFileLabel = Member(Of Control)(frm, "pcAppMenuFileLabels").Controls.OfType(Of DevExpress.XtraBars.Ribbon.AppMenuFileLabel)().Single(Function(l) CStr(l.Tag) = strCopy)
        Run(lblCopy, "OnClick", EventArgs.Empty)
        Assert.Equal(strCopy, MdiMain.mstrFileName)
        Assert.Equal("工地临时供水计算1", ItemNodes(Tree(frm).Nodes).Single()(0).ToString)

        Dim strThird As String = Path.Combine(strDir, "一号楼三.XAJS")
        Using answers As New DialogAnswers(FileAnswer(strThird))
            Run(frm, "iSaveAs_ItemClick", frm, Nothing)
        End Using

        ' The next start: the wizard lists the files last saved or opened first; the copy is chosen.
        Dim lstRecent As New List(Of String)
        ShowMainWindow(WizardAnswer(2, lstRecent, strCopy))
        Assert.Equal({strThird, strFile, strCopy}, lstRecent.ToArray())
        Assert.Equal(strCopy, MdiMain.mstrFileName)
        Assert.Equal("一号楼", Tree(frmMain).Nodes(0)(0).ToString)
    End Sub

    ' An item renamed from the tree's popup keeps its new name and its form's values when
    ' the project is saved and reopened with the start wizard's 打开已有工程文件.
    <Fact>
    Public Sub RenamedItemStaysRenamedAfterSaveAndReopen()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim nd As TreeListNode = AddWaterItem(frm, "0.25")
        Using answers As New DialogAnswers(InputAnswer("更改项目名称", "一号楼供水"))
            PopupOn(frm, nd, "iPopRenameProj_ItemClick")
        End Using
        Run(frm, "iSave_ItemClick", frm, Nothing)
        Dim strFile As String = MdiMain.mstrFileName

        ShowMainWindow(WizardAnswer(1), FileAnswer(strFile))
        Assert.Equal(strFile, MdiMain.mstrFileName)
        Dim lst As List(Of TreeListNode) = ItemNodes(Tree(frmMain).Nodes)
        Assert.Equal("一号楼供水", lst.Single()(0).ToString)
        Assert.Equal("临时设施", lst(0).ParentNode(0).ToString)
        Assert.Equal("一号楼", lst(0).RootNode(0).ToString)
        Tree(frmMain).SetFocusedNode(lst(0))
        Run(frmMain, "lstPro_DoubleClick", frmMain, EventArgs.Empty)
        Assert.Equal("0.25", CType(frmMain.ActiveMdiChild, frmTempWater).ButtonEdit1.Text)
    End Sub

    ' Reopening an item gives its form back the values it had. The beam support form (named
    ' frmSupportBeamGZ, as the data and report code name it) holds a list of its own (扣件选择,
    ' ComboBoxEdit11) and material panels (user controls) that hold lists named as the form's. The
    ' tower-crane scheme's attachment table is filled by its form's Load, before the item reopened is
    ' the current one, and its model list by its section list.
    <Fact>
    Public Sub ReopenedItemGetsBackItsFormsValues()
        Dim frm As frmMainDev = ShowWithNewProject()
        Using answers As New DialogAnswers()
            Dim ndBeam As TreeListNode = frm.AddProItemFromTool(Change2Key("1", True) & "," & Change2Key("202006004", True) & ",模板工程,扣件式梁模板支撑架计算(梁板立杆共用)", True, False)
            frm.OpenDialog(CStr(ndBeam.Tag))
            Dim cboOwn As ComboBox = Member(Of ComboBox)(frm.ActiveMdiChild, "ComboBoxEdit11")   ' 扣件选择
            Dim cboPanel As ComboBox = Member(Of ComboBox)(Member(Of Control)(frm.ActiveMdiChild, "FrmSecondMatterSel1"), "ComboBoxEdit1")
            cboOwn.SelectedIndex = 1
            cboPanel.SelectedIndex = 1
            Dim ndTower As TreeListNode = frm.AddProItemFromTool(Change2Key("2", True) & "," & Change2Key("A11506", True) & ",塔吊基础工程,单桩与承台基础", True, True)
            frm.OpenDialog(CStr(ndTower.Tag))
            Dim frmTower As frmTowerFA_SinglePole = CType(frm.ActiveMdiChild, frmTowerFA_SinglePole)
            frmTower.ComboBoxEdit2.SelectedIndex = 1   ' 槽钢
            frmTower.ComboBoxEdit3.SelectedIndex = 11  ' [20a
            frmTower.SpinEdit1.Text = "3"
            For i As Integer = 0 To 2
                frmTower.ClingGrid1.DataGridView1.Rows(i).Cells(1).Value = CStr(10 * (i + 1))
            Next
            AddWaterItem(frm, "0.25")   ' a module from the tool tree: the items are left

            Tree(frm).SetFocusedNode(ndBeam)
            Run(frm, "lstPro_DoubleClick", frm, EventArgs.Empty)
            Assert.Equal(1, Member(Of ComboBox)(frm.ActiveMdiChild, "ComboBoxEdit11").SelectedIndex)
            Assert.Equal(1, Member(Of ComboBox)(Member(Of Control)(frm.ActiveMdiChild, "FrmSecondMatterSel1"), "ComboBoxEdit1").SelectedIndex)
            Tree(frm).SetFocusedNode(ndTower)
            Run(frm, "lstPro_DoubleClick", frm, EventArgs.Empty)
            frmTower = CType(frm.ActiveMdiChild, frmTowerFA_SinglePole)
            Assert.Equal(11, frmTower.ComboBoxEdit3.SelectedIndex)
            Assert.Equal({"10", "20", "30"}, frmTower.ClingGrid1.dt.Rows.Cast(Of System.Data.DataRow).Select(Function(r) CStr(r(1))).ToArray())
        End Using
    End Sub

    ' After a restart, an item opened from the tree writes its book under its own name (the
    ' book window's title, which names the saved book).
    <Fact>
    Public Sub ReopenedItemsBookIsTitledAfterTheItem()
        PlaceRunTimePictures()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim nd As TreeListNode = PipeItemFromTool(frm)
        frm.OpenDialog(CStr(nd.Tag))
        Member(Of Control)(frm.ActiveMdiChild, "TextEdit1").Text = "10"
        Member(Of Control)(frm.ActiveMdiChild, "ButtonEdit1").Text = "1.5"
        AddWaterItem(frm, "0.25")
        Run(frm, "iSave_ItemClick", frm, Nothing)

        ShowMainWindow(WizardAnswer(2))
        Tree(frmMain).SetFocusedNode(ItemNodes(Tree(frmMain).Nodes).Single(Function(n) n(0).ToString = "供水管径计算1"))
        Run(frmMain, "lstPro_DoubleClick", frmMain, EventArgs.Empty)
        Dim strTitle As String = Nothing
        Using answers As New DialogAnswers(Function(f)
                                               If Not TypeOf f Is frmBook Then Return False
                                               strTitle = f.Text
                                               f.Close()
                                               Return True
                                           End Function)
            Press(frmMain.ActiveMdiChild, "计算书")
            answers.WaitDone()
        End Using
        Assert.Equal("供水管径计算1", strTitle)
    End Sub

    ' With two items open in tabs, Save stores the form of the tab chosen as that item's.
    <Fact>
    Public Sub SaveStoresTheChosenTabsItem()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim ndWater As TreeListNode = AddWaterItem(frm, "0.25")
        Dim ndRope As TreeListNode = frm.AddProItemFromTool(Change2Key("23", True) & "," & Change2Key("S10403", True) & ",市政工程,牵引索计算", True, False)
        Tree(frm).SetFocusedNode(ndRope)
        Run(frm, "lstPro_DoubleClick", frm, EventArgs.Empty)   ' the water item's tab stays open

        ChooseTab(Of frmTempWater)(frm)
        CType(frm.ActiveMdiChild, frmTempWater).ButtonEdit1.Text = "0.3"
        Run(frm, "iSave_ItemClick", frm, Nothing)
        Assert.Equal("0.3", Data.getdata(Data.FindValue(WaterValue, ItemKey(ndWater))))
        Assert.Equal(-1, Data.FindValue(WaterValue, ItemKey(ndRope)))
    End Sub

    ' With 基坑涌水量计算 and 落地式脚手架方案 open in tabs, the scheme opened last, the
    ' calculation's tab chosen writes a book titled after it and filed under its id.
    <Fact>
    Public Sub ChosenTabsItemTitlesAndFilesItsBook()
        PlaceRunTimePictures()
        Dim frm As frmMainDev = ShowWithNewProject()
        frm.OpenDialog(CStr(frm.AddProItemFromTool(Change2Key("27", True) & "," & Change2Key("10022", True) & ",降排水工程,基坑涌水量计算", True, False).Tag))
        Tree(frm).SetFocusedNode(frm.AddProItemFromTool(Change2Key("0", True) & "," & Change2Key("A11202", True) & ",脚手架工程,落地式脚手架方案", True, True))
        Run(frm, "lstPro_DoubleClick", frm, EventArgs.Empty)   ' the calculation's tab stays open

        ChooseTab(Of frmYongWater)(frm)
        For Each pair As String() In {({"ButtonEdit1", "10"}), ({"ButtonEdit2", "6"}), ({"TextEdit6", "15"}), ({"TextEdit7", "6"}), ({"TextEdit8", "0.5"})}
            frm.ActiveMdiChild.Controls.Find(pair(0), True)(0).Text = pair(1)
        Next
        Dim strTitle As String = Nothing
        Using answers As New DialogAnswers(Function(f)
                                               If Not TypeOf f Is frmBook Then Return False
                                               strTitle = f.Text
                                               f.Close()
                                               Return True
                                           End Function)
            Press(frm.ActiveMdiChild, "计算书")
            answers.WaitDone()
        End Using
        Assert.Equal("基坑涌水量计算1", strTitle)
        Assert.Equal(",10022", gstrModType)
    End Sub

    ' An item added while another 工程's items are open in tabs: the tabs it closes choose others, and
    ' the tree stays on the item added, so the next item goes into the same 工程.
    <Fact>
    Public Sub AddedItemKeepsTheTreeOnItsProject()
        PlaceRunTimePictures()
        Dim frm As frmMainDev = ShowWithNewProject()
        WaterAndPipeInTabs(frm)
        ChooseTab(Of frmPoleDicCalcu)(frm)
        Using answers As New DialogAnswers(ProjectAnswer("二号楼"))
            Run(frm, "iAdd_ItemClick", frm, Nothing)   ' the tree goes to the new 工程
        End Using

        frm.OpenDialog(CStr(PipeItemFromTool(frm).Tag))
        Assert.Equal("〗二号楼", gstrCurPro)   ' its books are filed under 二号楼
        Assert.Equal("二号楼", PipeItemFromTool(frm).RootNode(0).ToString)
    End Sub

    ' With items of two 工程 open in tabs, the tab chosen makes its item's 工程 the current one, under
    ' which its books are filed (frmBook.SaveBook) and a scheme's book list (frmSelectBookOut) takes them.
    <Fact>
    Public Sub ChosenTabsItemFilesItsBookUnderItsProject()
        PlaceRunTimePictures()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim nd As TreeListNode = AddWaterItem(frm, "0.25")
        Using answers As New DialogAnswers(ProjectAnswer("二号楼"))
            Run(frm, "iAdd_ItemClick", frm, Nothing)   ' the tree goes to the new 工程
        End Using
        nd = ItemNodes(Tree(frm).Nodes).Single()   ' the tree was filled anew
        Dim ndTwo As TreeListNode = PipeItemFromTool(frm)
        frm.OpenDialog(CStr(ndTwo.Tag))
        Tree(frm).SetFocusedNode(nd)
        Run(frm, "lstPro_DoubleClick", frm, EventArgs.Empty)   ' 二号楼's item keeps its tab
        Tree(frm).SetFocusedNode(ndTwo)
        Run(frm, "lstPro_DoubleClick", frm, EventArgs.Empty)   ' its tab is chosen: 二号楼 is current

        ChooseTab(Of frmTempWater)(frm)
        Assert.Equal("〗一号楼", gstrCurPro)
    End Sub

    ' A deleted item leaves the tree with its stored values, the other item keeps its own;
    ' a deleted folder takes its items along.
    <Fact>
    Public Sub DeletedItemLeavesTreeAndValues()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim nd1 As TreeListNode = AddWaterItem(frm, "0.25")
        Dim strKey1 As String = ItemKey(nd1)
        Dim nd2 As TreeListNode = AddWaterItem(frm, "0.33")   ' OpenDialog stores the first item's values
        Dim strKey2 As String = ItemKey(nd2)
        Using answers As New DialogAnswers(Answer("OK"))
            PopupOn(frm, nd1, "iPopDelProj_ItemClick")
        End Using
        Assert.Equal("工地临时供水计算2", ItemNodes(Tree(frm).Nodes).Single()(0).ToString)
        Assert.Equal(-1, Data.FindValue(WaterValue, strKey1))

        Run(frm, "iSave_ItemClick", frm, Nothing)
        Data.Loadata(MdiMain.mstrFileName)
        Assert.Equal(2, Data.mProItemData.Length)   ' slot 0 and the item left
        Assert.Equal(-1, Data.FindValue(WaterValue, strKey1))
        Assert.Equal("0.33", Data.getdata(Data.FindValue(WaterValue, strKey2)))

        ' The folder 临时设施 goes with the item left in it.
        Using answers As New DialogAnswers(Answer("OK"))
            PopupOn(frm, nd2.ParentNode, "iPopDelProj_ItemClick")
        End Using
        Assert.Empty(ItemNodes(Tree(frm).Nodes))
        Assert.Equal(1, Tree(frm).Nodes.Count)
        Assert.Equal(1, Data.mProItemData.Length)
        Assert.Equal(-1, Data.FindValue(WaterValue, strKey2))
    End Sub

    ' A deleted item's window closes, not the window of the tab chosen.
    <Fact>
    Public Sub DeletedItemClosesItsOwnWindow()
        PlaceRunTimePictures()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim ndPipe As TreeListNode = WaterAndPipeInTabs(frm)
        Using answers As New DialogAnswers(Answer("OK"))
            PopupOn(frm, ndPipe, "iPopDelProj_ItemClick")
        End Using
        Assert.Equal({"frmDefaultNew", "frmTempWater"}, frm.MdiChildren.Select(Function(c) c.Name).ToArray())
    End Sub

    ' A copied item pasted on its project becomes a new item with the copy's values, and
    ' its form opens with them.
    <Fact>
    Public Sub PastedItemTakesTheCopiedValues()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim nd As TreeListNode = AddWaterItem(frm, "0.25")
        Run(frm, "iSave_ItemClick", frm, Nothing)   ' the form's values go to the project
        PopupOn(frm, nd, "iPopCopyProj_ItemClick")
        Using answers As New DialogAnswers(Answer("Yes"))
            PopupOn(frm, nd.RootNode, "iPopPasteProj_ItemClick")
        End Using

        Dim lst As List(Of TreeListNode) = ItemNodes(Tree(frm).Nodes)
        Assert.Equal({"工地临时供水计算1", "工地临时供水计算2"}, lst.Select(Function(n) n(0).ToString).OrderBy(Function(s) s).ToArray())
        Dim ndNew As TreeListNode = lst.Single(Function(n) n IsNot nd)
        Assert.Same(nd.ParentNode, ndNew.ParentNode)
        Assert.Equal(ItemKey(ndNew), CStr(frm.ActiveMdiChild.Tag))
        Assert.Equal("0.25", CType(frm.ActiveMdiChild, frmTempWater).ButtonEdit1.Text)
        Assert.Equal("0.25", Data.getdata(Data.FindValue(WaterValue, ItemKey(ndNew))))
    End Sub

    ' The project's information (name and address) is edited from the tree's popup; the
    ' renamed project keeps its items and their values through save and reopen.
    <Fact>
    Public Sub ProjectInformationRenamesTheProjectWithItsItems()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim nd As TreeListNode = AddWaterItem(frm, "0.25")
        Run(frm, "iSave_ItemClick", frm, Nothing)
        Dim lstShown As New List(Of String)
        Using answers As New DialogAnswers(ProjectAnswer("二号楼", strAddress:="北京路1号", lstShown:=lstShown))
            PopupOn(frm, nd.RootNode, "iPopEditProj_ItemClick")
        End Using
        Assert.Equal({"一号楼", ""}, lstShown.ToArray())
        Assert.Equal("二号楼", Tree(frm).Nodes(0)(0).ToString)
        Assert.StartsWith("二号楼,北京路1号&", Data.GetProValue("〗二号楼"))
        Run(frm, "iSave_ItemClick", frm, Nothing)

        ShowMainWindow(WizardAnswer(2))
        Dim ndItem As TreeListNode = ItemNodes(Tree(frmMain).Nodes).Single()
        Assert.Equal("二号楼", ndItem.RootNode(0).ToString)
        Tree(frmMain).SetFocusedNode(ndItem)
        Run(frmMain, "lstPro_DoubleClick", frmMain, EventArgs.Empty)
        Assert.Equal("0.25", CType(frmMain.ActiveMdiChild, frmTempWater).ButtonEdit1.Text)
    End Sub

    ' With two items of the 工程 open in tabs, renaming it leaves each window tagged with
    ' its own item under the new name.
    <Fact>
    Public Sub RenamedProjectKeepsEachOpenWindowsItem()
        PlaceRunTimePictures()
        Dim frm As frmMainDev = ShowWithNewProject()
        Dim ndPipe As TreeListNode = WaterAndPipeInTabs(frm)
        Using answers As New DialogAnswers(ProjectAnswer("二号楼"))
            PopupOn(frm, ndPipe.RootNode, "iPopEditProj_ItemClick")
        End Using

        Dim lst As List(Of TreeListNode) = ItemNodes(Tree(frm).Nodes)
        Assert.Equal(ItemKey(lst.Single(Function(n) n(0).ToString = "工地临时供水计算1")), CStr(frm.MdiChildren.OfType(Of frmTempWater).Single().Tag))
        Assert.Equal(ItemKey(lst.Single(Function(n) n(0).ToString = "供水管径计算1")), CStr(frm.MdiChildren.OfType(Of frmPoleDicCalcu).Single().Tag))
    End Sub

End Class
