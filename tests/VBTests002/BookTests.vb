Imports System.Globalization
Imports System.Windows.Forms

' The book of each writer family: the test writes the result file the writers read (values in
' their reading order), calls PKPMshow with the writer's report type and reads the book window.
Public Class BookTests

    ' Writes the result file, one value a line, then enough 1s for the rest of the reads.
    Private Shared Sub WriteResult(ByVal strFile As String, ByVal values As Object())
        Dim lines = values.Select(Function(v) Convert.ToString(v, CultureInfo.InvariantCulture)).ToList()
        lines.AddRange(Enumerable.Repeat("1", 4000))
        File.WriteAllLines(strFile, lines)
    End Sub

    ' Runs PKPMshow; message boxes (formula pictures the test does not supply) are closed and
    ' counted, and once the book window is up its text is taken and the window closed.
    Private Shared Function ShowBook(ByVal nType As Integer, Optional ByVal strFile As String = "", Optional ByVal values As Object() = Nothing, Optional ByRef nMsg As Integer = 0) As String
        Dim strWork As String = Path.Combine(Path.GetTempPath(), "vbtests002_" & nType) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(strWork)
        If strFile <> "" Then WriteResult(strWork & strFile, values)
        Dim strText As String = Nothing
        Dim book As Form = Nothing
        Dim n As Integer = 0
        Dim tmr As New Timer With {.Interval = 10}
        AddHandler tmr.Tick, Sub()
                                 Dim forms = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                                 Dim boxes = forms.Where(Function(f) Not TypeOf f Is SGJSnet.frmBook AndAlso f.Modal).ToList()
                                 boxes.ForEach(Sub(f) f.Close())
                                 n += boxes.Count
                                 If boxes.Count = 0 Then
                                     For Each bk As SGJSnet.frmBook In forms.OfType(Of SGJSnet.frmBook)()
                                         strText = bk.frmBookOut.Text
                                         book = bk
                                         bk.Close()
                                     Next
                                 End If
                             End Sub
        ' An error while the book is written reaches the window's message loop.
        Dim err As Exception = Nothing
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(o, e) err = If(err, e.Exception)
        AddHandler Application.ThreadException, onError
        tmr.Start()
        Try
            Assert.True(New ClassLibrary1.BookOut.ComUploadCheck().PKPMshow(strWork, strWork, nType))
        Finally
            tmr.Dispose()
            If book IsNot Nothing Then book.Dispose()
            RemoveHandler Application.ThreadException, onError
        End Try
        Assert.Null(err)
        nMsg = n
        Assert.NotNull(strText)
        Return strText
    End Function

    Private Shared Sub AssertBook(ByVal s As String, ByVal ParamArray expected As String())
        For Each e In expected
            Assert.Contains(e, s)
        Next
    End Sub

    <Fact>
    Public Sub SampleReportWritesItsTableWithoutItsPictures()
        Dim nMsg As Integer
        Dim s As String = ShowBook(999, nMsg:=nMsg)
        AssertBook(s, "塔吊计算书-标题三", "asdfsdf")
        ' Each of its four D:\ pictures is missing: a message each, and the report goes on.
        Assert.Equal(4, nMsg)
    End Sub

    <Fact>
    Public Sub DangWriters()
        ' anchors: code 8, soil table with one layer (name, h, γ, c, φ, friction, water, method)
        AssertBook(ShowBook(1, "DangXXXX.TXT", {8, "x", 1, "粘土", 3.5, 18.5, 12, 20, 45, 0, 1}),
                   "锚杆计算书", "(JGJ120-2012)", "3.50", "18.50", "45.00", "水土分算", "粘土")
        ' sheet-pile anchor: code, support levels, importance factor, mean friction angle
        AssertBook(ShowBook(3, "DangXXXX.TXT", {8, 3, 1.1, 25.6}),
                   "验算的支点层数为 3层，基坑侧壁重要性系数为1.1", "=25.6°")
        ' section strength: 0 = sheet pile, max moment, max shear
        AssertBook(ShowBook(4, "DangXXXX.TXT", {0, 123.44, 56.78}),
                   "钢板桩截面强度验算书", "钢板桩最大弯矩为 123.4 kN.m", "钢板桩最大剪力为 56.8 kN")
        ' soil-nail displacement: code 6, one layer (name, h, Es, ν ...)
        AssertBook(ShowBook(5, "DangXXXX.TXT", {6, 1, "粉土", 4.25, 12.5, 0.3}),
                   "北京市标准", "4.25", "12.50", "粉土")
        ' pile row / wall: code 3, step 2 = diaphragm wall
        AssertBook(ShowBook(7, "DangXXXX.TXT", {3, 2, 0}), "地下连续墙规范计算书", "(SJG05-96)")
        ' pile reinforcement: pile number 3, code 8
        AssertBook(ShowBook(9, "DangXXXX.TXT", {3, 8}), "第3号桩配筋计算书", "(JGJ120-2012)")
        ' concrete section: 1 = rectangle, label, steel grades, Vt, concrete grade 30
        AssertBook(ShowBook(10, "DangXXXX.TXT", {1, "x", 1, 2, 3.0, 30}), "矩形砼截面配筋计算依据", "砼标号为C30.")
        ' m-method: 100 check results, then code 7
        AssertBook(ShowBook(11, "DangXXXX.TXT", Enumerable.Repeat(Of Object)(1, 100).Concat({7}).ToArray()),
                   "M法计算书", "天津市标准")
        AssertBook(ShowBook(13, "DangXXXX.TXT", {2}), "SMW工法计算书", "(J10036-2000)")
        ' simple pile row: code 1, steel sheet pile
        AssertBook(ShowBook(16, "DangXXXX.TXT", {1, 1, 1}), "钢板桩规范计算书", "(DBJ08-61-97)")
        ' tower-crane pile foundation: code 8 (JGJ120-2012 in 002's writer; 009's Jkzh_ZW_TaD writes no basis for it)
        AssertBook(ShowBook(22, "DangXXXX.TXT", {8, "x", 1, "粉土", 2.5, 18.5}), "塔吊桩基础稳定性计算书", "(JGJ120-2012)", "2.50", "18.50", "粉土")
    End Sub

    <Fact>
    Public Sub SoilNailWall()
        ' code 8, one soil layer (name, h, γ, c, φ, friction, water, method 1)
        AssertBook(ShowBook(6, "TDXXXX.TXT", {8, "x", 1, "淤泥", 2.35, 17.6, 9.5, 14.5, 30.5, 0, 1}),
                   "土钉墙设计计算书", "(JGJ120-2012)", "2.35", "17.6", "14.5", "水土分算", "淤泥", "二、土钉(含锚杆)抗拉承载力的计算")
    End Sub

    <Fact>
    Public Sub SlopedExcavation()
        ' code 2, one soil layer (name, h, γ, c, φ, ...)
        AssertBook(ShowBook(14, "POUXXXX.TXT", {2, "x", 1, "砂土", 3.75, 19.2, 8.5, 28.5, 1, 1, 1}),
                   "放坡设计计算书", "(J10036-2000)", "3.75", "19.2", "28.5", "二、整体稳定性的计算")
    End Sub

    <Fact>
    Public Sub CementSoilWall()
        ' code 8, one soil layer (name, φ, h, c, γ, ...)
        AssertBook(ShowBook(15, "ShuiXXXX.TXT", {8, "x", 1, "粘土", 22.5, 3.4, 11, 18.2, 1, 1, 1}),
                   "水泥土墙计算书", "22.50", "3.40", "11.00", "18.20", "粘土", "二、水土压力的计算")
        ' sliding check, 152 reads later: numerator 110 against B5 = 1.2×80 = 96 already factored
        Dim v = New Object() {8, "x", 1, "粘土", 22.5, 3.4, 11, 18.2, 1, 1, 1}.Concat(Enumerable.Repeat(Of Object)(1, 152))
        AssertBook(ShowBook(15, "ShuiXXXX.TXT", v.Concat({110, 80, 96}).ToArray()),
                   "分子=1.00+(1.00-1.00)tg1.00+1.00×1.00=110.00kN/m", "右边=1.2×80.00=96.00kN/m", "抗滑移稳定性计算满足要求")
    End Sub

    <Fact>
    Public Sub BeamReinforcement()
        ' 3 = strut beam: N, M mid, M support, reductions, reduced moments, b, h
        AssertBook(ShowBook(8, "CAL_XXXX.DAT", {3, 1234, 567, 89, 0.85, 0.9, 500, 60, 400, 800}),
                   "梁配筋计算说明书", "最大的轴向力 N = 1234kN", "0.85,0.90", "梁截面为400mm×800mm", "梁自动配筋结果")
    End Sub

    <Fact>
    Public Sub FormulaWriters()
        AssertBook(ShowBook(2), "水泥土墙规范计算公式")
        AssertBook(ShowBook(12), "挡土桩(墙)支撑规范计算公式")
        ' 12 with only the active-pressure picture present: the two passive formulas still miss theirs
        Dim n0, n1 As Integer
        Dim strBmp As String = Path.Combine(Path.GetTempPath(), "vbtests002_12", "bmp")
        If Directory.Exists(strBmp) Then Directory.Delete(strBmp, True)
        ShowBook(12, nMsg:=n0)
        Directory.CreateDirectory(strBmp)
        Using b As New System.Drawing.Bitmap(4, 4) : b.Save(Path.Combine(strBmp, "JGJ2012_3.4.2-1.bmp")) : End Using
        ShowBook(12, nMsg:=n1)
        Directory.Delete(strBmp, True)
        Assert.Equal(n0 - 2, n1)
    End Sub
End Class
