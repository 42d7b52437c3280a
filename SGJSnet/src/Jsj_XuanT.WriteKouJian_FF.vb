' Writes the fastener anti-slip check section of the calculation report into the rich text
' control, reading its values one by one from an already-open sequential file. The loads are read
' as finished numbers and only printed, so the order of Input calls must match the order in which
' the file was written. Which formula and load expression are shown depends on nMark_GuiFan, and a
' final flag read from the file picks the verdict text.
Option Strict Off
Option Explicit On

Imports System.Math
Imports TXTextControl

Partial Public Class Jsj_XuanT
    Inherits ClsBK

#Region "连接扣件抗滑承载力验算"
    ''' <summary>
    ''' nFileNum must be an open input file positioned at this section; the read order is a note
    ''' string, a count, three values for the bar weight, four each for the board, live load and
    ''' total load, then the verdict flag.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim s_Note As String
        Dim fP1, fl_a, fl_b, fP2 As Single
        Dim nNum As Integer
        Dim nFF As Integer

        s_Note = ""
        Input(nFileNum, s_Note)
        Input(nFileNum, nNum)

        With frmTestMyControl.MyRechTxt1
            ' Code values 0, 2 and 3 use the form with the importance factor applied to R; any
            ' other value prints the plain R ≤ Rc form.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
                WriteSpace(32)
                .InsertString("γ", False)
                WriteDownNote("0", False)
                .InsertString("R ≤ R", False)
                WriteDownNote("c", False)
                .InsertLineString("", False)
                .InsertString("其中  R", False)
                WriteDownNote("c", False)
                .InsertLineString(" —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", False)
                .InsertLineString("     R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
                .InsertString("     γ", False)
                WriteDownNote("0", False)
                .InsertLineString(" —— 结构重要性系数；", False)
            Else
                .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算(规范5.2.5):", False)
                WriteSpace(32)
                .InsertString("R ≤ R", False)
                WriteDownNote("c", False)
                .InsertLineString("", False)
                .InsertString("其中  R", False)
                WriteDownNote("c", False)
                .InsertLineString(" —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", False)
                .InsertLineString("     R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            End If

            '横杆自重
            Input(nFileNum, fP1)
            Input(nFileNum, fl_a)
            Input(nFileNum, fP2)

            .InsertString("横杆的自重标准值  ", False)
            .InsertString("  P", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fP1, "###0.000") & "×", False)
            .InsertString(Format(fl_a, "###0.000"), False)
            .InsertString("=" & Format(fP2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            '脚手板
            Input(nFileNum, fP1)
            Input(nFileNum, fl_a)
            Input(nFileNum, fl_b)
            Input(nFileNum, fP2)

            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(fP1, "###0.000") & "×", False)
            .InsertString(Format(fl_a, "###0.000") & "×", False)
            .InsertString(Format(fl_b, "###0.000") & "/", False)
            ' The displayed divisor is nNum + 1, so a count of 2 prints "/3"; the result after "="
            ' is the value read from the file, not one worked out here.
            .InsertString(Format(nNum + 1, "###0"), False)
            .InsertString("=" & Format(fP2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            '施工活荷载计算
            Input(nFileNum, fP1)
            Input(nFileNum, fl_a)
            Input(nFileNum, fl_b)
            Input(nFileNum, fP2)

            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fP1, "###0.000") & "×", False)
            .InsertString(Format(fl_a, "###0.000") & "×", False)
            .InsertString(Format(fl_b, "###0.000") & "/", False)
            .InsertString(Format(nNum + 1, "###0"), False)
            .InsertString("=" & Format(fP2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' These four values are the bar weight, board load, live load and their combined
            ' design value, in that order.
            Input(nFileNum, fP1)
            Input(nFileNum, fl_a)
            Input(nFileNum, fl_b)
            Input(nFileNum, fP2)

            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                ' Factors come from class-level fields and are printed with two decimals (three
                ' for the importance factor), so a stored 1.2 shows as "1.20".
                WriteZW_U_D("      荷载的计算值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fP1, "###0.000"), False, False)
                .InsertString("+" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fl_a, "###0.000") & "+", False)
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fl_b, "###0.000"), False)
                .InsertLineString(") = " & Format(fP2, "###0.000") & "kN", False)
            Else
                .InsertString("      荷载的计算值  R", False)
                .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fP1, "###0.000") & "+", False)
                .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fl_a, "###0.000") & "+", False)
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fl_b, "###0.000"), False)
                .InsertLineString("=" & Format(fP2, "###0.000") & "kN", False)
            End If

            ' The flag reads 1 when a single fastener suffices and 2 when a double fastener is
            ' needed. Any other value, including 0, is treated as a failure and clears gblnOpt,
            ' which marks the whole design as not passing.
            Input(nFileNum, nFF)
            If nFF = 1 Then
                WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf nFF = 2 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)

            ' Formatting is reset before the fixed explanatory note, so it does not inherit the
            ' styling used for the verdict line.
            SetDefault(False)
            .InsertString("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", False)
            .InsertLineString("", False)
            .InsertString("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN；", False)
            .InsertLineString("", False)
        End With
    End Sub
#End Region

End Class
