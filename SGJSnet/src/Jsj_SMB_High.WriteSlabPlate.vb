' Builds the text of a formwork calculation report by reading precomputed numbers from an already
' open sequential file (nFileNum) with Input and inserting formatted formula lines into
' frmTestMyControl.MyRechTxt1. Nothing is calculated here: each method consumes a fixed sequence
' of values, so the order and count of Input calls must match exactly how the values were written,
' and one extra or missing read shifts every later value. Mark_Num, nMark_nTypeYG and nMark_GuiFan
' choose the wording and the factor prefixes. Helpers such as ComMB_Fun.WriteBookFunction keep
' reading from the same file. WriteBeamPlate delegates its load section to Write_MB_ProduceA, and
' WriteSlabGang0 sets gblnOpt to False when a check flag read from the file reports failure.
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports DevExpress.XtraEditors

Imports Xceed.Words.NET

Partial Public Class Jsj_SMB_High
    Inherits ClsBK
#Region "字段和属性"

#End Region
#Region "方法"

    ''' <summary>
    ''' 文字描述板钢铅计算
    ''' </summary>
    ''' <param name="nFileNum">文件号</param>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        ' These Singles are reused across the sections. Each group of Input calls overwrites them,
        ' so a value only means what its latest read put there.
        Dim Producthigh_GJ_3 As Single
        Dim Producti_3 As Single
        Dim ProductU_3 As Single
        Dim Producttemp1 As Single
        Dim Producttemp2 As Single
        Dim Producttemp11 As Single
        Dim i2 As Integer
        Dim ProductStr_JG As String = ""
        ' Consumes a leading string field that is never printed. The read is still needed so that
        ' the values read after it stay aligned.
        Input(nFileNum, ProductStr_JG)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ' WritePlateSect reads from the same file number, so it has to run before this
            ' method's own reads.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)      '恢复上边距
            ' WriteLianLoad also reads from nFileNum; the load section must finish consuming its
            ' values before the bending section starts.
            Call WriteLianLoad(nFileNum, strPath)
        End With

        With frmTestMyControl.MyRechTxt1
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' WriteLianMQ consumes its own values first; the three reads below then give the
            ' moment, the section modulus and the stress already computed from them.
            WriteLianMQ(nFileNum, strPath)
            Input(nFileNum, Producthigh_GJ_3)
            Input(nFileNum, Producti_3)
            Input(nFileNum, Producttemp11)
            ' bln decides whether the formula shows the importance factor gfImp_XiShu as a γ0
            ' prefix. Without it the plain M/W form is printed.
            If Not Me.bln Then
                .InsertString("抗弯计算强度 f = M/W = ", False)
            Else
                WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " + Format(mdlPublic.gfImp_XiShu, "###0.00") + "×", False, False)
            End If
            ' The moment is printed with a superscript 6, so the line reads, for example,
            ' "1.234×10⁶/4490.0=274.83N/mm²". The quotient comes from the file and is not
            ' recomputed here.
            .InsertString(Format(Producthigh_GJ_3, "###0.000") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" + Format(Producti_3, "###0.0"), False)
            .InsertString("=" + Format(Producttemp11, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' A flag of 1 prints the pass message. Any other value prints the failure advice and
            ' clears gblnOpt.
            Input(nFileNum, i2)
            If i2 = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(mdlPublic.fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(mdlPublic.fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
            '计算内容：
            .InsertLineString("", False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)      '恢复上边距
            ' The six reads fill, in order, the terms of (0.677×a + 0.990×b)×c⁴/(100×d×10⁵×e) and
            ' then the printed deflection result.
            Input(nFileNum, Producthigh_GJ_3)
            Input(nFileNum, Producttemp1)
            Input(nFileNum, Producti_3)
            Input(nFileNum, ProductU_3)
            Input(nFileNum, Producttemp2)
            Input(nFileNum, Producttemp11)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(Producthigh_GJ_3, "###0.000") + "+0.990×", False)
            .InsertString(Format(Producttemp1, "###0.000") + ")×", False)
            .InsertString(Format(Producti_3, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" + Format(ProductU_3, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(Producttemp2, "###0.0") + ")", False)
            .InsertString("=" + Format(Producttemp11, "###0.000") + "mm", False)
            .InsertLineString("", False)
            ' Producthigh_GJ_3 is reused here as the numerator of the span/150 limit quoted in the
            ' verdict. It is followed by the pass/fail flag.
            Input(nFileNum, Producthigh_GJ_3)
            Input(nFileNum, i2)
            If i2 = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(Producthigh_GJ_3, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(Producthigh_GJ_3, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)      '恢复上边距
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' 三跨连续梁计算钢板模板
    ''' </summary>
    ''' <param name="nFileNum">文件号</param>
    ''' <param name="strWork">计算书工作目录</param>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Mark_Num is the first value of this block. A value of 0 selects three-span
        ' continuous-beam wording and book item 7; any other value selects simply supported
        ' wording and item 18.
        Dim Mark_Num As Long

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Input(nFileNum, Mark_Num)
            If Mark_Num = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)
            ' When nMark_nTypeYG is 2, nine values are read but printed in a different order from
            ' the read order. For example, q1 is printed as the fourth value × the first value =
            ' the fifth value. The read order must not be rearranged to match the printout.
            If nMark_nTypeYG = 2 Then
                Dim products As Single
                Dim product_qiu_Loy_Value_tot As Single
                Dim Producth As Single
                Dim ProductL_all As Single
                Dim ProductW_all As Single
                Dim ProductPz As Single
                Dim product_qiu_Load_Value_Dyn As Single
                Dim product_qiu_Load_Value_Lv3 As Single
                Dim product_qiu_Loy_Value_tot1 As Single
                Input(nFileNum, product_qiu_Load_Value_Dyn)
                Input(nFileNum, product_qiu_Load_Value_Lv3)
                Input(nFileNum, products)
                Input(nFileNum, product_qiu_Loy_Value_tot)
                Input(nFileNum, product_qiu_Loy_Value_tot1)  '荷载标准值 q1
                Input(nFileNum, Producth)
                Input(nFileNum, ProductL_all)
                Input(nFileNum, ProductW_all)
                Input(nFileNum, ProductPz)
                ' The products value read above is never printed. It is read only to keep later
                ' reads aligned.
                .InsertString("静荷载标准值 q1 = " & Format(product_qiu_Loy_Value_tot, "###0.000"), False)
                .InsertString("×" & Format(product_qiu_Load_Value_Dyn, "###0.000"), False)
                .InsertString("=" & Format(product_qiu_Loy_Value_tot1, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                .InsertString("活荷载标准值 q2 = (" & Format(product_qiu_Load_Value_Lv3, "###0.000") & "+" & Format(ProductL_all, "###0.000"), False)
                .InsertString("+" & Format(ProductW_all, "###0.000"), False)
                .InsertString(")×" & Format(Producth, "###0.000"), False)
                .InsertString("=" & Format(ProductPz, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            Else
                ' In this branch two groups are read: five values for the static load q1, then
                ' four for the live load q2. The second group overwrites the same locals with new
                ' meanings.
                Dim products_square As Single
                Dim products_qiu_Load_Value_tot As Single
                Dim Producth_air As Single
                Dim ProductL_air_all As Single
                Dim ProductW_air_all As Single

                Input(nFileNum, products_square)
                Input(nFileNum, products_qiu_Load_Value_tot)
                Input(nFileNum, Producth_air)
                Input(nFileNum, ProductL_air_all)
                Input(nFileNum, ProductW_air_all)
                ' nMark_GuiFan 3 prefixes a fixed 0.9 and nMark_GuiFan 5 prefixes n_fXishu. Both
                ' open a parenthesis that the branch at the end of the line must close.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(products_qiu_Load_Value_tot, "###0.000"), False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(Me.n_fXishu, "###0.00") & "×(" & Format(products_qiu_Load_Value_tot, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(products_qiu_Load_Value_tot, "###0.000"), False)
                End If
                .InsertString("×" & Format(Producth_air, "###0.000"), False)
                .InsertString("×" & Format(products_square, "###0.000"), False)
                .InsertString("+" & Format(ProductL_air_all, "###0.000"), False)
                .InsertString("×" & Format(products_square, "###0.000"), False)
                ' This closing parenthesis pairs with the one opened only for nMark_GuiFan 3 or 5.
                ' Other values print the plain "=" so the formula stays balanced.
                If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
                    .InsertString(")=" & Format(ProductW_air_all, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(ProductW_air_all, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)
                Input(nFileNum, products_square)
                Input(nFileNum, products_qiu_Load_Value_tot)
                Input(nFileNum, Producth_air)
                Input(nFileNum, ProductW_air_all)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(products_qiu_Load_Value_tot, "###0.000"), False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(Me.n_fXishu, "###0.00") & "×(" & Format(products_qiu_Load_Value_tot, "###0.000"), False)
                Else
                    ' Unlike q1, the q2 formula opens a parenthesis in every branch, because the
                    ' closing ")×" below is written unconditionally.
                    .InsertString("活荷载标准值 q2 = (" & Format(products_qiu_Load_Value_tot, "###0.000"), False)
                End If
                .InsertString("+" & Format(Producth_air, "###0.000"), False)
                .InsertString(")×" & Format(products_square, "###0.000"), False)
                .InsertString("=" & Format(ProductW_air_all, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If

            If Mark_Num = 0 Then
                ' WriteBookFunction continues reading from nFileNum, so it must come after every
                ' load value of this block has been consumed.
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
            ' Only for nMark_GuiFan 3 is a second book item written, 24 or 25 depending on
            ' Mark_Num. It receives a factor of 1 and False instead of gfImp_XiShu and bln.
            If nMark_GuiFan = 3 Then   '规范
                If Mark_Num = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' 计算模板的强度和挠度
    ''' </summary>
    ''' <param name="nFileNum">文件号</param>
    ''' <param name="strWork">计算书工作目录</param>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' The locals are read twice, once for q1 and once for q2, and take a different meaning on
        ' each read.
        Dim Avr_Bar As Single
        Dim Critical_Bar As Single
        Dim Avr_Square As Single
        Dim QQ_value As Single
        Dim kp As Single
        Dim Mark_Num As Long


        ' Mark_Num is read before anything is printed. For example, 4 fails the first test and is
        ' not 5, so it gets three-span text and book item 7.
        Input(nFileNum, Mark_Num)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' Values up to 3, plus 6 and 8, take the multi-span path. Here Write_MB_ProduceA reads
            ' the whole load derivation before book item 5 continues from the same file.
            If Mark_Num <= 3 Or Mark_Num = 6 Or Mark_Num = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                If Mark_Num = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)
                ' Five values are read for q1. Avr_Square is printed twice, once after the static
                ' term and once after kp, so the layout is a×b×s + k×s = result.
                Input(nFileNum, Avr_Square)
                Input(nFileNum, Avr_Bar)
                Input(nFileNum, Critical_Bar)
                Input(nFileNum, kp)
                Input(nFileNum, QQ_value)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(Avr_Bar, "###0.000"), False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(Me.n_fXishu, "###0.00") & "×(" & Format(Avr_Bar, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(Avr_Bar, "###0.000"), False)
                End If
                .InsertString("×" & Format(Critical_Bar, "###0.000"), False)
                .InsertString("×" & Format(Avr_Square, "###0.000"), False)
                .InsertString("+" & Format(kp, "###0.000"), False)
                .InsertString("×" & Format(Avr_Square, "###0.000"), False)
                ' The nMark_GuiFan 3 and 5 branches both close the parenthesis opened in their q1
                ' prefix. Other values leave it unopened.
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(QQ_value, "###0.000") & "kN/m", False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString(")=" & Format(QQ_value, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(QQ_value, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)
                ' Four fresh values for q2 overwrite the q1 values. Critical_Bar now holds the
                ' second live-load term, not the height used in q1.
                Input(nFileNum, Avr_Square)
                Input(nFileNum, Avr_Bar)
                Input(nFileNum, Critical_Bar)
                Input(nFileNum, QQ_value)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(Avr_Bar, "###0.000"), False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(Me.n_fXishu, "###0.00") & "×(" & Format(Avr_Bar, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(Avr_Bar, "###0.000"), False)
                End If
                .InsertString("+" & Format(Critical_Bar, "###0.000"), False)
                .InsertString(")×" & Format(Avr_Square, "###0.000"), False)
                .InsertString("=" & Format(QQ_value, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                ' The book item repeats the choice made above: 18 for the simply supported case, 7
                ' for the three-span case.
                If Mark_Num = 5 Then
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Else
                    ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' 第一项 线荷载强度计算
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        ' r1, B1, d1, Product and ProductR_all are refilled by each sub-item. ProductR_all
        ' intentionally carries the live load q3 into the final design-load line.
        Dim r1 As Single
        Dim B1 As Single
        Dim d1 As Single
        Dim Product As Single
        Dim ProductR_all As Single
        With frmTestMyControl.MyRechTxt1
            ' nMark_GuiFan 3 drops the construction live load from the wording. The q3 formula
            ' further down follows the same rule.
            If nMark_GuiFan <> 3 Then
                .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            Else
                .InsertString("作用荷载包括梁与模板自重荷载，振捣混凝土荷载等。", False)
            End If
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            ' Four reads give the concrete line load as r1×B1×d1 and its printed result.
            Input(nFileNum, r1)
            Input(nFileNum, B1)
            Input(nFileNum, d1)
            Input(nFileNum, ProductR_all)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(r1, "###0.000") & "×", False)
            .InsertString(Format(B1, "###0.000") & "×", False)
            .InsertString(Format(d1, "###0.000"), False)
            .InsertString("=" & Format(ProductR_all, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Five reads give the formwork self-weight as r1×B1×(2×d1+Product)/Product. Product
            ' appears twice because the same value is both added and divided by.
            Input(nFileNum, r1)
            Input(nFileNum, B1)
            Input(nFileNum, d1)
            Input(nFileNum, Product)
            Input(nFileNum, ProductR_all)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(r1, "###0.000") & "×", False)
            .InsertString(Format(B1, "###0.000") & "×(2×", False)
            .InsertString(Format(d1, "###0.000") + "+", False)
            .InsertString(Format(Product, "###0.000") + ")/", False)
            .InsertString(Format(Product, "###0.000"), False)
            .InsertString("=" & Format(ProductR_all, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            If nMark_GuiFan <> 3 Then
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                .InsertString("(3)活荷载为振捣混凝土时产生的荷载(kN/m)：", False)
            End If
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Five reads again. For nMark_GuiFan 3, r1 is consumed but not printed, since only the
            ' vibration load enters q3.
            Input(nFileNum, r1)
            Input(nFileNum, B1)
            Input(nFileNum, d1)
            Input(nFileNum, Product)
            Input(nFileNum, ProductR_all)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("3", False)
            If nMark_GuiFan <> 3 Then
                .InsertString(" = (" & Format(r1, "###0.000") + "+" + Format(B1 + 0, "###0.000") + ")×", False)
            Else
                .InsertString(" = " & Format(B1 + 0, "###0.000") + "×", False)
            End If
            .InsertString(Format(d1, "###0.000") + "×", False)
            .InsertString(Format(Product, "###0.000") + "/", False)
            .InsertString(Format(d1, "###0.000"), False)
            .InsertString("=" & Format(ProductR_all, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Only three values are refreshed here. ProductR_all keeps q3 from the previous group
            ' and serves as the live-load term.
            Input(nFileNum, r1)
            Input(nFileNum, B1)
            Input(nFileNum, d1)
            ' The design load prints as fDeadL_XiShu×(r1+B1)+fLiveL_XiShu×q3. For example,
            ' 1.20×(10.000+0.50)+1.40×2.000 gives 15.400, and d1 supplies that result. Codes 3 and
            ' 5 wrap it in a factor prefix.
            If nMark_GuiFan = 3 Then
                WriteZW_U_D("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False, False)
                WriteZW_U_D(Format(Me.fDeadL_XiShu, "###0.00") + "×(" + Format(r1, "###0.000") + "+" + Format(B1, "###0.00") + ")" + "+", False, False)
                WriteZW_U_D(Format(Me.fLiveL_XiShu, "###0.00") + "×" + Format(ProductR_all, "###0.000") + ")=", False, False)
            Else
                If nMark_GuiFan = 5 Then
                    WriteZW_U_D("考虑结构重要系数，均布荷载 q =" & Format(Me.n_fXishu, "###0.00") & "×(", False, False)
                    WriteZW_U_D(Format(Me.fDeadL_XiShu, "###0.00") + "×(" + Format(r1, "###0.000") + "+" + Format(B1, "###0.00") + ")" + "+", False, False)
                    WriteZW_U_D(Format(Me.fLiveL_XiShu, "###0.00") + "×" + Format(ProductR_all, "###0.000") + ")=", False, False)
                Else
                    WriteZW_U_D("均布荷载设计值 q = ", False, False)
                    WriteZW_U_D(Format(Me.fDeadL_XiShu, "###0.00") + "×(" + Format(r1, "###0.000") + "+" + Format(B1, "###0.00") + ")" + "+", False, False)
                    WriteZW_U_D(Format(Me.fLiveL_XiShu, "###0.00") + "×" + Format(ProductR_all, "###0.000") + "=", False, False)
                End If
            End If
            ' d1 holds the final design load read above. It is written after whichever prefix
            ' branch was chosen.
            WriteZWL_U_D(Format(d1, "###0.000") + "kN/m", True, False)
            ' Two further values are consumed without being printed. This keeps the file
            ' positioned correctly for WriteBookFunction(5), which the caller runs next.
            Input(nFileNum, r1)
            Input(nFileNum, B1)
            WriteZWL_U_D("", True, False)
        End With
    End Sub
#End Region

End Class
