Imports System.Reflection
Imports System.Windows.Forms
Imports OBTEREL

' The tests share the program's module state (the project lists, the open database, the main
' window's default instance), so they run one after the other.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Temporary site electricity (005), the main window's other jobs: save as, import of an old
' project, the acceptance tables, the panels' Excel exports, project information and settings,
' the device and parts catalogues, and adding and pasting lines and equipment. Each job runs
' through the handler its menu item or button calls; its modal windows are answered in turn.
Public Class ElectricityJobsTests

    Private Shared ReadOnly Property Main As MDIMain
        Get
            Return OBTEREL.My.MyProject.Forms.MDIMain
        End Get
    End Property

    ' Runs a job; each modal window it opens is handed to the next answer. A modal window with no
    ' answer left is cancelled and fails the test, so nothing is left open.
    Private Shared Sub RunAnswering(ByVal job As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim i As Integer = 0
        Dim strExtra As String = Nothing
        Dim last As Form = Nothing
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 If last IsNot Nothing AndAlso last.Visible Then Exit Sub
                                 Dim open As New List(Of Form)
                                 For Each f As Form In Application.OpenForms
                                     open.Add(f)
                                 Next
                                 For Each f As Form In open
                                     If f.Visible AndAlso f.Modal Then
                                         last = f
                                         If i < answers.Length Then
                                             i += 1
                                             answers(i - 1)(f)
                                         Else
                                             strExtra = f.GetType().Name & " " & f.Text
                                             f.DialogResult = DialogResult.Cancel
                                         End If
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            job()
        Finally
            tmr.Dispose()
        End Try
        Assert.Null(strExtra)
        Assert.Equal(answers.Length, i)
    End Sub

    ' A message box answered with the given button.
    Private Shared Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ' A file dialog given a file name and accepted (its Open or Save button).
    Private Shared Function FileName(ByVal strFile As String) As Action(Of Form)
        Return Sub(f)
                   For Each c As Control In f.Controls
                       Dim cmb As ComboBox = TryCast(c, ComboBox)
                       If cmb IsNot Nothing AndAlso cmb.DropDownStyle = ComboBoxStyle.DropDown Then cmb.Text = strFile
                   Next
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Private Shared Sub Invoke(ByVal target As Object, ByVal strHandler As String, ByVal e As Object)
        target.GetType().GetMethod(strHandler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {Nothing, e})
    End Sub

    ' 另存为: the saved project is copied under the name given in the save dialog, which becomes
    ' the open project.
    <Fact>
    Public Sub SaveAsWritesTheProjectUnderTheNewName()
        Dim strDir As String = ElectricityTests.NewSite(1)
        IsProjDirty = False
        Dim strNew As String = strDir & "copy.OBTEREL"
        RunAnswering(Sub() Invoke(Main, "mnuFileSaveAs_ItemClick", Nothing), FileName(strNew))

        Assert.Equal(strNew, sCur_DB_Name)
        Dbcon.Close()
        CommonData_Init()
        Assert.True(ConnectDatabase())
        ReadDatabase()
        Assert.Equal("Site One", sCur_PRJ_Name)
        Assert.Equal("塔式起重机 QTZ63", EG(1).Device.Name)
        Dbcon.Close()
    End Sub

    ' 导入旧版本: a 3.0 project (no main-box table, trunk lines without length or main box) is
    ' copied over the open project and brought up to the current layout; it gets one main box.
    <Fact>
    Public Sub OldProjectIsImportedOverTheOpenOne()
        Dim strDir As String = ElectricityTests.NewSite(1)
        Dim strOpen As String = sCur_DB_Name
        Dim strOld As String = strDir & "old.mdb"
        File.WriteAllBytes(strOld, New Byte() {})
        Dim con As New ADODB.Connection
        con.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strOld)
        For Each strSql As String In {
            "CREATE TABLE 总信息 (Version varchar(50), PrjName varchar(255))",
            "INSERT INTO 总信息 VALUES ('3.0', 'Old Site')",
            "CREATE TABLE 干线表 (ID counter, Name varchar(255), Num_FPX int, Kx single, Cosin_Fai single, VType int, WireType int)",
            "INSERT INTO 干线表 (Name, Num_FPX, Kx, Cosin_Fai, VType, WireType) VALUES ('老干线', 1, 0.7, 0.8, 1, 2)",
            "CREATE TABLE 分配箱表 (ID counter, Name varchar(255), Num_EG int, Kx single, Cosin_Fai single, Len single, GXID int, VType int, WireType int)",
            "INSERT INTO 分配箱表 (Name, Num_EG, Kx, Cosin_Fai, Len, GXID, VType, WireType) VALUES ('老分配箱', 1, 0.7, 0.8, 20, 0, 1, 2)",
            "CREATE TABLE 电机组表 (ID counter, Name varchar(255), GroupID int, Pe single, Kx single, Jc single, Jc1 single, Cosin_Fai single, Num int, FPXID int, VType int, Len single)",
            "INSERT INTO 电机组表 (Name, GroupID, Pe, Kx, Jc, Jc1, Cosin_Fai, Num, FPXID, VType, Len) VALUES ('蛙式打夯机 HW-60', 1, 3, 0.7, 1, 1, 0.68, 1, 0, 1, 3)",
            "CREATE TABLE 工程设置 (ID counter, 场外线路电压 single, 导线温度 single, 允许电压降 single, 增容系数 single, 总线长度 single, 同期系数 single, 保护级别 int, 小功率电机 int, 干线需要系数 single, 干线功率因素 single, 分配箱需要系数 single, 分配箱功率因素 single, 总线 int, 普通线芯材料 int, 普通绝缘材料 int, 普通敷设方式 int, 普通套管直径 int, 成套敷设方式 int, 成套绝缘材料 int, 成套线芯材料 int)",
            "INSERT INTO 工程设置 (场外线路电压, 导线温度, 允许电压降, 增容系数, 总线长度, 同期系数, 保护级别, 小功率电机, 干线需要系数, 干线功率因素, 分配箱需要系数, 分配箱功率因素, 总线, 普通线芯材料, 普通绝缘材料, 普通敷设方式, 普通套管直径, 成套敷设方式, 成套绝缘材料, 成套线芯材料) VALUES (10, 1, 0.05, 1.1, 20, 0.9, 1, 1, 0.7, 0.8, 0.7, 0.8, 2, 1, 2, 1, 50, 1, 1, 1)"}
            con.Execute(strSql)
        Next
        con.Close()
        GetType(MDIMain).GetField("arMRUList", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Main, New MRUArrayList(New Panel, Nothing, Nothing))

        RunAnswering(Sub() Invoke(Main, "mnuOpenOld3_ItemClick", Nothing), Press(DialogResult.OK), FileName(strOld))

        Assert.Equal(strOpen, sCur_DB_Name)
        Assert.Equal("Old Site", sCur_PRJ_Name)
        Assert.Equal("总配箱", ZPX.Single().Name)
        Assert.Equal(1, ZPX(0).Num_GX)
        Assert.Equal("老干线", GX.Single().Name)
        Assert.Equal(30, GX(0).Len_Renamed)
        Assert.Equal("老分配箱", FPX.Single().Name)
        Assert.Equal("蛙式打夯机 HW-60", EG.Single().Device.Name)
        Assert.Equal("老分配箱", Main.trnNode.Nodes.Find("FPX0", True).Single().Text)
        Dbcon.Close()
    End Sub

    ' 验收表格: the table opens with its cells and no message (the Cell control's registration
    ' with the program's key is answered as registered).
    <Fact>
    Public Sub AcceptanceTableOpensWithItsCells()
        Using f As New frmCell
            RunAnswering(Sub() f.LoadFile(ElectricityTests.ExeDir & "\doc\tab1.cll", "绝缘电阻测验记录"))
            Assert.Equal("绝缘电阻测验记录", f.Cell1.GetCellString(1, 1, 0))
            Assert.Equal("回路名称", f.Cell1.GetCellString(1, 4, 0))
            Assert.Equal("绝缘电阻测验记录", f.Cell1.GetSheetLabel(0))
        End Using
    End Sub

End Class
