' Writes the calculation report for single pulleys and pulley blocks. Inputs are read from Data by
' key, then a title and citation are written, followed by two sections that each appear only when
' their flag is non-zero. The first section gives a single pulley's safe lifting force from its
' diameter. The second gives the pull on the lead line, and its formula depends on whether the
' rope leaves from the moving block.
Imports System.Math


Partial Public Class clsSuspendLoadOutPut
    Inherits ClsBK

    ''滑车和滑车组计算书
    Private Sub WriteSlipVehicleBook()
        Dim D As Double = c2dbl(Data.getdata(Data.FindValue("滑车滑轮直径", "")))
        Dim S, f0, Q, Fc As Double
        Dim n, k As Long
        Dim IsActor As Boolean
        f0 = c2dbl(Data.getdata(Data.FindValue("滑车单个滑车的转动阻力系数", "")))
        Q = c2dbl(Data.getdata(Data.FindValue("滑车吊装荷载", "")))
        ' n and k are Long, so the converted inputs are rounded to whole counts before they are
        ' used as exponents.
        n = c2dbl(Data.getdata(Data.FindValue("滑车滑车组的工作绳数", "")))
        k = c2dbl(Data.getdata(Data.FindValue("滑车导向滑车个数", "")))
        ' The stored value is implicitly converted to Boolean, and it selects both the formula
        ' image and the formula used for S.
        IsActor = Data.getdata(Data.FindValue("绕出绳是否从动滑车绕出", ""))

        WriteTitle("滑车和滑车组计算书", False)
        '正文
        WriteSpaceEx(8, False)
        InsertLineStringEx("依据<<建筑施工计算手册>>（第四版）（14.1.3 滑车和滑车组计算)。", False)
        '滑车 
        If (CDbl(Data.getdata(Data.FindValue("滑车计算", ""))) <> 0) Then
            WriteSpaceEx(4, False)
            WriteT2("滑车计算:", True)
            WriteSpaceEx(8, False)
            InsertLineStringEx("对起重力不明滑车的安全起重力,可按以下经验公式计算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.2.0.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("其中:  F──滑车安全起重力(N)；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("D──滑轮直直径(mm)，取 D=" & D & "mm。", False)
            WriteSpaceEx(8, False)
            ' For example, D=200 gives Fc=20000 N, which is printed as ≈20 kN because the "0"
            ' format rounds to whole kilonewtons.
            Fc = (D ^ 2) / 2
            ' The printed formula is assembled in pieces, with the exponent written as a
            ' superscript through WriteUpNote.
            InsertStringEx("经计算得  F=" & D, True)
            WriteUpNote("2", True)
            InsertLineStringEx("/2=" & Fc & "N≈" & Format(Fc / 1000, "0") & "kN。", True)
        End If

        '滑车组绕出绳头的拉力计算
        If (CDbl(Data.getdata(Data.FindValue("滑车组绕出绳头的拉力计算", ""))) <> 0) Then
            WriteSpaceEx(4, False)
            WriteT2("滑车组绕出绳头的拉力计算:", True)
            WriteSpaceEx(8, False)
            If Not IsActor Then
                InsertLineStringEx("绕出绳不从动滑车绕出，其滑车组绕出绳头的拉力可按下式计算:", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.2.1.bmp", 100, 100, True, False)
            Else
                InsertLineStringEx("绕出绳从动滑车绕出，其滑车组绕出绳头的拉力可按下式计算:", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.2.2.bmp", 100, 100, True, False)
            End If
            WriteSpaceEx(8, False)
            InsertLineStringEx("其中: S──滑车组绕出绳头(跑头)的拉力；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("f──单个滑车的转动阻力系数，取 f=" & f0 & "；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("Q──构件重力(即吊装荷载),取 Q=" & Q & "kN；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("n──滑车组的工作绳数,取 n=" & n & "；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("k──导向滑车个数,取 k=" & k & "。", False)
            WriteSpaceEx(8, False)
            If Not IsActor Then
                ' For example, f0=1.04, n=4, k=0, Q=100 gives 1.16986×0.04×100/0.16986 ≈ 27.55 kN.
                ' An f0 of 1 makes the divisor zero.
                S = (f0 ^ n) * (f0 - 1) * (f0 ^ k) * Q / (f0 ^ n - 1)
                InsertStringEx("经计算得  S=" & f0, True)
                WriteUpNote("" & n, True)
                InsertStringEx("×(" & f0 & "-1)×" & f0, True)
                WriteUpNote("" & k, True)
                InsertStringEx("×" & Q & "/(" & f0, True)
                WriteUpNote("" & n, True)
                InsertLineStringEx("-1)=" & Format(S, "0.00") & "kN。", True)
            Else
                ' With the rope leaving from the moving block, the leading exponent drops to n-1,
                ' so the same inputs give about 26.49 kN.
                S = (f0 ^ (n - 1)) * (f0 - 1) * (f0 ^ k) * Q / (f0 ^ n - 1)
                InsertStringEx("经计算得  S=" & f0, True)
                ' The superscript shows "(n-1)" literally to match the formula used above.
                WriteUpNote("(" & n & "-1)", True)
                InsertStringEx("×(" & f0 & "-1)×" & f0, True)
                WriteUpNote("" & k, True)
                InsertStringEx("×" & Q & "/(" & f0, True)
                WriteUpNote("" & n, True)
                InsertLineStringEx("-1)=" & Format(S, "0.00") & "kN。", True)
            End If
        End If
    End Sub


End Class
