' Produces a tunnel power-supply calculation report: it reads named inputs through FindValue and
' getdata, computes total site load, transformer capacity and conductor cross-section, then writes
' headings, formula bitmaps, parameter lists and substituted formulas into
' frmTestMyControl.MyRechTxt1. WriteSuiDaoElectro is the entry point; it makes the program
' directory path end in a backslash, writes the title block, and calls WriteSuiDaoElectro_1, which
' uses that path to find files under "bmp\". SetDefault follows each WriteT1 or WriteT2 heading so
' that body text returns to default formatting. WriteSuiDaoLight_1 writes two lighting-layout
' figures from the same bitmap folder.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports TxCommonDotNet
Imports TXTextControl
Imports System.Diagnostics.Eventing
Imports System.Runtime
Imports System.Data.SqlClient
Imports UniteText
Imports SGJSnet.CQndSjk
Imports SGJSnet.SGFanAnJS

Partial Public Class SuiDaoElectroLight
    Inherits ClsBK

    '隧道照明计算 
    Private PowerBmp As New InsertBmp
    Private ComMB_Fun As New AppSlabJH

    ''' <summary>
    ''' strPath is passed ByRef and overwritten with the application directory, so the caller gets
    ''' back the normalized path. Any path it passed in is discarded.
    ''' </summary>
    Public Sub WriteSuiDaoElectro(ByRef strPath As String, ByRef strWork As String)
        strPath = My.Application.Info.DirectoryPath

        ' The trailing-backslash check lets later code append "bmp\..." directly. For example,
        ' "C:\App" becomes "C:\App\", and "C:\App\" stays unchanged.
        If Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath += "\"
        End If

        WriteTitle("隧道工程供电及照明设计计算书")
        InsertLineStringEx("")
        WriteSpace(4)
        InsertStringEx("依据路桥施工计算手册(周水兴、何兆益、邹毅松等编著)")
        InsertLineStringEx("")
        InsertLineStringEx("")

        WriteT1("隧道工程供电计算")
        SetDefault()
        Dim nFileNum As Integer

        ' nFileNum is never assigned here, so it is passed as 0. strWork is passed through without
        ' change.
        WriteSuiDaoElectro_1(nFileNum, strWork, strPath)
        InsertLineStringEx("")


    End Sub
    ''' <summary>
    ''' Every input is read by name, and the three results are computed before any text is written.
    ''' The text then shows each input and the substituted formulas, so the formatted numbers must
    ''' come from the same variables used in the calculation.
    ''' </summary>
    Private Sub WriteSuiDaoElectro_1(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim P1, P2, P3, K1, K2, K3, K4, S, U, L, I1 As Single
        Dim J As Short
        Dim nType As Short


        P1 = mdlPublic.c2dbl(getdata(FindValue("动力设备额定总功率", "")))
        P2 = mdlPublic.c2dbl(getdata(FindValue("照明用电量总和", "")))
        K1 = mdlPublic.c2dbl(getdata(FindValue("动力设备同时使用系数", "")))
        K2 = mdlPublic.c2dbl(getdata(FindValue("动力负荷系数", "")))
        K3 = mdlPublic.c2dbl(getdata(FindValue("备用系数", "")))
        K4 = mdlPublic.c2dbl(getdata(FindValue("平均功率因素", "")))

        P3 = mdlPublic.c2dbl(getdata(FindValue("照明设备同时使用系数", "")))

        S = mdlPublic.c2dbl(getdata(FindValue("配属机械最大一台的容量与总用电量的比值", "")))

        Dim RealS1, RealP1, PSum As Single, p As Object, I0 As Single

        ' nType is a Short. A value of 0 selects the single-phase constant 54, and any other value
        ' selects 934. The transformer section also draws a figure only when the value is 0 or 1.
        nType = mdlPublic.c2dbl(getdata(FindValue("电路选择", "")))
        U = mdlPublic.c2dbl(getdata(FindValue("电路的电压降", "")))
        L = mdlPublic.c2dbl(getdata(FindValue("送电距离", "")))
        I1 = mdlPublic.c2dbl(getdata(FindValue("线路通过电流的强度", "")))

        ' Assigning the Double to a Short rounds it, so a density such as 0.4 becomes 0 and takes
        ' the default branch. A density such as 1.2 becomes 1, and the full value is then read
        ' again as a Single.
        J = mdlPublic.c2dbl(getdata(FindValue("经济电流密度", "")))

        ' The average power value of 0.85 is fixed and not read from input. It is a divisor in
        ' RealS1 and is printed in the text.
        p = 0.85

        ' When J is 0, I0 defaults to 1.4. Otherwise J is forced to 1, so J can only be 0 or 1
        ' when it later chooses the single-phase or three-phase figure.
        If J = 0 Then
            I0 = 1.4
        Else
            I0 = mdlPublic.c2dbl(getdata(FindValue("经济电流密度", "")))
            J = 1
        End If

        ' For example, with P1=100, K1=0.6, p=0.85 and K4=0.75, RealS1 = 60/0.85/0.75 ≈ 94.12.
        ' With P2=10 and P3=0.8, RealP1 = 8. With K2=0.7 and K3=1.1, PSum = 1.1×(65.88+8) ≈ 81.27.
        RealS1 = ((P1 * K1) / p) / K4
        RealP1 = P2 * P3
        PSum = K3 * ((RealS1 * K2 + RealP1))


        '配电变压器的容量
        '施工现场采用自然冷却风扇冷却的变压器,可按下式计算: 
        Dim Sb, Sb1 As Single
        Dim Iline As Single

        Sb = RealS1 * K2

        ' At or below a ratio of 0.2, the capacity is RealS1 itself, for example 94.12. With S=0.3
        ' it becomes 5×94.12×0.3 ≈ 141.18.
        If S <= 0.2 Then
            Sb1 = RealS1
        Else
            Sb1 = 5 * RealS1 * S
        End If

        ' For example, with L=500, I1=20, I0=1.4 and U=10, the single-phase result is 540000/14000
        ' ≈ 38.57 mm². The other constant gives 9340000/14000 ≈ 667.14.
        If nType = 0 Then
            Iline = (54 * L * I1) / (1000 * I0 * U)
        Else
            Iline = (934 * L * I1) / (1000 * I0 * U)
        End If

        With frmTestMyControl.MyRechTxt1
            WriteSpace(6)
            WriteT2("施工总用电量可以用下式估算：")
            .InsertLineString("")
            SetDefault()
            .InsertLineString("")
            WriteSpace(12)
            ' All bitmaps are loaded from the "bmp" subfolder of strPath, so strPath must end in a
            ' backslash.
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SuiDao_Electro_01.bmp", 100, 100)
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("其中 S")
            WriteDownNote("总")
            .InsertString("—— 施工总用电量(kW)；")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("　　 K —— 备用系数，这里取" & Format(K3, "###0.00") & "；")
            .InsertLineString("")


            WriteSpace(12)
            .InsertString("　　Σp")
            WriteDownNote("1")
            .InsertString("—— 整个工地动力设备的额定输出功率的总和，这里取" & Format(P1, "###0.00") & "kW；")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("　　Σp")
            WriteDownNote("2")
            .InsertString("—— 整个工地照明用电量总和，这里取" & Format(P2, "###0.00") & "kW；")
            .InsertLineString("")

            WriteSpace(17)
            ' The number passed to InsertLaDing chooses which symbol image is inserted in front of
            ' the description text.
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath + "/", 8)
            WriteSpace(1)
            .InsertString("—— 动力设备的平均功率，这里取" & Format(p, "###0.00") & "；")
            .InsertLineString("")

            WriteSpace(15)
            .InsertString("cos")
            PowerBmp.InsertLaDing(My.Application.Info.DirectoryPath + "/", 5)
            WriteSpace(1)
            .InsertString("—— 平均功率因素，这里取" & Format(K4, "###0.00") & "；")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("　　 k")
            WriteDownNote("1")
            .InsertString("—— 动力设备同时使用系数，这里取" & Format(K1, "###0.00") & "；")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("　　 k")
            WriteDownNote("2")
            .InsertString("—— 动力负荷系数，这里取" & Format(K2, "###0.00") & "；")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("　　 k")
            WriteDownNote("3")
            .InsertString("—— 照明设备同时使用系数，这里取" & Format(P3, "###0.00") & "；")
            .InsertLineString("")

            .InsertLineString("")
            WriteSpace(8)
            .InsertString("施工总用电量为:", True)
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("S", True)
            WriteDownNote("总", True)
            .InsertString(" ＝ " & Format(K3, "###0.00") & " × (", False)
            .InsertString(Format(P1, "###0.00") & "×" & Format(K1, "###0.00") & "×" & Format(K2, "###0.00"), False)
            .InsertString("/" & Format(p, "###0.00") & "/" & Format(K4, "###0.00"), False)
            .InsertString(" ＋ " & Format(P2, "###0.00") & "×" & Format(P3, "###0.00") & ")", False)
            ' The substituted expression is built from the same inputs used for PSum, so the
            ' printed total matches the formula shown before it.
            .InsertLineString(" ＝ " & Format(PSum, "###0.00") & "kW.", True)


            WriteSpace(6)
            WriteT2("变压器最大容量按下式计算：")
            .InsertLineString("")
            SetDefault()

            ' The extra explanation of S appears only for nType 1, but the 5×S factor in the
            ' result depends on S alone.
            If nType = 0 Then
                WriteSpace(12)
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SuiDao_Electro_04.bmp", 100, 100)
                .InsertLineString("")

            ElseIf nType = 1 Then
                WriteSpace(12)
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SuiDao_Electro_05.bmp", 100, 100)
                .InsertLineString("")

                WriteSpace(8)
                .InsertString("其中     ")
                PowerBmp.InsertLaDing(strPath, 15)
                .InsertString(" —— 配属机械中最大一台的容量与总用电量的比值，这里取" & Format(S, "###0.00") & "；")
                .InsertLineString("")
            End If

            .InsertLineString("")
            WriteSpace(8)
            .InsertString("变压器最大容量为:", True)
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("S", True)
            WriteDownNote("e", True)
            .InsertString(" ＝ ")


            ' The 5×S factor is shown whenever it enters the result.
            If S > 0.2 Then
                .InsertString("(5×" & Format(S, "###0.00") & ")")
            End If


            .InsertString(Format(P1, "###0.00") & "×" & Format(K1, "###0.00") & "/" & Format(p, "###0.00"), False)
            .InsertString("/" & Format(K4, "###0.00"), False)
            ' The result printed here is Sb1, not Sb.
            .InsertLineString(" ＝ " & Format(Sb1, "###0.00"), True)

            WriteSpace(8)
            .InsertString("根据以上计算，可以查得配电变压器型号。")
            .InsertLineString("")


            .InsertLineString("")
            WriteSpace(6)
            WriteT2("导线选择计算公式为：")
            .InsertLineString("")
            SetDefault()

            ' The figure and the ΔU label follow J, while the constant shown later follows nType.
            ' The two are chosen independently.
            If J = 0 Then
                WriteSpace(12)
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SuiDao_Electro_06.bmp", 100, 100)
                .InsertLineString("")

                WriteSpace(8)
                .InsertString("其中    ΔU")
                WriteDownNote("1")
                .InsertString(" —— 按单相电路计算的电压降，这里取" & Format(U, "###0.00") & "V；")
                .InsertLineString("")

            ElseIf J = 1 Then
                WriteSpace(12)
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SuiDao_Electro_07.bmp", 100, 100)
                .InsertLineString("")

                WriteSpace(8)
                .InsertString("其中    ΔU")
                WriteDownNote("3")
                .InsertString(" —— 按三相电路计算的电压降，这里取" & Format(U, "###0.00") & "V；")
                .InsertLineString("")
            End If

            WriteSpace(12)
            .InsertString("　　 l —— 送电距离，这里取" & Format(L, "###0.00") & "m；")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("　　 I —— 线路通过电流的强度，这里取" & Format(I1, "###0.00") & "A；")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("　　 I")
            WriteDownNote("i")
            ' I0 is either the default 1.4 or the entered density, whichever the earlier branch
            ' selected.
            .InsertString("—— 经济电流密度，这里取" & Format(I0, "###0.00") & "A/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            WriteSpace(12)
            .InsertString("　　 S —— 导线截面积，这里取" & Format(Iline, "###0.00") & "mm")
            WriteUpNote("2")
            .InsertString(".")
            .InsertLineString("")

            .InsertLineString("")
            WriteSpace(8)
            .InsertString("导线截面面积为:", True)
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("S", True)

            ' This must use the same nType test as the Iline calculation, so the printed constant
            ' matches the one actually used.
            If nType = 0 Then
                .InsertString(" ＝ 54×")
            Else
                .InsertString(" ＝ 934×")
            End If


            .InsertString(Format(L, "###0.00") & "×" & Format(I1, "###0.00") & "/(1000×" & Format(I0, "###0.00"))
            .InsertString("×" & Format(U, "###0.00") & ")")
            .InsertLineString(" ＝ " & Format(Iline, "###0.00"), True)
            WriteSpace(8)
            .InsertString("根据计算出的导线截面，选择各种不同规格的导线。")
            .InsertLineString("")


        End With
    End Sub


    ''' <summary>
    ''' Writes two headings, each followed by a bitmap from strPath's "bmp" folder. It reads no
    ''' inputs, and strPath is expected to end in a backslash, as WriteSuiDaoElectro ensures.
    ''' </summary>
    Private Sub WriteSuiDaoLight_1(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)

        With frmTestMyControl.MyRechTxt1
            WriteSpace(6)
            WriteT2("普通光源施工照明布置：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(8)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SuiDao_Electro_06.bmp", 100, 100)
            .InsertLineString("")

            WriteSpace(6)
            WriteT2("新光源洞内外照明布置：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(8)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SuiDao_Electro_07.bmp", 100, 100)
            .InsertLineString("")
        End With

    End Sub

End Class
