' Writes the scaffold fittings estimate section into the report's rich text control. It reads the
' geometry inputs for one of three scaffold kinds, chosen by lngT, and works out total long-tube
' length, small transverse bar count, the three coupler counts and plank area. It then inserts the
' formula bitmaps and the substituted formulas with their results. Two values steer every branch:
' Sind (2 or anything else) and the row count Lc (1 or 2). They choose the coefficients and which
' bitmaps are shown, so the two stay in step.
Imports System.Math
Imports DevExpress.XtraEditors
Partial Public Class Jsj_KouJianSH
    Inherits ClsBK

    '九、脚手架配件数量匡算：
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String)
        Dim H As Double, LA As Double, h1 As Double, N1 As Double, N2 As Double, N3 As Double, N4 As Double
        Dim S As Double, n As Double, Sind As Integer
        Dim L As Double, L1 As Double, La1 As Double, Lb As Double, Lc As Double, dblx As Double
        Dim hStep As Double, LB1 As Double, LB2 As Double

        ' All text and images go into this one control, at its current caret position.
        With frmTestMyControl.MyRechTxt1
            ' Only lngT values 1, 2 and 3 load inputs and write the heading; the three blocks
            ' differ only in which named values they read.
            If lngT = 1 Then
                SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)
                L = getdata(FindValue("扣件式脚手架纵向长度", ""))
                LA = getdata(FindValue("扣件式立杆的纵距", ""))
                hStep = getdata(FindValue("扣件式步距", ""))
                H = getdata(FindValue("扣件式脚手架搭设高度", ""))
                LB1 = getdata(FindValue("扣件式立杆的横距", ""))
                Sind = getdata(FindValue("扣件式同时施工层数", ""))
                ' The stored layout value is offset by one so it serves as the row count Lc, which
                ' the later branches test against 1 and 2.
                Lc = getdata(FindValue("扣件式脚手架布置", "")) + 1I
                La1 = getdata(FindValue("扣件式长杆的平均长度", ""))
            End If
            If lngT = 2 Then
                SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)
                L = getdata(FindValue("悬挑式脚手架纵向长度", ""))
                LA = getdata(FindValue("悬挑式立杆的纵距", ""))
                hStep = getdata(FindValue("悬挑式步距", ""))
                H = getdata(FindValue("悬挑式脚手架搭设高度", ""))
                LB1 = getdata(FindValue("悬挑式立杆的横距", ""))
                Sind = getdata(FindValue("悬挑式同时施工层数", ""))
                Lc = getdata(FindValue("悬挑式单双排脚手架类型", "")) + 1I
                La1 = getdata(FindValue("悬挑式长杆的平均长度", ""))
            End If
            If lngT = 3 Then
                SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)
                L = getdata(FindValue("钢管悬挑式脚手架纵向长度", ""))
                LA = getdata(FindValue("钢管悬挑式立杆的纵距", ""))
                hStep = getdata(FindValue("钢管悬挑式步距", ""))
                H = getdata(FindValue("钢管悬挑式脚手架搭设高度", ""))
                LB1 = getdata(FindValue("钢管悬挑式立杆的横距", ""))
                Sind = getdata(FindValue("钢管悬挑式同时施工层数", ""))
                ' This kind always has two rows, so no layout value is read.
                Lc = 2I
                La1 = getdata(FindValue("钢管悬挑式长杆的平均长度", ""))
            End If
            ' n is the standing tube count: whole bays plus one per row, times rows. For L=50,
            ' LA=1.5 and two rows, Int(33.3)+1=34, so n=68.
            n = (Int(L / LA) + 1I) * Lc
            ' With H=20, hStep=1.8, n=68, LA=1.5 and Lc=2, the bracket is 68+56.67-1.67=123, so
            ' L1=1.1×20×123=2706.
            L1 = 1.1 * H * (n + LA * n / hStep - Lc * LA / hStep)
            ' Any Sind other than 2 falls to the else branch. Double-row cases use h1=2, which
            ' halves the per-step bar term in N1.
            If Sind = 2 Then
                If Lc = 1 Then
                    h1 = 1I
                    LB2 = 2I
                Else
                    h1 = 2I
                    LB2 = 1I
                End If
            Else
                If Lc = 1 Then
                    h1 = 1I
                    LB2 = 3.0
                Else
                    h1 = 2I
                    LB2 = 1.5
                End If
            End If
            ' With Sind≠2 and Lc=2 (h1=2, LB2=1.5), N1=1.1×(20/3.6+1.5)×68≈527.7, printed as 528.
            N1 = 1.1 * (H / (h1 * hStep) + LB2) * n
            If Sind = 2 Then
                N2 = 2.2 * (H / hStep + 1I) * n
            Else
                N2 = 2.2 * (H / hStep + 1.5) * n
            End If
            ' Int plus one rounds up, but it also adds one when the division is exact. With La1=6,
            ' 2706/6=451 gives N3=452.
            N3 = Int(L1 / La1) + 1I
            ' Same rounding on 30% of the length: Int(135.3)+1=136.
            N4 = Int(0.3 * L1 / La1) + 1I
            ' S is the area coefficient; dblx is subtracted from n and is 1 for a single row and 2
            ' for a double row, whatever Sind is.
            If Sind = 2 Then
                If Lc = 1 Then
                    S = 2.2
                    dblx = 1I
                Else
                    S = 1.1
                    dblx = 2I
                End If
            Else
                If Lc = 1 Then
                    S = 3.3
                    dblx = 1I
                Else
                    S = 1.6
                    dblx = 2I
                End If
            End If
            ' With S=1.6, dblx=2 and LB1=1.05, Lb=1.6×66×1.5×1.05=166.32.
            Lb = S * (n - dblx) * LA * LB1
            SetDefault(False)
            .InsertLineString("     扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；", False)
            .InsertLineString("     根据脚手架立杆数量按以下公式进行计算：", False)
            '       L1=1.1H(n+LA*n/h-Lc*LA/h) （m）
            '       N1=1.1(H/(h1h)+LB2)n （根）
            '       N2=2.2(H/h+1)n    （个）
            '       N3=L1/La1（个）
            '       N4=0.3L1/La1（个）
            '       Lb=S(n-Sind)LALB1 （m2）

            WriteSpace(16, False)
            ' The first image depends only on the row count, matching the Lc term in L1.
            If Lc = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.1.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.5.BMP", 100, 100, True, False)
            End If

            .SelStart = .SelStart - 2
            WriteSpace(16, False)
            ' This image choice mirrors the Sind/Lc branch that set h1 and LB2.
            If Sind = 2 Then
                If Lc = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.2.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.8.BMP", 100, 100, True, False)
                End If
            Else
                If Lc = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.9.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.10.BMP", 100, 100, True, False)
                End If
            End If
            WriteSpace(16, False)
            ' Chosen by Sind alone, matching the two N2 constants.
            If Sind = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.3.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.11.BMP", 100, 100, True, False)
            End If
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.4.BMP", 100, 100, True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.6.BMP", 100, 100, True, False)
            WriteSpace(16, False)
            ' Chosen by the same Sind/Lc split that set S and dblx.
            If Sind = 2 Then
                If Lc = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.12.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.7.BMP", 100, 100, True, False)
                End If
            Else
                If Lc = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.13.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\" + "12.0.14.BMP", 100, 100, True, False)
                End If
            End If
            .InsertLineString("     L --长杆总长度(m)；               N1 --小横杆数(根)； ", False)
            .InsertLineString("     N2 --直角扣件数(个)；             N3 --对接扣件数(个)；", False)
            .InsertLineString("     N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ", False)

            ' Inputs are printed with default number formatting, unrounded, while results below
            ' use Format.
            .InsertString("     n --立杆总数(根) n=" & n, False)
            .InsertLineString("；             H --搭设高度(m) H=" & H & "； ", False)
            .InsertString("     h --步距(m) h=" & hStep, False)
            .InsertLineString("；            la--立杆纵距(m) la=" & LA & "； ", False)
            .InsertLineString("     lb --立杆横距(m) lb=" & LB1 & "； ", False)
            .InsertLineString("     长杆总长度(m)    L =1.1×" & H & "×(" & n & "+" & LA & "×" & n & "/" & hStep & "-" & Lc & "×" & LA & _
                              "/" & hStep & ")=" & Format(L1, "0.00"), False)
            ' The divisor is shown already multiplied out as h1×hStep.
            .InsertLineString("     小横杆数(根)     N1=1.1×(" & H & "/" & h1 * hStep & "+" & LB2 & ")×" & n & "=" & Format(N1, "0"), False)
            If Sind = 2 Then
                .InsertLineString("     直角扣件数(个)   N2=2.2×(" & H & "/" & hStep & "+ 1)×" & n & "=" & Format(N2, "0"), False)
            Else
                .InsertLineString("     直角扣件数(个)   N2=2.2×(" & H & "/" & hStep & "+ 1.5)×" & n & "=" & Format(N2, "0"), False)
            End If
            ' The printed formula omits the Int and +1 steps, so the shown result can differ from
            ' a plain division.
            .InsertLineString("     对接扣件数(个)   N3=" & Format(L1, "0.00") & "/" & La1 & "=" & N3, False)
            .InsertLineString("     旋转扣件数(个)   N4=0.3×" & Format(L1, "0.00") & "/" & La1 & "=" & N4, False)
            .InsertLineString("     脚手板面积(m2)   S=" & S & "×(" & n & "-" & dblx & ")×" & LA & "×" & LB1 & "=" & Format(Lb, "0.00"), False)
            ' The summary repeats the results with the same formatting as the lines above, so the
            ' figures match.
            .InsertLineString("     根据以上公式计算得长杆总长" & Format(L1, "0.00") & "；小横杆" & Format(N1, "0") & "根；" & _
                                  "直角扣件" & Format(N2, "0") & "个；对接扣件" & N3 & "个；", False)
            .InsertLineString("     旋转扣件" & N4 & "个；脚手板" & Format(Lb, "0.00") & "m2。", False)
        End With
    End Sub


End Class
