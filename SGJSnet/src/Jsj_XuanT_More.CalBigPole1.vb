' Writes the bar-design part of a steel-tube scaffold calculation report into the rich-text
' control frmTestMyControl.MyRechTxt1. It covers the big horizontal bar, checked as a three-span
' continuous beam, and the small horizontal bar, checked as a simply supported beam. Each routine
' pulls values from an already open file with Input in a fixed order. It interleaves them with
' fixed explanation text, formula images from the BMP folder under strPath, and result lines.
' Apart from iColumn + 1, nothing is computed here, so every printed result is the value the file
' holds. Integer flags in the same stream decide each verdict, and a failing flag clears the
' shared gblnOpt.
Imports DevExpress.XtraEditors
Imports System.Data.SQLite
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Columns.GridColumn
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid.GridControl
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.SpinEdit
Partial Public Class Jsj_XuanT_More
    Inherits ClsBK
#Region "写扣件式钢管脚手架设计计算书     *跳板荷载重量文件 *CAL_?_?.TXT"



#Region "*CAL_1_0.TXT 写大横杆设计 *CAL_1_5.TXT 写小横杆设计"

#Region "*CAL_1_0.TXT 写大横杆设计"
    ''' <summary>
    ''' Expects nFileNum to be open for sequential input and positioned at this section's data,
    ''' because every Input call consumes the next field in turn. The same few variables are reused
    ''' block after block, so a variable's meaning depends on which block last read it, not on its
    ''' name.
    ''' </summary>
    Private Sub CalBigPole1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String
        Dim fDeadL, fLiveL, fStaticL, fQ, fQ1, fQ2 As Single
        Dim iColumn, iFlag As Integer

        strTmp = ""
        ' The leading text field is consumed before the column count so that the following reads
        ' line up. iColumn only feeds the divisor printed as iColumn + 1, so iColumn = 2 prints
        ' "/3".
        Input(nFileNum, strTmp)
        Input(nFileNum, iColumn)
        With frmTestMyControl.MyRechTxt1
            '写一段说明
            .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
            .InsertString("大横杆在小横杆的上面。", False)
            .InsertLineString("", False)
            .InsertString("按照大横杆上面的脚手板和活荷载作为均布荷载计算大横杆的最大弯矩和变形。", False)
            .InsertLineString("", False)

            '自重荷载设计值 计算简图
            WriteT3("1.均布荷载值计算", False)
            ' fQ2 holds the bar self-weight only until the next block overwrites it, so it is
            ' printed immediately.
            Input(nFileNum, fQ2)
            .InsertString("大横杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '脚手板的荷载标准值 计算简图
            Input(nFileNum, fQ1)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fQ2)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(fQ1, "###0.000") & "×", False)
            .InsertString(Format(fDeadL, "###0.000") & "/", False)
            .InsertString(Format(iColumn + 1, "###0"), False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '活荷载标准值 计算简图
            Input(nFileNum, fQ1)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fQ2)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fQ1, "###0.000") & "×", False)
            .InsertString(Format(fDeadL, "###0.000") & "/", False)
            .InsertString(Format(iColumn + 1, "###0"), False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '静荷载的计算值 计算简图
            Input(nFileNum, fQ1)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fQ2)
            Input(nFileNum, fStaticL)
            .InsertString("    静荷载的计算值  ", False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            ' The factors gfDeadL_XiShu and gfLiveL_XiShu come from shared fields, not from the
            ' file, and are printed with two decimals. The shown product therefore agrees with the
            ' read result only if those fields hold the factors the file was produced with.
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fQ1, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fDeadL, "###0.000"), False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertString("    活荷载的计算值  ", False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fLiveL, "###0.000"), False)
            .InsertString("=" & Format(fStaticL, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '画计算简图
            WriteSpace(16)
            ' Image paths are built by plain concatenation, so strPath must already end with a
            ' path separator. Each image insertion is followed by SetDefault before more text is
            ' written.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_0.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(22)
            .InsertString("大横杆计算荷载组合简图(跨中最大弯矩和跨中最大挠度)", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(22)
            .InsertString("大横杆计算荷载组合简图(支座最大弯矩)", False)
            .InsertLineString("", False)

            '强度计算,计算公式
            WriteT3("2.抗弯强度计算", False)
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩", False)
            .InsertLineString("", False)
            .InsertString("跨中最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("跨中最大弯矩为", False)
            .InsertLineString("", False)
            '强度计算
            Input(nFileNum, fQ1)
            Input(nFileNum, fStaticL)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fQ2)
            .InsertString("    M", False)
            WriteDownNote("1", False)
            .InsertString("=(0.08×" & Format(fQ1, "###0.000") & "+", False)
            .InsertString("0.101×" & Format(fStaticL, "###0.000") & ")×", False)
            .InsertString(Format(fLiveL, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            '强度计算,计算公式
            .InsertString("支座最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("支座最大弯矩为", False)
            .InsertLineString("", False)
            '强度计算
            Input(nFileNum, fQ1)
            Input(nFileNum, fStaticL)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fQ2)
            .InsertString("    M", False)
            WriteDownNote("2", False)
            .InsertString("=-(0.10×" & Format(fQ1, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(fStaticL, "###0.000") & ")×", False)
            .InsertString(Format(fLiveL, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN.m", False)
            .InsertLineString("", False)


            .InsertString("我们选择支座弯矩和跨中弯矩的最大值进行强度验算：", False)
            .InsertLineString("", False)
            ' The stress line divides the selected moment fQ1, scaled by 10 to the 6th, by fLiveL
            ' printed with one decimal. The stress fQ2 is shown in N/mm².
            Input(nFileNum, fQ1)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fQ2)
            .InsertString("    σ=" & Format(fQ1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fLiveL, "###0.0"), False)
            .InsertString("=" & Format(fQ2, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' Only iFlag = 1 passes. Any other integer prints the failure text with the spacing
            ' suggestion and sets gblnOpt to False. The passing branch never sets gblnOpt back to
            ' True, so one failure stays recorded for the rest of the report. The limit shown
            ' comes from the shared fSteelT_Strength, not from the file.
            Input(nFileNum, iFlag)
            If iFlag = 1 Then
                WriteW("大横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("大横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            '挠度计算
            WriteT3("3.挠度计算", False)
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(4)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' These are the unfactored loads used for deflection. The static line shows
            ' fQ1+fDeadL=fQ2 and the live line shows fLiveL alone.
            Input(nFileNum, fQ1)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fQ2)
            .InsertLineString("", False)
            .InsertString("静荷载标准值", False)
            .InsertString(" q", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fQ1, "###0.000") & "+", False)
            .InsertString(Format(fDeadL, "###0.000"), False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertString("活荷载标准值", False)
            .InsertString(" q", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(fLiveL, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' Six reads fill the printed formula
            ' (0.677×fQ1+0.990×fQ)×fDeadL⁴/(100×fLiveL×10⁵×fStaticL)=fQ2 mm. The span fDeadL is
            ' printed with one decimal and fLiveL with two.
            Input(nFileNum, fQ1)
            Input(nFileNum, fQ)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fStaticL)
            Input(nFileNum, fQ2)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("    V=(0.677×", False)
            .InsertString(Format(fQ1, "###0.000") & "+0.990×", False)
            .InsertString(Format(fQ, "###0.000") & ")×", False)
            .InsertString(Format(fDeadL, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fLiveL, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fStaticL, "###0.0") & ")", False)
            .InsertString("=" & Format(fQ2, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' fQ1 is printed as the numerator of the span/150 limit. The verdict itself depends
            ' only on the flag read next, with the same 1-means-pass rule.
            Input(nFileNum, fQ1)
            Input(nFileNum, iFlag)
            If iFlag = 1 Then
                SetRed_Color(False)           '设置颜色为红颜色
                WriteW("大横杆的最大挠度小于" & Format(fQ1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("大横杆的最大挠度大于" & Format(fQ1, "###0.0") & "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub
#End Region

#Region "CAL3.TXT 写小横杆设计"
    ''' <summary>
    ''' Uses the same read-and-print contract as CalBigPole1: a text field and a column count first,
    ''' then a fixed sequence of fields that must match the file's write order exactly.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String      '存放计算用的变量
        Dim fQ1, fQ2 As Single
        Dim fWeight, fStaticL, fLiveL, fDeadL As Single
        Dim iColunm, iFlag As Integer

        strTmp = ""
        Input(nFileNum, strTmp)
        Input(nFileNum, iColunm)
        With frmTestMyControl.MyRechTxt1
            '写一段说明
            .InsertLineString("", False)
            .InsertString("小横杆按照简支梁进行强度和挠度计算，", False)
            .InsertString("小横杆在大横杆的上面。", False)
            .InsertLineString("", False)
            .InsertString("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。", False)
            .InsertLineString("", False)

            '自重荷载设计值 计算简图
            WriteT3("1.均布荷载值计算", False)
            ' fWeight is reused as the result slot of each of the first three load blocks, so it
            ' is printed right after each read.
            Input(nFileNum, fWeight)
            .InsertString("小横杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '脚手板的荷载标准值 计算简图
            Input(nFileNum, fQ1)
            Input(nFileNum, fStaticL)
            Input(nFileNum, fWeight)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(fQ1, "###0.000") & "×", False)
            .InsertString(Format(fStaticL, "###0.000") & "/", False)
            ' As for the big bar, the divisor is iColumn + 1, so a count of 1 divides by 2.
            .InsertString(Format(iColunm + 1, "###0"), False)
            .InsertString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            .InsertLineString("", False)


            '活荷载标准值 计算简图
            Input(nFileNum, fQ1)
            Input(nFileNum, fStaticL)
            Input(nFileNum, fWeight)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fQ1, "###0.000") & "×", False)
            .InsertString(Format(fStaticL, "###0.000") & "/", False)
            .InsertString(Format(iColunm + 1, "###0"), False)
            .InsertString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '作用在小横杆上的总的荷载计算
            Input(nFileNum, fQ1)
            Input(nFileNum, fStaticL)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fWeight)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fQ1, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fStaticL, "###0.000") & "+", False)
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fLiveL, "###0.000"), False)
            .InsertString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '画计算简图
            WriteSpace(16)
            ' Only one diagram is inserted for this bar, since a simply supported beam has a
            ' single loading case here.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(24)
            .InsertString("小横杆计算简图", False)
            .InsertLineString("", False)

            '强度计算,计算公式
            WriteT3("2.抗弯强度计算", False)
            .InsertString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)

            '强度计算
            Input(nFileNum, fQ1)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fQ2)
            .InsertString("M=" & Format(fQ1, "###0.000") & "×", False)
            .InsertString(Format(fLiveL, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            Input(nFileNum, fQ1)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fQ2)
            '强度计算
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(fQ1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fLiveL, "###0.0"), False)
            .InsertString("=" & Format(fQ2, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' Same flag rule as the big bar. A failure also suggests changing row spacing or
            ' longitudinal spacing, or adding bars between main nodes, and clears gblnOpt.
            Input(nFileNum, iFlag)
            If iFlag = 1 Then
                WriteW("小横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("小横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            '挠度计算
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            .InsertString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' The deflection load is printed as the unfactored sum of three read terms; the total
            ' fQ2 is read rather than added.
            Input(nFileNum, fQ1)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fQ2)
            .InsertLineString("", False)
            .InsertString("荷载标准值", False)
            .InsertString("q", False)
            .InsertString("=" & Format(fQ1, "###0.000") & "+", False)
            .InsertString(Format(fDeadL, "###0.000") & "+", False)
            .InsertString(Format(fLiveL, "###0.000"), False)
            .InsertString("=" & Format(fQ2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)


            ' Five reads fill V=5.0×fQ1×fDeadL⁴/(384×fLiveL×10⁵×fStaticL)=fQ2 mm. The span is
            ' printed with one decimal.
            Input(nFileNum, fQ1)
            Input(nFileNum, fDeadL)
            Input(nFileNum, fLiveL)
            Input(nFileNum, fStaticL)
            Input(nFileNum, fQ2)
            .InsertString("简支梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=5.0×", False)
            .InsertString(Format(fQ1, "###0.000") & "×", False)
            .InsertString(Format(fDeadL, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fLiveL, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fStaticL, "###0.0") & ")", False)
            .InsertString("=" & Format(fQ2, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' The span for the span/150 limit is read before the flag. Both must be consumed here
            ' so that whatever reads the file next starts at the right field.
            Input(nFileNum, fQ1)
            Input(nFileNum, iFlag)
            If iFlag = 1 Then
                WriteW("小横杆的最大挠度小于" & Format(fQ1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("小横杆的最大挠度大于" & Format(fQ1, "###0.0") & "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub
#End Region

#End Region

#End Region

End Class
