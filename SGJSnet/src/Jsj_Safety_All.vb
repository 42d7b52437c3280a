Imports System.Data.SqlClient
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports TX_Word
Imports DevExpress.XtraTab
Imports TXTextControl
Imports DevExpress.XtraEditors.Controls
Imports UniteText
Imports ZalvaNo.Core.Workpackage
Imports ZalvaNo.Platform.Client.Framework
Partial Public Class Jsj_Safety_All
    Inherits ClsBK
    Private PowerBmp As New InsertBmp
    Private strBmpPath As String
    ''' <summary>
    ''' Field initializers run before this empty body, so PowerBmp is created for every instance and
    ''' strBmpPath starts as Nothing until WriteJiSuanShu assigns it.
    ''' </summary>
    Sub New()
    End Sub
    ''' <summary>
    ''' Dispatches on the form's name, compared in upper case, to the beam, slab or scaffold sheet.
    ''' A name not listed writes nothing. clsForm is late-bound, so each control read by the writers
    ''' must exist on the form under exactly the name used there.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String, ByVal clsForm As Object)
        ' The path is stored in a field, so it outlives this call, and each later call replaces
        ' it. The path is stored even when the form name matches no case below.
        strBmpPath = strPath
        ' gblnOpt is set before the dispatch. It is therefore True after any call, including one
        ' where the form name matches no list and no sheet is written.
        gblnOpt = True

        ' clsForm is typed Object, so Name is looked up at run time. This method has no error
        ' handler of its own, so a clsForm without a Name member raises here and the error goes to
        ' the caller.
        Select Case UCase(clsForm.Name)
            Case "FRMSUPPORTBEAM", "FRMSUPPORTBEAMGZ", "FRMWANKOUBEAM", "FRMWANKOUBEAMGZ", _
            "FRMPANKOUBEAM2018", "FRMPANKOUBEAMGZ2018", "FRMPANKOUBEAM2021", "FRMPANKOUBEAMGZ2021", _
            "FRMLUNKOUBEAMA", "FRMLUNKOUBEAMGZ", "FRMBJLUNKOUBEAMA", "FRMBJLUNKOUBEAMGZ"
                ' Twelve beam names are listed, and WriteFrmBeam has its own Select over the same
                ' twelve. A name added here but not there reaches the writer with no inputs read,
                ' so it prints code 0 and all values as zero.
                Call WriteFrmBeam(strWork, clsForm)
            Case "FRMSUPORTTEMPLATE", "FRMWANKOUZCJ", "FRMPANKOUZCJ", "FRMPANKOUZCJ2021", "FRMLUNKOUZCJA", "FRMBJLUNKOUZCJA"
                ' Six slab names are listed. FRMSUPORTTEMPLATE is spelled with one P both here and
                ' in WriteFrmSlab, and both spellings must stay identical for the template form to
                ' be matched.
                Call WriteFrmSlab(strWork, clsForm)
                '脚手架计算书
            Case "FRMKOUJIANJSJ", "FRMPANKOUJSJ", "FRMPANKOUJSJ2021", "FRMWANKOUJSJ", "FRMXUANTIAOJSJ", _
            "FRMPANKOUXT2021", "FRMGGXUANTIAOJSJ", "FRMBJLUNKOUJSJ", "FRMBJLUNKOUXT", "FRMBJLUNKOUMANGTANG"
                ' Ten scaffold names are listed, and WriteFrmJSJ matches the same ten. Four of
                ' them are treated there as cantilevered frames with 20 m limits; the other six
                ' use the 24 m and 50 m limits.
                Call WriteFrmJSJ(strWork, clsForm)
        End Select

    End Sub
    ''' <summary>
    ''' Reads beam formwork inputs, then classifies the work by frame height d1, span iKj and the
    ''' factored line load in kN/m. It writes the hazard section, then the safety-grade section.
    ''' </summary>
    Private Sub WriteFrmBeam(ByVal strWork As String, ByVal clsForm As Object)
        '梁计算书
        Dim iHeight, dBeamB, dBeamH, iShow, iKj As Double
        ' d1 is the frame height and iKj the span. d4 is the concrete-and-steel unit weight and d5
        ' the formwork self-weight. iShow is the construction live load, and dLoad0 and dLoad1
        ' hold the two combinations whose larger value is dLoadMax. The i prefix on iHeight, iShow
        ' and iKj is misleading: they are Double, so fractional inputs keep their decimals.
        Dim dLoad0, dLoad1, dLoadMax, dLoadK, d1, d2, d3, d4, d5, dDead, dLive, dExtraLoad As Double
        ' iLoadCode takes the values 0, 1, 2, 3, 4, 5, 6, 8, 20, 21 or 22. It selects both the
        ' load combination and the product standard cited at the top of the sheet.
        Dim iLoadCode As Integer
        ' KjCode holds the raw combo index. If the combo control is missing, the read fails under
        ' Resume Next and KjCode keeps 0, which then maps to code 0 or code 4/5, depending on the
        ' form family.
        Dim KjCode As Integer
        Dim blnXinZeng, blnDaYu15, blnDayu20 As Boolean
        Dim blnJG As Boolean
        blnXinZeng = False : blnDaYu15 = False : blnDayu20 = False
        ' On Error Resume Next turns every failing statement into a no-op. If a form lacks one of
        ' the controls read below, or a value cannot be converted, that assignment is skipped and
        ' the variable keeps its default of 0 or False. The sheet is then still written with that
        ' input taken as zero.
        On Error Resume Next
        ' A name outside these cases reads nothing. iLoadCode then stays 0, and the sheet prints
        ' the code 0 combination with every input as zero.
        Select Case UCase(clsForm.Name)
            ' Only these two support-beam forms read the live-load supplement dExtraLoad from a
            ' field and consult the mblnJG flag. All the other beam forms assign fixed or
            ' form-specific values instead.
            Case "FRMSUPPORTBEAM", "FRMSUPPORTBEAMGZ"
                ' Combo indexes 0 to 3 map to load codes 0 to 3, and index 4 maps to code 8. Any
                ' other index, including -1 when nothing is selected, falls back to code 0.
                KjCode = clsForm.ComboBoxEdit1.SelectedIndex
                If KjCode = 0 Then
                    iLoadCode = 0
                ElseIf KjCode = 1 Then
                    iLoadCode = 1
                ElseIf KjCode = 2 Then
                    iLoadCode = 2
                ElseIf KjCode = 3 Then
                    iLoadCode = 3
                ElseIf KjCode = 4 Then
                    iLoadCode = 8
                Else
                    iLoadCode = 0
                End If
                ' The height printed as H and tested against 5 m and 8 m is d1, read from
                ' TextEdit9, not this value.
                iHeight = Val(clsForm.TextEdit20.Text) '高度
                ' Val reads only the leading number and always treats a period as the decimal
                ' point. So "0.35m" gives 0.35, "0,35" gives 0, and text that starts with a letter
                ' gives 0.
                dBeamB = Val(clsForm.TextEdit14.Text) '梁宽
                dBeamH = Val(clsForm.TextEdit15.Text) '梁高
                d5 = Val(clsForm.TextEdit12.Text) '模板自重
                d4 = Val(clsForm.TextEdit13.Text) '梁和板自重
                ' dExtraLoad enters S only under codes 0 and 1. Code 0 adds it to iShow, and code
                ' 1 uses it alone as the live load.
                dExtraLoad = Val(clsForm.ButtonEdit6.Text)
                iShow = Val(clsForm.TextEdit17.Text)
                ' d1 is the height used by every height test in both sections and printed as H. To
                ' change which control drives the classification, change this read.
                d1 = Val(clsForm.TextEdit9.Text)
                d2 = Val(clsForm.TextEdit22.Text)
                d3 = Val(clsForm.TextEdit6.Text)
                ' BeamKua supplies the span. It is tested against the 10 m and 18 m limits and
                ' printed as L.
                iKj = Val(clsForm.BeamKua.Text)
                ' mblnJG is read late-bound like the controls. If the form has no such member, the
                ' assignment is skipped and blnJG stays False, so the combo choice stands.
                blnJG = clsForm.mblnJG
                ' This runs after the combo mapping, so when mblnJG is set it overrides the
                ' selected standard. The sheet then cites JGJ 300 and uses the 1.2/1.35
                ' combination without dExtraLoad.
                If blnJG Then iLoadCode = 6
            ' Bowl-buckle beam forms default to code 4. That code has no branch of its own in the
            ' load calculation, so it falls to the final Else with the 1.2/1.35 pair.
            Case "FRMWANKOUBEAM", "FRMWANKOUBEAMGZ"
                ' Index 2 selects code 8 with its 1.3/1.5 factors; any other index selects code 4.
                KjCode = clsForm.ComboBoxEdit9.SelectedIndex
                If KjCode = 2 Then
                    iLoadCode = 8
                Else
                    iLoadCode = 4
                End If
                ' For this family the value printed as argument 0 comes from TextEdit22. The
                ' classification height still comes from TextEdit9 into d1.
                iHeight = Val(clsForm.TextEdit22.Text) '高度
                dBeamB = Val(clsForm.TextEdit14.Text) '梁宽
                dBeamH = Val(clsForm.TextEdit15.Text) '梁高
                d5 = Val(clsForm.TextEdit12.Text) '模板
                d4 = Val(clsForm.TextEdit2.Text) '梁
                dExtraLoad = 2
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit9.Text)
                d2 = Val(clsForm.TextEdit4.Text)
                d3 = Val(clsForm.TextEdit3.Text)
                iKj = Val(clsForm.BeamKua.Text)
            ' Disk-lock 2018 forms default to code 5. Like code 4, it uses the Else combination
            ' but cites its own standard.
            Case "FRMPANKOUBEAM2018", "FRMPANKOUBEAMGZ2018"
                KjCode = clsForm.ComboBoxEdit9.SelectedIndex
                If KjCode = 2 Then
                    iLoadCode = 8
                Else
                    iLoadCode = 5
                End If
                iHeight = Val(clsForm.TextEdit22.Text) '高度
                dBeamB = Val(clsForm.TextEdit14.Text) '梁宽
                dBeamH = Val(clsForm.TextEdit15.Text) '梁高
                d5 = Val(clsForm.TextEdit12.Text) '模板
                d4 = Val(clsForm.TextEdit2.Text) '梁
                dExtraLoad = 2
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit9.Text)
                d2 = Val(clsForm.TextEdit4.Text)
                d3 = Val(clsForm.TextEdit3.Text)
                iKj = Val(clsForm.BeamKua.Text)
            ' The 2021 disk-lock forms use code 21 for indexes 2 and 3. Code 21 is the only code
            ' whose grade check uses the factored design value.
            Case "FRMPANKOUBEAM2021", "FRMPANKOUBEAMGZ2021"
                KjCode = clsForm.ComboBoxEdit9.SelectedIndex
                ' Indexes 2 and 3 both select code 21.
                If KjCode = 2 Or KjCode = 3 Then
                    iLoadCode = 21
                Else
                    iLoadCode = 5
                End If
                iHeight = Val(clsForm.TextEdit22.Text) '高度
                dBeamB = Val(clsForm.TextEdit14.Text) '梁宽
                dBeamH = Val(clsForm.TextEdit15.Text) '梁高
                d5 = Val(clsForm.TextEdit12.Text) '模板
                d4 = Val(clsForm.TextEdit2.Text) '梁
                dExtraLoad = 2
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit9.Text)
                d2 = Val(clsForm.TextEdit4.Text)
                d3 = Val(clsForm.TextEdit3.Text)
                iKj = Val(clsForm.BeamKua.Text)
            ' The wheel-buckle forms fix the code at 20 regardless of any combo. Both partial
            ' factors are taken from TDeadLoad and TLiveLoad instead of constants.
            Case "FRMLUNKOUBEAMA", "FRMLUNKOUBEAMGZ"
                iLoadCode = 20
                dDead = Val(clsForm.TDeadLoad.Text) '恒载系数
                dLive = Val(clsForm.TLiveLoad.Text) '活载系数
                iHeight = Val(clsForm.TextEdit24.Text) '高度
                dBeamB = Val(clsForm.TextEdit14.Text) '梁宽
                dBeamH = Val(clsForm.TextEdit15.Text) '梁高
                d5 = Val(clsForm.TextEdit12.Text) '模板
                d4 = Val(clsForm.TextEdit2.Text) '梁
                dExtraLoad = 2
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit9.Text)
                d2 = Val(clsForm.TextEdit16.Text)
                d3 = Val(clsForm.TextEdit10.Text)
                iKj = Val(clsForm.BeamKua.Text)
            ' This family fixes the code at 22 and uses the same field layout as the code 20
            ' forms: TextEdit24 for height, and TextEdit16 and TextEdit10 for the other two
            ' readings.
            Case "FRMBJLUNKOUBEAMA", "FRMBJLUNKOUBEAMGZ"
                iLoadCode = 22
                dDead = Val(clsForm.TDeadLoad.Text) '恒载系数
                dLive = Val(clsForm.TLiveLoad.Text) '活载系数
                iHeight = Val(clsForm.TextEdit24.Text) '高度
                dBeamB = Val(clsForm.TextEdit14.Text) '梁宽
                dBeamH = Val(clsForm.TextEdit15.Text) '梁高
                d5 = Val(clsForm.TextEdit12.Text) '模板
                d4 = Val(clsForm.TextEdit2.Text) '梁
                dExtraLoad = 2
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit9.Text)
                d2 = Val(clsForm.TextEdit16.Text)
                d3 = Val(clsForm.TextEdit10.Text)
                iKj = Val(clsForm.BeamKua.Text)
        End Select
        ' Every case continues at jx, which follows directly. Only Case 1 changes a value, setting
        ' iHeight to 0.9.
        Select Case iLoadCode
            Case 0
            Case 1
                iHeight = 0.9
            Case 2
                GoTo jx
            Case 3
                GoTo jx
            Case 4
                GoTo jx
            Case 5
                GoTo jx
            Case 6
                GoTo jx
            Case 8
                GoTo jx
            Case 20
                GoTo jx
            Case 21
                GoTo jx
            Case 22
                GoTo jx
        End Select

jx:
        ' Height, span and load are checked independently, and any one is enough. blnDayu20
        ' (over-scale) is set at H ≥ 8 m, span ≥ 18 m or S ≥ 20 kN/m. blnDaYu15 (hazardous) is set
        ' at H ≥ 5 m, span ≥ 10 m or S ≥ 15 kN/m. Flags are only ever set to True, so a later
        ' check never clears an earlier one.
        If d1 >= 8 Then
            blnDayu20 = True
        ElseIf d1 >= 5 Then
            blnDaYu15 = True
        End If

        ' Because the test uses >=, a span of exactly 10 m is hazardous and exactly 18 m is
        ' over-scale. A span of 9.99 m sets neither flag.
        If iKj >= 18 Then
            blnDayu20 = True
        ElseIf iKj >= 10 Then
            blnDaYu15 = True
        End If

        ' Line load per metre of beam: d5 times the formwork perimeter (bottom B plus two sides of
        ' H), plus d4 times the section B×H, plus live load spread over the width B. Example:
        ' B=0.3, H=0.8, d5=0.5, d4=25.5, iShow=3, dExtraLoad=2. The dead part is 0.95+6.12=7.07.
        ' S1 = 1.2×7.07+1.4×5×0.3 = 10.58 and S2 = 1.35×7.07+0.98×5×0.3 = 11.01, so S = 11.01
        ' kN/m, below 15.
        If iLoadCode = 0 Then
            dLoad0 = 1.2 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.4 * (dExtraLoad + iShow) * dBeamB
            dLoad1 = 1.35 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.4 * 0.7 * (dExtraLoad + iShow) * dBeamB
            ' The larger combination wins, so whichever of variable load or permanent load governs
            ' decides the load class. With the example inputs, the 1.35 combination governs.
            dLoadMax = Max(dLoad0, dLoad1)
        ElseIf iLoadCode = 1 Then
            ' Under code 1, dExtraLoad alone is the live load. With the example inputs, S1 = 8.484
            ' + 1.4×2×0.3 = 9.32 and S2 = 9.5445 + 0.98×2×0.3 = 10.13, so S = 10.13 kN/m.
            dLoad0 = 1.2 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.4 * dExtraLoad * dBeamB
            dLoad1 = 1.35 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.4 * 0.7 * dExtraLoad * dBeamB
            dLoadMax = Max(dLoad0, dLoad1)
        ElseIf iLoadCode = 2 Then
            ' 1.26 is 1.4×0.9, the product the report prints for this code.
            dLoadMax = 1.35 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.26 * iShow * dBeamB
        ElseIf iLoadCode = 3 Then
            ' Same 1.2/1.35 pair as code 0, but only iShow counts as live load. Example: S1 =
            ' 8.484 + 1.26 = 9.74 and S2 = 9.5445 + 0.882 = 10.43, so S = 10.43 kN/m.
            dLoad0 = 1.2 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.4 * iShow * dBeamB
            dLoad1 = 1.35 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.4 * 0.7 * iShow * dBeamB
            dLoadMax = Max(dLoad0, dLoad1)
        ElseIf iLoadCode = 8 Then
            ' Codes 8, 21 and 22 share the 1.3/1.5 factors. With the example inputs, S =
            ' 1.3×7.07+1.5×3×0.3 = 10.54 kN/m.
            dLoadMax = 1.3 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.5 * iShow * dBeamB
        ElseIf iLoadCode = 20 Then
            ' Both partial factors come from the form. If TDeadLoad or TLiveLoad is empty or
            ' missing, that factor is 0 and its part of the load drops out.
            dLoadMax = dDead * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + dLive * iShow * dBeamB
        ElseIf iLoadCode = 21 Then
            ' Codes 21 and 22 repeat code 8's expression. Code 21 also reuses the same expression
            ' for dLoadK below, so the two results are equal for that code.
            dLoadMax = 1.3 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.5 * iShow * dBeamB
        ElseIf iLoadCode = 22 Then
            dLoadMax = 1.3 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.5 * iShow * dBeamB
        Else
            ' Reached for codes 4, 5 and 6 and for any unlisted code. The formula matches code 3,
            ' while the cited standard differs by code.
            dLoad0 = 1.2 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.4 * iShow * dBeamB
            dLoad1 = 1.35 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.4 * 0.7 * iShow * dBeamB
            dLoadMax = Max(dLoad0, dLoad1)
        End If
        ' Thresholds compare the unrounded value, while the report prints it with {0:f}. So 14.996
        ' prints as 15.00 but is still classed below 15.
        If dLoadMax >= 20 Then
            blnDayu20 = True
        ElseIf dLoadMax >= 15 Then
            blnDaYu15 = True
        End If

        ' For code 21 the grade check uses the factored design value instead of the unfactored
        ' sum. The heading written in section three switches to 设计值 to match, so keep these two
        ' branches in step.
        If iLoadCode = 21 Then
            dLoadK = 1.3 * (d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB) + 1.5 * iShow * dBeamB
        Else
            ' Unfactored load. With the example inputs it is 7.07 + 3×0.3 = 7.97 kN/m.
            dLoadK = d5 * (dBeamB + dBeamH * 2) + d4 * dBeamH * dBeamB + iShow * dBeamB
        End If

        If d1 > 8 Or dLoadK > 20 Then
            blnXinZeng = True
        End If
        ' Nothing is recomputed from here on. The comparisons printed below repeat thresholds
        ' already applied to the flags, so changing a limit means editing both the flag logic
        ' above and the matching text below.
        Call WriteT1("危大工程及安全等级判定计算书", False)
        ' SetHead_2 before a label and SetDefault after it bracket each heading. The same pairing
        ' recurs before both conclusion headings further down.
        Call SetHead_2(False)
        WriteZWL("依据规范:", True, False)
        Call SetDefault(False)
        ' The product standard cited follows iLoadCode. Case Else cites the same standard as Case
        ' 0.
        Select Case iLoadCode
            Case 0
                Call WriteZWL_U_D("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", True, False)
            Case 1
                Call WriteZWL_U_D("《建筑施工模板安全技术规范》JGJ162-2008", True, False)
            Case 2
                Call WriteZWL_U_D("《混凝土结构施工规范》GB50666-2011", True, False)
            Case 3
                Call WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
            Case 4
                Call WriteZWL_U_D("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", True, False)
            Case 5
                Call WriteZWL_U_D("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", True, False)
            Case 6
                Call WriteZWL_U_D("《建筑施工临时支撑结构技术规范》JGJ 300-2013", True, False)
            Case 8
                Call WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068－2018", True, False)
            Case 20
                Call WriteZWL_U_D("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019", True, False)
            Case 21
                Call WriteZWL_U_D("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021", True, False)
            Case 22
                Call WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
            Case Else
                Call WriteZWL_U_D("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", True, False)
        End Select
        ' Written for every code, straight after the code-specific standard. The remaining general
        ' codes and the two circulars follow unchanged.
        WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
        Call WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
        Call WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
        Call WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
        Call WriteZWL_U_D("《危险性较大的分部分项工程安全管理规定》[住建部令第37号]", True, False)
        Call WriteZWL_U_D("住建部关于实施37号文有关问题的通知[建办质(2018)31号]", True, False)
        ' Section one echoes the inputs as read. A control that was missing or held non-numeric
        ' text shows up here as 0.00.
        Call WriteT2("一、 参数信息", False)
        ' {0:f} prints with the current culture's default number of decimals, usually two.
        Call WriteZWL_U_D(String.Format("模架架体高度为{0:f}m，搭设跨度为{1:f}m", d1, iKj), True, False)
        ' Width and height are printed in metres, matching their use as B and H in the load
        ' expressions below.
        Call WriteZWL_U_D(String.Format("混凝土梁宽度为{0:f}m，高度为{1:f}m", dBeamB, dBeamH), True, False)
        Call WriteZWL_U_D(String.Format("混凝土和钢筋自重为{0:f}kN/m#3#", d4), True, False)
        Call WriteZWL_U_D(String.Format("模板自重为{0:f}kN/m#2#", d5), True, False)
        Call WriteZWL_U_D(String.Format("施工均布荷载为{0:f}kN/m#2#", iShow), True, False)
        ' Section two prints each test with the same limits used for the flags, so height, span
        ' and load each get one comparison sentence.
        Call WriteT2("二、 危大工程判定计算", False)
        Call WriteZWL_U_D(String.Format("1、模板支撑架搭设高度判定"), True, False)
        ' The trailing comma leaves the sentence open; the comparison written next completes it.
        Call WriteZW_U_D(String.Format("    搭设高度为 H = {0:f}m,", d1), False, False)
        If d1 >= 8 Then
            Call WriteZWL_U_D(String.Format("H ≥ 8m."), True, False)
        ElseIf d1 >= 5 Then
            Call WriteZWL_U_D(String.Format("5m ≤ H < 8m."), True, False)
        Else
            Call WriteZWL_U_D(String.Format("H < 5m."), True, False)
        End If

        Call WriteZWL_U_D(String.Format("2、模板支撑架搭设跨度判定"), True, False)
        ' WriteZW_U_D keeps the line open so that the comparison written next lands on the same
        ' line as the span.
        Call WriteZW_U_D(String.Format("    搭设跨度为 L = {0:f}m,", iKj), False, False)
        If iKj >= 18 Then
            Call WriteZWL_U_D(String.Format("L ≥ 18m."), True, False)
        ElseIf iKj >= 10 Then
            Call WriteZWL_U_D(String.Format("10m ≤ L < 18m."), True, False)
        Else
            Call WriteZWL_U_D(String.Format("L < 10m."), True, False)
        End If
        Call WriteZWL_U_D(String.Format("3、集中线荷载(设计值)判定"), True, False)
        ' The printed branches mirror the computation branches one to one. In these patterns {1}
        ' is dBeamB, {2} d5, {3} d4 and {4} dBeamH, and argument 0 is passed but not referenced by
        ' the text.
        If iLoadCode = 0 Then
            Call WriteZWL_U_D(String.Format(" 可变荷载控制时荷载组合:"), True, False)
            ' The live term prints as ({5}+{6}), that is iShow plus dExtraLoad. This is the same
            ' sum the code 0 computation multiplies by 1.4 and by 1.4×0.7.
            Call WriteZWL_U_D(String.Format(" 　S1=1.2×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×({5:f}+{6:f})×{1:f}={7:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dExtraLoad, dLoad0), True, False)
            Call WriteZWL_U_D(String.Format(" 永久荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S2=1.35×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×0.7×({5:f}+{6:f})×{1:f}={7:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dExtraLoad, dLoad1), True, False)
            Call WriteZWL_U_D(String.Format(" 　S=max(S1,S2) = {0:f} kN/m", dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            ' The three texts partition the value with the flag limits: S ≥ 20 matches blnDayu20,
            ' and 15 ≤ S < 20 matches blnDaYu15.
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If

        ElseIf iLoadCode = 1 Then
            Call WriteZWL_U_D(String.Format(" 可变荷载控制时荷载组合:"), True, False)
            ' For code 1 the live term prints only {5}, which is dExtraLoad here, consistent with
            ' the code 1 computation leaving iShow out.
            Call WriteZWL_U_D(String.Format(" 　S1=1.2×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, dExtraLoad, dLoad0), True, False)
            Call WriteZWL_U_D(String.Format(" 永久荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S2=1.35×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×0.7×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, dExtraLoad, dLoad1), True, False)
            Call WriteZWL_U_D(String.Format(" 　S=max(S1,S2) = {0:f} kN/m", dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If

        ElseIf iLoadCode = 2 Then
            ' The factor prints as 1.4×0.9 while the computation multiplies by 1.26. The displayed
            ' expression and the result therefore agree.
            Call WriteZWL_U_D(String.Format("S=1.35×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×0.9×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If
        ElseIf iLoadCode = 3 Then
            Call WriteZWL_U_D(String.Format(" 可变荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S1=1.2×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoad0), True, False)
            Call WriteZWL_U_D(String.Format(" 永久荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S2=1.35×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×0.7×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoad1), True, False)
            Call WriteZWL_U_D(String.Format(" 　S=max(S1,S2) = {0:f} kN/m", dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If
        ElseIf iLoadCode = 8 Then
            ' Printed with 1.30 and 1.50. The 2021 disk-lock and wheel-buckle branches below print
            ' the same expression.
            Call WriteZWL_U_D(String.Format("S=1.30×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.50×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If
        ElseIf iLoadCode = 20 Then
            ' Here the factors print from the form: {2} is dDead and {6} is dLive. An empty factor
            ' field therefore shows as 0.00 and the matching part of S is zero.
            Call WriteZWL_U_D(String.Format("S={2:f}×({3:f}×({1:f}+{5:f}×2)+{4:f}×{5:f}×{1:f})+{6:f}×{7:f}×{1:f}={8:f}kN/m", iHeight, dBeamB, dDead, d5, d4, dBeamH, dLive, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If
        ElseIf iLoadCode = 21 Then
            Call WriteZWL_U_D(String.Format("S=1.30×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.50×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If
        ElseIf iLoadCode = 22 Then
            Call WriteZWL_U_D(String.Format("S=1.30×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.50×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If
        Else
            ' Codes 4, 5 and 6 print the two combinations here, identical in form to code 3, so
            ' only the cited standard tells them apart.
            Call WriteZWL_U_D(String.Format(" 可变荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S1=1.2×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoad0), True, False)
            Call WriteZWL_U_D(String.Format(" 永久荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S2=1.35×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.4×0.7×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoad1), True, False)
            Call WriteZWL_U_D(String.Format(" 　S=max(S1,S2) = {0:f} kN/m", dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　集中线荷载(设计值)"), False, False)
            If dLoadMax >= 20 Then
                Call WriteZWL_U_D(String.Format("S ≥ 20 kN/m"), True, False)
            ElseIf dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("15 kN/m ≤ S < 20 kN/m"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 15 kN/m"), True, False)
            End If
        End If
        ' Calling a Sub without the Call keyword is equivalent in VB; this line starts the same
        ' heading sequence used elsewhere with Call.
        SetHead_2(False)
        Call Set_Color("Red")
        Call WriteS_U_D("危大工程判定结论：", True, False)
        Call SetDefault(False)
        ' WriteZW leaves the paragraph open. The coloured conclusion sentence chosen next
        ' continues it.
        Call WriteZW("  综上可知，根据《危险性较大的分部分项工程安全管理规定》住建部令第37号及关于实施37号令有关问题的通知[建办质(2018)31号]，", False, False)
        ' Flags are tested in order of severity, so when both are set only the over-scale
        ' conclusion is written.
        If blnDayu20 Then
            Call Set_Color("Red")
            Call WriteS_U_D("此模板工程属超过一定规模的危险性较大的分部分项工程范围。", True, False)
            Call SetDefault(False)
            Call WriteZW("  条文规定：对于超过一定规模的危大工程，施工单位应当组织召开专家论证会对专项施工方案进行论证。实行施工总承包的，由施工总承包单位组织召开专家论证会。", False, False)
            ' The over-scale conclusion adds the expert-review clause. The hazardous one below
            ' adds only the sign-off clause.
            Call WriteZWL("专家论证前专项施工方案应当通过施工单位审核和总监理工程师审查。", True, False)
        ElseIf blnDaYu15 Then
            Call Set_Color("Blue")
            Call WriteS_U_D("此模板工程属危险性较大的分部分项工程范围。", True, False)
            Call SetDefault(False)
            Call WriteZWL("  条文规定：专项施工方案应当由施工单位技术负责人审核签字、加盖单位公章，并由总监理工程师审查签字、加盖执业印章后方可实施。", True, False)
        Else
            Call Set_Color("Green")
            ' Green is set for the non-hazardous sentence in this sheet only; the slab and
            ' scaffold sheets write it after SetDefault without a colour call.
            Call WriteW("此模板工程不属于危险性较大的分部分项工程范围。", True, True, False)
            Call SetDefault(False)
        End If
        ' Section three prints the grade-I tests. Both use strict comparisons, unlike the ≥ tests
        ' in section two.
        Call WriteT2("三、 安全等级判定", False)
        Call WriteZWL_U_D(String.Format("1.支撑架搭设高度判定"), True, False)
        Call WriteZW_U_D(String.Format("    架体搭设高度为 H = {0:f}m,", d1), False, False)
        ' This mirrors the strict > 8 test behind blnXinZeng, not the ≥ 8 test printed in section
        ' two.
        If d1 > 8 Then
            Call WriteZWL_U_D(String.Format("H ＞ 8m."), True, False)
        Else
            Call WriteZWL_U_D(String.Format("H ≤ 8m."), True, False)
        End If
        If iLoadCode = 21 Then
            Call WriteZWL_U_D(String.Format("2.荷载设计值判定"), True, False)
            Call WriteZWL_U_D(String.Format("  S&0&=1.30×({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+1.50×{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoadK), True, False)
        Else
            Call WriteZWL_U_D(String.Format("2.荷载标准值判定"), True, False)
            ' The unfactored sum prints as (dead part) + iShow×B. With the example inputs it reads
            ' 7.97 kN/m.
            Call WriteZWL_U_D(String.Format("  S&0&=({2:f}×({1:f}+{4:f}×2)+{3:f}×{4:f}×{1:f})+{5:f}×{1:f}={6:f}kN/m", iHeight, dBeamB, d5, d4, dBeamH, iShow, dLoadK), True, False)
        End If
        ' A strict test matching blnXinZeng: exactly 20 kN/m prints ≤ 20 and gives grade II.
        If dLoadK > 20 Then
            Call WriteZWL_U_D(String.Format("  S&0& ＞ 20 kN/m"), True, False)
        Else
            Call WriteZWL_U_D(String.Format("  S&0& ≤ 20 kN/m"), True, False)
        End If
        SetHead_2(False)
        Call Set_Color("Red")
        Call WriteS_U_D("安全等级判定结论：", True, False)
        Call SetDefault(False)
        ' The conclusion follows blnXinZeng alone; the printed comparisons above do not feed back
        ' into it.
        If blnXinZeng Then
            Call WriteW("此脚手架工程安全等级为Ⅰ级，结构重要性系数应取值1.1。", False, True, False)
        Else
            Call WriteW("此脚手架工程安全等级为Ⅱ级，结构重要性系数可取值1.0。", True, True, False)
        End If
    End Sub
    ''' <summary>
    ''' Slab version of the beam sheet. The load is per square metre, so the load limits are 10 and
    ''' 15 kN/m² instead of 15 and 20 kN/m. Height and span limits are the same.
    ''' </summary>
    Private Sub WriteFrmSlab(ByVal strWork As String, ByVal clsForm As Object)
        '楼板计算书
        Dim iHeight, d1, d4, d5, dThick, iShow, iKj, dDead, dLive, dExtraLoad As Double
        Dim dSumH1, dSumH2, dH1, dH2 As Double
        Dim dLoad, dLoad1, dLoadMax, dLoadK As Double
        ' KjCode is the combo index, and iLoadCode has the same meaning as in the beam sheet. iKjj
        ' and iP2 are integer counts read with Int.
        Dim KjCode, iLoadCode, iKjj, iP2 As Integer
        ' blnDayu15 marks over-scale and blnDaYu10 marks hazardous. The names follow the load
        ' limits in kN/m².
        Dim blnXinZeng, blnDaYu10, blnDayu15 As Boolean
        Dim blnJG As Boolean
        blnXinZeng = False : blnDaYu10 = False : blnDayu15 = False

        ' Same rule as in the beam sheet: a failing read is skipped and its variable stays 0.
        On Error Resume Next
        ' A name outside these cases leaves every input at zero and iLoadCode at 0, so the sheet
        ' prints the code 0 combination with zeros.
        Select Case UCase(clsForm.Name)
            ' The template form is the only slab form that reads ComboBoxEdit1 and the mblnJG
            ' flag. Its combo mapping is the same as for the support-beam forms.
            Case "FRMSUPORTTEMPLATE"
                KjCode = clsForm.ComboBoxEdit1.SelectedIndex
                If KjCode = 0 Then
                    iLoadCode = 0
                ElseIf KjCode = 1 Then
                    iLoadCode = 1
                ElseIf KjCode = 2 Then
                    iLoadCode = 2
                ElseIf KjCode = 3 Then
                    iLoadCode = 3
                ElseIf KjCode = 4 Then
                    iLoadCode = 8
                Else
                    iLoadCode = 0
                End If
                ' iHeight is only passed to the formatting calls. The height tested and printed as
                ' H is d1, read from TextEdit9 for this form.
                iHeight = Val(clsForm.TextEdit23.Text)
                dThick = Val(clsForm.TextEdit14.Text)
                d5 = Val(clsForm.TextEdit12.Text)
                d4 = Val(clsForm.TextEdit13.Text)
                dExtraLoad = 2
                iShow = Val(clsForm.TextEdit17.Text)
                ' The same quantity sits in different controls on different forms. Here height is
                ' TextEdit9, but the other slab forms read it from TextEdit4.
                d1 = Val(clsForm.TextEdit9.Text)
                ' Int on the text raises on empty or non-numeric input, whereas Val returns 0.
                ' Under Resume Next the assignment is then skipped and iKjj stays 0.
                iKjj = Int(clsForm.TextEdit21.Text)
                iP2 = Int(clsForm.TextEdit33.Text)
                dH1 = Val(clsForm.ButtonEdit2.Text) '立杆扫地杆距地面高度h1
                dH2 = Val(clsForm.ButtonEdit4.Text)  '立杆顶层离上层的高度h2
                dSumH1 = dH1 * iKjj
                dSumH2 = dH2 * iP2
                iKj = Val(clsForm.BeamKua.Text)
                blnJG = clsForm.mblnJG
                ' The JG flag overrides the combo choice here too, giving code 6 and the 1.2/1.35
                ' pair.
                If blnJG Then iLoadCode = 6
            ' On the bowl-buckle form d5 comes from TextEdit16 and d4 from TextEdit15. These are
            ' different controls from the template form's TextEdit12 and TextEdit13.
            Case "FRMWANKOUZCJ"

                KjCode = clsForm.ComboBoxEdit9.SelectedIndex
                If KjCode = 2 Then
                    iLoadCode = 8
                Else
                    iLoadCode = 4
                End If
                iHeight = Val(clsForm.TextEdit22.Text)
                dThick = Val(clsForm.TextEdit14.Text)
                d5 = Val(clsForm.TextEdit16.Text)
                d4 = Val(clsForm.TextEdit15.Text)
                dExtraLoad = 2
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit4.Text)
                dSumH1 = Val(clsForm.TextEdit1.Text)
                dSumH2 = Val(clsForm.TextEdit7.Text)
                iKj = Val(clsForm.BeamKua.Text)
            ' The disk-lock slab form defaults to code 5. Index 2 selects code 8, matching the
            ' beam mapping for the 2018 forms.
            Case "FRMPANKOUZCJ"

                KjCode = clsForm.ComboBoxEdit9.SelectedIndex
                If KjCode = 2 Then
                    iLoadCode = 8
                Else
                    iLoadCode = 5
                End If
                iHeight = Val(clsForm.TextEdit28.Text)
                dThick = Val(clsForm.TextEdit14.Text)
                d5 = Val(clsForm.TextEdit16.Text)
                d4 = Val(clsForm.TextEdit15.Text)
                dExtraLoad = Val(clsForm.ButtonEdit8.Text)
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit4.Text)
                dSumH1 = Val(clsForm.TextEdit1.Text)
                dSumH2 = Val(clsForm.TextEdit1.Text)
                iKj = Val(clsForm.BeamKua.Text)
            ' The 2021 form maps indexes 2 and 3 to code 21. Any other index, including -1 when
            ' nothing is selected, gives code 5.
            Case "FRMPANKOUZCJ2021"

                KjCode = clsForm.ComboBoxEdit9.SelectedIndex
                If KjCode = 2 Or KjCode = 3 Then
                    iLoadCode = 21
                Else
                    iLoadCode = 5
                End If
                iHeight = Val(clsForm.TextEdit28.Text)
                dThick = Val(clsForm.TextEdit14.Text)
                d5 = Val(clsForm.TextEdit16.Text)
                d4 = Val(clsForm.TextEdit15.Text)
                dExtraLoad = Val(clsForm.ButtonEdit8.Text)
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit4.Text)
                dSumH1 = Val(clsForm.TextEdit1.Text)
                dSumH2 = Val(clsForm.TextEdit1.Text)
                iKj = Val(clsForm.BeamKua.Text)

            ' The code is fixed at 20 and the partial factors come from the form. Height for
            ' classification is still d1 from TextEdit4.
            Case "FRMLUNKOUZCJA"
                iLoadCode = 20
                iHeight = Val(clsForm.TextEdit34.Text)
                dDead = Val(clsForm.TDeadLoad.Text)
                dLive = Val(clsForm.TLiveLoad.Text)
                dThick = Val(clsForm.TextEdit14.Text)
                d5 = Val(clsForm.TextEdit16.Text)
                d4 = Val(clsForm.TextEdit15.Text)
                dExtraLoad = 0
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit4.Text)
                dSumH1 = Val(clsForm.TextEdit1.Text)
                dSumH2 = Val(clsForm.TextEdit7.Text)
                iKj = Val(clsForm.BeamKua.Text)
            ' The code is fixed at 22. This form reads the same controls as the code 20 form, and
            ' its combination uses the fixed 1.3/1.5 factors.
            Case "FRMBJLUNKOUZCJA"
                iLoadCode = 22
                iHeight = Val(clsForm.TextEdit34.Text)
                dDead = Val(clsForm.TDeadLoad.Text)
                dLive = Val(clsForm.TLiveLoad.Text)
                dThick = Val(clsForm.TextEdit14.Text)
                d5 = Val(clsForm.TextEdit16.Text)
                d4 = Val(clsForm.TextEdit15.Text)
                dExtraLoad = 0
                iShow = Val(clsForm.TextEdit17.Text)
                d1 = Val(clsForm.TextEdit4.Text)
                dSumH1 = Val(clsForm.TextEdit1.Text)
                dSumH2 = Val(clsForm.TextEdit7.Text)
                iKj = Val(clsForm.BeamKua.Text)
        End Select
        ' Every case continues at jx1. Only Case 1 changes a value.
        Select Case iLoadCode
            Case 0
            Case 1
                iHeight = 0.9
            Case 2
                GoTo jx1
            Case 3
                GoTo jx1
            Case 4
                GoTo jx1
            Case 5
                GoTo jx1
            Case 6
                GoTo jx1
            Case 8
                GoTo jx1
            Case 20
                GoTo jx1
            Case 21
                GoTo jx1
            Case 22
                GoTo jx1
        End Select
jx1:
        ' blnDayu15 (over-scale) is set at H ≥ 8 m, span ≥ 18 m or area load ≥ 15 kN/m². blnDaYu10
        ' (hazardous) is set at H ≥ 5 m, span ≥ 10 m or ≥ 10 kN/m². Flags are only ever set to
        ' True.
        If d1 >= 8 Then
            blnDayu15 = True
        ElseIf d1 >= 5 Then
            blnDaYu10 = True
        End If
        ' The span limits are also shared with the beam sheet: 10 m for hazardous and 18 m for
        ' over-scale, both inclusive.
        If iKj >= 18 Then
            blnDayu15 = True
        ElseIf iKj >= 10 Then
            blnDaYu10 = True
        End If
        ' Area load: d5 per m², plus d4 times slab thickness, plus live load added directly.
        ' Example: d5=0.5, d4=25.1, dThick=0.2, iShow=3. The dead part is 5.52. S1 =
        ' 1.2×5.52+1.4×3 = 10.82 and S2 = 1.35×5.52+0.98×3 = 10.39, so S = 10.82 kN/m² and the
        ' hazardous flag is set. Codes 0 and 1 share this combination, and dExtraLoad does not
        ' enter it.
        If iLoadCode = 0 Or iLoadCode = 1 Then
            dLoad = 1.2 * (d5 + d4 * dThick) + 1.4 * iShow
            dLoad1 = 1.35 * (d5 + d4 * dThick) + 1.4 * 0.7 * iShow
            dLoadMax = Max(dLoad, dLoad1)
        ElseIf iLoadCode = 2 Then
            ' With the example inputs, S = 1.35×5.52 + 1.26×3 = 7.45 + 3.78 = 11.23 kN/m². That
            ' lies between 10 and 15, so the work is hazardous.
            dLoadMax = 1.35 * (d5 + d4 * dThick) + 1.26 * iShow
        ElseIf iLoadCode = 3 Then
            dLoad = 1.2 * (d5 + d4 * dThick) + 1.4 * iShow
            dLoad1 = 1.35 * (d5 + d4 * dThick) + 1.4 * 0.7 * iShow
            dLoadMax = Max(dLoad, dLoad1)
        ElseIf iLoadCode = 8 Then
            ' With the example inputs, S = 1.3×5.52 + 1.5×3 = 7.18 + 4.50 = 11.68 kN/m². Codes 21
            ' and 22 give the same value.
            dLoadMax = 1.3 * (d5 + d4 * dThick) + 1.5 * iShow
        ElseIf iLoadCode = 20 Then
            ' An empty or missing factor field gives a factor of 0, and that part of the load
            ' drops out.
            dLoadMax = dDead * (d5 + d4 * dThick) + dLive * iShow
        ElseIf iLoadCode = 21 Then
            dLoadMax = 1.3 * (d5 + d4 * dThick) + 1.5 * iShow
        ElseIf iLoadCode = 22 Then
            dLoadMax = 1.3 * (d5 + d4 * dThick) + 1.5 * iShow
        Else
            ' Reached for codes 4, 5 and 6 and any unlisted code, with the same pair as codes 0, 1
            ' and 3.
            dLoad = 1.2 * (d5 + d4 * dThick) + 1.4 * iShow
            dLoad1 = 1.35 * (d5 + d4 * dThick) + 1.4 * 0.7 * iShow
            dLoadMax = Max(dLoad, dLoad1)
        End If
        ' Unrounded value compared; the printed two-decimal figure can read 10.00 while the value
        ' is still below 10.
        If dLoadMax >= 15 Then
            blnDayu15 = True
        ElseIf dLoadMax >= 10 Then
            blnDaYu10 = True
        End If
        If iLoadCode = 21 Then
            dLoadK = 1.3 * (d5 + d4 * dThick) + 1.5 * iShow
        Else
            ' Unfactored sum. With the example inputs it is 5.52 + 3 = 8.52 kN/m², below the 15
            ' limit for grade I.
            dLoadK = d5 + d4 * dThick + iShow
        End If
        ' Strict comparisons, as in the beam sheet: exactly 8 m or exactly 15 kN/m² stays grade
        ' II.
        If d1 > 8 Or dLoadK > 15 Then
            blnXinZeng = True
        End If
        ' The output order follows the beam sheet: title, cited standards, parameters, hazard
        ' tests and conclusion, then grade tests and conclusion.
        Call WriteT1("危大工程及安全等级判定计算书", False)
        Call SetHead_2(False)
        WriteZWL("依据规范:", True, False)
        Call SetDefault(False)
        ' Same mapping from code to cited standard as the beam sheet. Codes 0 and 1 now share a
        ' combination but still cite different standards.
        Select Case iLoadCode
            Case 0
                Call WriteZWL_U_D("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", True, False)
            Case 1
                Call WriteZWL_U_D("《建筑施工模板安全技术规范》JGJ162-2008", True, False)
            Case 2
                Call WriteZWL_U_D("《混凝土结构施工规范》GB50666-2011", True, False)
            Case 3
                Call WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
            Case 4
                Call WriteZWL_U_D("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", True, False)
            Case 5
                Call WriteZWL_U_D("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", True, False)
            Case 6
                Call WriteZWL_U_D("《建筑施工临时支撑结构技术规范》JGJ 300-2013", True, False)
            Case 8
                Call WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068－2018", True, False)
            Case 20
                Call WriteZWL_U_D("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019", True, False)
            Case 21
                Call WriteZWL_U_D("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021", True, False)
            Case 22
                Call WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
            Case Else
                Call WriteZWL_U_D("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", True, False)
        End Select
        WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
        Call WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
        Call WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
        Call WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
        Call WriteZWL_U_D("《危险性较大的分部分项工程安全管理规定》[住建部令第37号]", True, False)
        Call WriteZWL_U_D("住建部关于实施37号文有关问题的通知[建办质[2018]31号]", True, False)
        Call WriteT2("一、 参数信息", False)
        ' Height and span print from d1 and iKj, the same values the flags were tested on.
        Call WriteZWL_U_D(String.Format("模架架体高度为{0:f}m，搭设跨度为{1:f}m", d1, iKj), True, False)
        Call WriteZWL_U_D(String.Format("混凝土楼板厚度为{0:f}m", dThick), True, False)
        Call WriteZWL_U_D(String.Format("混凝土和钢筋自重为{0:f}kN/m#3#", d4), True, False)
        Call WriteZWL_U_D(String.Format("模板自重为{0:f}kN/m#2#", d5), True, False)
        Call WriteZWL_U_D(String.Format("施工均布荷载为{0:f}kN/m#2#", iShow), True, False)
        Call WriteT2("二、 危大工程判定计算", False)
        Call WriteZWL_U_D(String.Format("1、模板支撑架搭设高度判定"), True, False)
        Call WriteZW_U_D(String.Format("    搭设高度为 H = {0:f}m,", d1), False, False)
        If d1 >= 8 Then
            Call WriteZWL_U_D(String.Format("H ≥ 8m."), True, False)
        ElseIf d1 >= 5 Then
            Call WriteZWL_U_D(String.Format("5m ≤ H < 8m."), True, False)
        Else
            Call WriteZWL_U_D(String.Format("H < 5m."), True, False)
        End If

        Call WriteZWL_U_D(String.Format("2、模板支撑架搭设跨度判定"), True, False)
        Call WriteZW_U_D(String.Format("    搭设跨度为 L = {0:f}m,", iKj), False, False)
        If iKj >= 18 Then
            Call WriteZWL_U_D(String.Format("L ≥ 18m."), True, False)
        ElseIf iKj >= 10 Then
            Call WriteZWL_U_D(String.Format("10m ≤ L < 18m."), True, False)
        Else
            Call WriteZWL_U_D(String.Format("L < 10m."), True, False)
        End If
        ' Unlike the beam sheet, the load heading here names 施工总荷载 and the unit is kN/m2. The
        ' limits printed below are 10 and 15.
        Call WriteZWL_U_D(String.Format("3、施工总荷载(设计值)判定"), True, False)
        If iLoadCode = 0 Or iLoadCode = 1 Then
            Call WriteZWL_U_D(String.Format(" 可变荷载控制时荷载组合:"), True, False)
            ' In the slab patterns {1} is d5, {2} d4, {3} dThick and {4} iShow, and argument 0 is
            ' not referenced. The live term is not multiplied by any width.
            Call WriteZWL_U_D(String.Format(" 　S1=1.2×({1:f}+{2:f}×{3:f})+1.4×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoad), True, False)
            Call WriteZWL_U_D(String.Format(" 永久荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S2=1.35×({1:f}+{2:f}×{3:f})+1.4×0.7×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoad1), True, False)
            Call WriteZWL_U_D(String.Format(" 　S=max(S1,S2) = {0:f} kN/m2", dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　施工总荷载(设计值)"), False, False)
            If dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("S ≥ 15 kN/m2"), True, False)
            ElseIf dLoadMax >= 10 Then
                Call WriteZWL_U_D(String.Format("10 kN/m2 ≤ S < 15 kN/m2"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 10 kN/m2"), True, False)
            End If
        ElseIf iLoadCode = 2 Then
            ' The factor prints as 1.4×0.9 while the code multiplies by 1.26, so the shown
            ' expression reproduces the result.
            Call WriteZWL_U_D(String.Format(" 　S=1.35×({1:f}+{2:f}×{3:f})+1.4×0.9×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　施工总荷载(设计值)"), False, False)
            If dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("S ≥ 15 kN/m2"), True, False)
            ElseIf dLoadMax >= 10 Then
                Call WriteZWL_U_D(String.Format("10 kN/m2 ≤ S < 15 kN/m2"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 10 kN/m2"), True, False)
            End If
        ElseIf iLoadCode = 3 Then
            Call WriteZWL_U_D(String.Format(" 可变荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S1=1.2×({1:f}+{2:f}×{3:f})+1.4×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoad), True, False)
            Call WriteZWL_U_D(String.Format(" 永久荷载控制时荷载组合:"), True, False)
            Call WriteZWL_U_D(String.Format(" 　S2=1.35×({1:f}+{2:f}×{3:f})+1.4×0.7×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoad1), True, False)
            Call WriteZWL_U_D(String.Format(" 　S=max(S1,S2) = {0:f} kN/m2", dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　施工总荷载(设计值)"), False, False)
            If dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("S ≥ 15 kN/m2"), True, False)
            ElseIf dLoadMax >= 10 Then
                Call WriteZWL_U_D(String.Format("10 kN/m2 ≤ S < 15 kN/m2"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 10 kN/m2"), True, False)
            End If
        ElseIf iLoadCode = 8 Then
            Call WriteZWL_U_D(String.Format(" 　S=1.30×({1:f}+{2:f}×{3:f})+1.50×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　施工总荷载(设计值)"), False, False)
            If dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("S ≥ 15 kN/m2"), True, False)
            ElseIf dLoadMax >= 10 Then
                Call WriteZWL_U_D(String.Format("10 kN/m2 ≤ S < 15 kN/m2"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 10 kN/m2"), True, False)
            End If
        ElseIf iLoadCode = 20 Then
            ' {1} is dDead and {5} is dLive from the form. Empty factor fields print as 0.00 and
            ' zero their share of S.
            Call WriteZWL_U_D(String.Format(" 　S={1:f}×({2:f}+{3:f}×{4:f})+{5:f}×{6:f}={7:f}kN/m2", iHeight, dDead, d5, d4, dThick, dLive, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　施工总荷载(设计值)"), False, False)
            If dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("S ≥ 15 kN/m2"), True, False)
            ElseIf dLoadMax >= 10 Then
                Call WriteZWL_U_D(String.Format("10 kN/m2 ≤ S < 15 kN/m2"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 10 kN/m2"), True, False)
            End If
        ElseIf iLoadCode = 21 Then
            Call WriteZWL_U_D(String.Format(" 　S=1.30×({1:f}+{2:f}×{3:f})+1.50×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　施工总荷载(设计值)"), False, False)
            If dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("S ≥ 15 kN/m2"), True, False)
            ElseIf dLoadMax >= 10 Then
                Call WriteZWL_U_D(String.Format("10 kN/m2 ≤ S < 15 kN/m2"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 10 kN/m2"), True, False)
            End If

        ElseIf iLoadCode = 22 Then
            Call WriteZWL_U_D(String.Format(" 　S=1.30×({1:f}+{2:f}×{3:f})+1.50×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　施工总荷载(设计值)"), False, False)
            If dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("S ≥ 15 kN/m2"), True, False)
            ElseIf dLoadMax >= 10 Then
                Call WriteZWL_U_D(String.Format("10 kN/m2 ≤ S < 15 kN/m2"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 10 kN/m2"), True, False)
            End If
        Else
            ' The Else branch prints each combination and its label on one line, unlike codes 0, 1
            ' and 3, which give each label its own line.
            Call WriteZWL_U_D(String.Format(" 可变荷载控制时荷载组合　S1=1.2×({1:f}+{2:f}×{3:f})+1.4×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoad), True, False)
            Call WriteZWL_U_D(String.Format(" 永久荷载控制时荷载组合　S2=1.35×({1:f}+{2:f}×{3:f})+1.4×0.7×{4:f}={5:f}kN/m2", iHeight, d5, d4, dThick, iShow, dLoad1), True, False)
            Call WriteZWL_U_D(String.Format(" S=max(S1,S2) = {0:f} kN/m2", dLoadMax), True, False)
            Call WriteZW_U_D(String.Format(" 　施工总荷载(设计值)"), False, False)
            If dLoadMax >= 15 Then
                Call WriteZWL_U_D(String.Format("S ≥ 15 kN/m2"), True, False)
            ElseIf dLoadMax >= 10 Then
                Call WriteZWL_U_D(String.Format("10 kN/m2 ≤ S < 15 kN/m2"), True, False)
            Else
                Call WriteZWL_U_D(String.Format("S < 10 kN/m2"), True, False)
            End If
        End If
        SetHead_2(False)
        Call Set_Color("Red")
        Call WriteS_U_D("危大工程判定结论：", True, False)
        Call SetDefault(False)
        Call WriteZW("  综上可知，根据《危险性较大的分部分项工程安全管理规定》住建部令第37号及关于实施37号令有关问题的通知[建办质(2018)31号]，", False, False)
        ' Tested in order of severity, so only the over-scale conclusion is written when both
        ' flags are set.
        If blnDayu15 Then
            Call Set_Color("Red")
            Call WriteS_U_D("此模板工程属超过一定规模的危险性较大的分部分项工程范围。", True, False)
            Call SetDefault(False)
            Call WriteZW("  条文规定：对于超过一定规模的危大工程，施工单位应当组织召开专家论证会对专项施工方案进行论证。实行施工总承包的，由施工总承包单位组织召开专家论证会。", False, False)
            Call WriteZWL("专家论证前专项施工方案应当通过施工单位审核和总监理工程师审查。", True, False)
        ElseIf blnDaYu10 Then
            Call Set_Color("Blue")
            Call WriteS_U_D("此模板工程属危险性较大的分部分项工程范围。", True, False)
            Call SetDefault(False)
            Call WriteZWL("  条文规定：专项施工方案应当由施工单位技术负责人审核签字、加盖单位公章，并由总监理工程师审查签字、加盖执业印章后方可实施。", True, False)
        Else
            ' No colour call precedes this sentence here. It is written in whatever state
            ' SetDefault left after the conclusion heading.
            Call WriteW("此模板工程不属于危险性较大的分部分项工程范围。", True, True, False)
        End If
        Call WriteT2("三、 安全等级判定", False)
        Call WriteZWL_U_D(String.Format("1.支撑架搭设高度判定"), True, False)
        Call WriteZW_U_D(String.Format("    架体搭设高度为 H = {0:f}m,", d1), False, False)
        ' A strict test, matching the d1 > 8 part of blnXinZeng.
        If d1 > 8 Then
            Call WriteZWL_U_D(String.Format("H ＞ 8m."), True, False)
        Else
            Call WriteZWL_U_D(String.Format("H ≤ 8m."), True, False)
        End If
        ' Must stay in step with the code 21 branch that computes dLoadK above.
        If iLoadCode = 21 Then
            Call WriteZWL_U_D(String.Format("2.荷载设计值判定"), True, False)
            Call WriteZWL_U_D(String.Format("  S&0&=1.30×({0:f}+{1:f}×{2:f})+1.50×{3:f}={4:f}kN/m2", d5, d4, dThick, iShow, dLoadK), True, False)
        Else
            Call WriteZWL_U_D(String.Format("2.荷载标准值判定"), True, False)
            Call WriteZWL_U_D(String.Format("  S&0&=({0:f}+{1:f}×{2:f})+{3:f}={4:f}kN/m2", d5, d4, dThick, iShow, dLoadK), True, False)
        End If
        ' A strict test against 15, matching the dLoadK part of blnXinZeng. Exactly 15 kN/m²
        ' prints ≤ 15.
        If dLoadK > 15 Then
            Call WriteZWL_U_D(String.Format("  S&0& ＞ 15 kN/m2"), True, False)
        Else
            Call WriteZWL_U_D(String.Format("  S&0& ≤ 15 kN/m2"), True, False)
        End If
        SetHead_2(False)
        Call Set_Color("Red")
        Call WriteS_U_D("安全等级判定结论：", True, False)
        Call SetDefault(False)
        ' Only blnXinZeng decides the grade text. Changing the limits above without changing the
        ' flag leaves the conclusion unchanged.
        If blnXinZeng Then
            Call WriteW("此脚手架工程安全等级为Ⅰ级，结构重要性系数应取值1.1。", False, True, False)
        Else
            Call WriteW("此脚手架工程安全等级为Ⅱ级，结构重要性系数可取值1.0。", True, True, False)
        End If
    End Sub
    ''' <summary>
    ''' Scaffold sheet, classified by frame height alone. No loads are read.
    ''' </summary>
    Private Sub WriteFrmJSJ(ByVal strWork As String, ByVal clsForm As Object)
        '脚手架计算书
        Dim iHeight As Double, iCodel As Double
        ' iCode takes 0, 4, 5, 10 or 22 from the forms. Only 10 changes behaviour below, through
        ' the 24 m grade limit and the cited 2021 standard.
        Dim iCode As Integer = 0
        Dim blnDaYu24, blnDaYu50, blnGREATER_THAN_40 As Boolean
        blnDaYu24 = False
        blnDaYu50 = False
        blnGREATER_THAN_40 = False
        ' Condition 0 applies the standing-frame limits. Four forms set 1, which applies the 20 m
        ' rules.
        Dim Condition As Integer = 0
        ' As in the other writers, a missing control or a failed conversion leaves iHeight at 0.
        ' The sheet then reports H = 0.00 and grade II.
        On Error Resume Next
        Select Case UCase(clsForm.Name)
            Case "FRMKOUJIANJSJ" '扣件
                ' Only the fastener form reads its height from Txt_High; most other forms use
                ' TextEdit1, TextEdit52 or TextEdit11.
                iHeight = Val(clsForm.Txt_High.Text) '总高度
                iCode = 0
            Case "FRMPANKOUJSJ"  '普通盘扣
                iHeight = Val(clsForm.TextEdit1.Text)
                iCode = 5
            Case "FRMPANKOUJSJ2021"  '普通盘扣
                iHeight = Val(clsForm.TextEdit1.Text)
                ' Code 10 lowers the grade-I limit from 40 m to 24 m for this form and for
                ' FRMPANKOUXT2021.
                iCode = 10
            Case "FRMPANKOUXT2021"
                iHeight = Val(clsForm.TextEdit52.Text)
                iCode = 10
                ' Condition 1 selects the 20 m rules used below for the cantilevered frames.
                Condition = 1
            Case "FRMWANKOUJSJ"  '碗口
                iHeight = Val(clsForm.TextEdit1.Text)
                iCode = 4
            Case "FRMXUANTIAOJSJ"   '扣件悬挑
                ' The height is read through the nested member JsJ_DS1. If either JsJ_DS1 or its
                ' TextEdit4 is absent, the read fails and iHeight stays 0.
                iHeight = Val(clsForm.JsJ_DS1.TextEdit4.Text)
                Condition = 1
                iCode = 0
            Case "FRMGGXUANTIAOJSJ"   '扣件悬挑
                iHeight = Val(clsForm.JsJ_DS1.TextEdit4.Text)
                Condition = 1
                iCode = 0
            Case "FRMBJLUNKOUJSJ"  '轮扣
                iHeight = Val(clsForm.TextEdit1.Text)
                iCode = 22
            Case "FRMBJLUNKOUXT"  '轮扣
                iHeight = Val(clsForm.TextEdit52.Text)
                Condition = 1
                iCode = 22
            Case "FRMBJLUNKOUMANGTANG"
                ' This form keeps Condition 0, so it uses the 24 m and 50 m limits despite sharing
                ' code 22 with the cantilevered FRMBJLUNKOUXT.
                iHeight = Val(clsForm.TextEdit11.Text)
                iCode = 22
        End Select

        ' Every case continues at jx2. Only Case 1 changes a value, setting iCodel.
        Select Case iCode
            Case 0
            Case 1
                iCodel = 0.9
            Case 2
                GoTo jx2
            Case 3
                GoTo jx2
            Case 4
                GoTo jx2
            Case 5
                GoTo jx2
            Case 10
                GoTo jx2
            Case 6
                GoTo jx2
            Case 8
                GoTo jx2
            Case 22
                GoTo jx2
        End Select
jx2:    If Condition = 0 Then
            If iHeight >= 50 Then
                blnDaYu50 = True
            ElseIf iHeight >= 24 Then
                blnDaYu24 = True
            End If
            If iCode = 10 Then
                ' Strict test: H = 24 exactly is hazardous through the inclusive test above but
                ' stays grade II under code 10.
                blnGREATER_THAN_40 = IIf(iHeight > 24, True, False)
            Else
                blnGREATER_THAN_40 = IIf(iHeight > 40, True, False)
            End If

        ElseIf Condition = 1 Then
            ' Condition 1 always sets one of the two flags, so a cantilevered frame is never
            ' classed outside the hazardous range. H = 15 is hazardous, and H = 20 is over-scale.
            If iHeight >= 20 Then
                blnDaYu50 = True
            Else
                blnDaYu24 = True
            End If
            ' Exactly 20 m is over-scale by the inclusive test above, yet it stays grade II
            ' because this test is strict.
            blnGREATER_THAN_40 = IIf(iHeight > 20, True, False)
        End If
        ' This runs after the branch above for both conditions and only adds flags. A Condition 1
        ' frame of 24 m or more therefore also gets the general height flags; for Condition 0 it
        ' repeats the same test.
        If iHeight >= 50 Then
            blnDaYu50 = True
        ElseIf iHeight >= 24 Then
            blnDaYu24 = True
        End If

        ' The sheet has the same three sections as the beam and slab sheets, but only the height
        ' is reported and tested.
        Call WriteT1("危大工程及安全等级判定计算书", False)
        Call SetHead_2(False)
        WriteZWL("依据规范:", True, False)
        Call SetDefault(False)
        ' Only code 10 cites a product standard; the other scaffold types cite just the general
        ' ones below.
        If iCode = 10 Then
            Call WriteZWL_U_D("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021", True, False)
        End If

        ' These general standards are cited for every scaffold form, after the 2021 disk-lock
        ' standard when iCode is 10.
        WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
        Call WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068－2018", True, False)
        Call WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
        Call WriteZWL_U_D("《危险性较大的分部分项工程安全管理规定》[住建部令第37号]", True, False)
        Call WriteZWL_U_D("住建部关于实施37号文有关问题的通知[建办质[2018]31号]", True, False)
        Call WriteT2("一、 参数信息", False)
        ' Section one prints only the height. No load or span is read for scaffold forms.
        Call WriteZWL_U_D(String.Format("脚手架架体高度为{0:f}m", iHeight), True, False)
        Call WriteT2("二、 危大工程判定计算", False)
        Call WriteZWL_U_D(String.Format("脚手架架体搭设高度判定"), True, False)
        Call WriteZW_U_D(String.Format("    搭设高度为 H = {0:f}m,", iHeight), False, False)
        ' The printed comparison follows Condition, and for Condition 1 only the 20 m comparison
        ' is written.
        If Condition = 0 Then
            If iHeight >= 50 Then
                Call WriteZWL_U_D(String.Format("H ≥ 50m."), True, False)
            ElseIf iHeight >= 24 Then
                Call WriteZWL_U_D(String.Format("24m ≤ H < 50m."), True, False)
            Else
                Call WriteZWL_U_D(String.Format("H < 24m."), True, False)
            End If
        ElseIf Condition = 1 Then
            If iHeight >= 20 Then
                Call WriteZWL_U_D(String.Format("悬挑架高度 H ≥ 20m."), True, False)
            Else
                Call WriteZWL_U_D(String.Format("悬挑架高度 H < 20m."), True, False)
            End If
        End If
        SetHead_2(False)
        Call Set_Color("Red")
        Call WriteS_U_D("危大工程判定结论：", True, False)
        Call SetDefault(False)
        Call WriteZW("  综上可知，根据《危险性较大的分部分项工程安全管理规定》住建部令第37号及关于实施37号令有关问题的通知[建办质(2018)31号]，", False, False)
        ' Tested in order of severity; the over-scale conclusion wins when both flags are set.
        If blnDaYu50 Then
            Call Set_Color("Red")
            Call WriteS_U_D("此脚手架工程属超过一定规模的危险性较大的分部分项工程范围。", True, False)
            Call SetDefault(False)
            Call WriteZW("  条文规定：对于超过一定规模的危大工程，施工单位应当组织召开专家论证会对专项施工方案进行论证。实行施工总承包的，由施工总承包单位组织召开专家论证会。", False, False)
            Call WriteZWL("专家论证前专项施工方案应当通过施工单位审核和总监理工程师审查。", True, False)
        ElseIf blnDaYu24 Then
            Call Set_Color("Blue")
            Call WriteS_U_D("此脚手架工程属危险性较大的分部分项工程范围。", True, False)
            Call SetDefault(False)
            Call WriteZWL("  条文规定：专项施工方案应当由施工单位技术负责人审核签字、加盖单位公章，并由总监理工程师审查签字、加盖执业印章后方可实施。", True, False)
        Else
            Call WriteW("此脚手架工程不属于危险性较大的分部分项工程范围。", True, True, False)
        End If
        Call WriteT2("三、 安全等级判定", False)
        Call WriteZWL_U_D(String.Format("脚手架搭设高度判定"), True, False)
        Call WriteZW_U_D(String.Format("    架体搭设高度为 H = {0:f}m,", iHeight), False, False)
        ' The printed grade comparison repeats the limit behind blnGREATER_THAN_40: 24 m for code
        ' 10, 40 m otherwise, and 20 m for Condition 1.
        If Condition = 0 Then
            ' Uses the same limit as blnGREATER_THAN_40: 24 m for code 10 and 40 m otherwise.
            If iCode = 10 Then
                If iHeight > 24 Then
                    Call WriteZWL_U_D(String.Format("H ＞ 24m."), True, False)
                Else
                    Call WriteZWL_U_D(String.Format("H ≤ 24m."), True, False)
                End If
            Else
                If iHeight > 40 Then
                    Call WriteZWL_U_D(String.Format("H ＞ 40m."), True, False)
                Else
                    Call WriteZWL_U_D(String.Format("H ≤ 40m."), True, False)
                End If
            End If
        ElseIf Condition = 1 Then
            ' Strict test, matching the IIf that set the grade flag for cantilevered frames.
            If iHeight > 20 Then
                Call WriteZWL_U_D(String.Format("悬挑架高度 H ＞ 20m."), True, False)
            Else
                Call WriteZWL_U_D(String.Format("悬挑架高度 H ≤ 20m."), True, False)
            End If
        End If
        SetHead_2(False)
        Call Set_Color("Red")
        Call WriteS_U_D("安全等级判定结论：", True, False)
        Call SetDefault(False)
        ' Set only for Condition 0 or 1; any other Condition value leaves it False, giving grade
        ' II.
        If blnGREATER_THAN_40 Then
            Call WriteW("此脚手架工程安全等级为Ⅰ级，结构重要性系数应取值1.1。", False, True, False)
        Else
            Call WriteW("此脚手架工程安全等级为Ⅱ级，结构重要性系数可取值1.0。", True, True, False)
        End If
    End Sub
End Class
