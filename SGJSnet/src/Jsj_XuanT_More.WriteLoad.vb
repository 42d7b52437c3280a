' Writes the load section of a scaffold calculation report into the rich-text control on
' frmTestMyControl, taking every number from a file already opened under nFileNum. WriteLoad reads
' values with sequential Input calls and places them between fixed Chinese sentences. The
' sentences cover dead loads NG1 to NG4 and their total, the live load NQ, an optional wind load,
' the bottom-pole axial force with and without wind, and an optional wind bending moment. Results
' are read from the file rather than recomputed here. The file must therefore hold its fields in
' exactly the order, and under the same flags, that these reads expect, since each read depends on
' the position left by the one before.
Imports DevExpress.XtraEditors

Imports Xceed.Words.NET
Imports Xceed.Document.NET



Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Imports DevExpress.XtraGrid.Rows
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class Jsj_XuanT_More
    Inherits ClsBK


    ''' <summary>
    ''' strPath is the folder prefix for the wind formula bitmap. nFileNum must refer to a file
    ''' opened for sequential input and positioned at the start of this section. Flag fields read
    ''' from the file decide which optional paragraphs appear and which further fields are consumed,
    ''' so the sequence of reads changes with the data.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        ' a to f are scratch Singles reused for different quantities across paragraphs. A value
        ' holds only until the next Input into the same variable, and some paragraphs reuse a
        ' value read for the previous paragraph.
        Dim a As Single
        Dim b As Single
        Dim c As Single
        Dim d As Single
        Dim e As Single
        Dim f As Single
        Dim i As Integer
        Dim j As Integer
        Dim objRechTxt As MyRechTxt2 '定义为对象引用变量

        Dim strLineInfo As String


        strLineInfo = ""
        ' Consumes the leading field of the section so that the numeric reads below start at the
        ' first load value; strLineInfo is not used again.
        Input(nFileNum, strLineInfo)

        ' All writes go to the control held by frmTestMyControl, so this section is added to
        ' whatever earlier sections already wrote there.
        objRechTxt = frmTestMyControl.MyRechTxt1

        objRechTxt.InsertString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。")
        objRechTxt.InsertLineString()

        objRechTxt.InsertString("静荷载标准值包括以下内容：")
        objRechTxt.InsertLineString()

        ' NG1 takes five fields: factors a and b, an optional second pair c and d, and the stated
        ' result e.
        Input(nFileNum, a)
        Input(nFileNum, b)
        Input(nFileNum, c)
        Input(nFileNum, d)
        Input(nFileNum, e)

        ' '###0.0000' keeps at least one integer digit and four decimals, so 0.1248 prints as
        ' 0.1248 here, while the '###0.000' formula line below rounds it to 0.125.
        objRechTxt.InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；" & _
                                                            "本例为" & _
                                  Format(a, "###0.0000"))
        objRechTxt.InsertLineString()

        WriteSpace(4)

        objRechTxt.InsertString("N")
        WriteDownNote("G1")
        objRechTxt.InsertString(" = " & Format(a, "###0.000") & _
                                                "×")
        objRechTxt.InsertString(Format(b, "###0.000"))
        ' The second product term is printed only when c exceeds 0.01; with c = 0 the line reads
        ' a×b=e. d is read from the file in either case.
        If c > 0.01 Then
            objRechTxt.InsertString("+" & Format(c, "###0.000") & _
                                                    "×")
            objRechTxt.InsertString(Format(d, "###0.000"))

        End If
        objRechTxt.InsertString("=" & Format(e, "###0.000") & _
                                                         "kN")
        objRechTxt.InsertLineString()
        ' a is the board weight and j the board-type code 0 to 3; any other code prints no
        ' description, leaving only the heading on the line.
        Input(nFileNum, a)
        Input(nFileNum, j)
        objRechTxt.InsertString("(2)脚手板的自重标准值(kN/m")
        WriteUpNote("2")
        objRechTxt.InsertString(")；")
        If j = 0 Then
            objRechTxt.InsertString("本例采用冲压钢脚手板，标" & _
                                            "准值为" & _
                                            Format(a, "###0.00"))
        ElseIf j = 1 Then
            objRechTxt.InsertString("本例采用竹串片脚手板，标" & _
                                            "准值为" & _
                                            Format(a, "###0.00"))
        ElseIf j = 2 Then
            objRechTxt.InsertString("本例采用木脚手板，标准值为" & Format(a, "###0.00"))
        ElseIf j = 3 Then
            objRechTxt.InsertString("本例采用竹笆片脚手板，标准值为" & Format(a, "###0.00"))
        End If
        objRechTxt.InsertLineString()

        ' a still holds the board weight read above, so NG2 is built from it plus the count i, the
        ' factors b, c and d, the halving flag j and the result e.
        Input(nFileNum, i)
        Input(nFileNum, b)
        Input(nFileNum, c)
        Input(nFileNum, d)
        Input(nFileNum, j)
        Input(nFileNum, e)
        WriteSpace(4)
        objRechTxt.InsertString("N")
        WriteDownNote("G2")
        objRechTxt.InsertString(" = " & _
                                                    Format(a, "###0.000") & _
                                        "×")
        ' i is an Integer, so '###0' prints it without decimals.
        objRechTxt.InsertString(Format(i, "###0") + "×")
        objRechTxt.InsertString(Format(b, "###0.000") + "×(")
        objRechTxt.InsertString(Format(c, "###0.000") + "+")
        objRechTxt.InsertString(Format(d, "###0.000") + ")")
        ' j = 1 appends /2 to the displayed formula. For a=0.35, i=2, b=1.5, c=1.05, d=0.3 and j=1
        ' the text reads 0.350×2×1.500×(1.050+0.300)/2=, followed by e as read; e is not checked
        ' against the factors.
        If j = 1 Then
            objRechTxt.InsertString("/2")

        End If
        objRechTxt.InsertString("=" & Format(e, "###0.000") & _
                                                    "kN")
        objRechTxt.InsertLineString()

        ' The railing and toe-board weight a and its type code j use the same 0 to 3 mapping as
        ' the scaffold boards.
        Input(nFileNum, a)
        Input(nFileNum, j)

        objRechTxt.InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；")
        If j = 0 Then

            objRechTxt.InsertString("本例采用栏杆、冲压钢脚手板挡板，标" & _
                                          "准值为" & _
                                          Format(a, "###0.00"))
        ElseIf j = 1 Then
            objRechTxt.InsertString("本例采用栏杆、竹串片脚手板挡板，标" & _
                                                        "准值为" & _
                                                        Format(a, "###0.00"))
        ElseIf j = 2 Then
            objRechTxt.InsertString("本例采用栏杆、木脚手板标挡板，准值为" & Format(a, "###0.00"))
        ElseIf j = 3 Then
            objRechTxt.InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" & Format(a, "###0.00"))
        End If
        objRechTxt.InsertLineString()

        ' j is reused here as an integer count printed as the last factor of NG3, and a still
        ' holds the railing weight, so NG3 shows a×b×j=e.
        Input(nFileNum, j)
        Input(nFileNum, b)
        Input(nFileNum, e)
        WriteSpace(4)
        objRechTxt.InsertString("N")
        WriteDownNote("G3")
        objRechTxt.InsertString(" = " & Format(a, "###0.000") & _
                                                "×")
        objRechTxt.InsertString(Format(b, "###0.000") & _
                                            "×")
        objRechTxt.InsertString(Format(j, "###0") + "")
        objRechTxt.InsertString("=" & Format(e, "###0.000") & _
                                            "kN")
        objRechTxt.InsertLineString()

        ' a is printed as the safety-net load and then reused as the first factor of NG4 below.
        Input(nFileNum, a)
        objRechTxt.InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m")
        WriteUpNote("2")
        objRechTxt.InsertString(")；")
        objRechTxt.InsertString(Format(a, "###0.000"))
        objRechTxt.InsertLineString()

        Input(nFileNum, b)
        Input(nFileNum, c)
        Input(nFileNum, e)
        WriteSpace(4)
        objRechTxt.InsertString("N")
        WriteDownNote("G4")
        objRechTxt.InsertString(" = " & Format(a, "###0.000") & _
                                                    "×")
        objRechTxt.InsertString(Format(b, "###0.000") & _
                                            "×")
        objRechTxt.InsertString(Format(c, "###0.000"))
        objRechTxt.InsertString("=" & Format(e, "###0.000") & _
                                                    "kN")
        objRechTxt.InsertLineString()

        ' The total NG is a single stored value; the sum NG1+NG2+NG3+NG4 appears only as symbols.
        Input(nFileNum, e)

        objRechTxt.InsertString("经计算得到，静荷载标准值 N")
        WriteDownNote("G")
        objRechTxt.InsertString(" = N")
        WriteDownNote("G1")
        objRechTxt.InsertString("+N")
        WriteDownNote("G2")
        objRechTxt.InsertString("+N")
        WriteDownNote("G3")
        objRechTxt.InsertString("+N")
        WriteDownNote("G4")
        objRechTxt.InsertString(" = " & Format(e, "###0.000") & _
                                                            "kN。")
        objRechTxt.InsertLineString()

        objRechTxt.InsertString("活荷载为施工荷载标准值产生的轴" & _
                                            "向力总和，内、外立杆" & _
                                            "按一纵距内施工荷载总" & _
                                            "和的1/2取值。")
        objRechTxt.InsertLineString()
        ' The live load takes five fields: a, the integer i, b, c and the result e, shown as
        ' a×i×b×c/2 to match the half-bay rule stated just before.
        Input(nFileNum, a)
        Input(nFileNum, i)
        Input(nFileNum, b)
        Input(nFileNum, c)
        Input(nFileNum, e)


        objRechTxt.InsertString("经计算得到，活荷载标准值 N")
        WriteDownNote("Q")
        objRechTxt.InsertString(" = " & Format(a, "###0.000") & "×")
        objRechTxt.InsertString(Format(i, "###0") + "×")
        objRechTxt.InsertString(Format(b, "###0.000") + "×")
        objRechTxt.InsertString(Format(c, "###0.000") + "/2")
        objRechTxt.InsertString("=" & Format(e, "###0.000") & _
                                        "kN")
        objRechTxt.InsertLineString()

        ' Wind flag. Only when j is 1 does the file contain the four wind fields read in this
        ' block, and only then is the formula bitmap inserted.
        Input(nFileNum, j)
        If j = 1 Then
            objRechTxt.InsertLineString()
            objRechTxt.InsertString("风荷载标准值应按照以下公式" & _
                                                "计算")

            objRechTxt.InsertLineString()

            WriteSpace(4)
            ' strPath is joined directly to the relative name, so it must end with a path
            ' separator for the bitmap path to resolve.
            PowerBmp.Pow_InsertBmpFile(strPath & _
                             "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)

            SetDefault(False)

            Input(nFileNum, a)

            objRechTxt.InsertString("其中  W")
            WriteDownNote("0")
            objRechTxt.InsertString(" —— 基本风压(kN/m")
            WriteUpNote("2")
            objRechTxt.InsertString(")，W")
            WriteDownNote("0")
            objRechTxt.InsertString(" = " & Format(a, "###0.000"))
            objRechTxt.InsertLineString()

            Input(nFileNum, b)
            objRechTxt.InsertString("     U")
            WriteDownNote("z")
            objRechTxt.InsertString(" —— 风荷载高度变化系数，U")
            WriteDownNote("z")
            objRechTxt.InsertString(" = " & Format(b, "###0.000"))
            objRechTxt.InsertLineString()

            Input(nFileNum, c)

            objRechTxt.InsertString("     U")
            WriteDownNote("s")
            objRechTxt.InsertString(" —— 风荷载体型系数：U")
            WriteDownNote("s")
            objRechTxt.InsertString(" = " & Format(c, "###0.000"))
            objRechTxt.InsertLineString()
            Input(nFileNum, e)
            objRechTxt.InsertString("经计算得到，风荷载标准值 W")
            WriteDownNote("k")
            ' Wk is shown as W0×Uz×Us. For example, 0.3, 0.74 and 1.2 print as 0.300×0.740×1.200
            ' =, followed by the stored e.
            objRechTxt.InsertString(" = " & Format(a, "###0.000") & "×")
            objRechTxt.InsertString(Format(b, "###0.000") + "×")
            objRechTxt.InsertString(Format(c, "###0.000"))
            objRechTxt.InsertString(" = " & Format(e, "###0.000") & _
                                                    "kN/m")
            WriteUpNote("2")
            objRechTxt.InsertString("。")
            objRechTxt.InsertLineString()


        End If

        ' j has not changed since the wind flag was read, so this block runs under the same
        ' condition. Its case field exists in the file only for data with wind enabled.
        If j = 1 Then
            objRechTxt.InsertLineString()
            objRechTxt.InsertString("考虑风荷载时,立杆的轴向压力设计值" & _
                                            "计算公式")
            objRechTxt.InsertLineString()

            ' gfDeadL_XiShu and gfLiveL_XiShu are coefficients held outside this method. They are
            ' printed at two decimals, and the live one is multiplied by 0.9 when combined with
            ' wind.
            objRechTxt.InsertString("    N = " & Format(gfDeadL_XiShu, "###0.00") & _
                                                 "N")
            WriteDownNote("G")
            objRechTxt.InsertString(" + 0.9×" & _
                                            Format(gfLiveL_XiShu, "###0.00") & _
                                            "N")
            WriteDownNote("Q")
            objRechTxt.InsertLineString()
            Input(nFileNum, j)

            ' Codes 0 and 1 give the direct form with three fields: dead term a, live term b and
            ' result e. Codes 2 and 3 add a segment count i and a factor c, printed as (…)/i×c.
            ' Any other code consumes no further fields.
            If j = 0 Or j = 1 Then


                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, e)

                objRechTxt.InsertString("经过计算得到，底部立杆的最大轴" & _
                                                    "向压力N=" & _
                                                    Format(gfDeadL_XiShu, "###0.00") & _
                                                    "×")
                objRechTxt.InsertString(Format(a, "###0.000") & _
                                                    "+0.9×" & Format(gfLiveL_XiShu, "###0.00") & _
                                                    "×")
                objRechTxt.InsertString(Format(b, "###0.000") & _
                                                    "=")
                objRechTxt.InsertString(Format(e, "###0.000") & _
                                                       "kN")
                objRechTxt.InsertLineString()
            ElseIf j = 2 Or j = 3 Then


                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, i)
                Input(nFileNum, c)
                Input(nFileNum, e)

                objRechTxt.InsertString("考虑到分段卸荷作用，经过计算得" & _
                                                    "到，底部立杆的最大轴" & _
                                                    "向压力N=(" & Format(gfDeadL_XiShu, "###0.00") & _
                                                    "×")
                objRechTxt.InsertString(Format(a, "###0.000") & _
                                                    "+0.9×" & Format(gfLiveL_XiShu, "###0.00") & _
                                                    "×")
                objRechTxt.InsertString(Format(b, "###0.000") & _
                                                    ")/")
                objRechTxt.InsertString(Format(i, "###0") & _
                                "×")
                objRechTxt.InsertString(Format(c, "###0.00") & _
                                "=")
                objRechTxt.InsertString(Format(e, "###0.000") & _
                                "kN")
                objRechTxt.InsertLineString()
            End If


        End If
        objRechTxt.InsertLineString()


        objRechTxt.InsertString("不考虑风荷载时,立杆的轴向压力设计值" & _
                                                "计算公式")
        objRechTxt.InsertLineString()
        objRechTxt.InsertString("    N = " & Format(gfDeadL_XiShu, "###0.00") & _
                                             "N")
        WriteDownNote("G")
        objRechTxt.InsertString(" + " & Format(gfLiveL_XiShu, "###0.00") & _
                                    "N")
        WriteDownNote("Q")
        objRechTxt.InsertLineString()


        ' The case code for the no-wind axial force is read in every case, so every file carries
        ' this block. Its two forms mirror the wind case but drop the 0.9 factor on the live term.
        Input(nFileNum, j)
        If j = 0 Or j = 1 Then


            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, e)

            objRechTxt.InsertString("经过计算得到，底部立杆的最大轴" & _
                                            "向压力N=" & _
                                            Format(gfDeadL_XiShu, "###0.00") & _
                                            "×")
            objRechTxt.InsertString(Format(a, "###0.000") & _
                                                "+" & Format(gfLiveL_XiShu, "###0.00") & _
                                                "×")
            objRechTxt.InsertString(Format(b, "###0.000") & _
                                                "=")
            objRechTxt.InsertString(Format(e, "###0.000") & _
                                                  "kN")
            objRechTxt.InsertLineString()
        ElseIf j = 2 Or j = 3 Then


            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, i)
            Input(nFileNum, c)
            Input(nFileNum, e)

            objRechTxt.InsertString("考虑到分段卸荷作用，经过计算得" & _
                                            "到，底部立杆的最大轴" & _
                                            "向压力N=(" & Format(gfDeadL_XiShu, "###0.00") & _
                                            "×")
            objRechTxt.InsertString(Format(a, "###0.000") & _
                                            "+" & Format(gfLiveL_XiShu, "###0.00") & _
                                            "×")
            objRechTxt.InsertString(Format(b, "###0.000") & _
                                            ")/")
            objRechTxt.InsertString(Format(i, "###0") & _
                            "×")
            objRechTxt.InsertString(Format(c, "###0.00") & _
                                "=")
            objRechTxt.InsertString(Format(e, "###0.000") & _
                                "kN")
            objRechTxt.InsertLineString()
        End If

        ' A separate flag controls the wind moment paragraph. It is read from the file
        ' independently of the earlier wind flag.
        Input(nFileNum, j)
        If j = 1 Then
            objRechTxt.InsertString("风荷载设计值产生的立杆段弯矩" & _
                                        " M")
            WriteDownNote("W")
            objRechTxt.InsertString("计算公式")
            objRechTxt.InsertLineString()
            objRechTxt.InsertString("    M")
            WriteDownNote("W")
            objRechTxt.InsertString(" = 0.9×" & _
                                        Format(gfLiveL_XiShu, "###0.00") & "W")
            WriteDownNote("k")
            objRechTxt.InsertString("l")
            WriteDownNote("a")
            objRechTxt.InsertString("h")
            WriteUpNote("2")

            objRechTxt.InsertString("/10")
            objRechTxt.InsertLineString()
            objRechTxt.InsertString("其中  W")
            WriteDownNote("k")
            objRechTxt.InsertString(" ——  风荷载标准值(kN/m")
            WriteUpNote("2")
            objRechTxt.InsertString(")；")
            objRechTxt.InsertLineString()

            objRechTxt.InsertString("      l")
            WriteDownNote("a")
            objRechTxt.InsertString(" —— 立杆的纵距 (m)；")
            objRechTxt.InsertLineString()
            objRechTxt.InsertString("      h —— 立杆的步距 (m)。")
            objRechTxt.InsertLineString()

            ' The stored moment f comes before its factors in the file, so it is read before a, b
            ' and c.
            Input(nFileNum, f)

            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)

            objRechTxt.InsertLineString("经过计算得到风荷载产生的弯" & _
                                        "矩：")
            objRechTxt.InsertString("    M")
            WriteDownNote("w")
            objRechTxt.InsertString("=0.9×" & _
                                        Format(gfLiveL_XiShu, "###0.00") & _
                                        "×" & Format(a, "###0.000") & _
                                        "×")
            objRechTxt.InsertString(Format(b, "###0.000") & _
                                        "×")
            objRechTxt.InsertString(Format(c, "###0.000") & _
                                        "×")
            ' c is printed twice because the step height h enters squared. For a=0.5, b=1.5 and
            ' c=1.8 the text shows ×0.500×1.500×1.800×1.800/10=, followed by f.
            objRechTxt.InsertString(Format(c, "###0.000") & _
                                        "/10=")
            objRechTxt.InsertString(Format(f, "###0.000") & _
                                        "kN.m")
            objRechTxt.InsertLineString()
        End If

        ' Clears only the local reference; the control remains with the form and keeps the text
        ' written into it.
        objRechTxt = Nothing

    End Sub


End Class
