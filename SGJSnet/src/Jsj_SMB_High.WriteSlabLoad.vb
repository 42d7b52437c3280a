' Turns numeric records from a file opened for VB sequential input into formatted load-calculation
' text in a rich text control, and routes beam-support sections to a shared writer by a type code.
' Both methods read the file by position, so every FileSystem.Input call must match the order and
' types in which the file was written. One extra or missing read shifts every later value. The
' text depends on shared flags and coefficients (nMark_SB, nMark_nTypeYG, nMark_GuiFan, n_fXishu,
' fDeadL_XiShu, fLiveL_XiShu), with SetBlackBold and SetDefault switching between heading and body
' styles around each block.
Imports SGJSnet.mdlPublic
Partial Public Class Jsj_SMB_High : Inherits ClsBK

    ''' <summary>
    ''' Writes the dead-load, live-load and axial-force section. Each record is read as its factors
    ''' followed by the already computed product f, which is printed as read and not recalculated
    ''' here. The sequence of reads differs by branch, so the file must have been written with the
    ''' same flags.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim a As Single, b As Single, d As Single, e As Single, f As Single, g As Single
        Dim nTD As Integer, dfs1 As String = ""
        ' The leading string field is read only to move past it.
        FileSystem.Input(nFileNum, dfs1)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于架体的荷载包括静荷载、活荷载和风荷载。", False) : .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False) : .InsertLineString("", False)
            .InsertLineString("", False) : SetDefault(False)
            '===========================================================
            '钢管自重
            FileSystem.Input(nFileNum, a)
            FileSystem.Input(nFileNum, b)
            FileSystem.Input(nFileNum, f)
            .InsertString("(1)脚手架钢管的自重(kN)：", False) : .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            ' Values use the "###0.000" pattern: at least one integer digit and exactly three
            ' decimals, so 1.5 prints as "1.500" and 0.25 as "0.250". The line reads as N, the G1
            ' label, then "= a×b=f kN".
            .InsertString(" = " + Format(a, "###0.000") + "×", False)
            .InsertString(Format(b, "###0.000"), False)
            .InsertString("=" + Format(f, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重计算参照《扣件式规范》附录A 满堂架自重标准值，设计人员可根据情况修改。", False)
            .InsertLineString("", False)
            ' nMark_SB = 1 selects the formwork and slab record layout. Any other value selects
            ' the railing, plank and stacked-load layout, which reads a different number of
            ' fields.
            If nMark_SB = 1 Then
                '木模板自重
                FileSystem.Input(nFileNum, a)
                FileSystem.Input(nFileNum, b)
                FileSystem.Input(nFileNum, d)
                FileSystem.Input(nFileNum, f)
                .InsertString("(2)模板的自重(kN)：", False) : .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000") + "×", False)
                .InsertString(Format(d, "###0.000"), False)
                .InsertString("=" + Format(f, "###0.000") + "kN", False)
                .InsertLineString("", False)
                '钢筋混凝土楼板自重
                If nMark_nTypeYG = 2 Then
                    ' When nMark_nTypeYG is 2, the five slab fields are still read to keep the
                    ' file position aligned, but nothing is printed and no G3 term appears. The
                    ' first value is kept in g and later added inside the live-load bracket.
                    FileSystem.Input(nFileNum, a)
                    FileSystem.Input(nFileNum, b)
                    FileSystem.Input(nFileNum, d)
                    FileSystem.Input(nFileNum, e)
                    FileSystem.Input(nFileNum, f)
                    g = a
                Else
                    FileSystem.Input(nFileNum, a)
                    FileSystem.Input(nFileNum, b)
                    FileSystem.Input(nFileNum, d)
                    FileSystem.Input(nFileNum, e)
                    FileSystem.Input(nFileNum, f)
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False) : .InsertLineString("", False)

                    WriteSpace(12, False)
                    .InsertString("N", False)
                    WriteDownNote("G3", False)

                    .InsertString(" = " + Format(a, "###0.000") + "×", False)
                    .InsertString(Format(b, "###0.000") + "×", False)
                    .InsertString(Format(d, "###0.000") + "×", False)
                    .InsertString(Format(e, "###0.000"), False)
                    .InsertString("=" + Format(f, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                ' This f is the dead-load total printed after the bracketed sum below. It is read
                ' before the factor text because the factor choice does not change the file
                ' layout.
                FileSystem.Input(nFileNum, f)
                ' nMark_GuiFan 3 prints a fixed 0.9 factor. A value of 5 prints n_fXishu with two
                ' decimals, so 1.1 shows as "1.10×(N". Any other value prints the bracket with no
                ' factor. In every case the printed total comes from the file.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = 0.9×(N", False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，经计算得到静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = " + Format(n_fXishu, "###0.00") + "×(N", False)
                Else
                    .InsertString("经计算得到，静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = (N", False)

                End If

                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)
                ' G3 is left out of the sum exactly when it was not printed above, so the formula
                ' lists only terms that appear in the text.
                If nMark_nTypeYG <> 2 Then
                    .InsertString("+N", False)
                    WriteDownNote("G3", False)
                End If
                .InsertString(") = " + Format(f, "###0.000") + "kN。", False)
                .InsertLineString("", False) : SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If
                .InsertLineString("", False) : SetDefault(False)
                '==============================================================================
                '活荷载计算
                '计算施工荷载、大型设备结构构件可变均布荷载标准值及混凝土振捣时产生的荷载
                '==============================================================================
                FileSystem.Input(nFileNum, a)
                ' The live-load record prints as (a+b)×d×e=f, or (a+b+g)×d×e=f when nMark_nTypeYG
                ' is 2.
                FileSystem.Input(nFileNum, b)
                FileSystem.Input(nFileNum, d)
                FileSystem.Input(nFileNum, e)
                FileSystem.Input(nFileNum, f)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" + Format(a, "###0.000") + "+", False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = " + Format(n_fXishu, "###0.00") + "×(" + Format(a, "###0.000") + "+", False)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = (" + Format(a, "###0.000") + "+", False)

                End If
                If nMark_nTypeYG = 2 Then
                    ' g is assigned only in the nMark_nTypeYG = 2 slab branch, and that same
                    ' condition is the only path that prints it here.
                    .InsertString(Format(b, "###0.000") + "+" + Format(g, "###0.000") + ")×", False)
                Else
                    .InsertString(Format(b, "###0.000") + ")×", False)
                End If

                .InsertString(Format(d, "###0.000") + "×", False)
                .InsertString(Format(e, "###0.000"), False)
                .InsertString("=" + Format(f, "###0.000") + "kN", False)
                .InsertLineString("", False)
            Else
                ' The railing record has the same two-factor layout as the steel record: a×b=f.
                FileSystem.Input(nFileNum, a)
                FileSystem.Input(nFileNum, b)
                FileSystem.Input(nFileNum, f)
                .InsertString("(2)栏杆的自重(kN)：", False) : .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000"), False)
                .InsertString("=" + Format(f, "###0.000") + "kN", False)
                .InsertLineString("", False)
                '脚手板自重
                FileSystem.Input(nFileNum, a)
                FileSystem.Input(nFileNum, b)
                FileSystem.Input(nFileNum, d)
                FileSystem.Input(nFileNum, f)
                .InsertString("(3)脚手板自重(kN)：", False) : .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G3", False)

                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000") + "×", False)
                .InsertString(Format(d, "###0.000"), False)
                .InsertString("=" + Format(f, "###0.000") + "kN", False)
                .InsertLineString("", False)

                '堆放荷载
                FileSystem.Input(nFileNum, a)
                ' The stacked-load record is three factors and their product, a×b×d=f.
                FileSystem.Input(nFileNum, b)
                FileSystem.Input(nFileNum, d)
                FileSystem.Input(nFileNum, f)
                .InsertString("(4)堆放荷载(kN)：", False) : .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G4", False)

                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000") + "×", False)
                .InsertString(Format(d, "###0.000"), False)
                .InsertString("=" + Format(f, "###0.000") + "kN", False)
                .InsertLineString("", False)
                ' The dead-load total for this layout is printed as the plain sum of G1 through
                ' G4. No importance factor is applied here, whatever nMark_GuiFan holds.
                FileSystem.Input(nFileNum, f)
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

                .InsertString(" = " + Format(f, "###0.000") + "kN。", False)
                .InsertLineString("", False) : .InsertLineString("", False)
                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False) : .InsertLineString("", False)
                SetDefault(False)
                ' In this layout the live load is the three-factor product a×b×d=f, without the
                ' vibration or equipment terms of the other branch.
                FileSystem.Input(nFileNum, a)
                FileSystem.Input(nFileNum, b)
                FileSystem.Input(nFileNum, d)
                FileSystem.Input(nFileNum, f)
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " + Format(a, "###0.000") + "×", False)
                .InsertString(Format(b, "###0.000") + "×", False)
                .InsertString(Format(d, "###0.000"), False)
                .InsertString("=" + Format(f, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If
            ' Two integer fields are read into nTD and not printed. The reads still advance the
            ' file position for any later reads on the same file number.
            FileSystem.Input(nFileNum, nTD)
            FileSystem.Input(nFileNum, nTD)
            SetBlackBold(False)
            '3.不考虑风荷载时,立杆的轴向压力设计值计算公式
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False) : .InsertLineString("", False)
            SetDefault(False)
            ' The combination formula prints only the coefficients with two decimals. For example,
            ' fDeadL_XiShu 1.2 and fLiveL_XiShu 1.4 appear as "1.20N" and "1.40N", each followed
            ' by its G or Q label.
            .InsertString("                 N = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False) : .InsertLineString("", False) : .InsertLineString("", False)
        End With
    End Sub

    '【梁模板及支撑架计算书】
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes beam-bottom support sections by passing a section code to
        ' ComMB_Fun.WriteBookFunction, which reads from the same file number, so the order of
        ' calls must follow the file's layout. For nTP_Zhi of 4, 5, or 10 and above, only the
        ' leading string is read and nothing is written.
        Dim dfs1 As String = ""
        FileSystem.Input(nFileNum, dfs1)

        With frmTestMyControl.MyRechTxt1
            '================================================================================
            '设计内容   :方木底模下第一层龙骨计算 
            '================================================================================

            If nTP_Zhi = 7 Then '多层监模板 一
                Call SetBlackBold(False)
                .InsertString("（一）梁底龙骨计算", False) : .InsertLineString("", False) : SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)

                Call SetBlackBold(False)
                .InsertString("（二）梁底顶托梁计算", False) : .InsertLineString("", False) : SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Exit Sub
            End If

            ' The remaining checks are separate If blocks, but they test values that cannot
            ' overlap, so at most one of them writes.
            If nTP_Zhi < 4 Or nTP_Zhi = 8 Then
                Call SetBlackBold(False)
                .InsertString("  梁底龙骨计算", False) : .InsertLineString("", False) : SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
            ' Code 9 writes an upper section with the same prefix and code 3 as case 7, then a
            ' lower section with code 4. Code 4 is also what single-section values use.
            If nTP_Zhi = 9 Then '上下层龙骨
                Call SetBlackBold(False)
                .InsertString("（一）上层龙骨计算", False) : .InsertLineString("", False) : SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                '=================================================================================
                '设计内容   :方木底模下第一层龙骨计算 
                '================================================================================
                Call SetBlackBold(False)
                .InsertString("（二）下层龙骨计算", False) : .InsertLineString("", False) : SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
            ' Code 6 writes one headed section with writer code 13 and reads nothing else itself.
            If nTP_Zhi = 6 Then
                Call SetBlackBold(False)
                .InsertString(" 梁底顶托梁计算", False) : .InsertLineString("", False) : SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If

        End With
    End Sub
End Class
