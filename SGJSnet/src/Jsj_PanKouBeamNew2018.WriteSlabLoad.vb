' Writes three calculation sections of a formwork support report into the shared rich-text control
' frmTestMyControl.MyRechTxt1: slab load formulas, the beam-bottom member sections, and the double
' channel steel support beam checks. Each routine reads its numbers one after another with Input
' from a file number that is already open. The order of reads must therefore match the order the
' file was written in, including in every branch. Almost nothing is calculated here: the routines
' print the operands and the results stored in the file as formula text. Shared fields such as
' nMark_SB, nMark_nTypeYG, nMark_GuiFan, the load factors and gblnOpt choose the branches and
' record failed checks.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Web
Partial Public Class Jsj_PanKouBeamNew2018
    Inherits ClsBK

    ''' <summary>
    ''' Prints the static, live and combined axial load formulas, taking every number from the file.
    ''' The SB = 1 path reads 15 numeric values after the opening marker, and the other path reads
    ''' 16. The writer of the file must emit exactly that many values for the chosen case, or every
    ''' later read in the report shifts.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fa As Single, fb As Single, fc As Single, fd As Single, fe As Single, ff As Single
        Dim i As Integer
        '计算公式
        Dim strLine As String = ""
        ' The first record is a marker string that is read only to move the file position; its
        ' content is not checked.
        Input(nFileNum, strLine) '读标记
        Dim MyRtfSub As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        MyRtfSub.InsertLineString("", False)
        MyRtfSub.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
        MyRtfSub.InsertLineString("", False)
        SetBlackBold(False)
        MyRtfSub.InsertString("1.静荷载标准值包括以下内容：", False)
        MyRtfSub.InsertLineString("", False)
        MyRtfSub.InsertLineString("", False)
        SetDefault(False)


        ' Each item is read as operands followed by the stored result, so ff is printed rather
        ' than computed. With the "###0.000" format, 1.5 prints as 1.500 and 0.25 as 0.250.
        Input(nFileNum, fa) '钢管长度
        Input(nFileNum, fb) '钢管理论密度
        Input(nFileNum, ff) '钢管自重
        MyRtfSub.InsertString("(1)脚手架钢管的自重(kN)：", False)
        MyRtfSub.InsertLineString("", False)
        WriteSpace(12, False)
        MyRtfSub.InsertString("N", False)
        WriteDownNote("G1", False)
        MyRtfSub.InsertString(" = " & VB.Strings.Format(fa, "###0.000") & "×", False)
        MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000"), False)
        MyRtfSub.InsertString("=" & VB.Strings.Format(ff, "###0.000") & "kN", False)
        MyRtfSub.InsertLineString("", False)
        MyRtfSub.InsertString("钢管的自重根据脚手架组成自动计算。", False)
        MyRtfSub.InsertLineString("", False)

        ' nMark_SB = 1 selects the formwork and slab item list; any other value selects railing,
        ' scaffold plank and net items. The two lists read different values, so the flag must
        ' agree with how the file was written.
        If nMark_SB = 1 Then
            Input(nFileNum, fa) '模板长
            Input(nFileNum, fb) '模板宽
            Input(nFileNum, fc) '淋模板的自重标准值(kN/m2)
            Input(nFileNum, ff) '模板的自重(kN)

            MyRtfSub.InsertString("(2)模板的自重(kN)：", False)
            MyRtfSub.InsertLineString("", False)
            WriteSpace(12, False)
            MyRtfSub.InsertString("N", False)
            WriteDownNote("G2", False)
            MyRtfSub.InsertString(" = " & VB.Strings.Format(fa, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fc, "###0.000"), False)
            MyRtfSub.InsertString("=" & VB.Strings.Format(ff, "###0.000") & "kN", False)
            MyRtfSub.InsertLineString("", False)

            ' Both branches read five values. Only the non-2 branch prints them as the G3 slab
            ' weight, and the type-2 branch reads them silently to stay aligned.
            If nMark_nTypeYG = 2 Then
                Input(nFileNum, fa) '模板长
                Input(nFileNum, fb) '模板宽
                Input(nFileNum, fc) '淋模板的自重标准值(kN/m2)
                Input(nFileNum, fe) '混凝土重度(kN/m2)
                Input(nFileNum, ff) '设备荷载和模板及支架自重(kN/m2)       
                ' fd keeps the first of the five values so that it can appear later as an extra
                ' term in the type-2 live load line.
                fd = fa   '模板长
            Else
                Input(nFileNum, fa) '模板长
                Input(nFileNum, fb) '模板宽
                Input(nFileNum, fc) '楼板高
                Input(nFileNum, fe) '混凝土重度(kN/m2)
                Input(nFileNum, ff) '设备荷载和模板及支架自重(kN/m2)
                MyRtfSub.InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                MyRtfSub.InsertLineString("", False)
                WriteSpace(12, False)
                MyRtfSub.InsertString("N", False)
                WriteDownNote("G3", False)
                MyRtfSub.InsertString(" = " & VB.Strings.Format(fa, "###0.000") & "×", False)
                MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000") & "×", False)
                MyRtfSub.InsertString(VB.Strings.Format(fc, "###0.000") & "×", False)
                MyRtfSub.InsertString(VB.Strings.Format(fe, "###0.000"), False)
                MyRtfSub.InsertString("=" & VB.Strings.Format(ff, "###0.000") & "kN", False)
                MyRtfSub.InsertLineString("", False)
            End If

            MyRtfSub.InsertLineString("", False)
            ' The total static load is read into ff here, overwriting the last item result, and it
            ' is printed on the summary line below.
            Input(nFileNum, ff) '设备荷载和模板及支架自重(kN/m2)

            ' nMark_GuiFan = 3 only changes the printed text to show the 0.9 factor. The total
            ' shown is still the ff read from the file and is not multiplied here.
            If nMark_GuiFan = 3 Then
                MyRtfSub.InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                WriteDownNote("G", False)
                MyRtfSub.InsertString(" = 0.9×(N", False)
            Else
                MyRtfSub.InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False)
                MyRtfSub.InsertString(" = (N", False)
            End If

            WriteDownNote("G" & "1", False)
            MyRtfSub.InsertString("+N", False)
            WriteDownNote("G" & "2", False)

            ' The G3 term is listed only when the slab weight item was printed, so the sum names
            ' the same items as the lines above it.
            If nMark_nTypeYG <> 2 Then
                MyRtfSub.InsertString("+N", False)
                WriteDownNote("G" & "3", False)
            End If

            MyRtfSub.InsertString(") = " & VB.Strings.Format(ff, "###0.000") & "kN。", False)
            MyRtfSub.InsertLineString("", False)

            SetBlackBold(False)

            If nMark_nTypeYG = 2 Then
                MyRtfSub.InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
            Else
                MyRtfSub.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
            End If

            MyRtfSub.InsertLineString("", False)
            SetDefault(False)

            '按结构某面积均布活载标准值Pk(kN/m2)

            Input(nFileNum, fa) '活载标准值
            Input(nFileNum, fb) '振捣混凝土时活载标准值
            Input(nFileNum, fc) '混凝土扩展宽度系数
            Input(nFileNum, fe) 'K
            Input(nFileNum, ff) '计算模板及小楞时的钢管荷载

            ' The same 0.9 text switch as for the static load. The live load total is ff, read at
            ' the end of the five values above.
            If nMark_GuiFan = 3 Then
                MyRtfSub.InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                WriteDownNote("Q", False)
                MyRtfSub.InsertString(" = 0.9×(" & VB.Strings.Format(fa, "###0.000") & "+", False)
            Else
                MyRtfSub.InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                MyRtfSub.InsertString(" = (" & VB.Strings.Format(fa, "###0.000") & "+", False)
            End If

            ' For type 2, the sum inside the brackets has three terms, with fd taken from the
            ' value saved earlier. With fa = 2.5, fb = 2.0 and fd = 1.5 it prints
            ' "(2.500+2.000+1.500)×".
            If nMark_nTypeYG = 2 Then
                MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000") & "+" & VB.Strings.Format(fd, "###0.000") & ")×", False)
            Else
                MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000") & ")×", False)
            End If

            MyRtfSub.InsertString(VB.Strings.Format(fc, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fe, "###0.000"), False)
            MyRtfSub.InsertString("=" & VB.Strings.Format(ff, "###0.000") & "kN", False)
            MyRtfSub.InsertLineString("", False)
        Else
            ' The railing path prints items G2 to G4 with their own operand counts of 2, 3 and 3,
            ' each followed by its stored result.
            Input(nFileNum, fa) '栏杆长度(m)
            Input(nFileNum, fb) '栏杆理论密度(kg/m)
            Input(nFileNum, ff) '栏杆自重(kN)
            MyRtfSub.InsertString("(2)栏杆的自重(kN)：", False)
            MyRtfSub.InsertLineString("", False)
            WriteSpace(12, False)
            MyRtfSub.InsertString("N", False)
            WriteDownNote("G2", False)
            MyRtfSub.InsertString(" = " & VB.Strings.Format(fa, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000"), False)
            MyRtfSub.InsertString("=" & VB.Strings.Format(ff, "###0.000") & "kN", False)
            MyRtfSub.InsertLineString("", False)

            Input(nFileNum, fa) '脚手板长度(m)
            Input(nFileNum, fb) '脚手板宽度(m)
            Input(nFileNum, fd) '脚手板铺设层数
            Input(nFileNum, ff) '脚手板自重(kN)
            MyRtfSub.InsertString("(3)脚手板自重(kN)：", False)
            MyRtfSub.InsertLineString("", False)
            WriteSpace(12, False)
            MyRtfSub.InsertString("N", False)
            WriteDownNote("G3", False)
            MyRtfSub.InsertString(" = " & VB.Strings.Format(fa, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fd, "###0.000"), False)
            MyRtfSub.InsertString("=" & VB.Strings.Format(ff, "###0.000") & "kN", False)
            MyRtfSub.InsertLineString("", False)

            Input(nFileNum, fa) '每米长密目网自重(每nM长自重除以n，单位为：kN/m2)
            Input(nFileNum, fb) '脚手架的外立面的挡风面积(m2)
            Input(nFileNum, fd) '密目网层数
            Input(nFileNum, ff) '密目网自重(kN)
            MyRtfSub.InsertString("(4)堆放荷载(kN)：", False)
            MyRtfSub.InsertLineString("", False)
            WriteSpace(12, False)
            MyRtfSub.InsertString("N", False)
            WriteDownNote("G4", False)
            MyRtfSub.InsertString(" = " & VB.Strings.Format(fa, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fd, "###0.000"), False)
            MyRtfSub.InsertString("=" & VB.Strings.Format(ff, "###0.000") & "kN", False)
            MyRtfSub.InsertLineString("", False)

            ' The total static load for this path, printed as the sum of G1 to G4 without any 0.9
            ' factor text.
            Input(nFileNum, ff) '设备荷载和模板及支架自重(kN/m2)
            MyRtfSub.InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            MyRtfSub.InsertString(" = N", False)
            WriteDownNote("G" & "1", False)
            MyRtfSub.InsertString("+N", False)
            WriteDownNote("G" & "2", False)
            MyRtfSub.InsertString("+N", False)
            WriteDownNote("G" & "3", False)
            MyRtfSub.InsertString("+N", False)
            WriteDownNote("G" & "4", False)
            MyRtfSub.InsertString(" = " & VB.Strings.Format(ff, "###0.000") & "kN。", False)
            MyRtfSub.InsertLineString("", False)

            MyRtfSub.InsertLineString("", False)

            SetBlackBold(False)
            MyRtfSub.InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
            MyRtfSub.InsertLineString("", False)
            SetDefault(False)

            Input(nFileNum, fa) '工人及小工具
            Input(nFileNum, fb) '浇筑时砼均布附加荷载
            Input(nFileNum, fd) '浇筑时砼附加荷载的计算长度
            Input(nFileNum, ff) '计算模板及小楞时的钢管荷载
            MyRtfSub.InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            ' On this path the live load is shown as the product fa×fb×fd, not as a bracketed sum
            ' times factors.
            MyRtfSub.InsertString(" = " & VB.Strings.Format(fa, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fb, "###0.000") & "×", False)
            MyRtfSub.InsertString(VB.Strings.Format(fd, "###0.000"), False)
            MyRtfSub.InsertString("=" & VB.Strings.Format(ff, "###0.000") & "kN", False)
            MyRtfSub.InsertLineString("", False)
        End If

        ' Two integer markers are read only to keep the following reads aligned; the value of i is
        ' never used.
        Input(nFileNum, i) '标记
        Input(nFileNum, i) '标记

        SetBlackBold(False)
        MyRtfSub.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        MyRtfSub.InsertLineString("", False)
        SetDefault(False)
        MyRtfSub.InsertString("                 N = ", False)
        ' The two factors come from class fields, not from the file, and print with two decimals,
        ' so 1.2 shows as 1.20.
        MyRtfSub.InsertString(VB.Strings.Format(fDeadL_XiShu, "###0.00") & "N", False)
        WriteDownNote("G", False)
        MyRtfSub.InsertString(" + ", False)
        MyRtfSub.InsertString(VB.Strings.Format(fLiveL_XiShu, "###0.00") & "N", False)
        WriteDownNote("Q", False)
        MyRtfSub.InsertLineString("", False)
        MyRtfSub.InsertLineString("", False)
        MyRtfSub.InsertLineString("", False)


        ' Only this local reference is cleared; the control itself stays with the form.
        MyRtfSub = Nothing
    End Sub
    ''' <summary>
    ''' Writes the beam-bottom member sections. nTP_Zhi decides how many sections appear and which
    ''' WriteBookFunction mode fills each one. All called writers read from the same file in turn,
    ''' so the call order fixes the read order.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strLine As String = ""
        Input(nFileNum, strLine)

        Dim MyRtfSub As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' 7 gives a joist section and a top-support beam section. Values up to 3, or 8, give a
        ' joist section only. 9 gives upper and lower joist sections, and 6 gives a top-support
        ' beam section only. Other values write nothing, but the header line has still been read.
        If nTP_Zhi = 7 Then
            SetBlackBold(False)
            MyRtfSub.InsertString("（一）梁底龙骨计算", False)
            MyRtfSub.InsertLineString("", False)
            SetDefault(False)
            ' Write_MB_ProduceA runs before mode 3 in both the 7 and 9 branches, so its records
            ' come first in the file for those cases.
            Call Write_MB_ProduceA(nFileNum, strWork)

            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, mdlPublic.gfImp_XiShu, bln)

            SetBlackBold(False)
            MyRtfSub.InsertString("（二）梁底顶托梁计算", False)
            MyRtfSub.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, mdlPublic.gfImp_XiShu, bln)
        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
            SetBlackBold(False)
            MyRtfSub.InsertString("（一）梁底龙骨计算", False)
            MyRtfSub.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, mdlPublic.gfImp_XiShu, bln)
        ElseIf nTP_Zhi = 9 Then
            SetBlackBold(False)
            MyRtfSub.InsertString("（一）上层龙骨计算", False)
            MyRtfSub.InsertLineString("", False)
            SetDefault(False)
            Call Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, mdlPublic.gfImp_XiShu, bln)

            SetBlackBold(False)
            MyRtfSub.InsertString("（二）下层龙骨计算", False)
            MyRtfSub.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, mdlPublic.gfImp_XiShu, bln)
        ElseIf nTP_Zhi = 6 Then
            SetBlackBold(False)
            MyRtfSub.InsertString("（一）梁底顶托梁计算", False)
            MyRtfSub.InsertLineString("", False)
            SetDefault(False)
            ' Mode 13 is used only for the nTP_Zhi = 6 case.
            ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, mdlPublic.gfImp_XiShu, bln)
        End If

        MyRtfSub = Nothing
    End Sub

    ''' <summary>
    ''' Prints the bending, deflection, support reaction and connection disk checks for a double
    ''' channel steel beam. Pass or fail for the first two checks comes from flags in the file. The
    ''' disk check is decided here by comparing with a looked-up capacity, and any failure clears
    ''' gblnOpt.
    ''' </summary>
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        Dim strName As String = ""
        Dim f1 As Single, f2 As Single, f3 As Single
        Dim fa As Single, fb As Single, fc As Single, fNL As Single, fM As Single, fRN As Single, fW As Single
        Dim i As Integer
        Dim D As Single
        Dim strLine As String = ""
        Input(nFileNum, strLine)

        Dim MyRtfSub As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' There are twelve reads after the header, in the order name, fa, f1, f3, f2, fM, fb, D,
        ' fW, fc, fNL, fRN. D and fc are read but never printed, and they keep the following
        ' values aligned.
        Input(nFileNum, strName)
        Input(nFileNum, fa)
        Input(nFileNum, f1)
        Input(nFileNum, f3)
        Input(nFileNum, f2)
        Input(nFileNum, fM)
        Input(nFileNum, fb)
        Input(nFileNum, D)
        Input(nFileNum, fW)
        Input(nFileNum, fc)
        Input(nFileNum, fNL)
        Input(nFileNum, fRN)

        Dim fp As Single = 0
        ' The capacity comes from the Data lookup, not from the file. If the looked-up text does
        ' not begin with a number, Val returns 0 and any positive fRN fails the check at the end.
        fp = Val(Data.getdata(Data.FindValue("盘扣式节点抗剪承载力", "")))

        MyRtfSub.InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
        MyRtfSub.InsertLineString("双槽钢型钢类型选择为" + strName, False)


        WriteT3("1、双槽钢托梁受弯承载力计算", False)
        MyRtfSub.InsertLineString("双槽钢水平杆上的弯矩按下式计算：", False)
        MyRtfSub.InsertLineString("    M = F×c", False)
        MyRtfSub.InsertLineString("式中：M－双槽钢弯矩；", False)
        MyRtfSub.InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；", False)
        MyRtfSub.InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。", False)
        MyRtfSub.InsertLineString("双槽钢托梁的受弯承载力应满足：", False)
        MyRtfSub.InsertLineString("    M / W < f", False)
        MyRtfSub.InsertLineString("式中：W－双槽钢的截面模量;", False)
        MyRtfSub.InsertLineString("     f－钢材强度取215N/mm2。", False)
        MyRtfSub.InsertLineString("", False)

        ' Prints M = f1×f3 with the stored f2 as the result. With f1 = 3.00 and f3 = 0.50 the
        ' expression gives 1.50.
        MyRtfSub.InsertLineString("      M=" & VB.Strings.Format(f1, "###0.00") & "×" & VB.Strings.Format(f3, "###0.00") _
                       & "=" & VB.Strings.Format(f2, "###0.00") & " kN.m", False)
        ' The ×1000×1000 and ×1000 factors in the text show the unit conversion. With f2 = 2.00
        ' and fW = 20.00 the expression is 100, but the number printed is the stored fM.
        MyRtfSub.InsertLineString("      M / W = " & VB.Strings.Format(f2, "###0.00") & "×1000×1000/(" _
                       & VB.Strings.Format(fW, "###0.00") & "×1000) = " & VB.Strings.Format(fM, "###0.00") _
                       & "N/mm2", False)

        ' A flag of 1 means pass; any other value is reported as a failure and clears gblnOpt.
        Input(nFileNum, i) '标记
        If i = 1 Then
            WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
        Else
            WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("2、双槽钢托梁挠度计算", False)
        MyRtfSub.InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)
        ' The formula image is loaded from the BMP folder under strPath, so strPath must end with
        ' a path separator.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\pk_v.BMP", 100, 100, True, False)

        MyRtfSub.InsertLineString(" 经计算　Vmax = " & VB.Strings.Format(fNL, "###0.00") & "mm", False)

        Input(nFileNum, i) '标记
        If i = 1 Then
            ' The limit text shows fb×1000 rounded to a whole number, so fb = 0.9 prints as
            ' 900/150.
            WriteW("双槽钢托梁挠度　Vmax <  [v]=" & VB.Strings.Format(fb * 1000, "###0") & "/150和10mm，满足要求!", True, True, False)
        Else
            WriteW("双槽钢托梁挠度　Vmax >  [v]=" & VB.Strings.Format(fb * 1000, "###0") & "/150和10mm，不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("3、双槽钢托梁支座力", False)

        ' The text shows N = (f1×2 + fa×fb)/2. With f1 = 3, fa = 1 and fb = 2 this gives (6+2)/2 =
        ' 4, while the result printed is the stored fRN.
        WriteZWL_U_D("支座反力: N = (" & VB.Strings.Format(f1, "###0.000") _
                             & "×2 + " & VB.Strings.Format(fa, "###0.000") _
                             & "×" & VB.Strings.Format(fb, "###0.000") & ")/2 = " & VB.Strings.Format(fRN, "###0.000") & "kN", True, False)

        WriteT3("4、盘扣节点连接盘验算", False)

        WriteZWL_U_D("盘扣连接盘处竖向荷载 N = " & VB.Strings.Format(fRN, "###0.000") & "kN", True, False)
        WriteZWL_U_D("盘扣连接盘抗剪承载力设计值 N&0& = " & VB.Strings.Format(fp, "###0.0") & "kN", True, False)

        ' Equality passes, so fRN equal to fp is reported as meeting the requirement.
        If fRN <= fp Then
            WriteW("竖向荷载小于抗剪承载力设计值，即　N ≤ " & VB.Strings.Format(fp, "###0.0") & "kN，满足要求!", True, True, False)
        Else
            WriteW("竖向荷载大于抗剪承载力设计值，即　N ＞ " & VB.Strings.Format(fp, "###0.0") & "kN，不满足要求!", False, True, True)
            gblnOpt = False
        End If

        ' Only the local reference is released; the shared control and its text remain.
        MyRtfSub = Nothing


    End Sub

End Class
