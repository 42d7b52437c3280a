' Builds a well-point dewatering calculation from named input values and writes it as a Word
' report. Inputs are read through Data.FindValue and Data.getdata, and the derived depths, aquifer
' thickness and equivalent radius B are computed before any text is written. The report is then
' assembled in a fixed order: three template files, a description of the pit and wells, and a
' numbered calculation. That calculation checks pipe length, then computes inflow Q, single-well
' yield, well count and spacing, an optional centre-drawdown check, and pump power. Each
' superscript or subscript run on m_Doc is closed with SetDefault so that later text returns to
' normal font.
Option Strict Off
Option Explicit On
Imports System.Math

Partial Public Class clsCalcuOutPutOffice
    '井点降水计算模型

    Private Sub WriteDownWaterNew()
        ' m_Doc refers to the shared WordApp for the whole report and is released after SaveDoc.
        Dim m_Doc As clsWordApp
        Dim tj, l_mjzhj, R, npd, [Not], mDepth As Double
        Dim M, mLength, w, rh, K, Q, No, Hr, thb As Double
        Dim Sb, TB, mEff As Object
        Dim mmjlx, mmjwz, mmjxz As Object
        Dim Cp As Integer
        Dim Hc, h, s0, ksf, hj1, B As Double
        Dim SE As String
        Dim mjzj, L, Rt, DMDX, h0, hKil, qw, n, D, FZC As Double
        ' LL defaults to 0 and is only set for positions 1 and 2. So position 3 falls into the LL
        ' = 0 formulas in every well-type branch except type 0.
        Dim LL, p As Short

        Dim mzjdy As Double
        Dim mAngle As Double

        tj = c2dbl(Data.getdata(Data.FindValue("井点降水地面标高", "")))    '井点降水地面标高
        mAngle = c2dbl(Data.getdata(Data.FindValue("井点降水地下水降落坡度", "")))    '井点降水地下水降落坡度
        R = c2dbl(Data.getdata(Data.FindValue("井点降水渗透系数", "")))    '井点降水渗透系数
        mzjdy = c2dbl(Data.getdata(Data.FindValue("井点降水降低后地下水位至基坑底距离", "")))    '井点降水降低后地下水位至基坑底距离
        l_mjzhj = c2dbl(Data.getdata(Data.FindValue("井点降水基坑面积", "")))    '井点降水基坑面积
        [Not] = c2dbl(Data.getdata(Data.FindValue("井点降水底部不透水层标高", "")))    '井点降水底部不透水层标高
        mDepth = c2dbl(Data.getdata(Data.FindValue("井点降水承压不透水层底面标高", "")))    '井点降水承压不透水层底面标高
        w = c2dbl(Data.getdata(Data.FindValue("井点降水基坑到水体的距离", "")))    '井点降水基坑到水体的距离
        ksf = c2dbl(Data.getdata(Data.FindValue("井点降水基坑到第二水体间距", "")))    '井点降水基坑到第二水体间距
        K = c2dbl(Data.getdata(Data.FindValue("井点降水基坑周长", "")))    '井点降水基坑周长
        M = c2dbl(Data.getdata(Data.FindValue("井点降水基坑底标高", "")))    '井点降水基坑底标高
        npd = c2dbl(Data.getdata(Data.FindValue("井点降水一级井点地面标高", "")))    '井点降水一级井点地面标高
        Hc = c2dbl(Data.getdata(Data.FindValue("井点降水井点管长度", "")))    '井点降水井点管长度
        mjzj = c2dbl(Data.getdata(Data.FindValue("井点降水井点管直径", "")))    '井点降水井点管直径
        rh = c2dbl(Data.getdata(Data.FindValue("井点降水地下水标高", "")))    '井点降水地下水标高
        mLength = c2dbl(Data.getdata(Data.FindValue("井点降水过滤器长度", "")))    '井点降水过滤器长度
        L = c2dbl(Data.getdata(Data.FindValue("井点降水井管露出地面部分长度", "")))    '井点降水井管露出地面部分长度
        Hr = c2dbl(Data.getdata(Data.FindValue("井点降水降水井至群井中心的水平距离", "")))    '降水井至群井中心的水平距离
        TB = c2dbl(Data.getdata(Data.FindValue("井点降水允许吸上真空高度", "")))    '井点降水允许吸上真空高度
        Sb = c2dbl(Data.getdata(Data.FindValue("井点降水水泵效率", "")))    '井点降水水泵效率
        mEff = c2dbl(Data.getdata(Data.FindValue("井点降水动力机械效率", "")))    '井点降水动力机械效率
        ' The four codes pass through Val and Int, so a blank or non-numeric value becomes code 0
        ' and selects the first case of each choice.
        mmjlx = Int(Val(Data.getdata(Data.FindValue("井点降水水井类型", ""))))    '水井类型
        mmjxz = Int(Val(Data.getdata(Data.FindValue("井点降水基坑形状", ""))))    '井点降水基坑形状
        mmjwz = Int(Val(Data.getdata(Data.FindValue("井点降水基坑位置", ""))))    '井点降水基坑位置
        Cp = Int(Val(Data.getdata(Data.FindValue("井点降水井点降水级数", ""))))     '井点降水级数

        No = tj - M    '地面到基坑底的距离（深度）
        h = No + mzjdy + mAngle * Hr
        ' Drawdown S is measured from the groundwater level down to the lowered level. For
        ' example, rh = -1, M = -5 and mzjdy = 0.5 give hj1 = 4.5.
        hj1 = rh - M + mzjdy    '降低水位深度
        ' Aquifer thickness is groundwater level minus the impermeable base. For example, rh = -1
        ' and [Not] = -11 give thb = 10.
        thb = rh - [Not]
        '求等效半径
        If mmjxz = 0 Then      '基坑形状  0---矩形基坑    1---不规则块状基坑    2---圆形基坑
            B = 0.29 * (l_mjzhj + K)
        ElseIf mmjxz = 1 Then
            ' For an irregular pit, l_mjzhj is the area and B is the radius of a circle of that
            ' area. For example, 314 gives B = 10.
            B = (l_mjzhj / 3.14) ^ 0.5
        ElseIf mmjxz = 2 Then
            B = l_mjzhj / 2
        End If
        '计算
        m_Doc = WordApp
        '插入第一个模板
        m_Doc.initDoc("")
        ' initDoc must come first. SetDefault after each template resets formatting before plain
        ' lines are added.
        m_Doc.InsertTemplateFile(strFile1)

        WriteProInfo()

        m_Doc.SetDefault()
        m_Doc.InsertTemplateFile(strFile2)
        m_Doc.SetDefault()

        m_Doc.InsertLineString("地面标高：" & Format(tj, "0.00") & "m；")

        m_Doc.InsertLineString("基坑底标高:" & Format(M, "0.00") & "m；")
        m_Doc.InsertLineString("地下水标高:" & Format(rh, "0.00") & "m；")

        Select Case mmjlx
            Case 0
                m_Doc.InsertLineString("均质含水层潜水完整井，不透水层面标高:" & Format([Not], "0.00") & "m")
            Case 1
                m_Doc.InsertLineString("均质含水层潜水非完整井，不透水层面标高" & Format([Not], "0.00") & "m")
            Case 2
                m_Doc.InsertLineString("均质含水层承压完整井，两层不透水层面标高分别为:" & Format(mDepth, "0.00") & "m、" & Format([Not], "0.00") & "m")
            Case 3
                m_Doc.InsertLineString("均质含水层承压非完整井，两层不透水层面标高分别为:" & Format(mDepth, "0.00") & "m、" & Format([Not], "0.00") & "m")
            Case 4
                m_Doc.InsertLineString("均质含水层承压～潜水非完整井，两层不透水层面标高分别为:" & Format(mDepth, "0.00") & "m、" & Format([Not], "0.00") & "m")
        End Select
        ' Any Cp other than 0 is reported as a two-stage layout; Cp is not used in any
        ' calculation.
        If Cp = 0 Then m_Doc.InsertLineString("采用－级降水井降水;") Else m_Doc.InsertLineString("采用二级降水井降水;")
        m_Doc.InsertLineString("井点管长度" & Format(Hc, "0.00") & "m；")
        m_Doc.InsertLineString("降水井地面以上高度" & Format(L, "0.00") & "m；")
        m_Doc.InsertLineString("总长度" & Format(L + Hc, "0.00") & "m;")
        m_Doc.InsertLineString("降水井直径" & Format(mjzj, "0") & "mm；")

        m_Doc.InsertLineString("过滤器长度" & Format(mLength, "0.00") & "m;")
        If mmjxz = 0 Then
            m_Doc.InsertString("基坑形状为矩形基坑，")
        ElseIf mmjxz = 1 Then
            m_Doc.InsertString("基坑形状为不规则块状基坑，")
        Else
            m_Doc.InsertString("基坑形状为圆形基坑，")
        End If
        If mmjwz = 0 Then
            m_Doc.InsertString("位置在基坑远离边界，")
        ElseIf mmjwz = 1 Then
            m_Doc.InsertString("岸边降水，")
        ElseIf mmjwz = 2 Then
            m_Doc.InsertString("基坑位于两地表水体间，")
        ElseIf mmjwz = 3 Then
            m_Doc.InsertString("基坑靠近隔水边界，")
        End If

        m_Doc.InsertLineString("")
        If mmjxz = 0 Then
            m_Doc.InsertLineString("基坑长度:" & Format(l_mjzhj, "0.00") & "m，基坑宽度:" & Format(K, "0.00") & "m；")
            ' Perimeter and area are recomputed here from length and width, because the rectangle
            ' inputs do not include them directly.
            m_Doc.InsertString("基坑周长:" & Format(2 * K + 2 * l_mjzhj, "0.00") & "m，基坑面积:" & Format(l_mjzhj * K, "0.00") & "m")
            ' Superscript run for the "2" of square metres. SetDefault must follow, or the
            ' semicolon and all later text would stay raised.
            m_Doc.SetUpNoteFont()
            m_Doc.InsertString("2")
            m_Doc.SetDefault()
            m_Doc.InsertString(";")
        ElseIf mmjxz = 1 Then
            m_Doc.InsertString("基坑周长:" & Format(K, "0.00") & "m，基坑面积:" & Format(l_mjzhj, "0.00") & "m")
            m_Doc.SetUpNoteFont()
            m_Doc.InsertString("2")
            m_Doc.SetDefault()
            m_Doc.InsertString(";")
        Else
            m_Doc.InsertLineString("基坑直径:" & Format(l_mjzhj, "0.00") & "m；")
            m_Doc.InsertString("基坑周长:" & Format(3.14 * l_mjzhj, "0.00") & "m，基坑面积:" & Format(3.14 * l_mjzhj * l_mjzhj / 4, "0.00") & "m")
            m_Doc.SetUpNoteFont()
            m_Doc.InsertString("2")
            m_Doc.SetDefault()
            m_Doc.InsertString(";")
        End If
        m_Doc.InsertLineString("")
        m_Doc.InsertLineString("渗透系数k：" & Format(R, "0.00") & "m/d，降低后地下水位至基坑底距离:" & Format(mzjdy, "0.00") & "m")
        m_Doc.InsertLineString("地下水降落坡度I:" & Format(mAngle, "0.00") & "，降水井至群井中心的水平距离：" & Format(Hr, "0.00") & "m。")
        '写途定图

        If Dir(getCFGPath() & "TUDING.WMF") <> "" Then
            ' The section drawing is inserted only if the file exists, and it is deleted right
            ' after insertion. A later run therefore omits it unless the file is written again.
            WordApp.InsertBmpFile(getCFGPath() & "TUDING.WMF", 0, 0, True, True)
            Kill(getCFGPath() & "TUDING.WMF")
            m_Doc.InsertLineString("轻型井点降水布置剖面图")
        End If

        m_Doc.SetDefault()
        m_Doc.InsertTemplateFile(strFile3)
        m_Doc.SetTitle3()
        m_Doc.InsertLineString("计算书：")
        m_Doc.SetTitle4()
        m_Doc.InsertLineString("轻型井点降水计算书")
        m_Doc.InsertLineString("")
        m_Doc.InsertLineString("1.井点管长度计算:")
        m_Doc.InsertString("H")
        m_Doc.SetDownNoteFont()
        m_Doc.InsertString("1")
        m_Doc.SetDefault()
        m_Doc.InsertLineString("=" & Format(No, "0.00") & "m")
        m_Doc.InsertString("H")
        m_Doc.SetDownNoteFont()
        m_Doc.InsertString("0")
        m_Doc.SetDefault()
        m_Doc.InsertString("=H")
        m_Doc.SetDownNoteFont()
        m_Doc.InsertString("1")
        m_Doc.SetDefault()
        m_Doc.InsertString("＋h")
        m_Doc.SetDownNoteFont()
        m_Doc.InsertString("1")
        m_Doc.SetDefault()
        m_Doc.InsertString("＋IL=" & Format(No, "0.00") & "+" & Format(mzjdy, "0.00"))
        m_Doc.InsertString("+" & Format(mAngle, "0.00") & "×" & Format(Hr, "0.00"))
        ' The check passes when the required depth h does not exceed the supplied pipe length Hc.
        ' Equality counts as satisfactory.
        If h <= Hc Then
            m_Doc.InsertLineString("=" & Format(h, "0.00") & "<=" & Format(Hc, "0.00") & "m　　满足要求!")
        Else
            m_Doc.InsertLineString("=" & Format(h, "0.00") & ">" & Format(Hc, "0.00") & "m　　不满足要求!")
        End If

        m_Doc.InsertLineString("2.基坑涌水量计算")
        ' The last argument of GetPicture selects the diagram (0) or the formula image (1) for the
        ' chosen well type and position.
        m_Doc.InsertBmpFile(GetPicture(mmjlx, mmjwz, 0), 0, 0, True, True)
        m_Doc.InsertLineString(" 轻型井点降水计算图")
        m_Doc.InsertLineString("")
        ' The sign of M decides whether the formula is printed as rh − M or rh + |M|, so the text
        ' never shows a double minus. hj1 itself is unaffected.
        If M > 0 Then
            m_Doc.InsertString("降低水位深度：S=" & Format(rh, "0.00") & "-" & Format(M, "0.00") & "+" & Format(mzjdy, "0.00"))
        Else
            m_Doc.InsertString("降低水位深度：S=" & Format(rh, "0.00") & "+" & Format(-1 * M, "0.00") & "+" & Format(mzjdy, "0.00"))
        End If
        m_Doc.InsertLineString("=" & Format(hj1, "0.00") & "m")
        ' Same sign handling for the impermeable base in the thickness formula.
        If [Not] < 0 Then
            m_Doc.InsertString("含水层厚度：H=" & Format(rh, "0.00") & "+" & Format(-1 * [Not], "0.00"))
        Else
            m_Doc.InsertString("含水层厚度：H=" & Format(rh, "0.00") & "-" & Format([Not], "0.00"))
        End If
        m_Doc.InsertLineString("=" & Format(thb, "0.00") & "m")
        m_Doc.InsertString("等效半径：r")
        m_Doc.SetDownNoteFont()
        m_Doc.InsertString("0")
        m_Doc.SetDefault()
        If mmjxz = 0 Then
            m_Doc.InsertLineString("=0.29×(" & Format(l_mjzhj, "0.00") & "+" & Format(K, "0.00") & ")=" & Format(B, "0.00") & "m")
        ElseIf mmjxz = 1 Then
            m_Doc.InsertString("=(" & Format(l_mjzhj, "0.00") & "/3.14)")
            m_Doc.SetUpNoteFont()
            m_Doc.InsertString("0.5")
            m_Doc.SetDefault()
            m_Doc.InsertLineString("=" & Format(B, "0.00") & "m")
        ElseIf mmjxz = 2 Then
            m_Doc.InsertLineString("=" & Format(l_mjzhj, "0.00") & "/2=" & Format(B, "0.00") & "m")
        End If

        m_Doc.InsertLineString("涌水量计算公式如下：")
        m_Doc.InsertBmpFile(GetPicture(mmjlx, mmjwz, 1), 0, 0, True, True)

        ' LL carries the position code only for shore (1) and between two water bodies (2).
        If mmjwz = 1 Or mmjwz = 2 Then LL = mmjwz
        If mmjlx = 0 Then
            If mmjwz = 0 Then
                ' The influence radius is 2·S·√(k·H). For example, hj1 = 4.5, R = 4 and thb = 10
                ' give Rt = 9 × √40 ≈ 56.92.
                Rt = 2 * hj1 * (R * thb) ^ 0.5
                ' Log(x)/Log(10) gives log10. With the values above and B = 17.4, Q = 1.366 × 4 ×
                ' 15.5 × 4.5 / log10(4.271) ≈ 381.1 / 0.6305 ≈ 604.5.
                Q = 1.366 * R * (2 * thb - hj1) * hj1 / (Log(1 + Rt / B) / Log(10))
                m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                m_Doc.InsertString("经计算得：R=" & Format(Rt, "0.00") & "m；")
            ElseIf mmjwz = 1 Then
                Rt = 2 * hj1 * (R * thb) ^ 0.5
                ' Near a shore, the distance term uses twice the pit-to-water distance w instead
                ' of the influence radius.
                Q = 1.366 * R * (2 * thb - hj1) * hj1 / (Log(2 * w / B) / Log(10))
                m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                m_Doc.InsertString("经计算得：R=" & Format(Rt, "0.00") & "m；")
            ElseIf mmjwz = 2 Then
                Rt = 2 * hj1 * (R * thb) ^ 0.5
                ' Between two water bodies, the log term combines both distances w and ksf with a
                ' cosine correction. This branch writes no R value, because Rt is not used in its
                ' formula.
                DMDX = System.Math.Cos(PI * (w - ksf) / (2 * (w + ksf)))
                DMDX = 2 * (w + ksf) / (PI * B) * DMDX
                DMDX = Log(DMDX) / Log(10)
                Q = 1.366 * R * (2 * thb - hj1) * hj1 / (DMDX)

            ElseIf mmjwz = 3 Then
                Rt = 2 * hj1 * (R * thb) ^ 0.5
                ' Near an impermeable boundary, the denominator is 2·log10(Rt + B) − log10(B·(2w +
                ' B)).
                DMDX = Log(B * (2 * w + B)) / Log(10)
                DMDX = 2 * Log(Rt + B) / Log(10) - DMDX
                Q = 1.366 * R * (2 * thb - hj1) * hj1 / (DMDX)
                m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                m_Doc.InsertString("经计算得：R=" & Format(Rt, "0.00") & "m；")
            End If
        ElseIf mmjlx = 1 Then   '潜水非完整井

            If LL = 0 Then
                ' Here h is the height from the impermeable base to the pipe bottom, which reuses
                ' h after its pipe-length check. hm is the mean of that and the aquifer thickness.
                h = tj - [Not] - Hc
                hKil = (thb + h) / 2

                Rt = 2 * hj1 * (R * thb) ^ 0.5
                DMDX = Log(1 + 0.2 * hKil / B) / Log(10)
                ' The partial-penetration correction is scaled by (hm − filter length)/filter
                ' length. A zero mLength would divide by zero.
                DMDX = (hKil - mLength) / mLength * DMDX
                DMDX = Log(1 + Rt / B) / Log(10) + DMDX
                DMDX = (thb ^ 2 - hKil ^ 2) / DMDX
                Q = 1.366 * R * DMDX
                m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.1.bmp", 0, 0, True, True)
                m_Doc.InsertString("经计算得：h=" & Format(h, "0.00") & "m；hm=" & Format(hKil, "0.00") & "m；R=" & Format(Rt, "0.00") & "m；")
            ElseIf LL = 1 Then
                ' M for the shore case is taken as the aquifer thickness below the pipe, less half
                ' the filter length.
                h0 = thb - Hc - mLength / 2
                DMDX = Log(w ^ 2 / (h0 ^ 2 - 0.14 * mLength ^ 2)) / Log(10)
                DMDX = 0.25 * mLength * DMDX / h0
                DMDX = Log(0.66 * mLength / B) / Log(10) + DMDX
                DMDX = (mLength + hj1) / (Log(2 * w / B) / Log(10)) + mLength / DMDX
                Q = 1.366 * R * hj1 * DMDX
                m_Doc.InsertString("经计算得：M=" & Format(h0, "0.00") & "m")

            ElseIf LL = 2 Then
                If w > mLength Then
                    DMDX = 0.44 * mLength / w
                    DMDX = Log(DMDX + Sqrt(DMDX ^ 2 + 1)) / Log(10)
                    DMDX = Log(0.66 * mLength / B) / Log(10) - 0.22 * DMDX
                    DMDX = (mLength + hj1) / (Log(2 * w / B) / Log(10)) + mLength / DMDX
                    Q = 1.366 * R * hj1 * DMDX
                Else
                    DMDX = Log(0.66 * mLength / B) / Log(10) - 0.11 * mLength / w
                    DMDX = (mLength + hj1) / (Log(2 * w / B) / Log(10)) + mLength / DMDX
                    Q = 1.366 * R * hj1 * DMDX
                End If

            End If
        ElseIf mmjlx = 2 Then   '承压完整
            If LL = 0 Then
                ' Confined aquifer thickness is the distance between the two impermeable surfaces
                ' mDepth and [Not].
                h0 = mDepth - [Not]
                ' Confined branches use the influence radius 10·S·√k, which does not depend on
                ' aquifer thickness.
                Rt = 10 * hj1 * (R) ^ 0.5
                Q = 2.73 * R * h0 * hj1 / (Log(1 + Rt / B) / Log(10))
                m_Doc.InsertString("经计算得：M=" & Format(h0, "0.00") & "m；R=" & Format(Rt, "0.00") & "m；")
                m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
            ElseIf LL = 1 Then
                h0 = mDepth - [Not]
                Rt = 10 * hj1 * (R) ^ 0.5
                Q = 2.73 * R * h0 * hj1 / (Log(2 * w / B) / Log(10))
                m_Doc.InsertString("经计算得：M=" & Format(h0, "0.00") & "m；R=" & Format(Rt, "0.00") & "m；")
                m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
            ElseIf LL = 2 Then
                h0 = mDepth - [Not]
                Rt = 10 * hj1 * (R) ^ 0.5
                DMDX = System.Math.Cos(PI * (w - ksf) / (2 * (w + ksf)))
                DMDX = Log(2 * (w + ksf) / (PI * B) * DMDX) / Log(10)
                Q = 2.73 * R * h0 * hj1 / DMDX
                m_Doc.InsertString("经计算得：M=" & Format(h0, "0.00") & "m；")
            End If

        ElseIf mmjlx = 3 Then
            h0 = mDepth - [Not]
            Rt = 10 * hj1 * (R) ^ 0.5
            ' Partial-penetration correction for the confined case, scaled by (M − filter
            ' length)/filter length.
            DMDX = (h0 - mLength) * Log(1 + 0.2 * h0 / B) / Log(10) / mLength
            DMDX = Log(1 + Rt / B) / Log(10) + DMDX
            Q = 2.73 * R * h0 * hj1 / DMDX
            m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
            m_Doc.InsertString("经计算得：M=" & Format(h0, "0.00") & "m；R=" & Format(Rt, "0.00") & "m；")
        ElseIf mmjlx = 4 Then
            h0 = mDepth - [Not]
            Rt = 10 * hj1 * (R) ^ 0.5
            h = tj - [Not] - Hc
            ' For the confined-to-unconfined case, the flow term is (2H − M)·M − h², with h again
            ' the height from the base to the pipe bottom.
            Q = 1.366 * R * ((2 * thb - h0) * h0 - (h) ^ 2) / (Log(1 + Rt / B) / Log(10))
            m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\10.1.2.bmp", 0, 0, True, True)
            m_Doc.InsertString("经计算得：M=" & Format(h0, "0.00") & "m；h=" & Format(h, "0.00") & "m；R=" & Format(Rt, "0.00") & "m；")
        End If
        m_Doc.InsertString("Q=" & Format(Q, "0.00") & "m")
        m_Doc.SetUpNoteFont()
        m_Doc.InsertString("3")
        m_Doc.SetDefault()
        m_Doc.InsertLineString("/d")
        ' A negative Q, for example when drawdown exceeds twice the aquifer thickness in the
        ' unconfined formula, is flagged after the value is printed.
        If Q < 0 Then
            m_Doc.WriteSpace(16)
            m_Doc.InsertWarnlineString("涌水量小于零，录入参数不合理!")
        End If

        m_Doc.SetDefault()
        m_Doc.InsertLineString("3. 计算单井出水量")
        ' 376.9908 is 120 × π, and mjzj/2000 turns a diameter in mm into a radius in m. For
        ' example, mjzj = 50, mLength = 1 and R = 8 give qw = 120π × 0.025 × 1 × 2 ≈ 18.85.
        qw = 376.9908 * mjzj * mLength * R ^ (1 / 3) / 2000
        m_Doc.InsertString("q=120×3.14×" & Format(mjzj / 2000, "0.000"))
        m_Doc.InsertString("×" & Format(mLength, "0.00") & "×" & Format(R ^ (1 / 3), "0.00") & "=" & Format(qw, "0.00") & "m")
        m_Doc.SetUpNoteFont()
        m_Doc.InsertString("3")
        m_Doc.SetDefault()
        m_Doc.InsertLineString("/d")
        m_Doc.InsertLineString("4. 计算井点管数量")
        ' Well count includes a 10% allowance. For example, Q = 604.5 and qw = 18.85 give n ≈
        ' 35.27. It is not rounded up before use in spacing.
        n = 1.1 * Q / qw
        m_Doc.InsertString("n=1.1×Q/q=1.1×" & Format(Q, "0.00") & "/" & Format(qw, "0.00"))
        m_Doc.InsertLineString("=" & Format(n, "0.00") & "根")
        m_Doc.InsertLineString("5. 井点间距D")
        ' The ring length is the pit perimeter, the same expressions as in the pit
        ' description above.
        If mmjxz = 0 Then
            ' With the 40 by 20 pit, D = 120/35.27 ≈ 3.40 m, which the module step below floors to
            ' 3.20 m with corners at 2.80 m.
            D = 2 * (l_mjzhj + K) / n
            m_Doc.InsertString("D=L/n=2×(" & Format(l_mjzhj, "0.00") & "+" & Format(K, "0.00") & ")/" & Format(n, "0.00"))
        ElseIf mmjxz = 1 Then
            D = K / n
            m_Doc.InsertString("D=L/n=" & Format(K, "0.00") & "/" & Format(n, "0.00"))
        Else
            D = 3.14 * l_mjzhj / n
            m_Doc.InsertString("D=L/n=3.14×" & Format(l_mjzhj, "0.00") & "/" & Format(n, "0.00"))
        End If
        m_Doc.InsertLineString("=" & Format(D, "0.00") & "m")
        m_Doc.InsertString("考虑到井管间距应符合0.4m的模数，并且四角井管应加密，最后可取井点管间距在四周中间部分")
        ' Spacing is floored to a 0.4 m module, with corners one module tighter. For example,
        ' D = 1.70 gives 1.60 m and 1.20 m. When at most one module fits, both are kept at
        ' 0.4 so neither drops to 0 or below.
        If Int(D / 0.4) > 1 Then
            m_Doc.InsertLineString("为" & Format(Int(D / 0.4) * 0.4, "0.00") & "m，角部分适当")
            m_Doc.InsertLineString("加密至" & Format((Int(D / 0.4) - 1) * 0.4, "0.00") & "m。")
        Else
            m_Doc.InsertLineString("为" & Format(0.4, "0.00") & "m，角部分适当")
            m_Doc.InsertLineString("加密至" & Format(0.4, "0.00") & "m。")
        End If

        ' The centre-drawdown check is done only for the two complete-well types. Its formula uses
        ' Rt from the inflow branch and h0, which is set only on confined paths.
        If mmjlx = 0 Or mmjlx = 2 Then
            ' n is overwritten with the supplied well count, replacing the computed count, which
            ' has already been printed.
            n = c2dbl(Data.getdata(Data.FindValue("井点降水井点数", "")))    '井点降水井点数
            SE = Data.getdata(Data.FindValue("井点降水井点至基坑中心距离", ""))    '井点降水井点至基坑中心距离
            DMDX = 1
            ' SE is a comma-separated list of well-to-centre distances. DMDX accumulates their
            ' product, whose log divided by n gives the mean log distance.
            For p = 1 To getNumStr(SE, ",")
                DMDX = DMDX * Val(GetSubStr(SE, p, ","))
            Next p
            DMDX = Log(B + Rt) / Log(10) - Log(DMDX) / Log(10) / n
            If mmjlx = 0 Then
                ' For unconfined flow, the remaining head squared is H² − Q·(log term)/(1.366k),
                ' and the drawdown is H minus its square root.
                DMDX = thb ^ 2 - Q * DMDX / (1.366 * R)
                s0 = thb - DMDX ^ 0.5
            Else
                s0 = 0.366 * Q * DMDX / (h0 * R)
            End If
            m_Doc.InsertLineString("6. 校核基坑中心点降深")
            m_Doc.InsertLineString("计算公式如下：")
            If mmjlx = 0 Then
                m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\11.2.1.bmp", 0, 0, True, True)
            Else
                m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\11.2.2.bmp", 0, 0, True, True)
            End If
            ' The check passes when the centre drawdown reaches the required drawdown hj1. The
            ' section number of the pump selection shifts to 7 to follow it.
            If s0 >= hj1 Then
                m_Doc.InsertLineString("计算得：S=" & Format(s0, "0.00") & "≥" & Format(hj1, "0.00") & "m       满足要求")
            Else
                m_Doc.InsertLineString("计算得：S=" & Format(s0, "0.00") & "<" & Format(hj1, "0.00") & "m       不满足要求")
            End If
            m_Doc.InsertLineString("7. 抽水设备选择")

        Else
            m_Doc.InsertLineString("6. 抽水设备选择")
        End If

        m_Doc.InsertString("涌水量: Q=" & Format(Q, "0.00") & "m")
        m_Doc.SetUpNoteFont()   '3
        m_Doc.InsertString("3")
        m_Doc.SetDefault()
        ' Dividing by 86.4 converts m³/d to L/s, since a day has 86400 s and a cubic metre is 1000
        ' L.
        m_Doc.InsertLineString("/d=" & Format(Q / 86.4, "0.00") & "L/s")
        m_Doc.SetDefault()
        m_Doc.InsertLineString("水泵功率用下式计算:")

        m_Doc.InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.0.1.bmp", 0, 0, True, True)
        ' Pump power uses twice the inflow, with TB as the head and Sb and mEff as efficiencies in
        ' the denominator. Zero efficiencies would divide by zero.
        FZC = 2 * Q * TB / (102 * 86.4 * Sb * mEff)

        m_Doc.InsertString("解得水泵功率　N=2×" & Format(Q, "0.00") & "×" & TB & "/(102×86.4×" & Sb & "×" & mEff & ")")
        m_Doc.InsertLineString("=" & Format(FZC, "0.00") & "kW")

        m_Doc.SetDefault()

        ' The document is saved under a fixed title, and the reference is cleared afterwards so
        ' the Word wrapper is not held by this method.
        m_Doc.SaveDoc("轻型井点降水施工方案")
        m_Doc = Nothing
    End Sub

End Class
