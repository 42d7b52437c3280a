' Estimates scaffold material quantities and writes them as section nine of a report into
' frmTestMyControl.MyRechTxt1. WriteCalcuLiang first reads eight inputs through FindValue and
' getdata, using the key set that matches the scaffold type code. It then computes the pole count,
' total long-pole length, crossbar and fitting counts and board area. Two switches, opBzw and
' BuJu, choose both the formula coefficients and the formula images, so they must be set before
' any calculation. The method ends with a legend, the formulas with the input values substituted
' in, and a summary line.
Option Strict Off
Option Explicit On
Imports System.io
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_SmallLargeKouJianSH
	Inherits SGJSnet.ClsBK
    ''' <summary>
    ''' lngT picks the input set (1, 2 or 3), and strPath is the folder that holds the BMP
    ''' subfolder. For any other lngT, no heading is written and every input stays at zero.
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, strPath As String)
        Dim h_Renamed As Double
        Dim h As Double
        Dim la_Renamed As Double
        Dim la As Double
        Dim lb As Double
        Dim Nt As Double
        Dim opBzw As Integer
        Dim BuJu As Double
        Dim n As Double
        Dim l As Double
        Dim N1_Renamed As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim h1 As Double
        Dim h2 As Double
        Dim N3 As Double
        Dim N4 As Double
        Dim S As Double
        Dim N4N As Double

        With frmTestMyControl.MyRechTxt1

            If lngT = 1 Then
                SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)

                la = getdata(FindValue("扣件式脚手架纵向长度", ""))
                lb = getdata(FindValue("扣件式立杆的纵距", ""))
                h_Renamed = getdata(FindValue("扣件式步距", ""))
                h = getdata(FindValue("扣件式脚手架搭设高度", ""))
                la_Renamed = getdata(FindValue("扣件式立杆的横距", ""))
                opBzw = getdata(FindValue("扣件式同时施工层数", ""))
                ' The stored value is offset by one, so BuJu is expected to be 1 or 2. Type 3
                ' always uses 2.
                BuJu = getdata(FindValue("扣件式脚手架布置", "")) + 1
                l = getdata(FindValue("扣件式长杆的平均长度", ""))
            End If

            If lngT = 2 Then
                SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)

                la = getdata(FindValue("悬挑式脚手架纵向长度", ""))
                lb = getdata(FindValue("悬挑式立杆的纵距", ""))
                h_Renamed = getdata(FindValue("悬挑式步距", ""))
                h = getdata(FindValue("悬挑式脚手架搭设高度", ""))
                la_Renamed = getdata(FindValue("悬挑式立杆的横距", ""))
                opBzw = getdata(FindValue("悬挑式同时施工层数", ""))
                BuJu = getdata(FindValue("悬挑式单双排脚手架类型", "")) + 1
                l = getdata(FindValue("悬挑式长杆的平均长度", ""))
            End If

            If lngT = 3 Then
                SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)

                la = getdata(FindValue("钢管悬挑式脚手架纵向长度", ""))
                lb = getdata(FindValue("钢管悬挑式立杆的纵距", ""))
                h_Renamed = getdata(FindValue("钢管悬挑式步距", ""))
                h = getdata(FindValue("钢管悬挑式脚手架搭设高度", ""))
                la_Renamed = getdata(FindValue("钢管悬挑式立杆的横距", ""))
                opBzw = getdata(FindValue("钢管悬挑式同时施工层数", ""))
                BuJu = 2
                l = getdata(FindValue("钢管悬挑式长杆的平均长度", ""))
            End If

            ' Pole positions along the length are Int(la/lb)+1, multiplied by BuJu. For example,
            ' la=30 and lb=1.5 give (20+1)×2 = 42.
            n = (Int(la / lb) + 1) * BuJu

            ' Nt is the total long-pole length, printed as L with 10% added. With h=20, step 1.8,
            ' lb=1.5 and n=42, this gives 22×(42+35−1.667) ≈ 1657.33.
            Nt = 1.1 * h * (n + lb * n / h_Renamed - BuJu * lb / h_Renamed)

            ' opBzw equal to 2 selects one coefficient set, and every other value falls to the
            ' else branch. N1 and N2 here are formula constants, not the printed N1/N2 results.
            If opBzw = 2 Then
                If BuJu = 1 Then
                    N1 = 1 : N2 = 2
                Else
                    N1 = 2 : N2 = 1
                End If
            Else
                If BuJu = 1 Then
                    N1 = 1 : N2 = 3
                Else
                    N1 = 2 : N2 = 1.5
                End If
            End If

            ' The crossbar count, printed as N1, divides h by N1×step. With opBzw=2, BuJu=2, h=20
            ' and step 1.8, this gives 1.1×(5.556+1)×42 ≈ 302.87, shown as 303.
            N1_Renamed = 1.1 * (h / (N1 * h_Renamed) + N2) * n
            ' N3 holds the right-angle fitting count, which the report labels N2. With the numbers
            ' above it is 2.2×(11.11+1)×42 ≈ 1119.
            If opBzw = 2 Then
                N3 = 2.2 * (h / h_Renamed + 1) * n
            Else
                N3 = 2.2 * (h / h_Renamed + 1.5) * n
            End If
            ' N4 (printed N3) and N4N (printed N4) are rounded up by Int()+1, so they stay whole
            ' numbers. For example, Nt=1657.33 and l=6 give 277 and 83.
            N4 = Int(Nt / l) + 1
            N4N = Int(0.3 * Nt / l) + 1

            ' h1 and h2 follow the same opBzw/BuJu split as N1/N2 and feed only the board area S.
            If opBzw = 2 Then
                If BuJu = 1 Then
                    h1 = 2.2 : h2 = 1
                Else
                    h1 = 1.1 : h2 = 2
                End If
            Else
                If BuJu = 1 Then
                    h1 = 3.3 : h2 = 1
                Else
                    h1 = 1.6 : h2 = 2
                End If
            End If

            ' la_Renamed is the transverse spacing. With h1=1.1, h2=2, n=42, lb=1.5 and
            ' la_Renamed=1.05, S = 1.1×40×1.5×1.05 = 69.3.
            S = h1 * (n - h2) * lb * la_Renamed
            SetDefault(False)
            .InsertLineString("     扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；", False)
            .InsertLineString("     根据脚手架立杆数量按以下公式进行计算：", False)
            Call WriteSpace(16, False)
            ' Each formula image is preceded by 16 spaces. The image chosen at each step mirrors
            ' the branch that set that quantity's coefficients, so a change to one must be matched
            ' in the other.
            If BuJu = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.1.BMP", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.5.BMP", 100, 100, True, False)
            End If
            ' Steps the insertion point back two characters after the first image, so the next
            ' spacing and image are placed before those characters.
            .SelStart = .SelStart - 2

            Call WriteSpace(16, False)
            If opBzw = 2 Then
                If BuJu = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.2.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.8.BMP", 100, 100, True, False)
                End If
            Else
                If BuJu = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.9.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.10.BMP", 100, 100, True, False)
                End If
            End If
            Call WriteSpace(16, False)
            If opBzw = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.3.BMP", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.11.BMP", 100, 100, True, False)
            End If
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.4.BMP", 100, 100, True, False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.6.BMP", 100, 100, True, False)
            Call WriteSpace(16, False)
            If opBzw = 2 Then
                If BuJu = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.12.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.7.BMP", 100, 100, True, False)
                End If
            Else
                If BuJu = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.13.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.14.BMP", 100, 100, True, False)
                End If
            End If
            ' The legend letters differ from the variable names. N1_Renamed prints as N1, N3 as
            ' N2, N4 as N3 and N4N as N4.
            .InsertLineString("     L --长杆总长度(m)；               N1 --小横杆数(根)； ", False)
            .InsertLineString("     N2 --直角扣件数(个)；             N3 --对接扣件数(个)；", False)
            .InsertLineString("     N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ", False)

            ' The printed la is the variable lb (longitudinal spacing), and the printed lb is
            ' la_Renamed (transverse spacing). H is h, and the step h is h_Renamed.
            .InsertString("     n --立杆总数(根) n=" + CStr(n), False)
            .InsertLineString("；             H --搭设高度(m) H=" + CStr(h) + "； ", False)
            .InsertString("     h --步距(m) h=" + CStr(h_Renamed), False)
            .InsertLineString("；            la--立杆纵距(m) la=" + CStr(lb) + "； ", False)
            .InsertLineString("     lb --立杆横距(m) lb=" + CStr(la_Renamed) + "； ", False)
            ' Each formula line rebuilds the same arithmetic used above from CStr of the inputs,
            ' so a formula change must be made in both places to keep the report consistent.
            .InsertLineString("     长杆总长度(m)    L =1.1×" + CStr(h) + "×(" + CStr(n) + "+" + CStr(lb) + "×" + CStr(n) + "/" + CStr(h_Renamed) + "-" + CStr(BuJu) + "×" + CStr(lb) + "/" + CStr(h_Renamed) + ")=" + Format(Nt, "0.00"), False)
            .InsertLineString("     小横杆数(根)     N1=1.1×(" + CStr(h) + "/" + CStr(N1 * h_Renamed) + "+" + CStr(N2) + ")×" + CStr(n) + "=" + Format(N1_Renamed, "0"), False)
            If opBzw = 2 Then
                .InsertLineString("     直角扣件数(个)   N2=2.2×(" + CStr(h) + "/" + CStr(h_Renamed) + "+ 1)×" + CStr(n) + "=" + Format(N3, "0"), False)
            Else
                .InsertLineString("     直角扣件数(个)   N2=2.2×(" + CStr(h) + "/" + CStr(h_Renamed) + "+ 1.5)×" + CStr(n) + "=" + Format(N3, "0"), False)
            End If
            ' N4 is printed with CStr, not Format, because Int()+1 already made it a whole number.
            .InsertLineString("     对接扣件数(个)   N3=" + Format(Nt, "0.00") + "/" + CStr(l) + "=" + CStr(N4), False)
            .InsertLineString("     旋转扣件数(个)   N4=0.3×" + Format(Nt, "0.00") + "/" + CStr(l) + "=" + CStr(N4N), False)
            .InsertLineString("     脚手板面积(m2)   S=" + CStr(h1) + "×(" + CStr(n) + "-" + CStr(h2) + ")×" + CStr(lb) + "×" + CStr(la_Renamed) + "=" + Format(S, "0.00"), False)
            ' The summary repeats the same formatting as the formula lines, so the rounded figures
            ' match: crossbars and right-angle fittings to zero decimals, length and area to two.
            .InsertLineString("     根据以上公式计算得长杆总长" + Format(Nt, "0.00") + "；小横杆" + Format(N1_Renamed, "0") + "根；直角扣件" + Format(N3, "0") + "个；对接扣件" + CStr(N4) + "个；", False)
            .InsertLineString("     旋转扣件" + CStr(N4N) + "个；脚手板" + Format(S, "0.00") + "m2。", False)
        End With
    End Sub
End Class
