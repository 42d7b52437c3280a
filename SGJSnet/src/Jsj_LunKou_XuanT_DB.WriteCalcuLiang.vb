' Writes a "scaffold accessory quantity estimate" appendix into the rich-text control on
' frmTestMyControl. Six geometry inputs are looked up under key names prefixed by the scaffold
' type that lngT selects, and the number of pole rows comes from a stored setting or is fixed at
' 2. From these it derives the pole count, total long-tube length, cross-bar and coupler counts
' and plank area. It then inserts formula bitmaps from strPath\BMP, a legend, and the formulas
' with the actual numbers substituted. All output goes through the control's cursor (SelStart), so
' the order of inserts decides the layout.
Imports TXTextControl
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports ZalvaNo.Platform
Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits ClsBK

    ''' <summary>
    ''' lngT picks the input set: 1, 2 or 3; any other value writes no heading and leaves every
    ''' input at zero.
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String)
        Dim L As Double, H As Double
        Dim hStep As Double
        Dim la As Double, lb As Double
        Dim hh As Double
        Dim lll As Double
        Dim n As Integer

        With frmTestMyControl.MyRechTxt1

            If lngT = 1 Then
                Call SetHead_2(False)

                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)

                L = getdata(FindValue("扣件式脚手架纵向长度", ""))  '脚手架纵向长度（m）
                la = getdata(FindValue("扣件式立杆的纵距", ""))  '立杆的纵距（m）
                hStep = getdata(FindValue("扣件式步距", ""))  '步距（m）
                H = getdata(FindValue("扣件式脚手架搭设高度", ""))  '脚手架搭设高度（m）
                lb = getdata(FindValue("扣件式立杆的横距", ""))  '立杆的横距（m）
                n = getdata(FindValue("扣件式同时施工层数", ""))  '同时施工层数
                ' The stored layout value is shifted by one so that hh counts pole rows (stored 0
                ' gives 1, stored 1 gives 2); hh = 1 and hh = 2 drive every branch below.
                hh = CDbl(getdata(FindValue("扣件式脚手架布置", ""))) + 1
                lll = getdata(FindValue("扣件式长杆的平均长度", ""))  '长杆的平均长度（m

            End If

            If lngT = 2 Then
                Call SetHead_2(False)
                .InsertLineString("", False)
                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)

                L = getdata(FindValue("悬挑式脚手架纵向长度", ""))  '脚手架纵向长度（m）
                la = getdata(FindValue("悬挑式立杆的纵距", ""))  '立杆的纵距（m）
                hStep = getdata(FindValue("悬挑式步距", ""))  '步距（m）
                H = getdata(FindValue("悬挑式脚手架搭设高度", ""))  '脚手架搭设高度（m）
                lb = getdata(FindValue("悬挑式立杆的横距", ""))  '立杆的横距（m）
                n = getdata(FindValue("悬挑式同时施工层数", ""))  '同时施工层数
                hh = CDbl(getdata(FindValue("悬挑式单双排脚手架类型", ""))) + 1
                lll = getdata(FindValue("悬挑式长杆的平均长度", ""))  '长杆的平均长度（m

            End If

            If lngT = 3 Then
                Call SetHead_2(False)
                .InsertLineString("", False)
                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)

                L = getdata(FindValue("钢管悬挑式脚手架纵向长度", ""))  '脚手架纵向长度（m）
                la = getdata(FindValue("钢管悬挑式立杆的纵距", ""))  '立杆的纵距（m）
                hStep = getdata(FindValue("钢管悬挑式步距", ""))  '步距（m）
                H = getdata(FindValue("钢管悬挑式脚手架搭设高度", ""))  '脚手架搭设高度（m）
                lb = getdata(FindValue("钢管悬挑式立杆的横距", ""))  '立杆的横距（m）
                n = getdata(FindValue("钢管悬挑式同时施工层数", ""))  '同时施工层数
                hh = 2 '钢管悬挑式为双排脚手架  这个不能从数据库中获得
                lll = getdata(FindValue("钢管悬挑式长杆的平均长度", ""))  '长杆的平均长度（m

            End If
            ' Poles per row are the bays along the length plus one, times the row count; e.g. L =
            ' 30, la = 1.5, hh = 2 gives (Int(20) + 1) × 2 = 42.
            Dim m As Double = (Int(L / la) + 1) * hh
            ' Example: H = 20, m = 42, la = 1.5, hStep = 1.8, hh = 2 gives 1.1 × 20 × (42 + 35 −
            ' 1.667) ≈ 1657.33 m.
            Dim ll As Double = 1.1 * H * ((m + la * m / hStep) - hh * la / hStep) '脚手钢管计算长度

            Dim sh As Double
            Dim dsh As Double
            ' Only n = 2 takes the two-layer coefficients; every other n, including 0 or 3, falls
            ' to the single-layer pair.
            If n = 2 Then   '双层同时施工
                If hh = 1 Then   '是单排
                    sh = 1
                    dsh = 2
                Else    '是双排
                    sh = 2
                    dsh = 1
                End If

            Else            '单层同时施工
                If hh = 1 Then    '是单排
                    sh = 1
                    dsh = 3
                Else      '是双排
                    sh = 2
                    dsh = 1.5
                End If
            End If

            ' Example for double row, single layer (sh = 2, dsh = 1.5) with H = 20, hStep = 1.8, m
            ' = 42: 1.1 × (5.556 + 1.5) × 42 ≈ 325.97, shown as 326.
            Dim n1 = 1.1 * (H / (sh * hStep) + dsh) * m  '小横杆根数(根)

            Dim n2 As Double   '直角扣件数(个)
            If n = 2 Then
                ' The additive term is 1 for two-layer work and 1.5 otherwise; the same constant
                ' is repeated literally in the printed formula below.
                n2 = 2.2 * (H / hStep + 1) * m
            Else
                n2 = 2.2 * (H / hStep + 1.5) * m
            End If

            ' Int floors and then one is added, so an exact multiple still gets an extra coupler;
            ' e.g. 1657.33 / 6 = 276.2 gives 277, and 12 / 6 gives 3.
            Dim n3 = Int(ll / lll) + 1 '对接扣件数(个)

            ' Same round-up rule on 30 % of the tube length; e.g. 0.3 × 1657.33 / 6 ≈ 82.9 gives
            ' 83.
            Dim n4 = Int(0.3 * ll / lll) + 1 '旋转扣件数(个)

            Dim x As Double
            Dim d As Double
            ' Same n and hh split as sh/dsh, giving the plank multiplier x and the number of poles
            ' d dropped from m.
            If n = 2 Then '双层同时施工
                If hh = 1 Then '是单排
                    x = 2.2
                    d = 1
                Else
                    x = 1.1
                    d = 2
                End If
            Else
                If hh = 1 Then '是单排
                    x = 3.3
                    d = 1
                Else
                    x = 1.6
                    d = 2
                End If
            End If

            ' Example for double row, single layer: 1.6 × (42 − 2) × 1.5 × 1.05 = 100.8 m2.
            Dim s As Double = x * (m - d) * la * lb '脚手板面积(m2)

            Call SetDefault(False)
            .InsertLineString("        扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；", False)
            .InsertLineString("          根据脚手架立杆数量按以下公式进行计算：", False)

            Call WriteSpace(16)

            ' Bitmap choice follows the same hh / n branches as the coefficients above, so the
            ' pictured formula matches the numbers printed later.
            If hh = 2 Then   ' 双排算式
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.1.BMP", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.5.BMP", 100, 100, True, False)
            End If
            ' Moving the cursor back two characters makes the next insert land before the last two
            ' characters already written, not after them.
            .SelStart = .SelStart - 2
            Call WriteSpace(16)
            If n = 2 Then
                If hh = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.2.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.8.BMP", 100, 100, True, False)
                End If
            Else
                If hh = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.9.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.10.BMP", 100, 100, True, False)
                End If
            End If
            Call WriteSpace(16)
            If n = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.3.BMP", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.11.BMP", 100, 100, True, False)
            End If

            ' Same two-character step back before the next group of formula images.
            .SelStart = .SelStart - 2
            Call WriteSpace(37)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.4.BMP", 100, 100, True, False)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.6.BMP", 100, 100, True, False)
            .SelStart = .SelStart - 2
            Call WriteSpace(63)
            If n = 2 Then
                If hh = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.12.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.7.BMP", 100, 100, True, False)
                End If
            Else
                If hh = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.13.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.14.BMP", 100, 100, True, False)
                End If
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertLineString("        L --长杆总长度(m)；               N1 --小横杆数(根)； ", False)
            Call SetDefault(False)
            .InsertLineString("        N2 --直角扣件数(个)；             N3 --对接扣件数(个)；", False)
            Call SetDefault(False)
            .InsertLineString("        N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ", False)
            Call SetDefault(False)
            ' m is printed unformatted with CStr, so a non-integer pole count would appear with
            ' its decimals.
            .InsertLineString("        n --立杆总数(根) n=" + CStr(m), False)
            ' Steps back two characters so the "；H=" text that follows is inserted ahead of the
            ' end of the n= line just written; the h= / la= pair repeats this.
            .SelStart = .SelStart - 2
            Call SetDefault(False)
            .InsertLineString("；           H --搭设高度(m) H=" + CStr(H) + "； ", False)
            Call SetDefault(False)
            .InsertLineString("        h --步距(m) h=" + CStr(hStep), False)
            .SelStart = .SelStart - 2
            Call SetDefault(False)
            .InsertLineString("；               la--立杆纵距(m) la=" + CStr(la) + "； ", False)
            Call SetDefault(False)
            .InsertLineString("        lb --立杆横距(m) lb=" + CStr(lb) + "； ", False)
            Call SetDefault(False)
            .InsertLineString("", False)

            ' Inputs are echoed raw with CStr while the result is rounded to two decimals, so the
            ' printed operands may not reproduce the result digit for digit.
            .InsertLineString("        长杆总长度(m)    L =1.1×" + CStr(H) + "×(" + CStr(m) + "+" + CStr(la) + "×" + CStr(m) + "/" + CStr(hStep) + "-" + CStr(hh) + "×" + CStr(la) + "/" + CStr(hStep) + ")=" + Format(ll, "0.00"), False)
            ' The divisor is printed as the product sh × hStep, matching how n1 was computed.
            .InsertLineString("        小横杆数(根)     N1=1.1×(" + CStr(H) + "/" + CStr(sh * hStep) + "+" + CStr(dsh) + ")×" + CStr(m) + "=" + Format(n1, "0"), False)

            If n = 2 Then
                .InsertLineString("        直角扣件数(个)   N2=2.2×(" + CStr(H) + "/" + CStr(hStep) + "+ 1)×" + CStr(m) + "=" + Format(n2, "0"), False)
            Else
                .InsertLineString("        直角扣件数(个)   N2=2.2×(" + CStr(H) + "/" + CStr(hStep) + "+ 1.5)×" + CStr(m) + "=" + Format(n2, "0"), False)
            End If
            ' The value after "=" is the rounded-up count n3, not the raw quotient of the two
            ' numbers shown.
            .InsertLineString("        对接扣件数(个)   N3=" + Format(ll, "0.00") + "/" + CStr(lll) + "=" + CStr(n3), False)

            .InsertLineString("        旋转扣件数(个)   N4=0.3×" + Format(ll, "0.00") + "/" + CStr(lll) + "=" + CStr(n4), False)
            .InsertLineString("        脚手板面积(m2)   S=" + CStr(x) + "×(" + CStr(m) + "-" + CStr(d) + ")×" + CStr(la) + "×" + CStr(lb) + "=" + Format(s, "0.00"), False)

            .InsertLineString("", False)
            ' The summary repeats the figures computed above with the same formats, so it matches
            ' the formula lines.
            .InsertLineString("            根据以上公式计算得长杆总长" + Format(ll, "0.00") + "；小横杆" + Format(n1, "0") + "根；直角扣件" + Format(n2, "0") + "个；对接扣件" + CStr(n3) + "个；", False)
            .InsertLineString("        旋转扣件" + CStr(n4) + "个；脚手板" + Format(s, "0.00") + "m2。", False)

        End With

    End Sub
 
End Class
