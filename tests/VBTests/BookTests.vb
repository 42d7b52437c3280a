Imports SGJSnet
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms
Imports DocumentFormat.OpenXml.Packaging

' Calculation books: a report writer run from clsOutPut.WriteBook fills the book window frmBook,
' whose .rtf reopens with the same text; a scheme written through clsWordNewApp is a .docx whose
' text holds what the writer put in; and a book saved as .docx reaches a scheme of its project.
Public Class BookTests

    <Fact>
    Public Sub HeatingReportFillsTheBookAndItsRtfReopens()
        Dim strBmp As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(strBmp)
        Using bmp As New Bitmap(40, 20)
            bmp.Save(strBmp & "19.3.0.bmp")
        End Using

        ReDim Data.mstrdata(0)
        Data.CurSubPro = "20101&1&P1&工程一"
        Data.SetValue("采暖所有围护结构的表面积之和", "100", "")
        Data.SetValue("采暖围护结构的传热系数", "2", "")
        Data.SetValue("采暖室内计算温度", "18", "")
        Data.SetValue("采暖室外计算温度", "-10", "")
        Data.SetValue("采暖透风系数", "1.1", "")
        Data.SetValue("采暖计算所需总热量", "0", "")
        Data.SetValue("采暖在一定压力下蒸汽的含热量", "0", "")
        Data.SetValue("采暖有效利用系数", "0", "")
        Data.SetValue("采暖蒸汽用量", "0", "")
        Data.SetValue("采暖蒸汽的比容", "0", "")
        Data.SetValue("采暖蒸汽的速度", "0", "")
        Data.SetValue("采暖采暖耗热量计算", "1", "")
        Data.SetValue("采暖蒸汽用量和锅炉选择计算", "0", "")
        Data.SetValue("采暖蒸汽管道管径计算", "0", "")

        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gstrCaption = "工地临时供热"
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmSuportWarm"
            gclsOutPut.WriteBook(strBmp, strBmp, 24, frm)
        End Using

        Dim strBook As String = frmBk.frmBookOut.Text
        Assert.Contains("工地临时供热计算书", strBook)
        Assert.Contains("采暖耗热量计算:", strBook)
        Assert.Contains("经计算得 Q=3.6×100×2×(18+10)×1.1=22176.00(kJ/h)。", strBook)

        Dim strRtf As String = strBmp & "book.rtf"
        Assert.True(frmBk.SaveBook(strRtf))
        Dim reopened As New TXTextControl.TextControl
        reopened.Load(strRtf, TXTextControl.StreamType.RichTextFormat)
        Assert.Equal(strBook, reopened.Text)
        frmBk.Close()
        Directory.Delete(strBmp, True)
    End Sub

    <Fact>
    Public Sub PipeBookInsertsItsPictureByABackslashPathAndRunsToItsLastLine()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir & "/bmp")
        Using bmp As New Bitmap(40, 20)
            bmp.Save(strDir & "/bmp/19.1.17.bmp")
        End Using

        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10061&1&P1&工程一"
        Data.SetValue("供水管径施工工地总用水量", "10", "")
        Data.SetValue("供水管径管网中水流速度", "1.5", "")
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmPoleDicCalcu"
            ' as the form joins it: app.path & "\bmp\"
            gclsOutPut.WriteBook(strDir & "\bmp\", strDir & "\", 24, frm)
        End Using

        Assert.Contains("临时网路需用内径为92mm 供水管。", frmBk.frmBookOut.Text)
        Assert.Single(frmBk.frmBookOut.Images.Cast(Of Object)())
        frmBk.Close()
        Directory.Delete(strDir, True)
    End Sub

    ' The suspended scaffold's small bar, at about 177 N/mm2, is under 205 but over 205×0.8.
    <Fact>
    Public Sub SuspendedScaffoldBookChecksTheSmallBarAgainstTheReducedStrength()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "SH20108&1&P1&工程一"
        For Each kv As String() In {({"吊架纵距", "1.0"}), ({"吊架横距", "1.5"}), ({"吊架步距", "1.8"}),
                ({"吊架架体高度", "10"}), ({"吊架钢管类型", "0"}), ({"吊架钢管强度折减系数", "0.8"}),
                ({"吊架每米立杆自重", "0.04"}), ({"吊架施工均布荷载", "2.1"}), ({"吊架其他荷载", "0"}), ({"扣件式是否计算风载", "0"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmTiaoDiaoJSJ_SH"
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 603, frm)
        End Using

        Assert.Contains("小横杆的计算强度大于164N/mm2,不满足要求!", frmBk.frmBookOut.Text)
        frmBk.Close()
    End Sub

    ' A 1.2 m support-frame beam sagging about 8.64 mm is over 1200/150 = 8 mm, though under 10 mm.
    <Fact>
    Public Sub SteelSupportBookFailsADeflectionOverSpanOver150()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "20001&1&P1&工程一"
        For Each kv As String() In {({"钢筋支架支架横梁间距", "1"}), ({"钢筋支架上层钢筋自重荷载标准值", "9"}),
                ({"钢筋支架施工设备荷载标准值", "2"}), ({"钢筋支架施工人员荷载标准值", "3"}),
                ({"钢筋支架横梁与立柱节点类型", "0"}), ({"钢筋支架扣件顶托支撑力", "8"}), ({"钢筋支架荷载折减系数", "1"}),
                ({"钢筋支架钢材强度设计值", "205"}), ({"钢筋支架立柱钢材强度设计值", "205"}), ({"钢筋支架立柱允许长细比", "150"}),
                ({"钢筋支架截面抵抗矩", "5.08"}), ({"钢筋支架立柱的高度", "1"}), ({"钢筋支架截面惯性矩", "12.19"}),
                ({"钢筋支架立柱的间距", "1.2"}), ({"钢筋支架支架立柱的截面积", "4.89"}), ({"钢筋支架截面回转半径", "1.58"}),
                ({"钢筋支架立柱的截面抵抗矩", "5.08"}), ({"钢筋支架钢管直径", "48"}), ({"钢筋支架钢管壁厚", "3.5"}),
                ({"钢筋支架截面特征s", "钢管"}), ({"钢筋支架工字钢型号s", ""}), ({"钢筋支架立柱钢管直径", "48"}),
                ({"钢筋支架立柱钢管壁厚", "3.5"}), ({"钢筋支架立柱截面特征s", "钢管"}), ({"钢筋支架立柱工字钢型号s", ""})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gblnOpt = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmSteelSupport"
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 6, frm)
        End Using

        Assert.Contains("支架横梁的最大挠度大于1200.0/150与10mm，不满足要求", frmBk.frmBookOut.Text)
        frmBk.Close()
    End Sub

    ' A 800×200 load on a 200 mm slab (cover 20, C30): the critical perimeter 2(a+b+2h0) = 2720 mm
    ' gives about 343 kN, under Fl = 400 kN.
    <Fact>
    Public Sub PunchingBookUsesTheCriticalPerimeterOfTheEffectiveDepth()
        Dim strBmp As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(strBmp)
        For Each strName As String In {"CQ_A.bmp", "CQ_B.bmp", "CQ_1.bmp", "CQ_2.bmp", "CQ_3.bmp"}
            Using bmp As New Bitmap(40, 20)
                bmp.Save(strBmp & strName)
            End Using
        Next
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10043&1&P1&工程一"
        For Each kv As String() In {({"冲切局部荷载设计值Fl", "400"}), ({"冲切楼板截面高度h", "200"}), ({"冲切局部荷载边长a", "800"}),
                ({"冲切局部荷载边长b", "200"}), ({"冲切混凝土有效预压力加权平均值", "0"}), ({"冲切楼板混凝土保护层厚度", "20"}),
                ({"冲切冲切类型", "0"}), ({"冲切混凝土强度等级", "5"}), ({"冲切柱类型", "0"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmChongQie"
            gclsOutPut.WriteBook(strBmp, strBmp, 24, frm)
        End Using

        Dim strBook As String = frmBk.frmBookOut.Text
        Assert.Contains("=(800+200+2×180)×2=2720mm", strBook)
        Assert.Contains("kN≤Fl=400kN,冲切计算不满足要求！", strBook)
        frmBk.Close()
        Directory.Delete(strBmp, True)
    End Sub

    ' Gantry frame, one guy level at 45°, α = 0.85, K = 3.5: Fg = 10/sin45° = 14.14 kN needs a rope
    ' whose breaking force K·Fg/α = 0.5d², so d > 10.79 mm.
    <Fact>
    Public Sub GantryBookSizesTheGuyRopeForTheBreakingForce()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "20080&1&P1&工程一"
        For Each kv As String() In {({"龙门架龙门架自重", "5"}), ({"龙门架最大起重荷载", "10"}), ({"龙门架吊篮自重", "2"}),
                ({"龙门架架设高度", "20"}), ({"龙门架龙门架步距", "1.5"}), ({"龙门架三角形边长", "1"}),
                ({"龙门架吊篮尺寸长", "2"}), ({"龙门架吊篮尺寸宽", "1.5"}), ({"龙门架滑轮组引出绳拉力系数", "1.1"}),
                ({"龙门架风荷载", "0.5"}), ({"龙门架揽风绳与井架夹角", "45"}), ({"龙门架缆风绳之间的荷载不均匀系数", "0.85"}),
                ({"龙门架缆风绳道数", "1"}), ({"龙门架缆风绳试用安全系数", "3.5"}), ({"龙门架缆风绳的高度", "20"}),
                ({"龙门架立杆截面特征", "3"}), ({"龙门架立杆工字钢型号", "48×3.5"}), ({"龙门架缀条方案", "0"}),
                ({"龙门架缀条截面特征", "3"}), ({"龙门架缀条工字钢型号", "30×3"}), ({"龙门架钢材", "0"}), ({"格构柱截面形式", "0"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmLongMenJS"
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 25, frm)
        End Using

        Assert.Contains("缆风绳的最小直径必须大于10.79mm,才能满足要求。", frmBk.frmBookOut.Text)
        frmBk.Close()
    End Sub

    ' A column of four angle limbs laced with Ф12 bars (form 4), 0.4 m square with 0.3 m bays: the
    ' diagonal, N0 = 3055.1 N, checks with the bar's own i = 12/4 = 3 mm and A = π×12²/4 = 113.097 mm².
    <Fact>
    Public Sub LatticeColumnBookChecksARoundBarDiagonalWithTheBarsSection()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10010&1&P1&工程一"
        For Each kv As String() In {({"格构柱强度设计", "300"}), ({"格构柱的主肢类型", "4"}), ({"格构柱的主肢类型s", ""}),
                ({"格构柱的主肢截面", "5号角钢b×d×r=50×5×5.5mm"}), ({"格构柱的缀条截面", "Ф12"}), ({"格构柱格构柱高", "5"}),
                ({"格构柱截面尺寸a", "0.4"}), ({"格构柱截面尺寸b", "0.4"}), ({"格构柱的缀板宽", "0"}), ({"格构柱的缀板高", "0"}), ({"格构柱缀板间距", "0.3"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmGeGou"
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 5, frm)
        End Using

        Dim strBook As String = frmBk.frmBookOut.Text
        Assert.Contains("查表得 i = 3.000mm，A=113.097mm2", strBook)
        Assert.Contains("σ=N0/φA = 3055.100/(0.256×113.097) = 105.520N/mm2", strBook)
        frmBk.Close()
    End Sub

    ' A climbing frame under 10 kN/m2 of live load: its single fastener takes the live load's
    ' 10×0.9×1.5/2×1.4 = 9.45 kN and more, over 8 kN, so the book does not end with the pass line.
    <Fact>
    Public Sub ClimbingFrameBookEndsWithoutThePassLineAfterAFailedCheck()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10020&1&P1&工程一"
        For Each kv As String() In {({"爬架高度", "15"}), ({"爬架跨度", "6"}), ({"爬架宽度", "0.9"}), ({"爬架立杆的间距", "1.5"}), ({"爬架步距", "1.8"}),
                ({"爬架小横杆间距", "1"}), ({"爬架剪刀撑道数", "2"}), ({"爬架剪刀撑杆件长度", "6"}), ({"爬架横缀条数", "5"}), ({"爬架斜缀条数", "5"}),
                ({"爬架钢管类型", "0"}), ({"爬架钢管类型1", "Φ48×3.5"}), ({"爬架边柱材料", "0"}), ({"爬架边柱截面", "0"}), ({"爬架边柱截面1", "[10槽钢"}),
                ({"爬架脚手板重", "0.35"}), ({"爬架栏杆重", "0.14"}), ({"爬架安全网", "0.005"}), ({"爬架铺设层数", "3"}), ({"爬架同时施工层数", "2"}),
                ({"爬架活荷载", "10"}), ({"爬架基本风压", "0.4"}), ({"爬架风荷载高度变化系数", "1.25"}), ({"爬架风荷载体型系数", "1.3"}),
                ({"爬架脚手板类别1", "竹笆片脚手板"}), ({"爬架栏杆类型1", "栏杆"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gblnOpt = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmPajia"
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 5, frm)
        End Using

        Dim strBook As String = frmBk.frmBookOut.Text
        Assert.Contains("单扣件抗滑承载力的设计计算不满足要求!", strBook)
        Assert.DoesNotContain("塔吊计算满足要求！", strBook)
        Assert.Contains("=0.0384kN/m", strBook) ' the Φ48×3.5 tube's 3.84 kg/m
        frmBk.Close()
    End Sub

    ' Gives the text of the book that the writer's Write_Jing_Book writes into a new book window
    ' from a CAL_XXXX.DAT holding strValues, one a line, in a folder of its own.
    Private Shared Function WriteJingBook(writer As Object, strValues As IEnumerable(Of String)) As String
        Dim strWork As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(strWork)
        File.WriteAllLines(strWork & "CAL_XXXX.DAT", strValues)
        app = New App1
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        frmBk = New frmBook
        frmBk.InitFormat()
        writer.Write_Jing_Book(app.path & "\", strWork)
        Dim strBook As String = frmBk.frmBookOut.Text
        frmBk.Dispose()
        Directory.Delete(strWork, True)
        Return strBook
    End Function

    ' After its 16 parameters and 59 load values, the door-frame book reads 4 right-angle and 2
    ' swivel fasteners a span, their weights, the height and the result, and prints each count.
    <Fact>
    Public Sub DoorFrameBookPrintsTheSwivelFastenerCount()
        PlaceRunTimePictures()
        Dim strBook As String = WriteJingBook(New Jsj_DoorJia, Enumerable.Repeat("1", 16 + 59).
            Concat({"4", "2", "0.0135", "0.0145", "1.95", "0.043"}).Concat(Enumerable.Repeat("1", 500)))
        Assert.Contains("每跨内的直角扣件4个，旋转扣件2个，", strBook)
        Assert.Contains("(4×0.014+2×0.015)/1.950=0.043kN/m", strBook)
    End Sub

    ' Under the railway code (2) with a dynamic load, the fastener scaffold's big-bar section notes
    ' the dynamic load and its coefficient, as its parameter section does.
    <Fact>
    Public Sub FastenerScaffoldBookNotesTheDynamicLoadOfTheRailwayCode()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "20023&1&P1&工程一"
        Data.SetValue("扣件式动力荷载", "5", "")
        Data.SetValue("扣件式动力荷载系数", "1.2", "")
        ' the wall-tie section's choices, which it reads as whole numbers
        For Each strKey As String In {"连墙件与架体扣件连接类型", "连墙件与结构扣件连接类型", "连墙件既拉又撑类型", "连墙件材料类型",
                "连墙件自定义风荷载标准值", "连墙件螺栓数量", "连墙件连接方式", "连墙件预埋件锚筋个数", "连墙件风荷是否考虑"}
            Data.SetValue(strKey, "0", "")
        Next
        Dim strBook As String = WriteJingBook(New Jsj_KouJian, {"1", "2"}.Concat(Enumerable.Repeat("1", 500)))
        Assert.Contains("动力荷载为5.00kN/m2，动力系数为1.20。", strBook.Substring(strBook.IndexOf("一、大横杆的计算:")))
    End Sub

    ' A suspended platform 6 m long and 1.2 m high under 0.45 kN/m2 (μs 1.3, μz 1) takes 4.21 kN of
    ' wind, which its ropes carry only when 吊篮是否计算风载 is 1. On an outrigger frame tied at two
    ' points, both tie ropes carry T = Q0/(sinα1+sinα2) = 10.2/(0.76+0.92) = 6.10 kN.
    <Fact>
    Public Sub SuspendedPlatformBookLeavesTheWindOutWhenNotComputed()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "14003&1&P1&工程一"
        For Each kv As String() In {({"吊篮计算形式", "1"}), ({"横梁前端拉结形式", "1"}), ({"横梁至前支架上支点的高度", "1.5"}),
                ({"吊篮前支架至第二拉结点距离", "0.65"}), ({"动荷载冲击系数", "2"}), ({"吊篮计算吊篮长", "6"}),
                ({"吊篮计算吊篮宽", "0.7"}), ({"吊篮计算吊篮高", "1.2"}), ({"吊篮前支架长度", "1.3"}), ({"吊篮后支架长度", "4.7"}), ({"吊篮锚固类型", "0"}),
                ({"吊篮配重重量", "10"}), ({"吊篮悬挂横梁型钢类型", "3"}), ({"吊篮方钢管截面长", "100"}), ({"吊篮方钢管截面宽", "50"}),
                ({"吊篮方钢管截面厚", "4"}), ({"吊篮钢丝绳直径s", "8.3"}), ({"吊篮公称抗拉强度s", "1670"}), ({"吊篮不均匀系数", "0.8"}),
                ({"吊篮单榀挑架钢丝绳数量", "2"}), ({"吊篮自重", "5"}), ({"吊篮钢丝绳自重", "1"}), ({"吊篮悬挑梁自重", "0.5"}),
                ({"吊篮均布荷载", "1"}), ({"吊篮基本风压", "0.45"}), ({"吊篮是否计算风载", "0"}), ({"吊篮风荷载高度变化系数", "1"}),
                ({"吊篮风荷载体型系数", "1.3"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmNacelle"
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 392, frm)
        End Using

        Assert.Contains("水平荷载标准值为 Q2=Qwk/2=0.00/2=0.00kN。", frmBk.frmBookOut.Text)
        Assert.Contains("N=T×(cosα1+cosα2)=6.10×(", frmBk.frmBookOut.Text)
        frmBk.Close()
    End Sub

    ' A 2 m × 2 m footing is four 1 m × 1 m corner rectangles: at z = 1 m the corner
    ' coefficient is read at z/b = 1 (0.2252), and the layered sum stops at 4 m with 36.36 mm.
    <Fact>
    Public Sub NaturalFoundationSettlementReadsTheCornerCoefficientByTheHalfWidth()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "20101&1&P1&工程一"
        For Each kv As String() In {({"天然基础沉降上部结构传至基础顶面的竖向力", "400"}), ({"天然基础沉降基底以上填土的平均重度", "18"}),
                ({"天然基础沉降基础与填土的平均重度", "20"}), ({"天然基础沉降基础截面长度", "2"}), ({"天然基础沉降基础截面宽度", "2"}),
                ({"天然基础沉降基础埋深", "1"}), ({"天然基础沉降相邻基础的距离", "0"}), ({"天然基础沉降基底以下的下水标高", "0"}),
                ({"天然基础沉降基底处地基承载力特征值", "150"}), ({"天然基础沉降计算土层厚度", "1"}), ({"天然基础沉降是否考虑相邻基础影响", "0"}),
                ({"土层参数表土层的厚度", "10"}), ({"土层参数表土层的重度", "18"}), ({"土层参数表土层的压缩模量", "5"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmBaseSedimentation"
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 999, frm)
        End Using

        Dim strBook As String = frmBk.frmBookOut.Text
        Assert.Matches("1\.00\s*4×0\.2252", strBook)
        Assert.Contains("=36.36mm。", strBook)
        frmBk.Close()
    End Sub

    ' A 2.5 m cushion under layers of 1 m, 1 m and 3 m: the soil pressure at its base sums both
    ' whole layers and half a metre of the third, 18×1.5+17+18+9.5 = 71.5 kPa.
    <Fact>
    Public Sub ReplacementCushionBookAddsEachLayerAboveItsBase()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "20101&1&P1&工程一"
        For Each kv As String() In {({"换填垫层法上部结构传至基础顶面的竖向力", "200"}), ({"换填垫层法基底以上填土的平均重度", "18"}),
                ({"换填垫层法基础与填土的平均重度", "20"}), ({"换填垫层法基础截面长度", "2"}), ({"换填垫层法基础截面宽度", "2"}),
                ({"换填垫层法基础埋深", "1.5"}), ({"换填垫层法垫层土的承载力特征值", "150"}), ({"换填垫层法垫层底面处地基承载力特征值", "100"}),
                ({"换填垫层法基础类型", "0"}), ({"换填垫层法垫层材料类型", "0"}), ({"换填垫层法沉降垫层厚度", "2.5"}),
                ({"换填垫层法垫层压的缩模量", "20"}), ({"换填垫层法垫层重度", "19"}), ({"换填垫层法是否考虑相邻基础影响", "0"}),
                ({"换填垫层法相邻基础的距离", "0"}), ({"换填垫层法沉降计算土层厚度", "1"}), ({"换填垫层法基底以下的下水标高", "0"}),
                ({"换填垫层法基础埋深对地基承载力的修正系数", "1"}), ({"换填垫层法基础宽度对地基承载力的修正系数", "0"}),
                ({"土层参数表土层的厚度", "1,1,3"}), ({"土层参数表土层的重度", "17,18,19"}), ({"土层参数表土层的压缩模量", "5,6,7"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        app = New App1
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        frmBk = New frmBook
        frmBk.InitFormat()
        Using frm As New Form
            frm.Name = "frmChangeLayerMethod"
            Call New Jss_Base().WriteBook(app.path & "\", app.path & "\", frm)
        End Using

        Assert.Contains("=18×1.5+1×17+1×18+0.5×19=71.50kPa。", frmBk.frmBookOut.Text)
        frmBk.Dispose()
    End Sub

    ' A C30 mix with 15% of its 351.23 kg cement replaced by grade II fly ash: its conclusion gives
    ' the fly-ash mix (298.55 kg cement left, 654.25 kg corrected sand, stone, water, 63.22 kg fly
    ' ash) and its ratio to the cement left. No admixture is chosen, so the 0.2 water reduction
    ' left in its box changes neither the table water nor how it is shown.
    <Fact>
    Public Sub FlyAshConcreteBookConcludesWithTheFlyAshMix()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10030&1&P1&工程一"
        For Each kv As String() In {({"混凝土设计强度", "C30"}), ({"水泥标号", "42.5R"}), ({"砂类型", "中砂"}), ({"水泥类型", "普通硅酸盐水泥"}),
                ({"石子类型", "碎石"}), ({"标准差取值", "5"}), ({"石子最大粒径", "20"}), ({"混凝土干朔性", "朔性混凝土"}), ({"坍落度", "40"}),
                ({"水泥密度", "3100"}), ({"混凝土含气率", "1"}), ({"粗骨料表观密度", "2700"}), ({"细骨料表观密度", "2650"}), ({"粉煤灰密度", "2200"}),
                ({"粉煤灰类型", "Ⅱ"}), ({"是否掺粉煤灰", "1"}), ({"混凝土粉煤灰取代率", "15"}), ({"粉煤灰取代率方式", "1"}), ({"水泥28d抗压强度实测值", "48"}),
                ({"混凝土最大水灰比", "1"}), ({"混凝土表观密度实测值", "2400"}), ({"外加剂的减水率", "0.2"})}
            Data.SetValue(kv(0), kv(1), "")
        Next
        For Each strKey As String In {"混凝土抗冻等级", "掺引气剂", "粗细骨料计算方式", "混凝土拌和物假定密度", "混凝土最小水泥用量",
                "用户控制砂率", "用户控制用水量", "用户控制水泥用量", "用户控制水灰比", "混凝土外加剂", "抗渗混凝土配合比", "抗冻混凝土",
                "轻骨料混凝土配合比", "混凝土粗骨料含水率", "混凝土细骨料含水率"}
            Data.SetValue(strKey, "0", "")
        Next
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmPHBCommon"
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 3, frm)
        End Using

        Dim strBook As String = frmBk.frmBookOut.Text
        Assert.Contains("所以查表取 mw0=195.00kg。", strBook)
        Assert.Contains("混凝土的基准配合比为: 水泥:砂:石子:水:粉煤灰=299:654:1142:195:63", strBook)
        Assert.Contains("或重量比为: 水泥:砂:石子:水:粉煤灰=1.00:2.19:3.83:0.65:0.21。", strBook)
        frmBk.Close()
    End Sub

    <Fact>
    Public Sub SchemeDocxHoldsTheWritersHeadingsAndFigures()
        Dim w As New clsWordNewApp
        w.initDoc()
        w.SetTitle1()
        w.InsertLineString("第一章 工程概况")
        w.SetDefault()
        w.InsertLineString("立杆轴力设计值 N=12.50kN")
        w.InsertTable(2, 6)
        w.WritCellText(1, 2, 6, "8.50")
        gstrSelected = ""
        w.SaveDoc("测试方案")

        Try
            Using doc As WordprocessingDocument = WordprocessingDocument.Open(gFangAnFileName, False)
                Dim body = doc.MainDocumentPart.Document.Body
                Dim paras = body.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.Paragraph)().ToList()
                Dim heading = paras.First(Function(p) p.InnerText = "第一章 工程概况")
                Assert.Equal("1", heading.ParagraphProperties.ParagraphStyleId.Val.Value)
                Assert.Contains(paras, Function(p) p.InnerText = "立杆轴力设计值 N=12.50kN")
                Dim cell = body.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.TableRow)().ElementAt(1) _
                    .Elements(Of DocumentFormat.OpenXml.Wordprocessing.TableCell)().ElementAt(5)
                Assert.Equal("8.50", cell.InnerText)
            End Using
        Finally
            File.Delete(gFangAnFileName)
        End Try
    End Sub

    ' 基坑涌水量计算 (10022) opened through the menu for the item 10022&1&P1&工程一, filled with R, ro, H,
    ' Sd, k of a 均质含水层潜水完整井 (the list's first type), and the greyed h, l, M as the window shows them.
    Private Shared Function OpenFilledWaterForm() As BaseForm
        Data.CurSubPro = "10022&1&P1&工程一"
        Dim water As BaseForm = MenuInterface.mnuInterface("10022")
        CType(water.Controls.Find("ComboBoxEdit1", True)(0), ComboBox).SelectedIndex = 0
        For Each pair As String() In {({"ButtonEdit1", "10"}), ({"ButtonEdit2", "6"}), ({"TextEdit6", "15"}), ({"TextEdit7", "6"}), ({"TextEdit8", "0.5"}),
                                      ({"TextEdit1", "3"}), ({"TextEdit2", "5"}), ({"TextEdit3", "8"})}
            water.Controls.Find(pair(0), True)(0).Text = pair(1)
        Next
        Return water
    End Function

    ' 基坑涌水量计算 (10022) opened through the menu and its book saved as .docx in the book
    ' window; then 落地式脚手架方案 (A11202) opened, and a book saved from there (the scheme's own): the
    ' book list that the scheme button opens (frmSelectBookOut, from clsCalcuOutPut.WriteBook) offers
    ' the calculation book alone, and the scheme's merge of the chosen book (clsWordNewApp.SaveDoc)
    ' holds its text. The scheme writer between them is not run: it finds its templates through
    ' My.Application.Info.DirectoryPath, which in the test host is not app.path.
    <Fact>
    Public Sub CalculationBookSavedAsDocxReachesTheSchemeOfItsProject()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        app = New App1
        frmTestMyControl = New frmTestMyControl1
        gclsOutPut = New clsOutPut
        gblnSigleCalc = False
        blnWordBook = True
        gstrCurPro = "工程一"
        Dim frmMain As New frmMainDev
        MdiMain.frmM = frmMain
        Dim other As New Form
        other.Show()
        Try
            Dim water As BaseForm = OpenFilledWaterForm()
            water.Calc(1)
            Assert.True(frmBk.SaveBook(Path.Combine(strDir, "基坑涌水量计算1.docx")))

            MenuInterface.mnuInterface("A11202")
            Using own As New frmBook
                Assert.True(own.SaveBook(Path.Combine(strDir, "落地式脚手架方案1.docx")))
            End Using
            RibbonToolTests.WhileShown(Of frmSelectBookOut)(
                Sub()
                    Dim dlgBooks As New frmSelectBookOut
                    dlgBooks.ShowMe()
                End Sub,
                Sub(dlg)
                    Dim lst As ListBox = CType(dlg.Controls.Find("lstSelect", True)(0), ListBox)
                    Assert.Equal(New String() {"基坑涌水量计算1.docx"}, lst.Items.Cast(Of Object).Select(Function(o) Trim(Left(o.ToString(), 100))).ToArray())
                    CType(dlg.Controls.Find("SimpleButton3", True)(0), Button).PerformClick()   ' >
                    CType(dlg.Controls.Find("SimpleButton1", True)(0), Button).PerformClick()   ' 继续
                End Sub)
            ' the windows the dialog disabled are given back
            Assert.True(other.Enabled)
            Dim w As New clsWordNewApp
            w.initDoc()
            w.SaveDoc("落地式扣件脚手架设计方案")
            Using doc As WordprocessingDocument = WordprocessingDocument.Open(gFangAnFileName, False)
                Assert.Contains(doc.MainDocumentPart.Document.Body.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.Paragraph)(),
                                Function(p) p.InnerText.Trim() = "基坑涌水量 Q=230.62m3/d")
            End Using
            ' the scheme writers then bring Word forward with the saved scheme (MdiMain.gObj.WordApp)
            MdiMain.gObj = w
            MdiMain.gObj.WordApp.visible = 1
            Dim word As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text.StartsWith(Path.GetFileName(gFangAnFileName)))
            Assert.Contains("基坑涌水量 Q=230.62m3/d", word.Controls(0).Text)
            MdiMain.gObj.WordApp.Quit()
            File.Delete(gFangAnFileName)
        Finally
            other.Dispose()
            For Each f As Form In frmMain.MdiChildren
                f.Close()
            Next
            frmMain.Dispose()
            MdiMain.frmM = Nothing
            Directory.Delete(strDir, True)
        End Try
    End Sub

    ' The wait window (Waitdlg) that 基坑涌水量计算 (10022) opens is closed after its 试算 and
    ' while its 计算书 is shown. The book is written in the Load of the modal book window, which a
    ' window manager makes the active form; without one (plain xvfb-run) Mono sees no active form.
    <Fact>
    Public Sub TrialAndBookLeaveNoWaitWindowOpen()
        PlaceRunTimePictures()
        ReDim Data.mstrdata(0)
        app = New App1
        frmTestMyControl = New frmTestMyControl1
        gclsOutPut = New clsOutPut
        Dim frmMain As New frmMainDev
        MdiMain.frmM = frmMain
        Try
            Dim water As BaseForm = OpenFilledWaterForm()
            blnWordBook = False
            gblnSigleCalc = True    ' 试算
            water.Calc(0)
            Assert.Contains("Q=230.62m3/d", frmMain.BookFast.frmBookOut.Text)
            Assert.Empty(Application.OpenForms.OfType(Of DevExpress.Utils.WaitDialogForm)())
            gblnSigleCalc = False   ' 计算书
            RibbonToolTests.WhileShown(Of frmBook)(Sub() water.Calc(1),
                Sub(book) Assert.Empty(Application.OpenForms.OfType(Of DevExpress.Utils.WaitDialogForm)()))
        Finally
            For Each f As Form In frmMain.MdiChildren
                f.Close()
            Next
            frmMain.Dispose()
            MdiMain.frmM = Nothing
        End Try
    End Sub

End Class
