' Builds the appendix of a scaffold calculation report that estimates quantities of tubes,
' couplers and scaffold board. WriteCalcuLiang picks one of three parameter-key families by lngT
' and reads each value through FindValue and getdata. It then derives the pole count, the total
' long-tube length and the other quantities. Finally it writes formula bitmaps from strPath and
' the substituted figures into the rich text control held on mdlPublic.frmTestMyControl. The lngK
' value and the row count drive matching branches in both the arithmetic and the image choice, so
' the two must be changed together.
Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK
    ''' <summary>
    ''' lngT selects the parameter set: 1 uses the floor-standing keys, 2 the cantilever keys, 3 the
    ''' steel-pipe cantilever keys; strPath is the folder whose BMP subfolder holds the formula
    ''' images.
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String)
        '附表：铁杆、扣件估算
        Dim MyTxt As MyRechTxt2 = mdlPublic.frmTestMyControl.MyRechTxt1
        Dim LiGanNum As Double
        Dim Num_XH As Double
        Dim Num_DJK As Double
        Dim T_HLiGanNum_DDD As Double
        Dim NumC_XG_gan_DDD As Double
        Dim JianG As Double
        Dim lngK As Integer '同时施工层数
        Dim Num_DuiJK As Double '对接扣件用
        Dim Num_XuanZK As Double '旋转扣件用
        Dim JubuSteel As Double
        Dim Area_JiaoShouBan As Double
        Dim JianPerHang_DDD As Double
        
        ' Any lngT other than 1, 2 or 3 writes no heading and leaves every input at zero, so the
        ' divisions below then run on zero divisors.
        Select Case lngT
            Case 1   '落地式
                Call SetHead_2(False)
                MyTxt.InsertLineString("附：脚手架配件数量匡算:", False)
                MyTxt.InsertLineString("", False)
                LiGanNum = CDbl(getdata(FindValue("扣件式脚手架纵向长度", "")))
                JianG = CDbl(getdata(FindValue("扣件式立杆的纵距", "")))
                JubuSteel = CDbl(getdata(FindValue("扣件式步距", "")))
                T_HLiGanNum_DDD = CDbl(getdata(FindValue("扣件式脚手架搭设高度", "")))
                NumC_XG_gan_DDD = CDbl(getdata(FindValue("扣件式立杆的横距", "")))
                lngK = CInt(getdata(FindValue("扣件式同时施工层数", "")))
                ' The stored layout value is offset by one to give poles per row: 0 gives 1
                ' (single row), 1 gives 2 (double row); later branches test only for 1 or 2.
                JianPerHang_DDD = CDbl(getdata(FindValue("扣件式脚手架布置", ""))) + 1
                Area_JiaoShouBan = CDbl(getdata(FindValue("扣件式长杆的平均长度", "")))
            Case 2   '悬挑式
                Call SetHead_2(False)
                MyTxt.InsertLineString("", False)
                MyTxt.InsertLineString("附：脚手架配件数量匡算:", False)
                MyTxt.InsertLineString("", False)
                LiGanNum = CDbl(getdata(FindValue("悬挑式脚手架纵向长度", "")))
                JianG = CDbl(getdata(FindValue("悬挑式立杆的纵距", "")))
                JubuSteel = CDbl(getdata(FindValue("悬挑式步距", "")))
                T_HLiGanNum_DDD = CDbl(getdata(FindValue("悬挑式脚手架搭设高度", "")))
                NumC_XG_gan_DDD = CDbl(getdata(FindValue("悬挑式立杆的横距", "")))
                lngK = CInt(getdata(FindValue("悬挑式同时施工层数", "")))
                ' Same offset as the floor-standing case, read from the cantilever single/double
                ' row key.
                JianPerHang_DDD = CDbl(getdata(FindValue("悬挑式单双排脚手架类型", ""))) + 1
                Area_JiaoShouBan = CDbl(getdata(FindValue("悬挑式长杆的平均长度", "")))
            Case 3
                Call SetHead_2(False)
                MyTxt.InsertLineString("", False)
                MyTxt.InsertLineString("附：脚手架配件数量匡算:", False)
                MyTxt.InsertLineString("", False)
                LiGanNum = CDbl(getdata(FindValue("钢管悬挑式脚手架纵向长度", "")))
                JianG = CDbl(getdata(FindValue("钢管悬挑式立杆的纵距", "")))
                JubuSteel = CDbl(getdata(FindValue("钢管悬挑式步距", "")))
                T_HLiGanNum_DDD = CDbl(getdata(FindValue("钢管悬挑式脚手架搭设高度", "")))
                NumC_XG_gan_DDD = CDbl(getdata(FindValue("钢管悬挑式立杆的横距", "")))
                lngK = CInt(getdata(FindValue("钢管悬挑式同时施工层数", "")))
                ' The steel-pipe cantilever case is always treated as a double row, with no layout
                ' key read.
                JianPerHang_DDD = 2
                Area_JiaoShouBan = CDbl(getdata(FindValue("钢管悬挑式长杆的平均长度", "")))
        End Select


        Dim Num_jian As Double
        '=============
        Num_jian = Int((LiGanNum / JianG)) + 1
        ' Scaling by rows gives the total pole count n; a double row of 34 gives 68.
        Num_jian = Num_jian * JianPerHang_DDD
        Dim T_len_ChangGanAll_DDD As Double '长杆总长度
        ' L = 1.1·H·(n + la·n/h − rows·la/h). With H=20, n=68, la=1.5, h=1.8 and 2 rows this is
        ' 22×(68+56.67−1.67) = 2706.
        T_len_ChangGanAll_DDD = 1.1 * T_HLiGanNum_DDD * (Num_jian + (JianG * Num_jian / JubuSteel) - (JianPerHang_DDD * JianG / JubuSteel))

        Dim TJBS_DDD As Double '立步数
        Dim PJBS_DDD As Double '排间步数
        ' lngK equal to 2 picks one coefficient pair; every other value falls to the second pair,
        ' and the same split recurs for the couplers, the board area and the images.
        If lngK = 2 Then
            If JianPerHang_DDD = 1 Then
                TJBS_DDD = 1
                PJBS_DDD = 2
            Else
                TJBS_DDD = 2
                PJBS_DDD = 1
            End If
        Else
            If JianPerHang_DDD = 1 Then
                TJBS_DDD = 1
                PJBS_DDD = 3
            Else
                TJBS_DDD = 2
                PJBS_DDD = 1.5
            End If
        End If
        ' With H=20, h=1.8, lngK=2 and a double row, N1 = 1.1×(20/3.6+1)×68 ≈ 490.4; it is kept
        ' unrounded and only formatted to a whole number on output.
        Num_XH = 1.1 * (T_HLiGanNum_DDD / (TJBS_DDD * JubuSteel) + PJBS_DDD) * Num_jian
        '长度方向的小横杆数

        If lngK = 2 Then '直角扣件
            ' For the same figures, N2 = 2.2×(20/1.8+1)×68 ≈ 1811.8.
            Num_DJK = 2.2 * (T_HLiGanNum_DDD / JubuSteel + 1) * Num_jian
        Else
            Num_DJK = 2.2 * (T_HLiGanNum_DDD / JubuSteel + 1.5) * Num_jian
        End If


        ' Butt couplers are whole long tubes plus one: L=2706 with an average tube length of 6
        ' gives Int(451)+1 = 452.
        Num_DuiJK = Int(T_len_ChangGanAll_DDD / Area_JiaoShouBan) + 1
        ' Swivel couplers take 30% of the same ratio: Int(135.3)+1 = 136 for the example above.
        Num_XuanZK = Int(0.3 * T_len_ChangGanAll_DDD / Area_JiaoShouBan) + 1

        Dim T_LenOfJiaoShouBan_DDD As Double
        Dim T_LenOfScreenNo_DDD As Double
        ' These constants give the board layer factor and the number of pole spacings dropped from
        ' the board area for each lngK and row combination.
        If lngK = 2 Then
            If JianPerHang_DDD = 1 Then
                T_LenOfJiaoShouBan_DDD = 2.2
                T_LenOfScreenNo_DDD = 1
            Else
                T_LenOfJiaoShouBan_DDD = 1.1
                T_LenOfScreenNo_DDD = 2
            End If
        Else
            If JianPerHang_DDD = 1 Then
                T_LenOfJiaoShouBan_DDD = 3.3
                T_LenOfScreenNo_DDD = 1
            Else
                T_LenOfJiaoShouBan_DDD = 1.6
                T_LenOfScreenNo_DDD = 2
            End If
        End If
        Dim T_Area_DDD As Double
        ' For lngK=2 and a double row: 1.1×(68−2)×1.5×1.05 ≈ 114.35 m2 when the transverse spacing
        ' is 1.05.
        T_Area_DDD = T_LenOfJiaoShouBan_DDD * (Num_jian - T_LenOfScreenNo_DDD) * JianG * NumC_XG_gan_DDD '脚手面积

        '---------以下为公式
        Call SetDefault(False)
        MyTxt.InsertLineString("        扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；", False)
        MyTxt.InsertLineString("          根据脚手架立杆数量按以下公式进行计算：", False)
        Call WriteSpace(16)
        ' The image for the long-tube formula depends only on the row count, so it stays in step
        ' with the rows term in L.
        If JianPerHang_DDD = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.1.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.5.BMP", 100, 100, True, False)
        End If
        ' Backs the caret up two positions so the next spaces and image are written ahead of the
        ' last two characters just inserted.
        MyTxt.SelStart = MyTxt.SelStart - 2
        Call WriteSpace(16)

        ' This formula image must follow the same lngK and row split that chose TJBS_DDD and
        ' PJBS_DDD.
        If lngK = 2 Then
            If JianPerHang_DDD = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.2.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.8.BMP", 100, 100, True, False)
            End If
        Else
            If JianPerHang_DDD = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.9.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.10.BMP", 100, 100, True, False)
            End If
        End If

        Call WriteSpace(16)
        If lngK = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.3.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.11.BMP", 100, 100, True, False)
        End If
        MyTxt.SelStart = MyTxt.SelStart - 2
        Call WriteSpace(37)
        PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.4.BMP", 100, 100, True, False)
        Call WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.6.BMP", 100, 100, True, False)
        MyTxt.SelStart = MyTxt.SelStart - 2
        Call WriteSpace(63)
        ' The board-area image follows the same split that set the board factor and the dropped
        ' spacing count.
        If lngK = 2 Then
            If JianPerHang_DDD = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.12.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.7.BMP", 100, 100, True, False)
            End If
        Else
            If JianPerHang_DDD = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.13.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "\BMP\12.0.14.BMP", 100, 100, True, False)
            End If
        End If


        MyTxt.InsertLineString("", False)
        Call SetDefault(False)
        MyTxt.InsertLineString("        L --长杆总长度(m)；               N1 --小横杆数(根)； ", False)
        Call SetDefault(False)
        MyTxt.InsertLineString("        N2 --直角扣件数(个)；             N3 --对接扣件数(个)；", False)
        Call SetDefault(False)
        MyTxt.InsertLineString("        N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ", False)
        Call SetDefault(False)
        MyTxt.InsertLineString("        n --立杆总数(根) n=" & Num_jian, False)
        ' The same two-position step back joins the n= text and the following H= text into one
        ' piece.
        MyTxt.SelStart = MyTxt.SelStart - 2
        Call SetDefault(False)
        MyTxt.InsertLineString("；           H --搭设高度(m) H=" & T_HLiGanNum_DDD & "； ", False)

        Call SetDefault(False)
        MyTxt.InsertLineString("        h --步距(m) h=" & JubuSteel, False)
        MyTxt.SelStart = MyTxt.SelStart - 2
        Call SetDefault(False)
        MyTxt.InsertLineString("；               la--立杆纵距(m) la=" & JianG & "； ", False)
        Call SetDefault(False)
        MyTxt.InsertLineString("        lb --立杆横距(m) lb=" & NumC_XG_gan_DDD & "； ", False)
        Call SetDefault(False)
        MyTxt.InsertLineString("", False)
        ' The printed expression repeats the terms of L with the actual inputs substituted, so it
        ' must be edited whenever the formula above changes.
        MyTxt.InsertLineString("        长杆总长度(m)    L =1.1×" & T_HLiGanNum_DDD & "×(" & Num_jian & "+" & JianG & "×" & Num_jian & "/" & JubuSteel & "-" & JianPerHang_DDD & "×" & JianG & "/" & JubuSteel & ")=" & Format(T_len_ChangGanAll_DDD, "0.00"), False)
        ' The divisor is printed as the product TJBS_DDD×h, matching the value actually used for
        ' N1.
        MyTxt.InsertLineString("        小横杆数(根)     N1=1.1×(" & T_HLiGanNum_DDD & "/" & TJBS_DDD * JubuSteel & "+" & PJBS_DDD & ")×" & Num_jian & "=" & Format(Num_XH, "0"), False)
        If lngK = 2 Then '直角扣件
            MyTxt.InsertLineString("        直角扣件数(个)   N2=2.2×(" & T_HLiGanNum_DDD & "/" & JubuSteel & "+ 1)×" & Num_jian & "=" & Format(Num_DJK, "0"), False)
        Else
            MyTxt.InsertLineString("        直角扣件数(个)   N2=2.2×(" & T_HLiGanNum_DDD & "/" & JubuSteel & "+ 1.5)×" & Num_jian & "=" & Format(Num_DJK, "0"), False)
        End If
        MyTxt.InsertLineString("        对接扣件数(个)   N3=" & Format(T_len_ChangGanAll_DDD, "0.00") & "/" & Area_JiaoShouBan & "=" & Num_DuiJK, False)
        MyTxt.InsertLineString("        旋转扣件数(个)   N4=0.3×" & Format(T_len_ChangGanAll_DDD, "0.00") & "/" & Area_JiaoShouBan & "=" & Num_XuanZK, False)
        MyTxt.InsertLineString("        脚手板面积(m2)   S=" & T_LenOfJiaoShouBan_DDD & "×(" & Num_jian & "-" & T_LenOfScreenNo_DDD & ")×" & JianG & "×" & NumC_XG_gan_DDD & "=" & Format(T_Area_DDD, "0.00"), False)
        MyTxt.InsertLineString("", False)
        ' The summary rounds N1 and N2 to whole numbers, while N3 and N4 are already whole and are
        ' printed as they are.
        MyTxt.InsertLineString("            根据以上公式计算得长杆总长" & Format(T_len_ChangGanAll_DDD, "0.00") & "；小横杆" & Format(Num_XH, "0") & "根；直角扣件" & Format(Num_DJK, "0") & "个；对接扣件" & Num_DuiJK & "个；", False)
        MyTxt.InsertLineString("        旋转扣件" & Num_XuanZK & "个；脚手板" & Format(T_Area_DDD, "0.00") & "m2。", False)
        ' Clearing MyTxt only drops this method's local reference; the control it pointed to is
        ' left as it was.
        MyTxt = Nothing

    End Sub
End Class
