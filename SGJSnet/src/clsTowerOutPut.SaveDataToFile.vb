' Writes tower-crane attachment inputs to CAL_TCling.DAT in the CFG folder, runs JS.exe with
' argument 07 and waits for it, then reads per-node results back from CAL_XXX1.DAT. Two parallel
' pipelines exist: one reads keys prefixed 四附着 (SaveShiClingDataToFile/getShiClingNw), the other
' unprefixed keys (SaveDataToFile/getNw). The save step must succeed before JS.exe is launched,
' and the input file is deleted after the run. The file also computes a combined slenderness for a
' lattice column, writes a butt-weld strength section into the report (clearing gblnOpt on
' failure), and fills the parameter table for a cross-beam foundation.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.IO
Imports System.Drawing

Imports Xceed.Words.NET
Imports Xceed.Document.NET


#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Partial Public Class clsTowerOutPut
    Inherits ClsBK

#Region "十字梁式承台"

    Private Function SaveShiClingDataToFile() As Boolean
        On Error GoTo mError
        Dim strPath As String
        Dim i As Integer
        Dim VW1, nn As Integer
        Dim VWC, qsk As Double
        Dim hi As String

        strPath = getCFGPath()

        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        ' The result is set to True before any file work so that only the mError path can turn it
        ' into False.
        SaveShiClingDataToFile = True

        VW1 = FreeFile
        FileOpen(VW1, strPath & "CAL_TCling.DAT", OpenMode.Output)

        qsk = c2dbl(getdata(FindValue("四附着风荷载设计值qsk", "")))
        VWC = c2dbl(getdata(FindValue("四附着附着塔吊边长C", "")))
        ' nn drives the height loop; a non-numeric value gives 0 through Val, so no height lines
        ' are written.
        nn = Val(getdata(FindValue("四附着附着节点数", "")))
        hi = getdata(FindValue("四附着各层附着高度hi", ""))
        PrintLine(VW1, formatStr(nn, 15, "#", True))
        For i = 1 To nn
            PrintLine(VW1, formatStr(Val(GetSubStr(hi, i, ",")) * 1000, 15, "#", True))
        Next
        ' CDbl raises on non-numeric text and sends control to mError, whereas the unprefixed
        ' variant uses Val and writes 0 instead.
        PrintLine(VW1, formatStr(CDbl(getdata(FindValue("四附着塔吊高度", ""))) * 1000, 15, "#", True))
        PrintLine(VW1, formatStr(qsk, 15, "#", True))
        PrintLine(VW1, formatStr(c2dbl(getdata(FindValue("四附着附着塔吊最大起重力矩Mk", ""))), 15, "#", True))

        FileClose(VW1)
        Exit Function
mError:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        ' Closes the output file on the error path too, so the file number is released.
        FileClose(VW1)
        Return False
    End Function

    ''' <summary>
    ''' Fills fRR(0..KK) from the first KK+1 lines of CAL_XXX1.DAT and returns the largest of
    ''' fRR(1..KK); fRR must hold at least KK+1 elements. Returns 0 without running JS.exe when
    ''' saving fails.
    ''' </summary>
    Private Function getShiClingNw(ByVal KK As Integer, ByRef fRR As Double()) As Double
        Dim maxV, aa As Double
        Dim i, nB As Integer
        Dim sTempA As String

        maxV = 0

        If Not SaveShiClingDataToFile() Then Exit Function

        Dim spath As String
        spath = "\JS.exe 07"

        spath = app.path() & spath
        ' With Wait set to True, Shell blocks until JS.exe exits, so the result file is complete
        ' before it is read.
        Shell(spath, AppWinStyle.MinimizedFocus, True)

        System.Threading.Thread.Sleep(500)

        ' The input file is removed only if present, so a missing file does not raise here.
        If Dir(getCFGPath() & "CAL_TCling.DAT", vbNormal) <> "" Then
            Kill(getCFGPath() & "CAL_TCling.DAT")
        End If

        sTempA = getCFGPath()
        If sTempA = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If
        nB = FreeFile

        FileOpen(nB, sTempA + "CAL_XXX1.DAT", OpenMode.Input)

        For i = 0 To KK
            aa = Val(LineInput(nB))
            fRR(i) = aa
            If i > 0 And maxV < fRR(i) Then
                maxV = fRR(i)
            End If
        Next
        FileClose(nB)

        getShiClingNw = maxV
    End Function


    ''' <summary>
    ''' Same file layout as SaveShiClingDataToFile but fed from the unprefixed keys; getNw depends
    ''' on it.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo mError
        Dim strPath As String
        Dim i As Integer
        Dim VW1, nn As Integer
        Dim VWC, qsk As Double
        Dim hi As String

        strPath = getCFGPath()

        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        SaveDataToFile = True

        VW1 = FreeFile
        FileOpen(VW1, strPath & "CAL_TCling.DAT", OpenMode.Output)

        qsk = c2dbl(getdata(FindValue("风荷载设计值qsk", "")))
        VWC = c2dbl(getdata(FindValue("附着塔吊边长C", "")))
        nn = Val(getdata(FindValue("附着节点数", "")))
        hi = getdata(FindValue("各层附着高度hi", ""))
        PrintLine(VW1, formatStr(nn, 15, "#", True))
        For i = 1 To nn
            PrintLine(VW1, formatStr(Val(GetSubStr(hi, i, ",")) * 1000, 15, "#", True))
        Next
        ' Val yields 0 for non-numeric tower height instead of raising.
        PrintLine(VW1, formatStr(Val(getdata(FindValue("塔吊高度", ""))) * 1000, 15, "#", True))
        PrintLine(VW1, formatStr(qsk, 15, "#", True))
        PrintLine(VW1, formatStr(c2dbl(getdata(FindValue("附着塔吊最大起重力矩Mk", ""))), 15, "#", True))

        FileClose(VW1)
        Exit Function
mError:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        FileClose(VW1)
        Return False
    End Function

    ''' <summary>
    ''' Reads only the first line of CAL_XXX1.DAT. Val stops at the first non-numeric character, and
    ''' the function returns 0 when the CFG path is empty.
    ''' </summary>
    Private Function getDataFromFile() As Double
        Dim strPath As String
        Dim VW1 As Integer
        Dim aa As String

        strPath = getCFGPath()

        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If

        VW1 = FreeFile
        FileOpen(VW1, strPath & "CAL_XXX1.DAT", OpenMode.Input)
        aa = LineInput(VW1)
        FileClose(VW1)

        getDataFromFile = c2dbl(Val(aa))
    End Function

    ''' <summary>
    ''' Has no As clause, so it returns Object. Hg arrives in mm; the result is Max(Ng, MX). Types
    ''' 0, 2 and 4 are four-limb and set both values; types 1, 3 and 5 are two-limb, leave MX at 0,
    ''' and return Ng. Any other type returns 0.
    ''' </summary>
    Private Function GetGeGouλ(ByVal Hg As Double)
        Dim ltype As Long
        Dim StModel As String
        Dim StModelD As String
        Dim Ds, Ag As Double
        Dim XC, YC As Double
        Dim Ig, Ix0, Iy0, Fg, Ng, MX, MY, Wxg, Wyg, Ixg As Double
        Dim CrA, CrB As Double

        ltype = getdata(FindValue("格构柱的主肢类型", ""))
        StModel = getdata(FindValue("格构柱的主肢截面", ""))
        StModelD = getdata(FindValue("格构柱的缀条截面", ""))
        ' Hg is converted from mm to m here; the later Hg*100 terms therefore work in cm.
        Hg = Hg / 1000
        CrA = c2dbl(getdata(FindValue("格构柱截面尺寸a", "")))
        CrB = c2dbl(getdata(FindValue("格构柱截面尺寸b", "")))
        XC = c2dbl(getdata(FindValue("格构柱的缀板宽", "")))
        YC = c2dbl(getdata(FindValue("格构柱的缀板高", "")))

        ' CrA and CrB enter as value*100/2 alongside Iy0, so Iy0 and Ag must use that same
        ' scaled unit.
        Ag = GetModelSteelA(StModel) / 100
        If ltype = 4 Or ltype = 5 Then
            ' For round-bar types, StModelD holds "Ф" plus a diameter in mm; π·d²/400 gives cm²,
            ' e.g. d=10 gives about 0.785.
            Ds = PI * CDbl(Replace(StModelD, "Ф", "")) * CDbl(Replace(StModelD, "Ф", "")) / 400
        Else
            Ds = GetModelSteelA(StModelD) / 100
        End If

        Ix0 = GetModelSteelGuanXinJu(StModel) / 10000
        ' Two-limb types 1, 3 and 5 take the Y-axis inertia for the limb instead.
        If ltype = 1 Or ltype = 3 Or ltype = 5 Then Ix0 = GetModelSteelGuanXinJuY(StModel) / 10000

        Iy0 = GetModelSteelZhongXin(StModel) / 10

        ' Parallel-axis sum over 4 limbs, then slenderness = length / sqrt(Ig/(4*Ag)). Example:
        ' Ix0=100, Ag=20, CrB=0.4, Iy0=3 gives Ig=4*(100+20*17²)=23520 and i=17.15. With Hg=6000
        ' mm, Wxg=600/17.15≈35.0. The lacing term is then added in quadrature.
        If ltype = 0 Then  '角钢四肢
            MY = Ix0
            Ig = 4 * (Ix0 + Ag * (CrB * 100 / 2 - Iy0) ^ 2)
            Ixg = 4 * (MY + Ag * (CrA * 100 / 2 - Iy0) ^ 2)
            Wxg = Hg * 100 / ((Ig / (4 * Ag)) ^ 0.5)
            Wyg = Hg * 100 / ((Ixg / (4 * Ag)) ^ 0.5)
            Ng = (Wxg ^ 2 + 16 * 10 * Ag / (2 * Ds)) ^ 0.5
            MX = (Wyg ^ 2 + 16 * 10 * Ag / (2 * Ds)) ^ 0.5

        ElseIf ltype = 1 Then '角钢两肢
            Ig = 2 * (Ix0 + Ag * (CrB * 100 / 2 - Iy0) ^ 2)
            Wxg = Hg * 100 / ((Ig / (2 * Ag)) ^ 0.5)
            Ng = (Wxg ^ 2 + 9 * 6 * Ag / (2 * Ds)) ^ 0.5
        ElseIf ltype = 2 Then '方钢四肢
            MY = Ix0
            Ig = 4 * (Ix0 + Ag * (CrB * 100 / 2 - Iy0) ^ 2)
            Ixg = 4 * (MY + Ag * (CrA * 100 / 2 - Iy0) ^ 2)
            Wxg = Hg * 100 / ((Ig / (4 * Ag)) ^ 0.5)
            Wyg = Hg * 100 / ((Ixg / (4 * Ag)) ^ 0.5)

            ' Batten-plate types replace the lacing-area term with a separate slenderness Fg from
            ' plate width XC, height YC and CrA, then combine it in quadrature.
            Fg = Hg / (((XC ^ 2 + YC ^ 2) / 48 + 5 * CrA ^ 2 / 8) ^ 0.5)
            Ng = (Wxg ^ 2 + Fg ^ 2) ^ 0.5
            MX = (Wyg ^ 2 + Fg ^ 2) ^ 0.5

        ElseIf ltype = 3 Then '方钢两肢
            Ig = 2 * (Ix0 + Ag * (CrB * 100 / 2 - Iy0) ^ 2)
            Wxg = Hg * 100 / ((Ig / (2 * Ag)) ^ 0.5)
            Fg = Hg / (((YC ^ 2) / 12 + CrB ^ 2 / 4) ^ 0.5)
            Ng = (Wxg ^ 2 + Fg ^ 2) ^ 0.5
        ElseIf ltype = 4 Then '圆钢 
            MY = Ix0
            Ig = 4 * (Ix0 + Ag * (CrB * 100 / 2 - Iy0) ^ 2)
            Ixg = 4 * (MY + Ag * (CrA * 100 / 2 - Iy0) ^ 2)
            Wxg = Hg * 100 / ((Ig / (4 * Ag)) ^ 0.5)
            Wyg = Hg * 100 / ((Ixg / (4 * Ag)) ^ 0.5)
            Ng = (Wxg ^ 2 + 16 * 10 * Ag / (2 * Ds)) ^ 0.5
            MX = (Wyg ^ 2 + 16 * 10 * Ag / (2 * Ds)) ^ 0.5

        ElseIf ltype = 5 Then '圆钢
            Ig = 2 * (Ix0 + Ag * (CrB * 100 / 2 - Iy0) ^ 2)
            Wxg = Hg * 100 / ((Ig / (2 * Ag)) ^ 0.5)
            Ng = (Wxg ^ 2 + 6 * 9 * Ag / (2 * Ds)) ^ 0.5
        End If

        GetGeGouλ = Max(Ng, MX)
    End Function

    ''' <summary>
    ''' Same flow as getShiClingNw, but the result file is closed in a Finally block, so it is
    ''' released even if a line fails to read.
    ''' </summary>
    Private Function getNw(ByVal KK As Integer, ByRef fRR As Double()) As Double
        Dim maxV, aa As Double
        Dim i, nB As Integer
        Dim sTempA As String

        maxV = 0

        If Not SaveDataToFile() Then Exit Function

        Dim spath As String
        spath = "\JS.exe 07"

        spath = app.path() & spath
        ' Shell waits for JS.exe to exit before the input file is deleted and the result file is
        ' read.
        Shell(spath, AppWinStyle.MinimizedFocus, True)

        System.Threading.Thread.Sleep(500)

        ' Kill raises if JS.exe did not leave the input file in place; no handler exists here, so
        ' the error reaches the caller.
        Kill(getCFGPath() & "CAL_TCling.DAT")

        sTempA = getCFGPath()
        If sTempA = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If
        nB = FreeFile

        FileOpen(nB, sTempA + "CAL_XXX1.DAT", OpenMode.Input)

        Try
            For i = 0 To KK
                aa = Val(LineInput(nB))
                fRR(i) = aa
                If i > 0 And maxV < fRR(i) Then
                    maxV = fRR(i)
                End If
            Next
        Finally
            FileClose(nB)
        End Try

        getNw = maxV
    End Function

    ''' <summary>
    ''' Appends a numbered weld-strength section. lngT=0 uses the unprefixed keys and 强度验算参数; any
    ''' other value uses the 四附着 keys and 参数11. lngNo is passed ByRef so the caller's section
    ''' counter advances. Stress is Nw/(Lw·Fg·lng), with perimeter Lw, thickness Fg and limb count
    ''' lng.
    ''' </summary>
    Private Sub WriteClingHanFeng(ByRef lngNo As Integer, Optional ByVal lngT As Long = 0)
        Dim bFLB, ta As Double
        Dim aG(20) As Double
        Dim Nw, ft, Lw, Fg As Double
        Dim lngFJType, lng As Long
        Dim lngCount As Long
        Dim NN As Long
        Dim MM As Double
        Dim nw1 As Double
        Dim STR_T As String
        Dim StrGX As String
        STR_T = ""
        lngCount = 0
        If lngT = 0 Then
            lngFJType = getdata(FindValue("附着截面特征", ""))
            NN = getdata(FindValue("附着工字钢型号NO", ""))
            bFLB = c2dbl(getdata(FindValue("附着钢管外径", "")))
            ta = c2dbl(getdata(FindValue("附着钢管壁厚", "")))
        Else
            lngFJType = c2dbl(getdata(FindValue("四附着附着截面特征", "")))
            NN = getdata(FindValue("四附着附着工字钢型号NO", ""))
            bFLB = c2dbl(getdata(FindValue("四附附着钢管外径", "")))
            ta = c2dbl(getdata(FindValue("四附附着钢管壁厚", "")))
        End If

        ' Section type 0 writes nothing and leaves lngNo unchanged.
        If lngFJType = 0 Then  ' 首先判断是否有附着件，
            Exit Sub
        End If
        lng = 1
        ' A lattice column is mapped by its main-limb type: 0, 2 and 4 are treated as I-section
        ' with 4 limbs, and the rest as channel with 2 limbs. lngCount=1 switches the force
        ' wording to per-limb.
        If lngFJType = 4 Then  '格构柱
            lngFJType = c2dbl(getdata(FindValue("格构柱的主肢类型", "")))
            NN = getdata(FindValue("格构柱的主肢截面NO", ""))

            If lngFJType = 0 Or lngFJType = 2 Or lngFJType = 4 Then
                lngFJType = 3
                lng = 4
            Else
                lngFJType = 2
                lng = 2
            End If
            lngCount = 1
        End If
        If lngFJType = 1 Then  '角钢
            Call GetGangParam(1, NN, STR_T, aG)
            MM = aG(1) / 2 - aG(4) - aG(5)
            ' Perimeter built from GetGangParam values; 1.5708 is π/2, so each term is a
            ' quarter-circle arc length.
            Lw = aG(0) * 2 + aG(1) * 2 + 1.5708 * aG(4) * 4 + 1.5708 * aG(5) * 4 + 4 * Sqrt(MM * MM + MM * MM / 36) - (MM / 6 + aG(4) + aG(5)) * 4
            Fg = aG(2)
        ElseIf lngFJType = 2 Then    '槽
            Call GetGangParam(2, NN, STR_T, aG)
            Lw = aG(0) * 2 + aG(1) * 4 - aG(2) * 2
            Fg = aG(2)
        ElseIf lngFJType = 3 Then '工字钢
            Call GetGangParam(3, NN, STR_T, aG)
            Lw = aG(0) * 4 - aG(1) * 2 + 1.5708 * aG(2) * 2
            Fg = aG(1)
        ElseIf lngFJType = 5 Then '圆钢
            ' A round tube uses π·D as the weld length and the wall thickness as the throat.
            Lw = 3.1416 * bFLB
            Fg = ta
        ElseIf lngFJType = 6 Then '方钢管
            Lw = 4 * bFLB
            Fg = ta
        End If

        If lngT = 0 Then
            StrGX = getdata(FindValue("强度验算参数", ""))
        Else
            StrGX = getdata(FindValue("参数11", ""))
        End If

        If lngT = 0 Then
            ' nw1 is field 1 (lngT=0) or field 10 of the parameter string, converted from kN to N.
            nw1 = Val(GetSubStr(StrGX, 1, ",")) * 1000

        Else
            nw1 = Val(GetSubStr(StrGX, 10, ",")) * 1000

        End If
        If lngT = 0 Then

            ' lngT=0 takes the plain maximum of fields 6–8. The other branch takes absolute values
            ' of fields 5–8, so negative entries count by magnitude.
            Nw = Max(CDbl(GetSubStr(StrGX, 6, ",")), CDbl(GetSubStr(StrGX, 7, ",")))
            Nw = Max(Nw, CDbl(GetSubStr(StrGX, 8, ","))) * 1000

        Else
            Nw = Max(CDbl(Abs(CDbl(GetSubStr(StrGX, 5, ",")))), CDbl(Abs(CDbl(GetSubStr(StrGX, 6, ",")))))
            Nw = Max(Nw, CDbl(Abs(CDbl(GetSubStr(StrGX, 7, ",")))))
            Nw = Max(Nw, CDbl(Abs(CDbl(GetSubStr(StrGX, 8, ","))))) * 1000

        End If

        Nw = Max(nw1, Nw)
        ' Example: Nw=120000 N, Lw=400 mm, Fg=10 mm and lng=1 give ft=30 N/mm². With lng=4 the
        ' same force is shared over four limbs.
        ft = Nw / (Lw * Fg * lng)
        InsertLineStringEx("", False)
        lngNo = lngNo + 1
        WriteT2(Change2Num(lngNo) + ". 焊缝强度计算", False)
        InsertLineStringEx("附着杆如果采用焊接方式加长，对接焊缝强度计算公式如下:", False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "Han_00.BMP", 100, 100, True, False)

        If lngCount = 0 Then
            ' N is printed in kN as Nw/(lng·1000), i.e. the per-limb share when lng>1.
            InsertStringEx("其中   N为附着杆的最大拉力或压力，N=" & Format(Nw / (lng * 1000), "###0.000") & "kN；", False)
        Else
            InsertStringEx("其中   N为附着杆单根主肢最大拉力或压力，N=" & Format(Nw / 1000, "0.000") & "/" & lng & "=" & Format(Nw / (lng * 1000), "###0.000") & "kN；", False)
        End If

        InsertLineStringEx("", False)
        WSpace(3, False)
        InsertStringEx("l", False)
        WriteDownNote("w", False)
        InsertLineStringEx("为附着杆的周长，取" & Format(Lw, "###0.00") & "mm；", False)
        WSpace(3, False)
        InsertLineStringEx("t为焊缝厚度，t=" & Format(Fg, "###0.00") & "mm；", False)
        WSpace(3, False)
        InsertStringEx("f", False)
        WriteDownNote("t", False)
        InsertStringEx("或f", False)
        WriteDownNote("c", False)
        InsertStringEx("为对接焊缝的抗拉或抗压强度，取 185 N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)
        InsertStringEx("经过焊缝强度    ", False)

        PowerBmp.InsertLaDing(app.path() & "/", 6, False)
        InsertStringEx(" = " + Format(Nw / lng, "###0.00"), False)
        InsertStringEx("/(" + Format(Lw, "###0.00"), False)

        InsertStringEx("×" + Format(Fg, "###0.00"), False)
        InsertStringEx(") = " & Format(ft, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)

        InsertLineStringEx("。", False)

        ' A stress of exactly 185 fails. Failure clears gblnOpt, and nothing here sets it back to
        ' True.
        If ft < 185 Then
            WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
        Else
            WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
    End Sub

    ''' <summary>
    ''' Fills table 11 (7 rows × 2 columns) by row and column. 计算方式 decides whether rows 1, 2 and
    ''' cell (4,1) show self-weight, load and moment values or working and non-working forces and
    ''' overturning moments.
    ''' </summary>
    Private Sub WriteParamInfo_Beam()
        setFont(False, Color.Black, -1, False, 0, 0, True, False)
        InsertTable(11, 7, 2, False) : Dim x As Object
        WriteCellS(11, 1, 1, "塔吊型号:" + getdata(FindValue("塔吊型号", "")), False)
        WriteCellS(11, 3, 1, "塔吊计算高度:H=" + getdata(FindValue("塔吊起重高度", "")) + "m", False)
        WriteCellS(11, 3, 2, "塔身宽度:B=" + getdata(FindValue("塔吊作用宽度", "")) + "m", False)

        WriteCellS(11, 4, 2, "梁混凝土等级:" + getdata(FindValue("十字梁混凝土标号", "")), False)
        WriteCellS(11, 5, 1, "钢筋级别:" + getdata(FindValue("十字梁天然地基基础钢筋级别s", "")), False)

        WriteCellS(11, 5, 2, "地基承载力特征值:" + getdata(FindValue("十字梁地基承载力设计值", "")) + "kPa", False)

        WriteCellS(11, 6, 1, "十字梁长度:L=" + getdata(FindValue("十字梁宽度", "")) + "m", False)
        WriteCellS(11, 6, 2, "承台厚度:h=" + getdata(FindValue("十字梁厚度", "")) + "m", False)

        WriteCellS(11, 7, 1, "基础埋深:D=" + getdata(FindValue("十字梁埋深", "")) + "m", False)

        WriteCellS(11, 7, 2, "交叉梁腋宽度:a=" + getdata(FindValue("十字梁腋宽度a", "")) + "m", False)

        ' Int on the looked-up text; 0 selects the self-weight/load layout and any other value the
        ' force/moment layout.
        x = Int(getdata(FindValue("计算方式", "")))
        If x = 0 Then
            WriteCellS(11, 1, 2, "塔机自重标准值:Fk1=" + getdata(FindValue("塔吊自重", "")) + "kN", False)

            WriteCellS(11, 2, 1, "起重荷载标准值:Fqk=" + getdata(FindValue("最大起重荷载", "")) + "kN", False)
            WriteCellS(11, 2, 2, "塔吊最大起重力矩:M=" + getdata(FindValue("最大起重力矩", "")) + "kN.m", False)
            WriteCellS(11, 4, 1, "非工作状态下塔身弯矩:M=" + getdata(FindValue("十字梁桩式基础承台塔身弯矩", "")) + "kN.m", False)
        Else

            WriteCellS(11, 1, 2, "塔机工作状态:Fv=" + getdata(FindValue("工作状态竖向力", "")) + "kN,Fh=" + getdata(FindValue("工作状态水平力", "")) + "kN", False)
            WriteCellS(11, 2, 1, "塔机非工作状态:Fv=" + getdata(FindValue("非工作状态竖向力", "")) + "kN,Fh=" + getdata(FindValue("非工作状态水平力", "")) + "kN", False)
            WriteCellS(11, 2, 2, "工作状态倾覆力矩:M=" + getdata(FindValue("工作状态倾覆力矩", "")) + "kN.m", False)
            WriteCellS(11, 4, 1, "非工作状态倾覆力矩:M=" + getdata(FindValue("非工作状态倾覆力矩", "")) + "kN.m", False)
        End If

    End Sub

#End Region

End Class
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
