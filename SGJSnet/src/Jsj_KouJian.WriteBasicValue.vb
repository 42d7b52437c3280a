' Reads the scaffold design inputs, in a fixed order, from an already open sequential file. It
' stores the values that later steps need in class fields and writes a formatted "code basis" and
' "calculation parameters" section into the frmTestMyControl.MyRechTxt1 report control. The order
' of the Input calls is the file format, so any read added, removed or moved shifts every later
' value. Several locals are reused for different fields along the way.
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports TXTextControl.DocumentServer.PDF

Partial Public Class Jsj_KouJian
    Inherits ClsBK



    ''' <summary>
    ''' The caller must pass a file number that is open for input and positioned at this block.
    ''' strPath is only forwarded to PowerBmp.InsertLaDing. The method fills nMark_GuiFan,
    ''' gfImp_XiShu, fSteelT_Strength, the two load factors, m_dynamicLoad, m_dynamicCoeff,
    ''' m_fStre_Des, m_Type, IndexLian, NumBigPole and nMark_Xiehe.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim str As String
        str = ""
        ' The leading string is read only to advance past it, and its value is discarded.
        Input(nFileNum, str) '二环节标号01（二环节版本号01：钢管）
        Input(nFileNum, nMark_GuiFan) '二环节荷载信息文件中版本号
        Input(nFileNum, gfImp_XiShu) '二环节结构重要系数

        '***************根据规范设置荷载分项系数***************
        Input(nFileNum, fSteelT_Strength) '盘扣贝雷强度
        ' The partial load factors depend on the code mark. Marks 2 and 3 give dead 1.3 and live
        ' 1.5, and any other mark gives 1.2 and 1.4.
        If nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If
        m_dynamicLoad = Val(Data.getdata(Data.FindValue("扣件式动力荷载", "")))
        m_dynamicCoeff = Val(Data.getdata(Data.FindValue("扣件式动力荷载系数", "")))
        '*******************************************************


        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            ' Mark 0 adds GB51210, mark 2 adds four standards through yGuifan, and mark 3 adds
            ' two. Any other mark adds nothing here, and the four standards after the If are
            ' written in every case.
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            ElseIf nMark_GuiFan = 2 Then
                WriteZWL(yGuifan("GB55023", False), True, False)
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB50068", False), True, False)
                WriteZWL(yGuifan("GB51210", False), True, False)
            ElseIf nMark_GuiFan = 3 Then
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术标准》T/CECS699-2020", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            End If
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)


            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            Dim bf As Single '钢管强度折减系数
            Input(nFileNum, bf)
            WriteZWL_U_D("钢管强度为205.0 N/mm#2#，钢管强度折减系数取" & Format(bf, "###0.00") & "；", True, False)
            WriteZWL_U_D("结构重要性系数γ&0&取" & Format(gfImp_XiShu, "###0.00") & "。", True, False)
            ' The design strength is the fixed 205 N/mm² scaled by the reduction factor. For
            ' example, bf = 0.90 gives m_fStre_Des = 184.5.
            m_fStre_Des = 205 * bf
            Dim InX As Integer
            ' InX holds the single (0) or double (any other value) row flag here. It is later
            ' reused for the tube type and the unloading mark.
            Input(nFileNum, InX) '单双排，
            m_Type = InX
            If InX = 0 Then '单排   
                .InsertString("单排脚手架，", False)
            Else '双排
                .InsertString("双排脚手架，", False)
            End If
            Dim H_T As Single '总高度
            Input(nFileNum, H_T)
            .InsertString("搭设高度" & Format(H_T, "###0.0") & "米，", False)
            '求立杆是分段单管还是单双管
            Dim LgXing As Single '立杆型式
            Dim l_dgNumHing As Single '双管高度
            Input(nFileNum, LgXing) '立杆是分段单管（0）还是单双管（1）
            Input(nFileNum, l_dgNumHing)
            ' LgXing is compared against the total height with a 0.5 m margin. With H_T = 50, a
            ' value under 0.5 means single posts and a value over 49.5 means double posts. A value
            ' of 20 reports double posts below 20.0 m and single posts above. l_dgNumHing is read
            ' to keep the file position.
            If LgXing < 0.5 Then
                .InsertString("立杆采用单立管。", False)
            ElseIf LgXing > H_T - 0.5 Then
                .InsertString("立杆采用双立管。", False)
            Else
                .InsertString(Format(LgXing, "###0.0") & "米以下采用双管立杆，", False)
                .InsertString(Format(LgXing, "###0.0") & "米以上采用单管立杆。", False)
            End If
            .InsertLineString("", False)
            Dim Lz As Single '立杆离
            Dim bk As Single '立杆距离墙的距离
            Dim DistN As Single '内排架距离
            Input(nFileNum, Lz)
            .InsertString("立杆的纵距" & Format(Lz, "###0.00") & "米，", False)
            Input(nFileNum, bk)
            ' DistN is always read so the file stays aligned, but it is printed only for
            ' double-row scaffolds. For a single row, bk is reported as the distance to the
            ' structure rather than the transverse spacing.
            Input(nFileNum, DistN)
            If InX = 0 Then
                .InsertString("立杆距离结构" & Format(bk, "###0.00") & "米，", False)
            Else
                .InsertString("立杆的横距" & Format(bk, "###0.00") & "米，", False)
                .InsertString("内排架距离结构" & Format(DistN, "###0.00") & "米，", False)
            End If
            Input(nFileNum, Lz)
            .InsertString("立杆的步距" & Format(Lz, "###0.00") & "米。", False)
            .InsertLineString("", False)
            '钢管类型
            Input(nFileNum, InX)
            .InsertString("钢管类型为", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            ' Tube codes 0 to 19 map to diameter by wall thickness. Any other code leaves the
            ' sentence without a size.
            If InX = 0 Then
                .InsertString("48×3.5，", False)
            ElseIf InX = 1 Then
                .InsertString("48×3.25，", False)
            ElseIf InX = 2 Then
                .InsertString("48×3.2，", False)
            ElseIf InX = 3 Then
                .InsertString("48×3.0，", False)
            ElseIf InX = 4 Then
                .InsertString("51×3.0，", False)
            ElseIf InX = 5 Then
                .InsertString("48×2.9，", False)
            ElseIf InX = 6 Then
                .InsertString("48×2.8，", False)
            ElseIf InX = 7 Then
                .InsertString("48.3×3.6，", False)
            ElseIf InX = 8 Then
                .InsertString("48×2.7，", False)
            ElseIf InX = 9 Then
                .InsertString("48×2.6，", False)
            ElseIf InX = 10 Then
                .InsertString("48×2.5，", False)
            ElseIf InX = 11 Then
                .InsertString("48.3×3.5，", False)
            ElseIf InX = 12 Then
                .InsertString("48.3×3.25，", False)
            ElseIf InX = 13 Then
                .InsertString("48.3×3.2，", False)
            ElseIf InX = 14 Then
                .InsertString("48.3×3.0，", False)
            ElseIf InX = 15 Then
                .InsertString("48.3×2.9，", False)
            ElseIf InX = 16 Then
                .InsertString("48.3×2.8，", False)
            ElseIf InX = 17 Then
                .InsertString("48.3×2.7，", False)
            ElseIf InX = 18 Then
                .InsertString("48.3×2.6，", False)
            ElseIf InX = 19 Then
                .InsertString("48.3×2.5，", False)
            End If
            Dim LxNum As Integer
            Dim GLL As Single ' 施工活荷载标准值
            Input(nFileNum, LxNum) '立面网类型
            ' All three values land in GLL, so only the third one, the construction live load,
            ' survives. The first two reads only advance the file.
            Input(nFileNum, GLL)
            Input(nFileNum, GLL)
            Input(nFileNum, GLL) '施工活荷载标准值
            Dim CengS As Integer '同时考虑施工层数（3）

            Input(nFileNum, CengS)

            WriteZWL_U_D("施工活荷载为" & Format(GLL, "###0.00") & "kN/m#2#，" & "同时考虑" & Format(CengS, "#") & "层施工。", True, False)
            If nMark_GuiFan = 2 And m_dynamicLoad > 0 Then
                WriteZWL_U_D("动力荷载为" & Format(m_dynamicLoad, "###0.00") & "kN/m#2#，动力系数为" & Format(m_dynamicCoeff, "###0.00") & "。", True, False)
            End If


            ' LxNum is reused for the board type. Code 3 and any unknown code are both reported as
            ' bamboo mat.
            Input(nFileNum, LxNum)
            Dim Gang As Single '荷载值 
            Dim SaoD As Integer '同时铺设几层
            Input(nFileNum, Gang)
            Input(nFileNum, SaoD)
            If LxNum = 0 Then
                .InsertString("脚手板采用冲压钢板，", False)
            ElseIf LxNum = 1 Then
                .InsertString("脚手板采用竹串片，", False)
            ElseIf LxNum = 2 Then
                .InsertString("脚手板采用木板，", False)
            Else
                .InsertString("脚手板采用竹笆片，", False)
            End If
            .InsertString("荷载为" & Format(Gang, "###0.00") & "kN/m", False)
            ' WriteUpNote writes the raised "2" after "kN/m" to form the area unit.
            WriteUpNote("2", False)
            .InsertLineString("，按照铺设" & Format(SaoD, "#") & "层计算。", False)
            ' The railing block follows the same pattern as the boards. It reads the material
            ' code, the railing load and the safety net load, and the material code uses the same
            ' four-way mapping with bamboo mat as the fallback.
            Input(nFileNum, LxNum)
            Dim LnGan As Single
            Dim WangF As Single ' 立网荷载
            Input(nFileNum, LnGan)
            Input(nFileNum, WangF)
            If LxNum = 0 Then
                .InsertString("栏杆采用冲压钢板，", False)
            ElseIf LxNum = 1 Then
                .InsertString("栏杆采用竹串片，", False)
            ElseIf LxNum = 2 Then
                .InsertString("栏杆采用木板，", False)
            Else
                .InsertString("栏杆采用竹笆片，", False)
            End If
            .InsertString("荷载为" & Format(LnGan, "###0.00") & "kN/m", False)
            .InsertString("，安全网荷载取" & Format(WangF, "###0.0000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)
            Dim IndexX As Integer '上下横放置位置
            Input(nFileNum, LxNum) '静荷载下横杆的位置(0) 在下面还是上面(1)
            Input(nFileNum, IndexX)
            ' The bar arrangement is kept in IndexLian and NumBigPole for use beyond this method.
            ' LxNum 0 means small bars sit on the large bars, and any other value means the
            ' reverse. IndexX 0, 1 and 2 give the number of added intermediate bars, and every
            ' other value is reported as three.
            IndexLian = LxNum
            NumBigPole = IndexX
            If LxNum = 0 Then
                If IndexX = 0 Then
                    .InsertString("脚手板下小横杆在大横杆上面，" & "且小横杆全部在主结点。", False)
                ElseIf IndexX = 1 Then
                    .InsertString("脚手板下小横杆在大横杆上面，" & "且主结点间增加一根小横杆。", False)
                ElseIf IndexX = 2 Then
                    .InsertString("脚手板下小横杆在大横杆上面，" & "且主结点间增加两根小横杆。", False)
                Else
                    .InsertString("脚手板下小横杆在大横杆上面，" & "且主结点间增加三根小横杆。", False)
                End If
            Else
                If IndexX = 0 Then
                    .InsertString("脚手板下大横杆在小横杆上面，" & "且大横杆全部在主结点。", False)
                ElseIf IndexX = 1 Then
                    .InsertString("脚手板下大横杆在小横杆上面，" & "且主结点间增加一根大横杆。", False)
                ElseIf IndexX = 2 Then
                    .InsertString("脚手板下大横杆在小横杆上面，" & "且主结点间增加两根大横杆。", False)
                Else
                    .InsertString("脚手板下大横杆在小横杆上面，" & "且主结点间增加三根大横杆。", False)
                End If
            End If
            .InsertLineString("", False)

            Input(nFileNum, LnGan) '基本风压
            Input(nFileNum, WangF)
            Dim PengZ As Single '风体型系数，判断是有墙，还是暴露在空气中
            Input(nFileNum, PengZ)
            .InsertString("基本风压" & Format(LnGan, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，高度变化系数" & Format(WangF, "###0.0000"), False)
            .InsertLineString("，体型系数" & Format(PengZ, "###0.0000") & "。", False)
            Input(nFileNum, LnGan) '地基承载力
            Input(nFileNum, WangF)
            Input(nFileNum, PengZ)
            .InsertString("地基承载力特征值" & Format(LnGan, "###0") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，基础底面扩展面积" & Format(WangF, "###0.000") & "m", False)
            WriteUpNote("2", False)
            .InsertLineString("，地基承载力调整系数" & Format(PengZ, "###0.00") & "。", False)

            '卸荷参数
            Input(nFileNum, InX) 'MARK参数
            ' Only unloading marks 2 and 3 carry six further values: segment count, horizontal
            ' multiple, conversion factor, safety factor, hanger spacing and start height. For
            ' other marks these values are not read, so the file must not contain them either.
            nMark_Xiehe = InX
            If InX = 2 Or InX = 3 Then
                Input(nFileNum, LxNum)
                Input(nFileNum, IndexX)
                .InsertString("卸荷钢丝绳采取", False)
                .InsertString(Format(LxNum, "###0") & "段卸荷，吊点卸荷水平距离", False)
                .InsertLineString(Format(IndexX, "###0") & "倍立杆间距。", False)

                Dim fdfd As Single
                Dim fdkk As Single
                Dim e1 As Single
                Dim e2 As Single
                Input(nFileNum, fdfd)
                Input(nFileNum, fdkk)
                Input(nFileNum, e1)
                Input(nFileNum, e2)
                .InsertString("卸荷钢丝绳的换算系数为", False)
                .InsertString(Format(fdfd, "###0.00") & "，安全系数K=", False)
                .InsertString(Format(fdkk, "###0.0") & "，上吊点与下吊点距离", False)
                .InsertString(Format(e1, "###0.0") & "m, " & "初始卸荷点位置距立杆底部的高度为", False)
                .InsertString(Format(e2, "###0.0") & "m.", False)
                .InsertLineString("", False)
            End If

            ' The section-property formulas are printed as fixed text for the tube dimensions D
            ' and d.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub


End Class
