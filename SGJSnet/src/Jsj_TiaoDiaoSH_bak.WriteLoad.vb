' Reads the stored results of a scaffold load calculation from a sequential text file that the
' caller has already opened, and writes them as formatted Chinese report text into the shared
' rich-text control frmTestMyControl.MyRechTxt1. Each routine takes the open file number and pulls
' fields with VB Input in a fixed order. The caller must therefore call the routines in the same
' order the file sections were written, and each routine must read exactly its own fields; one
' field too many or too few shifts every value read afterwards. CalSmallPole1 and WriteKouJian_FF
' only read through their sections, while WriteLoad mixes reads with report output. Results are
' printed as the file gives them and are never recomputed here.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports System.Windows.Forms
Imports System.Drawing
Imports GarlaVik
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports TXTextControl

Partial Public Class Jsj_TiaoDiaoSH_bak
    Inherits ClsBK
#Region "内部子过程和函数"
    ''' <summary>
    ''' Reads a header string and a length field, then reads the rest of this section into scratch
    ''' variables that each read overwrites, so its only lasting effect is moving the file position
    ''' to the next section. The field types matter because Input converts each text field to the
    ''' type of the variable it fills.
    ''' </summary>
    Private Sub CalSmallPole1(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim strValue As String = ""
        Dim nValue As Single
        Dim nWidth As Single
        Dim nHeight As Single
        Dim nFlag As Single
        Dim nGLength, nGNum As Integer
        Dim Spa As Single

        Input(nFileNum, strValue)
        Input(nFileNum, nGLength)
        Dim Mysend As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' A zero length means the section has only the two header fields; reading any more would
        ' take values from the next section.
        If nGLength = 0 Then
        Else
            ' The blank-line groups follow the record layout, with 3, 4 or 5 fields per group and
            ' 42 fields after the length in total; nGNum is read as Integer at both of its
            ' positions.
            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nHeight)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nHeight)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nHeight)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nHeight)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nFlag)
            Input(nFileNum, nGNum)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nHeight)
            Input(nFileNum, Spa)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nHeight)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nHeight)
            Input(nFileNum, Spa)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nWidth)
            Input(nFileNum, nFlag)

            Input(nFileNum, nValue)
            Input(nFileNum, nGNum)
        End If
        Mysend = Nothing
    End Sub
    ''' <summary>
    ''' Reads the same way as CalSmallPole1 but with no length gate: a header string, an integer
    ''' count, fifteen Single fields and a closing Integer, which is always 18 fields.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim ValueNum As Integer
        Dim strValue1 As String = ""
        Dim nValue3 As Integer
        Dim nValue4 As Single
        Dim nValue5 As Single
        Dim nValue7 As Single
        Dim nValue14 As Single

        Input(nFileNum, strValue1)
        Input(nFileNum, ValueNum)
        Dim Mysend As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Input(nFileNum, nValue4)
        Input(nFileNum, nValue5)
        Input(nFileNum, nValue14)
        Input(nFileNum, nValue4)
        Input(nFileNum, nValue5)
        Input(nFileNum, nValue7)
        Input(nFileNum, nValue14)
        Input(nFileNum, nValue4)
        Input(nFileNum, nValue5)
        Input(nFileNum, nValue7)
        Input(nFileNum, nValue14)
        Input(nFileNum, nValue4)
        Input(nFileNum, nValue5)
        Input(nFileNum, nValue7)
        Input(nFileNum, nValue14)
        Input(nFileNum, nValue3)
        Mysend = Nothing

    End Sub

    ''' <summary>
    ''' Writes the load section of the report. Each block reads its factors and the stored result,
    ''' then prints them as a formula, for example "N(G1) = a×b(+c×d)=r kN". The printed result is
    ''' always the value from the file, so the shown arithmetic matches only if the file is
    ''' consistent. The optional blocks read their fields only when their flag or case selects them,
    ''' so the file must leave out the fields of any block that is skipped.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nValue As Single
        Dim nValuek As Single
        Dim nValue2 As Single
        Dim nValue6 As Single
        Dim nValue14 As Single
        Dim nFlag As Integer
        Dim nHeight As Integer
        Dim ValueNum As Integer
        Dim strValue As String = ""

        ' The leading string field is a section label and is read only to keep later reads
        ' aligned; it is not printed.
        Input(nFileNum, strValue)
        Dim Mysend As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        With Mysend
            .InsertString("作用于挑架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            .InsertString("静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            '单位长度立杆承受的架体自重
            Input(nFileNum, nValue)
            ' Five fields in order: first factor, second factor, optional second product pair, and
            ' the stored total nValue14.
            Input(nFileNum, nValuek)
            Input(nFileNum, nValue2)
            Input(nFileNum, nValue6)
            Input(nFileNum, nValue14)
            ' The heading uses four decimals and the formula below uses three, so 0.12345 shows as
            ' "0.1235" here and "0.123" in the formula.
            .InsertString("(1)单位长立杆承受的架体自重标准值(kN/m)；取值" & Format(nValue, "###0.0000"), False)
            .InsertLineString("", False)
            WriteSpace(4)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " & Format(nValue, "###0.000") & "×", False)
            .InsertString(Format(nValuek, "###0.000"), False)
            ' The second product term is shown only above 0.01; a value of 0.005 hides it, but
            ' nValue14 is still printed as the total.
            If nValue2 > 0.01 Then
                .InsertString("+" & Format(nValue2, "###0.000") & "×", False)
                .InsertString(Format(nValue6, "###0.000"), False)
            End If
            .InsertString("=" & Format(nValue14, "###0.000") & "kN", False)
            .InsertLineString("", False)

            '脚手板的自重标准值
            Input(nFileNum, nValue)
            Input(nFileNum, nFlag)
            .InsertString("(2)脚手板的自重标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            ' Flags 0 to 3 pick the board type in the text; any other flag prints the heading with
            ' no type and no value.
            If nFlag = 0 Then
                .InsertString("采用冲压钢脚手板，标准值为" & Format(nValue, "###0.00"), False)
            ElseIf nFlag = 1 Then
                .InsertString("采用竹串片脚手板，标准值为" & Format(nValue, "###0.00"), False)
            ElseIf nFlag = 2 Then
                .InsertString("采用木脚手板，标准值为" & Format(nValue, "###0.00"), False)
            ElseIf nFlag = 3 Then
                .InsertString("采用竹笆片脚手板，标准值为" & Format(nValue, "###0.00"), False)
            End If
            .InsertLineString("", False)

            ' nValue still holds the board load read just above and is reused as the first factor
            ' of the N(G2) formula.
            Input(nFileNum, nHeight)
            Input(nFileNum, nValuek)
            Input(nFileNum, nValue2)
            Input(nFileNum, nValue6)
            Input(nFileNum, nFlag)
            Input(nFileNum, nValue14)
            WriteSpace(4)
            .InsertString("N", False)
            WriteDownNote("G2", False)
            .InsertString(" = " & Format(nValue, "###0.000") & "×", False)
            ' nHeight is an Integer, so "###0" prints whole numbers only, for example 3 gives "3".
            .InsertString(Format(nHeight, "###0") & "×", False)
            .InsertString(Format(nValuek, "###0.000") & "×(", False)
            .InsertString(Format(nValue2, "###0.000") & "+", False)
            .InsertString(Format(nValue6, "###0.000") & ")", False)
            ' This nFlag is the field read above, not the board-type flag; when it is 1 the
            ' formula gains "/2".
            If nFlag = 1 Then .InsertString("/2", False)
            .InsertString("=" & Format(nValue14, "###0.000") & "kN", False)
            .InsertLineString("", False)

            '栏杆与挡脚手板自重的标准值
            Input(nFileNum, nValue)
            Input(nFileNum, nFlag)
            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            If nFlag = 0 Then
                .InsertString("采用栏杆、冲压钢脚手板挡板，标准值为" & Format(nValue, "###0.00"), False)
            ElseIf nFlag = 1 Then
                .InsertString("采用栏杆、竹串片脚手板挡板，标准值为" & Format(nValue, "###0.00"), False)
            ElseIf nFlag = 2 Then
                .InsertString("采用栏杆、木脚手板标挡板，准值为" & Format(nValue, "###0.00"), False)
            ElseIf nFlag = 3 Then
                .InsertString("采用栏杆、竹笆片脚手板挡板，标准值为" & Format(nValue, "###0.00"), False)
            End If
            .InsertLineString("", False)
            ' nFlag is reused here as an integer multiplier and printed as the third factor, while
            ' nValue still holds the railing load from the block start.
            Input(nFileNum, nFlag)
            Input(nFileNum, nValuek)
            Input(nFileNum, nValue14)
            WriteSpace(4)
            .InsertString("N", False)
            WriteDownNote("G3", False)
            .InsertString(" = " & Format(nValue, "###0.000") & "×", False)
            .InsertString(Format(nValuek, "###0.000") & "×", False)
            .InsertString(Format(nFlag, "###0") & "", False)
            .InsertString("=" & Format(nValue14, "###0.000") & "kN", False)
            .InsertLineString("", False)

            '吊挂的安全设施荷载
            Input(nFileNum, nValue)
            ' The safety-net load read just before this heading becomes the first factor of the
            ' N(G4) formula.
            .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertString(Format(nValue, "###0.000"), False)
            .InsertLineString("", False)
            Input(nFileNum, nValuek)
            Input(nFileNum, nValue2)
            Input(nFileNum, nValue14)
            WriteSpace(4)
            .InsertString("N", False)
            WriteDownNote("G4", False)
            .InsertString(" = " & Format(nValue, "###0.000") & "×", False)
            .InsertString(Format(nValuek, "###0.000") & "×", False)
            .InsertString(Format(nValue2, "###0.000"), False)
            .InsertString("=" & Format(nValue14, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The total static load is read from the file rather than summed from the four values
            ' printed above.
            Input(nFileNum, nValue14)
            '总轴心力
            .InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            .InsertString(" = N", False)
            WriteDownNote("G1", False)
            .InsertString("+N", False)
            WriteDownNote("G2", False)
            .InsertString("+N", False)
            WriteDownNote("G3", False)
            .InsertString("+N", False)
            WriteDownNote("G4", False)
            .InsertString(" = " & Format(nValue14, "###0.000") & "kN。", False)
            .InsertLineString("", False)

            '活荷载
            .InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
            .InsertLineString("", False)

            ' The live-load line multiplies four stored factors and halves them in the text
            ' ("/2"), following the half-of-one-bay rule stated above; the result is again the
            ' stored nValue14.
            Input(nFileNum, nValue)
            Input(nFileNum, nHeight)
            Input(nFileNum, nValuek)
            Input(nFileNum, nValue2)
            Input(nFileNum, nValue14)
            .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            .InsertString(" = " & Format(nValue, "###0.000") & "×", False)
            .InsertString(Format(nHeight, "###0") & "×", False)
            .InsertString(Format(nValuek, "###0.000") & "×", False)
            .InsertString(Format(nValue2, "###0.000") & "/2", False)
            .InsertString("=" & Format(nValue14, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' This wind flag governs both the wind-load block and the with-wind axial-force block
            ' at the next If. When it is not 1, none of their fields, including the with-wind case
            ' number, are read.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                .InsertLineString("", False)
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                WriteSpace(4)
                ' strPath is joined to the bitmap name with no separator, so it must end with a
                ' backslash.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100.0R, 100.0R, True, False)
                SetDefault(False)
                Input(nFileNum, nValue)
                .InsertString("其中  W", False)
                WriteDownNote("0", False)
                .InsertString(" —— 基本风压(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")，W", False)
                WriteDownNote("0", False)
                .InsertString(" = " & Format(nValue, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, nValue2)
                .InsertString("     U", False)
                WriteDownNote("z", False)
                .InsertString(" —— 风荷载高度变化系数，U", False)
                WriteDownNote("z", False)
                .InsertString(" = " & Format(nValue2, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, nValue6)
                .InsertString("     U", False)
                WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：U", False)
                WriteDownNote("s", False)
                .InsertString(" = " & Format(nValue6, "###0.000"), False)
                .InsertLineString("", False)

                ' Wk is shown as W0×Uz×Us; with factors 0.450, 1.000 and 0.800 the line reads
                ' "=0.360" only if the file stores that result.
                Input(nFileNum, nValue14)
                .InsertString("经计算得到，风荷载标准值 W", False)
                WriteDownNote("k", False)
                .InsertString(" = " & Format(nValue, "###0.000") & "×", False)
                .InsertString(Format(nValue2, "###0.000") & "×", False)
                .InsertString(Format(nValue6, "###0.000"), False)
                .InsertString(" = " & Format(nValue14, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If

            If nFlag = 1 Then '有风荷载
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                .InsertLineString("", False)
                .InsertString("    N = 1.2N", False)
                WriteDownNote("G", False)
                .InsertString(" + 0.9×1.4N", False)
                WriteDownNote("Q", False)
                .InsertLineString("", False)

                ' The case number picks the formula. Cases 0 and 1 read three fields and print
                ' 1.2×NG+0.9×1.4×NQ. Cases 2 and 3 read five fields and print that sum divided by
                ' the integer nHeight and multiplied by nValue6, which is shown to two decimals.
                ' Any other number reads nothing more.
                Input(nFileNum, ValueNum)
                If ValueNum = 0 Or ValueNum = 1 Then
                    Input(nFileNum, nValue)
                    Input(nFileNum, nValue2)
                    Input(nFileNum, nValue14)
                    .InsertString("经过计算得到，底部立杆的最大轴向压力N=1.2×", False)
                    .InsertString(Format(nValue, "###0.000") & "+0.9×1.4×", False)
                    .InsertString(Format(nValue2, "###0.000") & "=", False)
                    .InsertString(Format(nValue14, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                ElseIf ValueNum = 2 Or ValueNum = 3 Then
                    Input(nFileNum, nValue)
                    Input(nFileNum, nValue2)
                    Input(nFileNum, nHeight)
                    Input(nFileNum, nValue6)
                    Input(nFileNum, nValue14)
                    .InsertString("考虑到分段卸荷作用，经过计算得到，挑架立杆的最大轴向压力N=(1.2×", False)
                    .InsertString(Format(nValue, "###0.000") & "+0.9×1.4×", False)
                    .InsertString(Format(nValue2, "###0.000") & ")/", False)
                    .InsertString(Format(nHeight, "###0") & "×", False)
                    .InsertString(Format(nValue6, "###0.00") & "=", False)
                    .InsertString(Format(nValue14, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                End If
            End If

            '不考虑风荷载时
            .InsertLineString("", False)
            ' This block is written whatever the wind flag, so the file always holds its case
            ' number and fields.
            .InsertString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            .InsertString("    N = 1.2N", False)
            WriteDownNote("G", False)
            .InsertString(" + 1.4N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)

            ' A second case number, read separately from the with-wind one, chooses between the
            ' same two layouts using the 1.4 factor and no 0.9 combination factor.
            Input(nFileNum, ValueNum)
            If ValueNum = 0 Or ValueNum = 1 Then
                Input(nFileNum, nValue)
                Input(nFileNum, nValue2)
                Input(nFileNum, nValue14)
                .InsertString("经过计算得到，挑架立杆的最大轴向压力N=1.2×", False)
                .InsertString(Format(nValue, "###0.000") & "+1.4×", False)
                .InsertString(Format(nValue2, "###0.000") & "=", False)
                .InsertString(Format(nValue14, "###0.000") & "kN", False)
                .InsertLineString("", False)
            ElseIf ValueNum = 2 Or ValueNum = 3 Then
                Input(nFileNum, nValue)
                Input(nFileNum, nValue2)
                Input(nFileNum, nHeight)
                Input(nFileNum, nValue6)
                Input(nFileNum, nValue14)
                .InsertString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力N=(1.2×", False)
                .InsertString(Format(nValue, "###0.000") & "+1.4×", False)
                .InsertString(Format(nValue2, "###0.000") & ")/", False)
                .InsertString(Format(nHeight, "###0") & "×", False)
                .InsertString(Format(nValue6, "###0.00") & "=", False)
                .InsertString(Format(nValue14, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            ' The moment block has its own flag, read independently of the earlier wind flag, so
            ' the file carries both fields.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("    M", False)
                WriteDownNote("W", False)
                .InsertString(" = 0.9×1.4W", False)
                WriteDownNote("k", False)
                .InsertString("l", False)
                WriteDownNote("a", False)
                .InsertString("h", False)
                WriteUpNote("2", False)
                .InsertString("/10", False)
                .InsertLineString("", False)
                .InsertString("其中  W", False)
                WriteDownNote("k", False)
                .InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆的纵距 (m)；", False)
                .InsertLineString("", False)
                .InsertString("      h —— 立杆的步距 (m)。", False)
                .InsertLineString("", False)
                ' Here the stored result is read before its factors, unlike the other blocks, so
                ' the read order must stay result, Wk, la, h.
                Input(nFileNum, nValue14)
                Input(nFileNum, nValue)
                Input(nFileNum, nValue2)
                Input(nFileNum, nValue6)
                .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                .InsertString("    M", False)
                WriteDownNote("w", False)
                .InsertString("=0.9×1.4×" & Format(nValue, "###0.000") & "×", False)
                .InsertString(Format(nValue2, "###0.000") & "×", False)
                .InsertString(Format(nValue6, "###0.000") & "×", False)
                ' nValue6 is printed twice because it stands for h in the h²; for example, h =
                ' 1.800 appears as "1.800×1.800/10".
                .InsertString(Format(nValue6, "###0.000") & "/10=", False)
                .InsertString(Format(nValue14, "###0.000") & "kN.m", False)
                .InsertLineString("", False)
            End If
        End With
        Mysend = Nothing
    End Sub

#End Region

End Class
