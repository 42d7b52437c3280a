' Appends a scaffolding-accessory estimate to the report held in frmTestMyControl.MyRechTxt1.
' WriteCalcuLiang reads one of three parameter sets through FindValue and getdata, then derives
' the pole count, long-tube length, small cross-bar count, fastener counts and board area. It then
' writes the formula bitmaps and the formulas with their actual numbers. The lngT argument picks
' the parameter-key prefix, and strPath is the folder whose BMP subfolder holds the bitmaps. Every
' insert goes in at the control's caret, so the call order is the output order, and the caret
' step-backs change it.
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Partial Public Class Jsj_XuanT
    Inherits ClsBK

    ''' <summary>
    ''' Only lngT values 1, 2 and 3 load parameters and write the heading; any other value leaves
    ''' every parameter at zero. Results go into the text control and nothing is returned.
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String)
        Dim i, j, d1 As Double
        Dim l3, l1, Biao1, Dun, n8, Biao2, n, n3, n4 As Double
        Dim hg, H, xcceng As Double, x1 As Integer
        With frmTestMyControl.MyRechTxt1
            ' x1 starts at 1, so when no branch assigns it the non-2 coefficient sets below are
            ' used.
            x1 = 1
            If lngT = 1 Then
                SetHead_2(False)
                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)
                l1 = getdata(FindValue("扣件式脚手架纵向长度", ""))
                i = getdata(FindValue("扣件式立杆的纵距", "")) '(m) la
                j = getdata(FindValue("扣件式步距", "")) '(m)	h
                H = getdata(FindValue("扣件式脚手架搭设高度", "")) '(m)  H
                hg = getdata(FindValue("扣件式立杆的横距", "")) 'lb
                x1 = getdata(FindValue("扣件式同时施工层数", "")) '1（搭设层数）
                ' The stored layout option is offset by one so xcceng counts pole rows, 1 or 2; it
                ' multiplies the pole count and selects every coefficient and bitmap below.
                xcceng = getdata(FindValue("扣件式脚手架布置", "")) + 1 '2（单排、双排）
                d1 = getdata(FindValue("扣件式长杆的平均长度", "")) '8
            End If
            If lngT = 2 Then
                SetHead_2(False)
                .InsertLineString("", False)
                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)
                l1 = getdata(FindValue("悬挑式脚手架纵向长度", ""))
                i = getdata(FindValue("悬挑式立杆的纵距", "")) '1（m）la
                j = getdata(FindValue("悬挑式步距", "")) '2(m)h
                H = getdata(FindValue("悬挑式脚手架搭设高度", "")) '20（m）H
                hg = getdata(FindValue("悬挑式立杆的横距", "")) ' 0.9(m) lb
                x1 = getdata(FindValue("悬挑式同时施工层数", "")) '1(层)
                xcceng = getdata(FindValue("悬挑式单双排脚手架类型", "")) + 1 '2
                d1 = getdata(FindValue("悬挑式长杆的平均长度", "")) '8
            End If
            If lngT = 3 Then
                SetHead_2(False)
                .InsertLineString("", False)
                .InsertLineString("附：脚手架配件数量匡算:", False)
                .InsertLineString("", False)
                l1 = getdata(FindValue("钢管悬挑式脚手架纵向长度", ""))
                i = getdata(FindValue("钢管悬挑式立杆的纵距", "")) '(m) la
                j = getdata(FindValue("钢管悬挑式步距", "")) '(m)	h
                H = getdata(FindValue("钢管悬挑式脚手架搭设高度", "")) '(m)  H
                hg = getdata(FindValue("钢管悬挑式立杆的横距", "")) 'lb
                x1 = getdata(FindValue("钢管悬挑式同时施工层数", "")) '1（搭设层数）
                ' This variant always uses two rows, without reading a layout option.
                xcceng = 2 '2（单排、双排）
                d1 = getdata(FindValue("钢管悬挑式长杆的平均长度", "")) '8
            End If
            Dim nx As Double, xda, xdb As Double
            ' Poles per row are the whole spans along the length plus one, times the rows; for
            ' example l1=11, i=1 and two rows give (Int(11)+1)×2=24.
            nx = Int(l1 / i) + 1 '立杆数n
            nx = nx * xcceng
            ' For example H=10, i=1, j=2, nx=24 and xcceng=2 give 1.1×10×(24+12−1)=385.
            l3 = 1.1 * H * (nx + i * nx / j - xcceng * i / j) '长杆总长l3
            ' xda divides the step count and xdb adds fixed bars per pole; x1=2 and any other x1
            ' use different pairs, each split again by row count.
            If x1 = 2 Then '单双
                If xcceng = 1 Then
                    xda = 1
                    xdb = 2
                Else
                    xda = 2
                    xdb = 1
                End If
            Else
                If xcceng = 1 Then
                    xda = 1
                    xdb = 3
                Else
                    xda = 2
                    xdb = 1.5
                End If
            End If
            ' With x1=1, two rows (xda=2, xdb=1.5) and the example values:
            ' 1.1×(10/4+1.5)×24=105.6, which prints as 106.
            n3 = 1.1 * (H / (xda * j) + xdb) * nx '槛横杆数n3
            ' The step count gets 1 added when x1=2 and 1.5 otherwise; for example
            ' 2.2×(5+1.5)×24=343.2, which prints as 343.
            If x1 = 2 Then
                n4 = 2.2 * (H / j + 1) * nx '直角扣件数n4
            Else
                n4 = 2.2 * (H / j + 1.5) * nx
            End If
            ' Butt fasteners are the tube length over the average tube length, rounded down, plus
            ' one, so 385/8=48.125 gives 49; swivel fasteners use 30% of the length, so 14.4375
            ' gives 15. Both are whole numbers and print without formatting.
            Biao1 = Int(l3 / d1) + 1 '对接扣件数N5
            Biao2 = Int(0.3 * l3 / d1) + 1 '旋转扣件数N6
            ' n scales the board area and n8 is the number of poles deducted; both follow the same
            ' x1 and row split as xda and xdb.
            If x1 = 2 Then
                If xcceng = 1 Then
                    n = 2.2
                    n8 = 1
                Else
                    n = 1.1
                    n8 = 2 'S
                End If
            Else
                If xcceng = 1 Then
                    n = 3.3
                    n8 = 1
                Else
                    n = 1.6
                    n8 = 2 'S
                End If
            End If
            ' For example, x1=1 with two rows gives 1.6×(24−2)×1×0.9=31.68 m2.
            Dun = n * (nx - n8) * i * hg '脚手板
            SetDefault(False)
            .InsertLineString("        扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；", False)
            .InsertLineString("          根据脚手架立杆数量按以下公式进行计算：", False)

            ' Each formula bitmap is picked by the same x1 and row tests as the coefficients, so
            ' the picture matches the numbers written below it.
            WriteSpace(16)
            If xcceng = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.1.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.5.BMP", 100, 100, True, False)
            End If
            ' Moving the caret back two characters makes the next insert land ahead of the last
            ' two characters written, so the next image follows this one instead of starting after
            ' them.
            .SelStart -= 2
            WriteSpace(16)
            If x1 = 2 Then
                If xcceng = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.2.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.8.BMP", 100, 100, True, False)
                End If
            Else
                If xcceng = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.9.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.10.BMP", 100, 100, True, False)
                End If
            End If
            WriteSpace(16)
            If x1 = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.3.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.11.BMP", 100, 100, True, False)
            End If
            .SelStart -= 2

            WriteSpace(37)
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.4.BMP", 100, 100, True, False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.6.BMP", 100, 100, True, False)
            .SelStart -= 2
            WriteSpace(63)
            If x1 = 2 Then
                If xcceng = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.12.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.7.BMP", 100, 100, True, False)
                End If
            Else
                If xcceng = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.13.BMP", 100, 100, True, False)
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
            .InsertLineString("        n --立杆总数(根) n=" & nx, False)
            ' The same step-back lets the text that opens with "；" continue the n line instead of
            ' opening a new one.
            .SelStart -= 2
            SetDefault(False)
            .InsertLineString("；           H --搭设高度(m) H=" & H & "； ", False)
            SetDefault(False)
            .InsertLineString("        h --步距(m) h=" & j, False)
            .SelStart -= 2
            SetDefault(False)
            .InsertLineString("；               la--立杆纵距(m) la=" & i & "； ", False)
            SetDefault(False)
            .InsertLineString("        lb --立杆横距(m) lb=" & hg & "； ", False)
            SetDefault(False)
            .InsertLineString("", False)
            '        长杆总长度(m)    L =1.1×10×(24+1×24/2-2×1/2)=295.2
            .InsertLineString("        长杆总长度(m)    L =1.1×" & H & "×(" & nx &
                              "+" & i & "×" & nx & "/" & j & "-" & xcceng & "×" & i & "/" &
                              j & ")=" & Format(l3, "0.00"), False)

            ' Each printed formula repeats the computation with its real operands; N1 and N2 are
            ' shown rounded to whole numbers.
            .InsertLineString("        小横杆数(根)     N1=1.1×(" & H & "/" & xda * j & _
                              "+" & xdb & ")×" & nx & "=" & Format(n3, "0"), False)
            ' The printed constant is chosen by the same x1 test as the n4 calculation, so the
            ' text agrees with the result.
            If x1 = 2 Then
                .InsertLineString("        直角扣件数(个)   N2=2.2×(" & H & "/" & j & _
                                  "+ 1)×" & nx & "=" & Format(n4, "0"), False)

            Else
                .InsertLineString("        直角扣件数(个)   N2=2.2×(" & H & "/" & j & _
                                  "+ 1.5)×" & nx & "=" & Format(n4, "0"), False)

            End If

            '        对接扣件数(个)   N3=313.6/8=39
            .InsertLineString("        对接扣件数(个)   N3=" & Format(l3, "0.00") & "/" & d1 & "=" & Biao1, False)
            ' N3 and N4 show L rounded to two places, while Biao1 and Biao2 were computed from the
            ' unrounded l3.
            .InsertLineString("        旋转扣件数(个)   N4=0.3×" & Format(l3, "0.00") & "/" & d1 & "=" & Biao2, False)
            '        脚手板面积(m2)   S=1.6×(24-2)×180×0.9= 684.5

            .InsertLineString("        脚手板面积(m2)   S=" & n & "×(" & nx & "-" & n8 & ")×" & i & "×" & hg & "=" & Format(Dun, "0.00"), False)
            .InsertLineString("", False)
            ' The closing summary repeats the same formatted totals across two lines.
            .InsertLineString("            根据以上公式计算得长杆总长" & Format(l3, "0.00") & "；小横杆" & Format(n3, "0") & _
                              "根；直角扣件" & Format(n4, "0") & "个；对接扣件" & Biao1 & "个；", False)
            .InsertLineString("        旋转扣件" & Biao2 & "个；脚手板" & Format(Dun, "0.00") & "m2。", False)
        End With
    End Sub
End Class
