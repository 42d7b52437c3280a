' Writes the scaffold-fitting estimate section of a calculation report into the rich-text control
' on frmTestMyControl. WriteCalcuLiang reads the scaffold's length, post spacings, step, height,
' concurrent working floors, row count and average long-tube length through FindValue and getdata.
' It then computes long-tube length, ledger count, three coupler counts and deck area. Finally it
' inserts formula bitmaps from strPath\BMP, a symbol legend, each formula with values substituted,
' and a summary. The bitmaps and the printed coefficients are chosen by the same row and floor
' tests as the arithmetic.
Partial Public Class Jsj_KouJian : Inherits ClsBK


    ''' <summary>
    ''' 计算脚手架配件数量匡算
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String)
        ' Inputs: dblD is scaffold length, dblJ post longitudinal spacing, dblA step, dblB height,
        ' dblK1 post transverse spacing, Int2 concurrent working floors, Int1 rows of posts, dblL1
        ' average long-tube length.
        Dim dblA As Double
        Dim dblB As Double
        Dim dblD As Double
        Dim dblE As Double
        Dim dblF As Double
        Dim dblg As Double
        Dim dblh As Double
        Dim dblH3 As Double
        Dim dblJ As Double
        Dim dblK1 As Double
        Dim dblL1 As Double
        Dim dblM As Double
        Dim dblN1 As Double
        Dim dblN2 As Double
        Dim dblN3 As Double
        Dim dblS1 As Double
        Dim Int1 As Integer
        Dim Int2 As Integer
        Dim dblm1 As Double
        With frmTestMyControl.MyRechTxt1
            ' lngT picks the scaffold kind whose settings are read. Each branch writes the same
            ' section header first. Any value other than 1 to 3 reads nothing, so every input
            ' stays zero.
            If (lngT = 1) Then
                Call SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:")
                dblD = getdata(FindValue("扣件式脚手架纵向长度", ""))
                dblJ = getdata(FindValue("扣件式立杆的纵距", ""))
                dblA = getdata(FindValue("扣件式步距", ""))
                dblB = getdata(FindValue("扣件式脚手架搭设高度", ""))
                dblK1 = getdata(FindValue("扣件式立杆的横距", ""))
                Int2 = getdata(FindValue("扣件式同时施工层数", ""))
                ' The stored layout setting plus one gives the row count. Later tests treat Int1 =
                ' 1 as single row and every other value as double row.
                Int1 = getdata(FindValue("扣件式脚手架布置", "")) + 1
                dblL1 = getdata(FindValue("扣件式长杆的平均长度", ""))
            End If
            If (lngT = 2) Then
                Call SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:")
                dblD = getdata(FindValue("悬挑式脚手架纵向长度", ""))
                dblJ = getdata(FindValue("悬挑式立杆的纵距", ""))
                dblA = getdata(FindValue("悬挑式步距", ""))
                dblB = getdata(FindValue("悬挑式脚手架搭设高度", ""))
                dblK1 = getdata(FindValue("悬挑式立杆的横距", ""))
                Int2 = getdata(FindValue("悬挑式同时施工层数", ""))
                Int1 = getdata(FindValue("悬挑式单双排脚手架类型", "")) + 1
                dblL1 = getdata(FindValue("悬挑式长杆的平均长度", ""))
            End If
            If (lngT = 3) Then
                Call SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:")
                dblD = getdata(FindValue("钢管悬挑式脚手架纵向长度", ""))
                dblJ = getdata(FindValue("钢管悬挑式立杆的纵距", ""))
                dblA = getdata(FindValue("钢管悬挑式步距", ""))
                dblB = getdata(FindValue("钢管悬挑式脚手架搭设高度", ""))
                dblK1 = getdata(FindValue("钢管悬挑式立杆的横距", ""))
                Int2 = getdata(FindValue("钢管悬挑式同时施工层数", ""))
                ' The steel-tube cantilever kind has no layout setting and is always computed as
                ' two rows.
                Int1 = 2
                dblL1 = getdata(FindValue("钢管悬挑式长杆的平均长度", ""))
            End If
            ' Post count: whole spans plus one end post, times rows. Example: D=30, J=1.5, two
            ' rows gives (20+1)×2 = 42.
            dblM = (Int(dblD / dblJ) + 1) * Int1
            ' Long-tube length with a 1.1 allowance. Continuing the example with B=20 and A=1.8:
            ' 22×(42 + 35 − 1.667) ≈ 1657.33.
            dblH3 = 1.1 * dblB * (dblM + dblJ * dblM / dblA - Int1 * dblJ / dblA)
            ' Int2 = 2 selects one coefficient set and any other floor count selects the other.
            ' dblg divides the step and dblh is added in the ledger formula.
            If (Int2 = 2) Then
                If (Int1 = 1) Then
                    dblg = 1
                    dblh = 2
                Else
                    dblg = 2
                    dblh = 1
                End If
            Else
                If (Int1 = 1) Then
                    dblg = 1
                    dblh = 3
                Else
                    dblg = 2
                    dblh = 1.5
                End If
            End If
            ' Ledger count: lifts (height over dblg steps) plus dblh, times posts, times 1.1.
            dblN1 = 1.1 * (dblB / (dblg * dblA) + dblh) * dblM
            If (Int2 = 2) Then
                ' Right-angle couplers: the added constant is 1 for two working floors and 1.5
                ' otherwise.
                dblN2 = 2.2 * (dblB / dblA + 1) * dblM
            Else
                dblN2 = 2.2 * (dblB / dblA + 1.5) * dblM
            End If
            ' Joint couplers: tube length over average tube length, truncated, plus one. This adds
            ' one even on an exact quotient. Example: 1657.33/6 gives 277.
            dblN3 = Int(dblH3 / dblL1) + 1
            ' Swivel couplers use 30% of the same ratio. Example: 0.3×1657.33/6 ≈ 82.87, giving
            ' 83.
            dblm1 = Int(0.3 * dblH3 / dblL1) + 1
            ' dblE and dblF feed the deck-area formula and follow the same floor and row split as
            ' dblg and dblh.
            If (Int2 = 2) Then
                If (Int1 = 1) Then
                    dblE = 2.2
                    dblF = 1
                Else
                    dblE = 1.1
                    dblF = 2
                End If
            Else
                If (Int1 = 1) Then
                    dblE = 3.3
                    dblF = 1
                Else
                    dblE = 1.6
                    dblF = 2
                End If
            End If
            dblS1 = dblE * (dblM - dblF) * dblJ * dblK1
            ' Resets text formatting after the section header before the body text is written.
            Call SetDefault()
            .InsertLineString("     扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算，计算参考《建筑施工计算手册》；")
            .InsertLineString("     根据脚手架立杆数量按以下公式进行计算：")
            Call WriteSpace(16)
            ' Each bitmap choice mirrors a branch of the arithmetic, so the shown formula matches
            ' the coefficients used. Changing one without the other makes the report inconsistent.
            If (Int1 = 2) Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.1.BMP", 100, 100, True)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.5.BMP", 100, 100, True)
            End If
            ' Moves the insertion point back two characters after the inserted image, before the
            ' next indentation is written.
            .SelStart = .SelStart - 2
            Call WriteSpace(16)
            If (Int2 = 2) Then
                If (Int1 = 1) Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.2.BMP", 100, 100, True)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.8.BMP", 100, 100, True)
                End If
            Else
                If (Int1 = 1) Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.9.BMP", 100, 100, True)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.10.BMP", 100, 100, True)
                End If
            End If
            Call WriteSpace(16)
            If (Int2 = 2) Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.3.BMP", 100, 100, True)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.11.BMP", 100, 100, True)
            End If
            Call WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.4.BMP", 100, 100, True)
            Call WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.6.BMP", 100, 100, True)
            Call WriteSpace(16)
            If (Int2 = 2) Then
                If (Int1 = 1) Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.12.BMP", 100, 100, True)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.7.BMP", 100, 100, True)
                End If
            Else
                If (Int1 = 1) Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.13.BMP", 100, 100, True)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.14.BMP", 100, 100, True)
                End If
            End If

            .InsertLineString("     L --长杆总长度(m)；               N1 --小横杆数(根)； ")
            .InsertLineString("     N2 --直角扣件数(个)；             N3 --对接扣件数(个)；")
            .InsertLineString("     N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ")
            ' InsertString adds no line break, so the following InsertLineString finishes the same
            ' line and two legend entries sit side by side.
            .InsertString("     n --立杆总数(根) n=" & dblM)
            .InsertLineString("；             H --搭设高度(m) H=" & dblB & "； ")
            .InsertString("     h --步距(m) h=" & dblA)
            .InsertLineString("；            la--立杆纵距(m) la=" & dblJ & "； ")
            .InsertLineString("     lb --立杆横距(m) lb=" & dblK1 & "； ")
            ' Inputs are printed as raw values and results are formatted to two decimals. The
            ' ledger and right-angle coupler counts on the next lines use "0".
            .InsertLineString("     长杆总长度(m)    L =1.1×" & dblB & "×(" & dblM & "+" & dblJ & "×" & dblM & "/" & dblA & "-" & Int1 & "×" & dblJ & "/" & dblA & ")=" & Format(dblH3, "0.00"))
            .InsertLineString("     小横杆数(根)     N1=1.1×(" & dblB & "/" & dblg * dblA & "+" & dblh & ")×" & dblM & "=" & Format(dblN1, "0"))
            If (Int2 = 2) Then
                .InsertLineString("     直角扣件数(个)   N2=2.2×(" & dblB & "/" & dblA & "+ 1)×" & dblM & "=" & Format(dblN2, "0"))
            Else
                .InsertLineString("     直角扣件数(个)   N2=2.2×(" & dblB & "/" & dblA & "+ 1.5)×" & dblM & "=" & Format(dblN2, "0"))
            End If
            ' dblN3 and dblm1 are already whole numbers, so they are printed without Format.
            .InsertLineString("     对接扣件数(个)   N3=" & Format(dblH3, "0.00") & "/" & dblL1 & "=" & dblN3)
            .InsertLineString("     旋转扣件数(个)   N4=0.3×" & Format(dblH3, "0.00") & "/" & dblL1 & "=" & dblm1)
            .InsertLineString("     脚手板面积(m2)   S=" & dblE & "×(" & dblM & "-" & dblF & ")×" & dblJ & "×" & dblK1 & "=" & Format(dblS1, "0.00"))
            ' The summary repeats the same formatted results as the formula lines above.
            .InsertLineString("     根据以上公式计算得长杆总长" & Format(dblH3, "0.00") & "；小横杆" & Format(dblN1, "0") & "根；直角扣件" & Format(dblN2, "0") & "个；对接扣件" & dblN3 & "个；")
            .InsertLineString("     旋转扣件" & dblm1 & "个；脚手板" & Format(dblS1, "0.00") & "m2。")
        End With
    End Sub

End Class
