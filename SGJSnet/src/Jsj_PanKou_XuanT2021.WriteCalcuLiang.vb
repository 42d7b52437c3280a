' Builds the appendix that estimates scaffold fittings, writing it into the shared rich-text
' control. It reads one input group chosen by lngT and derives these results: the upright count,
' total long-tube length, crossbar count, coupler counts and plank area. It then writes an
' explanation, formula bitmaps, a symbol legend, each formula with its numbers filled in, and a
' summary. All output goes through frmTestMyControl.MyRechTxt1 at its current caret, so the order
' of the insert calls is the order of the text. The bitmaps come from the BMP folder under
' strPath, and each picture is chosen by the same MN and zong branches that drive the arithmetic.
Imports System.Data.SqlClient
Imports TxTextControl
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports UniteText

Imports System.Data.Odbc
Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK
    ''' <summary>
    ''' lngT selects one of three key-prefixed input groups (1, 2 or 3); any other value reads
    ''' nothing and leaves every input at zero. strPath is the folder that holds the BMP subfolder.
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String)
        Dim d1 As Double, h1 As Double, a1 As Double
        Dim H As Double, zong As Double, heng As Double, Hang As Double
        Dim DDN1 As Double, ddn2 As Double, PP_H As Double
        ' MN keeps whatever getdata returns, without conversion; every later test compares it only
        ' with 2, so any other value takes the else branches.
        Dim MN As Object = 1
        Dim bzdy As Double, nn As Double, nnn As Double
        Dim rr1 As Double, ll2 As Double, ss As Double, mm As Double
        With frmTestMyControl.MyRechTxt1
            ' Each branch reads the same seven inputs from its own prefixed keys; only this first
            ' branch omits the leading blank line.
            If lngT = 1 Then
                Call SetHead_2(False)
                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)
                H = getdata(FindValue("扣件式脚手架纵向长度", ""))
                ddn2 = CDbl(getdata(FindValue("扣件式立杆的纵距", "")))    '纵距
                d1 = CDbl(getdata(FindValue("扣件式步距", "")))
                h1 = CDbl(getdata(FindValue("扣件式脚手架搭设高度", "")))
                a1 = CDbl(getdata(FindValue("扣件式立杆的横距", "")))
                MN = getdata(FindValue("扣件式同时施工层数", ""))
                ' zong is the value read plus one and multiplies the upright count; the later
                ' branches test it against 1 and 2.
                zong = CDbl(getdata(FindValue("扣件式脚手架布置", ""))) + 1
                heng = CDbl(getdata(FindValue("扣件式长杆的平均长度", "")))
            End If
            If lngT = 2 Then
                Call SetHead_2(False)
                .InsertLineString("", False)
                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)
                H = getdata(FindValue("悬挑式脚手架纵向长度", ""))
                ddn2 = CDbl(getdata(FindValue("悬挑式立杆的纵距", "")))    '纵距
                d1 = CDbl(getdata(FindValue("悬挑式步距", "")))
                h1 = CDbl(getdata(FindValue("悬挑式脚手架搭设高度", "")))
                a1 = CDbl(getdata(FindValue("悬挑式立杆的横距", "")))
                MN = getdata(FindValue("悬挑式同时施工层数", ""))
                zong = CDbl(getdata(FindValue("悬挑式单双排脚手架类型", ""))) + 1
                heng = CDbl(getdata(FindValue("悬挑式长杆的平均长度", "")))
            End If
            If lngT = 3 Then
                Call SetHead_2(False)
                .InsertLineString("", False)
                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)
                H = getdata(FindValue("钢管悬挑式脚手架纵向长度", ""))
                ddn2 = CDbl(getdata(FindValue("钢管悬挑式立杆的纵距", "")))    '纵距
                d1 = CDbl(getdata(FindValue("钢管悬挑式步距", "")))
                h1 = CDbl(getdata(FindValue("钢管悬挑式脚手架搭设高度", "")))
                a1 = CDbl(getdata(FindValue("钢管悬挑式立杆的横距", "")))
                MN = getdata(FindValue("钢管悬挑式同时施工层数", ""))
                ' The third group reads no layout input, so zong is fixed at 2.
                zong = 2
                heng = CDbl(getdata(FindValue("钢管悬挑式长杆的平均长度", "")))
            End If
            ' Uprights per line are Int(H/ddn2)+1, multiplied by zong. Example: H=30, ddn2=1.5,
            ' zong=2 gives (20+1)×2=42.
            DDN1 = (Int(H / ddn2) + 1) * zong
            ' Long-tube length, continuing the example with d1=1.8 and h1=18:
            ' 1.1×18×(42+35−1.67)≈1491.6 m.
            PP_H = 1.1 * h1 * (DDN1 + (ddn2 * DDN1 / d1) - (zong * ddn2 / d1))
            ' Hang scales the step in the N1 divisor and bzdy is the constant added to it; both
            ' depend on whether MN is 2 and whether zong is 1.
            If MN = 2 Then
                If zong = 1 Then
                    Hang = 1
                    bzdy = 2
                Else
                    Hang = 2
                    bzdy = 1
                End If
            Else
                If zong = 1 Then
                    Hang = 1
                    bzdy = 3
                Else
                    Hang = 2
                    bzdy = 1.5
                End If
            End If
            ' Example with MN=2 and zong=2 (Hang=2, bzdy=1): 1.1×(18/3.6+1)×42=277.2, which is
            ' later shown rounded to 277.
            nn = 1.1 * (h1 / (Hang * d1) + bzdy) * DDN1
            If MN = 2 Then
                ' Right-angle couplers: in the example, 2.2×(10+1)×42=1016.4.
                nnn = 2.2 * (h1 / d1 + 1) * DDN1
            Else
                nnn = 2.2 * (h1 / d1 + 1.5) * DDN1
            End If
            ' Int plus one turns the quotient into a whole count. With heng=6: Int(248.6)+1=249
            ' butt couplers, and Int(0.3×1491.6/6)+1=Int(74.58)+1=75 swivel couplers.
            rr1 = Int(PP_H / heng) + 1
            ll2 = Int(0.3 * PP_H / heng) + 1
            ' ss is the plank factor and mm is subtracted from the upright count before the area
            ' product.
            If MN = 2 Then
                If zong = 1 Then
                    ss = 2.2
                    mm = 1
                Else
                    ss = 1.1
                    mm = 2
                End If
            Else
                If zong = 1 Then
                    ss = 3.3
                    mm = 1
                Else
                    ss = 1.6
                    mm = 2
                End If
            End If
            Dim PPD As Double
            ' Example with ss=1.1, mm=2, a1=1.05: 1.1×(42−2)×1.5×1.05=69.3 m2.
            PPD = (ss * (DDN1 - mm) * ddn2 * a1)
            SetDefault(False)
            .InsertLineString("        扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；", False)
            .InsertLineString("          根据脚手架立杆数量按以下公式进行计算：", False)
            WriteSpace(16)
            ' The upright-count picture depends only on zong. The crossbar and plank pictures
            ' follow the same MN/zong branches as nn and PPD, so the formula shown matches the one
            ' computed.
            If zong = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.1.BMP", 100, 100, True, False)  '立杆总数n  计算公式图
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.5.BMP", 100, 100, True, False)
            End If
            ' Steps the caret back two characters after the picture so the next picture lands on
            ' the same line beside it.
            .SelStart = .SelStart - 2
            WriteSpace(16)
            If MN = 2 Then
                If zong = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.2.BMP", 100, 100, True, False)  '小横杆数 N1计算公式图
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.8.BMP", 100, 100, True, False)
                End If
            Else
                If zong = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.9.BMP", 100, 100, True, False)  '小横杆数 N1计算公式图
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.10.BMP", 100, 100, True, False)
                End If
            End If

            WriteSpace(16)
            If MN = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.3.BMP", 100, 100, True, False)  '直角扣件数N2 计算公式图
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.11.BMP", 100, 100, True, False)
            End If
            .SelStart = .SelStart - 2
            ' The leading space counts differ per picture to set each one's horizontal position in
            ' the output.
            WriteSpace(37)
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.4.BMP", 100, 100, True, False)  '对接扣件数N3  计算公式图
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.6.BMP", 100, 100, True, False)  '旋转扣件数N4 计算公式图
            .SelStart = .SelStart - 2
            WriteSpace(63)
            If MN = 2 Then
                If zong = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.12.BMP", 100, 100, True, False)  '脚手板面积  计算公式图
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.7.BMP", 100, 100, True, False)
                End If
            Else
                If zong = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.13.BMP", 100, 100, True, False)  '脚手板面积  计算公式图
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.14.BMP", 100, 100, True, False)
                End If
            End If
            .InsertLineString("", False)

            SetDefault(False)
            .InsertLineString("        L --长杆总长度(m)；               N1 --小横杆数(根)； ", False)
            SetDefault(False)
            .InsertLineString("        N2 --直角扣件数(个)；             N3 --对接扣件数(个)；", False)
            SetDefault(False)
            .InsertLineString("        N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ", False)
            SetDefault(False)
            .InsertLineString("        n --立杆总数(根) n=" & DDN1, False)
            ' Moves the caret back two characters so the following text continues on the line just
            ' written, putting two legend entries side by side.
            .SelStart = CStr(CDbl(.SelStart) - 2)
            SetDefault(False)
            .InsertLineString("；           H --搭设高度(m) H=" & h1 & "； ", False)
            SetDefault(False)
            .InsertLineString("        h --步距(m) h=" & d1, False)
            .SelStart = CStr(CDbl(.SelStart) - 2)
            SetDefault(False)
            .InsertLineString("；               la--立杆纵距(m) la=" & ddn2 & "； ", False)
            SetDefault(False)
            .InsertLineString("        lb --立杆横距(m) lb=" & a1 & "； ", False)
            SetDefault(False)
            .InsertLineString("", False)

            ' Each formula line repeats its calculation with the actual inputs, so the terms
            ' printed here must stay in step with the expressions above. Lengths and areas print
            ' with two decimals, and counts print rounded to whole numbers.
            .InsertLineString("        " & "长杆总长度(m)    L =1.1×" & CStr(h1) & "×(" & CStr(DDN1) & "+" & CStr(ddn2) & "×" & CStr(DDN1) & "/" & CStr(d1) & "-" & CStr(zong) & "×" & CStr(ddn2) & "/" & CStr(d1) & ")=" & Format(PP_H, "0.00"), False)
            .InsertLineString("        " & "小横杆数(根)     N1=1.1×(" & CStr(h1) & "/" & CStr(Hang * d1) & "+" & CStr(bzdy) & ")×" & CStr(DDN1) & "=" & Format(nn, "0"), False)
            ' The constant printed here (1 or 1.5) must match the one used for nnn under the same
            ' MN test.
            If MN = 2 Then
                .InsertLineString("        " & "直角扣件数(个)   N2=2.2×(" & CStr(h1) & "/" & CStr(d1) & "+ 1)×" & CStr(DDN1) & "=" & Format(nnn, "0"), False)
            Else
                .InsertLineString("        " & "直角扣件数(个)   N2=2.2×(" & CStr(h1) & "/" & CStr(d1) & "+ 1.5)×" & CStr(DDN1) & "=" & Format(nnn, "0"), False)
            End If
            .InsertLineString("        " & "对接扣件数(个)   N3=" & Format(PP_H, "0.00") & "/" & CStr(heng) & "=" & CStr(rr1), False)
            .InsertLineString("        " & "旋转扣件数(个)   N4=0.3×" & Format(PP_H, "0.00") & "/" & CStr(heng) & "=" & CStr(ll2), False)
            ' Prints ss and mm as chosen by the MN/zong branch, so the shown area formula reflects
            ' the single- or double-row case.
            .InsertLineString("        " & "脚手板面积(m2)   S=" & CStr(ss) & "×(" & CStr(DDN1) & "-" & CStr(mm) & ")×" & CStr(ddn2) & "×" & CStr(a1) & "=" & Format(PPD, "0.00"), False)
            .InsertLineString("", False)
            ' The summary repeats the same formatted results in sentence form across two lines.
            .InsertLineString("            根据以上公式计算得长杆总长" & Format(PP_H, "0.00") & "；小横杆" & Format(nn, "0") & "根；直角扣件" & Format(nnn, "0") & "个；对接扣件" & CStr(rr1) & "个；", False)
            .InsertLineString("        旋转扣件" & CStr(ll2) & "个；脚手板" & Format(PPD, "0.00") & "m2。", False)
        End With
    End Sub

End Class
