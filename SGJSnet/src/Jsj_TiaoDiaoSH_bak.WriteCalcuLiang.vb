' Writes an estimate of scaffold component quantities into the shared rich-text report. The
' scaffold type picks which named inputs are read. From those inputs the code derives the pole
' count, then the total long-bar length, crossbar count, fitting counts and board area. Formula
' bitmaps are chosen by row count and working-layer count. Each symbol, its substituted formula
' and a closing summary are then appended in order at the caret.
Imports SGJSnet.mdlPublic
Imports frmTestMyControl.Dbl

Partial Public Class Jsj_TiaoDiaoSH_bak
    Inherits SGJSnet.ClsBK

#Region "全局变量_TiaoDiao"

#End Region

#Region "计算公式"
    ''' <summary>
    ''' lngT selects the input set (1, 2 or 3). For any other value no inputs are read and every
    ''' dimension stays 0. strPath is the folder that holds the BMP subfolder of formula images.
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String)
        Dim stepHigth, vertDist, horiDist As Double
        Dim scaffFlrs As Integer
        Dim scaffHigth, scaffLength, steelIronLength As Double '钢件 脚手架长度 ,脚手架高度 ,钢管平均长度
        Dim rowNum As Double '排
        Dim sBaotou, VerDNum, HorDNum, ppPlate As Double
        Dim verticalNumber, LongBankTotLen, SmallCrossbarNum, DirectFittingsNum, Butt_JointFittingsNum, rotatingFittingsNum, SplashboardArea As Double
        Dim LRechTxt As MyRechTxt2

        ' Every later write goes through this one control at its current caret, so output order is
        ' exactly call order.
        LRechTxt = frmTestMyControl.MyRechTxt1

        ' All three cases fill the same eight locals. Only the key prefix and the row-count source
        ' differ, so the calculation below is shared.
        Select Case lngT
            ''1扣件式脚手架 2悬挑式脚手架 3.钢管悬挑式脚手架
            Case 1
                Call SetHead_2(False)
                LRechTxt.InsertLineString("附：脚手架配件数量匡算:", False)
                LRechTxt.InsertLineString("", False)

                scaffLength = getdata(FindValue("扣件式脚手架纵向长度", ""))            ''脚手架长度
                vertDist = getdata(FindValue("扣件式立杆的纵距", ""))                  ''纵距
                stepHigth = getdata(FindValue("扣件式步距", ""))                      ''步距
                scaffHigth = getdata(FindValue("扣件式脚手架搭设高度", ""))              ''脚手架高度
                horiDist = getdata(FindValue("扣件式立杆的横距", ""))                   ''横距
                scaffFlrs = getdata(FindValue("扣件式同时施工层数", ""))                ''施工层数
                ' The layout value is offset by one, so a stored 0 gives a single row (1) and a
                ' stored 1 gives a double row (2). rowNum = 1 drives the single-row branches
                ' below; any other value uses the double-row coefficients.
                rowNum = getdata(FindValue("扣件式脚手架布置", "")) + 1                ''排数
                steelIronLength = getdata(FindValue("扣件式长杆的平均长度", ""))        ''平均长度


            Case 2 ''悬挑
                Call SetHead_2(False)
                LRechTxt.InsertLineString("", False)
                LRechTxt.InsertLineString("附：脚手架配件数量匡算:", False)
                LRechTxt.InsertLineString("", False)
                scaffLength = getdata(FindValue("悬挑式脚手架纵向长度", ""))            ''脚手架长度
                vertDist = getdata(FindValue("悬挑式立杆的纵距", ""))                  ''纵距
                stepHigth = getdata(FindValue("悬挑式步距", ""))                      ''步距
                scaffHigth = getdata(FindValue("悬挑式脚手架搭设高度", ""))              ''脚手架高度
                horiDist = getdata(FindValue("悬挑式立杆的横距", ""))                   ''横距
                scaffFlrs = getdata(FindValue("悬挑式同时施工层数", ""))                ''施工层数
                ' Same +1 offset as case 1, turning the single/double type value into a row count.
                rowNum = getdata(FindValue("悬挑式单双排脚手架类型", "")) + 1          ''单双排
                steelIronLength = getdata(FindValue("悬挑式长杆的平均长度", ""))        ''平均长度

            Case 3 ''钢管悬挑
                Call SetHead_2(False)
                LRechTxt.InsertLineString("", False)
                LRechTxt.InsertLineString("附：脚手架配件数量匡算:", False)
                LRechTxt.InsertLineString("", False)

                scaffLength = getdata(FindValue("钢管悬挑式脚手架纵向长度", ""))            ''脚手架长度
                vertDist = getdata(FindValue("钢管悬挑式立杆的纵距", ""))                  ''纵距
                stepHigth = getdata(FindValue("钢管悬挑式步距", ""))                      ''步距
                scaffHigth = getdata(FindValue("钢管悬挑式脚手架搭设高度", ""))              ''脚手架高度
                horiDist = getdata(FindValue("钢管悬挑式立杆的横距", ""))                   ''横距
                scaffFlrs = getdata(FindValue("钢管悬挑式同时施工层数", ""))                ''施工层数
                ' No row input is read for this type; it is always treated as double-row.
                rowNum = 2                                                  ''排数 ------------------想定
                steelIronLength = getdata(FindValue("钢管悬挑式长杆的平均长度", ""))        ''平均长度
        End Select

        ' Poles per row are the spans along the length, truncated, plus one end pole, times the
        ' rows. Example: length 50, spacing 1.5 gives Int(33.33)+1 = 34, and with 2 rows n = 68.
        verticalNumber = (Int(scaffLength / vertDist) + 1) * rowNum
        ' Worked example: H=20, la=1.5, h=1.8, n=68, 2 rows gives 1.1×20×(68 + 56.67 − 1.67) =
        ' 22×123 = 2706 m. The 1.1 is a margin factor.
        LongBankTotLen = 1.1 * scaffHigth * (verticalNumber + vertDist * verticalNumber / stepHigth - rowNum * vertDist / stepHigth)


        ' A working-layer count of exactly 2 uses one coefficient set. Any other count uses the
        ' larger set, so crossbar and board estimates rise when more layers work at once.
        If scaffFlrs = 2 Then
            If rowNum = 1 Then
                VerDNum = 1
                HorDNum = 2
            Else
                VerDNum = 2
                HorDNum = 1
            End If
        Else
            If rowNum = 1 Then
                VerDNum = 1
                HorDNum = 3
            Else
                VerDNum = 2
                HorDNum = 1.5
            End If
        End If
        ' With 2 layers and 2 rows (VerDNum 2, HorDNum 1): 1.1×(20/3.6+1)×68 ≈ 490.4. It is
        ' displayed rounded to a whole number.
        SmallCrossbarNum = 1.1 * (scaffHigth / (VerDNum * stepHigth) + HorDNum) * verticalNumber

        ' Example with 2 layers: 2.2×(20/1.8+1)×68 ≈ 1811.8 right-angle fittings.
        If scaffFlrs = 2 Then
            DirectFittingsNum = 2.2 * (scaffHigth / stepHigth + 1) * verticalNumber
        Else
            DirectFittingsNum = 2.2 * (scaffHigth / stepHigth + 1.5) * verticalNumber
        End If


        ' Int truncates and the +1 rounds up by one piece. With L=2706 and 6 m bars: Int(451)+1 =
        ' 452. A value already whole still gets the extra piece.
        Butt_JointFittingsNum = Int(LongBankTotLen / steelIronLength) + 1        ''对接
        ' Rotating fittings are taken as 30% of the joint estimate: Int(0.3×2706/6)+1 =
        ' Int(135.3)+1 = 136.
        rotatingFittingsNum = Int(0.3 * LongBankTotLen / steelIronLength) + 1    ''旋转
        ' sBaotou scales the board area and ppPlate is the number of poles subtracted from n.
        ' Single rows get larger multipliers because they have no second row to share boards.
        If scaffFlrs = 2 Then
            If rowNum = 1 Then
                sBaotou = 2.2
                ppPlate = 1
            Else
                sBaotou = 1.1
                ppPlate = 2
            End If
        Else
            If rowNum = 1 Then
                sBaotou = 3.3
                ppPlate = 1
            Else
                sBaotou = 1.6
                ppPlate = 2
            End If
        End If
        ' Example with 2 layers, 2 rows, lb=1.05: 1.1×(68−2)×1.5×1.05 ≈ 114.35 m2.
        SplashboardArea = sBaotou * (verticalNumber - ppPlate) * vertDist * horiDist

        Call SetDefault(False)
        LRechTxt.InsertLineString("        扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；", False)
        LRechTxt.InsertLineString("          根据脚手架立杆数量按以下公式进行计算：", False)
        ''公式
        Call WriteSpace(16)
        ' The image branches repeat the same layer/row tests as the calculation, so the pictured
        ' formulas match the coefficients actually used.
        If rowNum = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.1.BMP", 100, 100, True, False)

        Else
            PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.5.BMP", 100, 100, True, False)
        End If
        ' Stepping the caret back two characters puts the next item before the line ending just
        ' written. This places two formula images on one line; the same idiom joins text pairs
        ' further down.
        LRechTxt.SelStart = LRechTxt.SelStart - 2
        Call WriteSpace(16)
        If scaffFlrs = 2 Then
            If rowNum = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.2.BMP", 100, 100, True, False)

            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.8.BMP", 100, 100, True, False)
            End If
        Else
            If rowNum = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.9.BMP", 100, 100, True, False)

            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.10.BMP", 100, 100, True, False)
            End If
        End If
        Call WriteSpace(16)
        If scaffFlrs = 2 Then

            PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.3.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.11.BMP", 100, 100, True, False)
        End If
        LRechTxt.SelStart = LRechTxt.SelStart - 2
        Call WriteSpace(37)

        PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.4.BMP", 100, 100, True, False)

        Call WriteSpace(16)

        PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.6.BMP", 100, 100, True, False)

        LRechTxt.SelStart = LRechTxt.SelStart - 2
        ' The wider indent aligns this last image under the earlier column. The image depends on
        ' both layers and rows, like sBaotou and ppPlate.
        Call WriteSpace(63)
        If scaffFlrs = 2 Then
            If rowNum = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.12.BMP", 100, 100, True, False)

            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.7.BMP", 100, 100, True, False)
            End If
        Else
            If rowNum = 1 Then

                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.13.BMP", 100, 100, True, False)
            Else

                PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.14.BMP", 100, 100, True, False)
            End If
        End If

        LRechTxt.InsertLineString("", False)
        Call SetDefault(False)
        LRechTxt.InsertLineString("        L --长杆总长度(m)；               N1 --小横杆数(根)； ", False)
        Call SetDefault(False)
        LRechTxt.InsertLineString("        N2 --直角扣件数(个)；             N3 --对接扣件数(个)；", False)
        Call SetDefault(False)
        LRechTxt.InsertLineString("        N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ", False)
        Call SetDefault(False)
        ' The caret step that follows makes the "H=" text continue this line instead of starting a
        ' new one.
        LRechTxt.InsertLineString("        n --立杆总数(根) n=" & verticalNumber, False)
        LRechTxt.SelStart = LRechTxt.SelStart - 2
        Call SetDefault(False)
        LRechTxt.InsertLineString("；           H --搭设高度(m) H=" & scaffHigth & "； ", False)
        Call SetDefault(False)
        LRechTxt.InsertLineString("        h --步距(m) h=" & stepHigth, False)
        LRechTxt.SelStart = LRechTxt.SelStart - 2
        Call SetDefault(False)
        LRechTxt.InsertLineString("；               la--立杆纵距(m) la=" & vertDist & "； ", False)
        Call SetDefault(False)
        LRechTxt.InsertLineString("        lb --立杆横距(m) lb=" & horiDist & "； ", False)
        Call SetDefault(False)
        LRechTxt.InsertLineString("", False)
        LRechTxt.InsertLineString("        长杆总长度(m)    L =1.1×" & scaffHigth & "×(" & verticalNumber & "+" & vertDist & "×" & verticalNumber & "/" & stepHigth & "-" & rowNum & "×" & vertDist & "/" & stepHigth & ")=" & Format(LongBankTotLen, "0.00"), False)

        LRechTxt.InsertLineString("        小横杆数(根)     N1=1.1×(" & scaffHigth & "/" & VerDNum * stepHigth & "+" & HorDNum & ")×" & verticalNumber & "=" & Format(SmallCrossbarNum, "0"), False)
        If scaffFlrs = 2 Then
            LRechTxt.InsertLineString("        直角扣件数(个)   N2=2.2×(" & scaffHigth & "/" & stepHigth & "+ 1)×" & verticalNumber & "=" & Format(DirectFittingsNum, "0"), False)
        Else
            LRechTxt.InsertLineString("        直角扣件数(个)   N2=2.2×(" & scaffHigth & "/" & stepHigth & "+ 1.5)×" & verticalNumber & "=" & Format(DirectFittingsNum, "0"), False)
        End If
        ' The shown L is rounded to two decimals, but the count was computed from the unrounded
        ' length.
        LRechTxt.InsertLineString("        对接扣件数(个)   N3=" & Format(LongBankTotLen, "0.00") & "/" & steelIronLength & "=" & Butt_JointFittingsNum, False)
        LRechTxt.InsertLineString("        旋转扣件数(个)   N4=0.3×" & Format(LongBankTotLen, "0.00") & "/" & steelIronLength & "=" & rotatingFittingsNum, False)
        LRechTxt.InsertLineString("        脚手板面积(m2)   S=" & sBaotou & "×(" & verticalNumber & "-" & ppPlate & ")×" & vertDist & "×" & horiDist & "=" & Format(SplashboardArea, "0.00"), False)

        LRechTxt.InsertLineString("", False)
        LRechTxt.InsertLineString("            根据以上公式计算得长杆总长" & Format(LongBankTotLen, "0.00") & "；小横杆" & Format(SmallCrossbarNum, "0") & "根；直角扣件" & Format(DirectFittingsNum, "0") & "个；对接扣件" & Butt_JointFittingsNum & "个；", False)
        LRechTxt.InsertLineString("        旋转扣件" & rotatingFittingsNum & "个；脚手板" & Format(SplashboardArea, "0.00") & "m2。", False)
        ' Only the local reference is released; the shared control and its content remain.
        LRechTxt = Nothing
    End Sub

#End Region


End Class
