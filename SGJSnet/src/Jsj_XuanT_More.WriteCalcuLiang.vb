' Appends a rough estimate of scaffold part quantities to the report held in
' frmTestMyControl.MyRechTxt1. WriteCalcuLiang reads the inputs for one of three scaffold kinds,
' picked by lngT, and computes the pole count, long-tube length, crossbar count, three clamp
' counts and board area. It then inserts formula bitmaps from strPath\BMP through PowerBmp and
' writes a legend and the formulas with the numbers filled in. SetHead_2, SetDefault and
' WriteSpace are called between insertions to set formatting or add padding.
Partial Public Class Jsj_XuanT_More
    Inherits ClsBK

    ''' <summary>
    ''' lngT must be 1, 2 or 3 to read any inputs or write the heading; any other value leaves every
    ''' input at zero and intDh at 1.
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String)

        Dim dblScf As Double, dblScgd As Double, dblSgj As Double, dblScgh As Double
        Dim dblCj As Double, dblCjlg As Double, dblSgdhjzc As Double
        Dim dblSgdhjzb As Double, dblSgdhjgjxc As Double, dblSgdszmgs As Double
        Dim dblSgdfmjh As Double, dblSgdfmjhzb As Double, dblS As Double, dblCjyg As Double
        Dim intDh As Integer

        Dim dblV As Double, dblKqjd As Double
        Dim dblMo As Double, dblCa As Double

        ' Only intDh = 2 selects the first coefficient set below; every other layer count,
        ' including this default of 1, takes the Else branches.
        intDh = 1
        Dim MyRech As MyRechTxt2
        MyRech = frmTestMyControl.MyRechTxt1
        Select Case lngT
            Case 1
                Call SetHead_2()
                MyRech.InsertLineString("附：脚手架配件数量匡算:")
                MyRech.InsertLineString("")
                dblScf = getdata(FindValue("扣件式脚手架纵向长度", ""))
                dblCj = getdata(FindValue("扣件式立杆的纵距", ""))
                dblScgh = getdata(FindValue("扣件式步距", ""))
                dblScgd = getdata(FindValue("扣件式脚手架搭设高度", ""))
                dblCjlg = getdata(FindValue("扣件式立杆的横距", ""))

                intDh = getdata(FindValue("扣件式同时施工层数", ""))
                ' The stored layout value is offset by one, so 0 gives dblS = 1 and 1 gives dblS =
                ' 2; later branches test only dblS = 1 against anything else.
                dblS = getdata(FindValue("扣件式脚手架布置", "")) + 1
                dblCjyg = getdata(FindValue("扣件式长杆的平均长度", ""))
            Case 2
                Call SetHead_2()
                MyRech.InsertLineString("")
                MyRech.InsertLineString("附：脚手架配件数量匡算:")
                MyRech.InsertLineString("")
                dblScf = getdata(FindValue("悬挑式脚手架纵向长度", ""))
                dblCj = getdata(FindValue("悬挑式立杆的纵距", ""))
                dblScgh = getdata(FindValue("悬挑式步距", ""))
                dblScgd = getdata(FindValue("悬挑式脚手架搭设高度", ""))
                dblCjlg = getdata(FindValue("悬挑式立杆的横距", ""))

                intDh = getdata(FindValue("悬挑式同时施工层数", ""))
                dblS = getdata(FindValue("悬挑式单双排脚手架类型", "")) + 1
                dblCjyg = getdata(FindValue("悬挑式长杆的平均长度", ""))
            Case 3
                Call SetHead_2()
                MyRech.InsertLineString("")
                MyRech.InsertLineString("附：脚手架配件数量匡算:")
                MyRech.InsertLineString("")
                dblScf = getdata(FindValue("钢管悬挑式脚手架纵向长度", ""))
                dblCj = getdata(FindValue("钢管悬挑式立杆的纵距", ""))
                dblScgh = getdata(FindValue("钢管悬挑式步距", ""))
                dblScgd = getdata(FindValue("钢管悬挑式脚手架搭设高度", ""))
                dblCjlg = getdata(FindValue("钢管悬挑式立杆的横距", ""))

                intDh = getdata(FindValue("钢管悬挑式同时施工层数", ""))
                ' Kind 3 reads no layout value and is fixed at 2, so it always gets the non-single
                ' coefficients and bitmaps.
                dblS = 2
                dblCjyg = getdata(FindValue("钢管悬挑式长杆的平均长度", ""))
        End Select

        ' Pole count n = (Int(length / la) + 1) × rows; e.g. 30 m at la = 1.5 gives Int(20) + 1 =
        ' 21 per row, 42 for two rows.
        dblSgj = (Int(dblScf / dblCj) + 1) * dblS
        ' L = 1.1·H·(n + la·n/h − S·la/h); e.g. H = 20, h = 1.8, n = 42, la = 1.5, S = 2 gives 22
        ' × (42 + 35 − 1.667) ≈ 1657.33.
        dblSgdhjzc = 1.1 * dblScgd * (dblSgj + dblCj * dblSgj / dblScgh - dblS * dblCj / dblScgh)

        ' dblMo divides H/h in the crossbar formula and dblCa is added to it; for each layer
        ' count, the single-row constant is twice the double-row one.
        If intDh = 2 Then
            If dblS = 1 Then
                dblMo = 1
                dblCa = 2
            Else
                dblMo = 2
                dblCa = 1
            End If
        Else
            If dblS = 1 Then
                dblMo = 1
                dblCa = 3
            Else
                dblMo = 2
                dblCa = 1.5
            End If
        End If

        ' Continuing the example with intDh ≠ 2 and S = 2 (Mo = 2, Ca = 1.5): 1.1 × (20/3.6 + 1.5)
        ' × 42 ≈ 325.97, printed as 326.
        dblSgdhjzb = 1.1 * (dblScgd / (dblMo * dblScgh) + dblCa) * dblSgj
        ' The added constant is 1 for two layers and 1.5 otherwise; the example gives 2.2 × (11.11
        ' + 1.5) × 42 ≈ 1165.
        If intDh = 2 Then
            dblSgdhjgjxc = 2.2 * (dblScgd / dblScgh + 1) * dblSgj
        Else
            dblSgdhjgjxc = 2.2 * (dblScgd / dblScgh + 1.5) * dblSgj
        End If

        ' Int(...) + 1 adds one even when the quotient is whole; with L ≈ 1657.33 and an average
        ' tube of 6 m, N3 = 277 and N4 = Int(82.87) + 1 = 83.
        dblSgdszmgs = Int(dblSgdhjzc / dblCjyg) + 1
        dblSgdfmjh = Int(0.3 * dblSgdhjzc / dblCjyg) + 1
        '０.３也是系数
        If intDh = 2 Then
            If dblS = 1 Then
                dblKqjd = 2.2
                dblV = 1
            Else
                dblKqjd = 1.1
                dblV = 2
            End If
        Else
            If dblS = 1 Then
                dblKqjd = 3.3
                dblV = 1
            Else
                dblKqjd = 1.6
                dblV = 2
            End If
        End If
        ' Board area = Kqjd·(n − V)·la·lb; in the example, 1.6 × 40 × 1.5 × 1.05 = 100.8.
        dblSgdfmjhzb = dblKqjd * (dblSgj - dblV) * dblCj * dblCjlg

        Call SetDefault()
        MyRech.InsertLineString("        扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；")
        MyRech.InsertLineString("          根据脚手架立杆数量按以下公式进行计算：")
        Call WriteSpace(16)
        ' The bitmap choices follow the same intDh and dblS branches that picked the coefficients
        ' above.
        If dblS = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.1.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.5.BMP", 100, 100, True, False)
        End If
        ' Moving SelStart back two characters puts the next padding and bitmap before the end of
        ' the line just written instead of after it.
        MyRech.SelStart = CType(MyRech.SelStart, Double) - 2
        Call WriteSpace(16)
        If intDh = 2 Then
            If dblS = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.2.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.8.BMP", 100, 100, True, False)
            End If
        Else
            If dblS = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.9.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.10.BMP", 100, 100, True, False)
            End If
        End If

        Call WriteSpace(16)
        If intDh = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.3.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.11.BMP", 100, 100, True, False)
        End If

        MyRech.SelStart = CType(MyRech.SelStart, Double) - 2
        ' WriteSpace counts set the horizontal offset of each bitmap on the shared line.
        Call WriteSpace(37)
        PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.4.BMP", 100, 100, True, False)
        Call WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.6.BMP", 100, 100, True, False)

        MyRech.SelStart = CType(MyRech.SelStart, Double) - 2
        Call WriteSpace(63)
        If intDh = 2 Then
            If dblS = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.12.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.7.BMP", 100, 100, True, False)
            End If
        Else
            If dblS = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.13.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.14.BMP", 100, 100, True, False)
            End If
        End If
        MyRech.InsertLineString("")
        Call SetDefault()
        ' SetDefault is called before each legend line, resetting formatting after the bitmap
        ' insertions.
        MyRech.InsertLineString("        L --长杆总长度(m)；               N1 --小横杆数(根)； ")
        Call SetDefault()
        MyRech.InsertLineString("        N2 --直角扣件数(个)；             N3 --对接扣件数(个)；")
        Call SetDefault()
        MyRech.InsertLineString("        N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ")
        Call SetDefault()
        ' After n is written the caret steps back two characters, so the H text continues on the
        ' same line; the h/la pair below uses the same trick.
        MyRech.InsertLineString("        n --立杆总数(根) n=" & dblSgj)
        MyRech.SelStart = CType(MyRech.SelStart, Double) - 2
        Call SetDefault()
        MyRech.InsertLineString("；           H --搭设高度(m) H=" & dblScgd & "； ")
        Call SetDefault()
        MyRech.InsertLineString("        h --步距(m) h=" & dblScgh)
        MyRech.SelStart = CType(MyRech.SelStart, Double) - 2
        Call SetDefault()
        MyRech.InsertLineString("；               la--立杆纵距(m) la=" & dblCj & "； ")
        Call SetDefault()
        MyRech.InsertLineString("        lb --立杆横距(m) lb=" & dblCjlg & "； ")
        Call SetDefault()
        MyRech.InsertLineString("")


        ' The printed formulas are built from the same variables as the results, so each shown
        ' substitution matches its computed value.
        MyRech.InsertLineString("        长杆总长度(m)    L =1.1×" & dblScgd & "×(" & dblSgj & "+" & dblCj & "×" & dblSgj & "/" & dblScgh & "-" & dblS & "×" & dblCj & "/" & dblScgh & ")=" & Format(dblSgdhjzc, "0.00"))
        ' The denominator is printed already multiplied (dblMo × h), so for double rows it reads
        ' 3.6 rather than 2×1.8.
        MyRech.InsertLineString("        小横杆数(根)     N1=1.1×(" & dblScgd & "/" & dblMo * dblScgh & "+" & dblCa & ")×" & dblSgj & "=" & Format(dblSgdhjzb, "0"))
        If intDh = 2 Then
            MyRech.InsertLineString("        直角扣件数(个)   N2=2.2×(" & dblScgd & "/" & dblScgh & "+ 1)×" & dblSgj & "=" & Format(dblSgdhjgjxc, "0"))
        Else
            MyRech.InsertLineString("        直角扣件数(个)   N2=2.2×(" & dblScgd & "/" & dblScgh & "+ 1.5)×" & dblSgj & "=" & Format(dblSgdhjgjxc, "0"))
        End If
        ' The printed quotient omits the Int + 1 step, so the value after "=" can exceed the shown
        ' division by up to one.
        MyRech.InsertLineString("        对接扣件数(个)   N3=" & Format(dblSgdhjzc, "0.00") & "/" & dblCjyg & "=" & dblSgdszmgs)
        MyRech.InsertLineString("        旋转扣件数(个)   N4=0.3×" & Format(dblSgdhjzc, "0.00") & "/" & dblCjyg & "=" & dblSgdfmjh)
        MyRech.InsertLineString("        脚手板面积(m2)   S=" & dblKqjd & "×(" & dblSgj & "-" & dblV & ")×" & dblCj & "×" & dblCjlg & "=" & Format(dblSgdfmjhzb, "0.00"))
        MyRech.InsertLineString("")

        ' The summary repeats the results with the same rounding as the formula lines.
        MyRech.InsertLineString("            根据以上公式计算得长杆总长" & Format(dblSgdhjzc, "0.00") & "；小横杆" & Format(dblSgdhjzb, "0") & "根；直角扣件" & Format(dblSgdhjgjxc, "0") & "个；对接扣件" & dblSgdszmgs & "个；")
        MyRech.InsertLineString("        旋转扣件" & dblSgdfmjh & "个；脚手板" & Format(dblSgdfmjhzb, "0.00") & "m2。")
        ' Only the local reference is cleared; the form's control and its text stay in place.
        MyRech = Nothing
    End Sub

End Class
