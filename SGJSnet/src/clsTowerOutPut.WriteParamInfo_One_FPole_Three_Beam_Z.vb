' Writes the general input parameters of a tower crane foundation calculation into the TX Text
' Control document as a two-column table, with one private method per foundation type: single
' pile, pile foundation, three-pile and cross-beam pile. Each method reads every value from the
' shared Data store by its Chinese key through FindValue and getdata, inserts a table whose row
' count depends on optional parts, then fills cells by row and column. Inside each method
' InsertTable runs before any WriteCellS call. The load cells in rows 1 to 3 are filled last, by a
' branch on the 计算方式 value.
Imports System.Math
Imports TXTextControl

Partial Public Class clsTowerOutPut
    Inherits ClsBK

    '将常规输入参数写入WORD
    '单桩基础
    Private Sub WriteParamInfo_One()
        ' The looked-up value is converted implicitly to Boolean. A numeric 0 reads as no cap, and
        ' any other number reads as a cap, which adds three table rows.
        Dim isCape As Boolean = Data.getdata(Data.FindValue("单桩基础的桩是否承台", ""))
        ' setFont is called before the table is inserted, in the same way in all four methods.
        setFont(False, Color.Black, -1, False, 0, 0, True, False)
        ' The same fRow value of 12 is passed to InsertTable and to every WriteCellS call below.
        ' The row and column numbers that follow are counted inside that table.
        Dim fRow As Short = 12
        ' The row count must match the highest row written. With a cap, rows 7 to 9 are filled, so
        ' 9 rows are needed. Without a cap, row 6 is the last one used.
        If isCape Then
            Call InsertTable(fRow, 9, 2, False)
        Else
            Call InsertTable(fRow, 6, 2, False)
        End If
        ' Cells are filled out of row order. Cell (1,1), the height in (3,2) and the width in
        ' (4,1) are written here. Cells (1,2), (2,1), (2,2) and (3,1) are left for the load branch
        ' at the end.
        WriteCellS(fRow, 1, 1, "塔吊型号:" & Data.getdata(Data.FindValue("塔吊型号", "")), False)
        WriteCellS(fRow, 3, 2, "塔吊计算高度:H=" & Data.getdata(Data.FindValue("塔吊起重高度", "")) & "m", False)
        WriteCellS(fRow, 4, 1, "塔身宽度:B=" & Data.getdata(Data.FindValue("塔吊作用宽度", "")) & "m", False)

        ' Rows 4 to 6 hold pile data that is written whether or not there is a cap. The cover
        ' thickness is labelled in mm, while the lengths are in m.
        WriteCellS(fRow, 4, 2, "桩身混凝土等级:" & Data.getdata(Data.FindValue("单桩基础的混凝土标号", "")), False)
        WriteCellS(fRow, 5, 1, "桩钢筋级别:" & Data.getdata(Data.FindValue("单桩基础桩钢筋级别s", "")), False)
        WriteCellS(fRow, 5, 2, "桩直径: d=" & Data.getdata(Data.FindValue("单桩基础桩直径", "")) & "m", False)
        WriteCellS(fRow, 6, 1, "桩入土深度: " & Data.getdata(Data.FindValue("单桩基础桩的入土深度", "")) & "m", False)
        WriteCellS(fRow, 6, 2, "保护层厚度:" & Data.getdata(Data.FindValue("单桩基础保护层厚度", "")) & "mm", False)

        ' Re-tests the same flag that sized the table. This keeps the writes to rows 7 to 9 inside
        ' the 9-row table and never past the 6-row one.
        If isCape Then
            WriteCellS(fRow, 7, 1, "承台混凝土等级:" & Data.getdata(Data.FindValue("单桩基础的承台混凝土标号", "")), False)
            WriteCellS(fRow, 7, 2, "矩形承台边长:" & Data.getdata(Data.FindValue("单桩基础承台长度或宽度", "")) & "m", False)
            WriteCellS(fRow, 8, 1, "承台厚度:Hc=" & Data.getdata(Data.FindValue("单桩基础承台厚度", "")) & "m", False)
            WriteCellS(fRow, 8, 2, "承台顶面覆土厚度:D=" & Data.getdata(Data.FindValue("单桩基础基础埋深", "")) & "m", False)
            WriteCellS(fRow, 9, 1, "承台顶面标高:" & Data.getdata(Data.FindValue("单桩基础承台顶面标高", "")) & "m", False)
            WriteCellS(fRow, 9, 2, "地下水位标高:" & Data.getdata(Data.FindValue("单桩基础地下水位标高", "")) & "m", False)
        End If

        ' Int rounds down before the Select. For example, 0.7 gives 0 and takes Case 0. A value of
        ' 1.5 gives 1, and -0.5 gives -1, so both fall to Case Else. The two branches fill the
        ' same four cells, so the table never has gaps in rows 1 to 3.
        Select Case Int(Data.getdata(Data.FindValue("计算方式", "")))
            Case 0
                ' Case 0 lists self-weight, lifting load, maximum moment and the
                ' foundation-specific tower bending moment. Only the bending-moment key depends on
                ' the foundation type.
                WriteCellS(fRow, 1, 2, "塔机自重标准值:Fk1=" & Data.getdata(Data.FindValue("塔吊自重", "")) & "kN", False)
                WriteCellS(fRow, 2, 1, "起重荷载标准值:Fqk=" & Data.getdata(Data.FindValue("最大起重荷载", "")) & "kN", False)
                WriteCellS(fRow, 2, 2, "塔吊最大起重力矩:M=" & Data.getdata(Data.FindValue("最大起重力矩", "")) & "kN.m", False)
                WriteCellS(fRow, 3, 1, "非工作状态下塔身弯矩:M=" & Data.getdata(Data.FindValue("单桩基础承台塔身弯矩", "")) & "kN.m", False)
            ' Every other value lists working and non-working vertical and horizontal forces in a
            ' single cell, plus the two overturning moments. These keys are shared by all
            ' foundation types.
            Case Else
                WriteCellS(fRow, 1, 2, "塔机工作状态:Fv=" & Data.getdata(Data.FindValue("工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("工作状态水平力", "")) & "kN", False)
                WriteCellS(fRow, 2, 1, "塔机非工作状态:Fv=" & Data.getdata(Data.FindValue("非工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("非工作状态水平力", "")) & "kN", False)

                WriteCellS(fRow, 2, 2, "工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("工作状态倾覆力矩", "")) & "kN.m", False)
                WriteCellS(fRow, 3, 1, "非工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")) & "kN.m", False)
        End Select
    End Sub

    '桩式基础
    Private Sub WriteParamInfo_FPole()
        setFont(False, Color.Black, -1, False, 0, 0, True, False)
        Dim fRow As Short = 12
        ' A hollow diameter greater than 0 adds row 11 for that value. Zero or a negative value
        ' keeps the table at 10 rows.
        If Data.getdata(Data.FindValue("桩式基础的空心桩的空心直径", "")) > 0 Then
            Call InsertTable(fRow, 11, 2, False)
        Else
            Call InsertTable(fRow, 10, 2, False)
        End If
        ' The first three lookups are the same crane keys used by the single-pile method. The
        ' foundation-specific keys that follow carry the 桩式基础 prefix.
        WriteCellS(fRow, 1, 1, "塔吊型号:" & Data.getdata(Data.FindValue("塔吊型号", "")), False)
        WriteCellS(fRow, 3, 2, "塔吊计算高度:H=" & Data.getdata(Data.FindValue("塔吊起重高度", "")) & "m", False)
        WriteCellS(fRow, 4, 1, "塔身宽度:B=" & Data.getdata(Data.FindValue("塔吊作用宽度", "")) & "m", False)
        WriteCellS(fRow, 4, 2, "桩身混凝土等级:" & Data.getdata(Data.FindValue("桩式基础的混凝土标号", "")), False)
        WriteCellS(fRow, 5, 1, "承台混凝土等级:" & Data.getdata(Data.FindValue("桩式基础的承台混凝土标号", "")), False)
        WriteCellS(fRow, 5, 2, "保护层厚度:" & Data.getdata(Data.FindValue("桩式基础保护层厚度", "")) & "mm", False)

        ' Rows 6 and 7 describe the cap, with its side length written once as both Lc and Bc. The
        ' stirrup spacing is labelled in mm.
        WriteCellS(fRow, 6, 1, "矩形承台边长:Lc=Bc=" & Data.getdata(Data.FindValue("桩式基础承台长度或宽度", "")) & "m", False)
        WriteCellS(fRow, 6, 2, "承台厚度:Hc=" & Data.getdata(Data.FindValue("桩式基础承台厚度", "")) & "m", False)

        WriteCellS(fRow, 7, 1, "承台箍筋间距:S=" & Data.getdata(Data.FindValue("桩式基础承台箍筋间距", "")) & "mm", False)
        WriteCellS(fRow, 7, 2, "承台钢筋级别:" & Data.getdata(Data.FindValue("桩式基础钢筋级别s", "")), False)

        WriteCellS(fRow, 8, 1, "承台顶面覆土厚度:D=" & Data.getdata(Data.FindValue("桩式基础基础埋深", "")) & "m", False)

        ' Shape value 0 labels the size as a diameter, and any other value as a square side
        ' length. Both read the same 桩式基础桩直径 key.
        If Data.getdata(Data.FindValue("桩式基础的桩形状", "")) = 0 Then
            WriteCellS(fRow, 8, 2, "桩直径:d=" & Data.getdata(Data.FindValue("桩式基础桩直径", "")) & "m", False)
        Else
            WriteCellS(fRow, 8, 2, "方桩边长:d=" & Data.getdata(Data.FindValue("桩式基础桩直径", "")) & "m", False)
        End If

        WriteCellS(fRow, 9, 1, "桩间距:a=" & Data.getdata(Data.FindValue("桩式基础桩间距", "")) & "m", False)
        WriteCellS(fRow, 9, 2, "桩钢筋级别:" & Data.getdata(Data.FindValue("桩式基础桩钢筋级别s", "")), False)
        WriteCellS(fRow, 10, 1, "桩入土深度:" & Data.getdata(Data.FindValue("桩式基础桩的入土深度", "")) & "m", False)
        WriteCellS(fRow, 10, 2, "桩型与工艺:" & Data.getdata(Data.FindValue("桩式基础桩型与工艺s", "")), False)

        ' Must test the same key and the same condition as the sizing check above. Otherwise row
        ' 11 would be written into a 10-row table, or left empty in an 11-row one.
        If Data.getdata(Data.FindValue("桩式基础的空心桩的空心直径", "")) > 0 Then
            WriteCellS(fRow, 11, 1, "桩空心直径:" & Data.getdata(Data.FindValue("桩式基础的空心桩的空心直径", "")) & "m", False)
        End If

        ' Same load branch as the single-pile method. In Case 0 only the tower bending moment
        ' reads a key with this foundation's prefix.
        Select Case Int(Data.getdata(Data.FindValue("计算方式", "")))
            Case 0
                WriteCellS(fRow, 1, 2, "塔机自重标准值:Fk1=" & Data.getdata(Data.FindValue("塔吊自重", "")) & "kN", False)
                WriteCellS(fRow, 2, 1, "起重荷载标准值:Fqk=" & Data.getdata(Data.FindValue("最大起重荷载", "")) & "kN", False)
                WriteCellS(fRow, 2, 2, "塔吊最大起重力矩:M=" & Data.getdata(Data.FindValue("最大起重力矩", "")) & "kN.m", False)
                WriteCellS(fRow, 3, 1, "非工作状态下塔身弯矩:M=" & Data.getdata(Data.FindValue("桩式基础承台塔身弯矩", "")) & "kN.m", False)
            Case Else
                WriteCellS(fRow, 1, 2, "塔机工作状态:Fv=" & Data.getdata(Data.FindValue("工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("工作状态水平力", "")) & "kN", False)
                WriteCellS(fRow, 2, 1, "塔机非工作状态:Fv=" & Data.getdata(Data.FindValue("非工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("非工作状态水平力", "")) & "kN", False)

                WriteCellS(fRow, 2, 2, "工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("工作状态倾覆力矩", "")) & "kN.m", False)
                WriteCellS(fRow, 3, 1, "非工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")) & "kN.m", False)
        End Select
    End Sub

    '三桩基础
    Private Sub WriteParamInfo_Three()
        setFont(False, Color.Black, -1, False, 0, 0, True, False)
        Dim fRow As Short = 12
        ' Same sizing rule as the pile foundation: 11 rows when the 三桩基础 hollow diameter is above
        ' 0, otherwise 10.
        If Data.getdata(Data.FindValue("三桩基础的空心桩的空心直径", "")) > 0 Then
            Call InsertTable(fRow, 11, 2, False)
        Else
            Call InsertTable(fRow, 10, 2, False)
        End If
        WriteCellS(fRow, 1, 1, "塔吊型号:" & Data.getdata(Data.FindValue("塔吊型号", "")), False)
        WriteCellS(fRow, 3, 2, "塔吊计算高度:H=" & Data.getdata(Data.FindValue("塔吊起重高度", "")) & "m", False)
        WriteCellS(fRow, 4, 1, "塔身宽度:B=" & Data.getdata(Data.FindValue("塔吊作用宽度", "")) & "m", False)

        WriteCellS(fRow, 4, 2, "桩身混凝土等级:" & Data.getdata(Data.FindValue("三桩基础的混凝土标号", "")), False)
        WriteCellS(fRow, 5, 1, "承台混凝土等级:" & Data.getdata(Data.FindValue("三桩基础的承台混凝土标号", "")), False)
        WriteCellS(fRow, 5, 2, "保护层厚度:" & Data.getdata(Data.FindValue("三桩基础保护层厚度", "")) & "mm", False)


        ' The cap side is written under a plain label without the Lc=Bc symbols used for the pile
        ' foundation. The layout of rows 6 to 10 otherwise matches it cell for cell.
        WriteCellS(fRow, 6, 1, "承台边长:" & Data.getdata(Data.FindValue("三桩基础承台长度或宽度", "")) & "m", False)
        WriteCellS(fRow, 6, 2, "承台厚度:Hc=" & Data.getdata(Data.FindValue("三桩基础承台厚度", "")) & "m", False)

        WriteCellS(fRow, 7, 1, "承台箍筋间距:S=" & Data.getdata(Data.FindValue("三桩基础承台箍筋间距", "")) & "mm", False)

        WriteCellS(fRow, 7, 2, "承台钢筋级别:" & Data.getdata(Data.FindValue("三桩基础钢筋级别s", "")), False)

        WriteCellS(fRow, 8, 1, "承台顶面覆土厚度:D=" & Data.getdata(Data.FindValue("三桩基础基础埋深", "")) & "m", False)

        ' Shape 0 gives the round-pile diameter label. Any other value gives the square side
        ' label, with the value still taken from 三桩基础桩直径.
        If Data.getdata(Data.FindValue("三桩基础的桩形状", "")) = 0 Then
            WriteCellS(fRow, 8, 2, "桩直径:d=" & Data.getdata(Data.FindValue("三桩基础桩直径", "")) & "m", False)
        Else
            WriteCellS(fRow, 8, 2, "方桩边长:d=" & Data.getdata(Data.FindValue("三桩基础桩直径", "")) & "m", False)
        End If

        WriteCellS(fRow, 9, 1, "桩间距:a=" & Data.getdata(Data.FindValue("三桩基础桩间距", "")) & "m", False)
        WriteCellS(fRow, 9, 2, "桩钢筋级别:" & Data.getdata(Data.FindValue("三桩基础桩钢筋级别s", "")), False)
        WriteCellS(fRow, 10, 1, "桩入土深度:" & Data.getdata(Data.FindValue("三桩基础桩的入土深度", "")) & "m", False)
        WriteCellS(fRow, 10, 2, "桩型与工艺:" & Data.getdata(Data.FindValue("三桩基础桩型与工艺s", "")), False)

        ' Repeats the hollow-diameter test that chose the row count, so row 11 column 1 is only
        ' written when the table has 11 rows. Row 11 column 2 stays empty.
        If Data.getdata(Data.FindValue("三桩基础的空心桩的空心直径", "")) > 0 Then
            WriteCellS(fRow, 11, 1, "桩空心直径:" & Data.getdata(Data.FindValue("三桩基础的空心桩的空心直径", "")) & "m", False)
        End If
        ' Int rounds 计算方式 down. Only an integer part of 0 selects the crane weight and moment
        ' values. The tower bending moment key carries the 三桩基础 prefix.
        Select Case Int(Data.getdata(Data.FindValue("计算方式", "")))
            Case 0
                WriteCellS(fRow, 1, 2, "塔机自重标准值:Fk1=" & Data.getdata(Data.FindValue("塔吊自重", "")) & "kN", False)
                WriteCellS(fRow, 2, 1, "起重荷载标准值:Fqk=" & Data.getdata(Data.FindValue("最大起重荷载", "")) & "kN", False)
                WriteCellS(fRow, 2, 2, "塔吊最大起重力矩:M=" & Data.getdata(Data.FindValue("最大起重力矩", "")) & "kN.m", False)
                WriteCellS(fRow, 3, 1, "非工作状态下塔身弯矩:M=" & Data.getdata(Data.FindValue("三桩基础承台塔身弯矩", "")) & "kN.m", False)
            Case Else
                WriteCellS(fRow, 1, 2, "塔机工作状态:Fv=" & Data.getdata(Data.FindValue("工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("工作状态水平力", "")) & "kN", False)
                WriteCellS(fRow, 2, 1, "塔机非工作状态:Fv=" & Data.getdata(Data.FindValue("非工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("非工作状态水平力", "")) & "kN", False)

                WriteCellS(fRow, 2, 2, "工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("工作状态倾覆力矩", "")) & "kN.m", False)
                WriteCellS(fRow, 3, 1, "非工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")) & "kN.m", False)
        End Select
    End Sub

    '十字梁桩式基础
    Private Sub WriteParamInfo_Beam_Z()
        setFont(False, Color.Black, -1, False, 0, 0, True, False)
        Dim fRow As Short = 12
        ' The hollow diameter decides the table size, 11 or 10 rows, using the 十字梁桩式 key.
        If Data.getdata(Data.FindValue("十字梁桩式的空心桩的空心直径", "")) > 0 Then
            Call InsertTable(fRow, 11, 2, False)
        Else
            Call InsertTable(fRow, 10, 2, False)
        End If
        WriteCellS(fRow, 1, 1, "塔吊型号:" & Data.getdata(Data.FindValue("塔吊型号", "")), False)
        WriteCellS(fRow, 3, 2, "塔吊计算高度:H=" & Data.getdata(Data.FindValue("塔吊起重高度", "")) & "m", False)
        WriteCellS(fRow, 4, 1, "塔身宽度:B=" & Data.getdata(Data.FindValue("塔吊作用宽度", "")) & "m", False)

        ' The pile concrete grade reads the 混凝土标号 key. The beam grade reads the key named for the
        ' cap, because the beam fills the cells used for the cap in the other methods.
        WriteCellS(fRow, 4, 2, "桩混凝土等级:" & Data.getdata(Data.FindValue("十字梁桩式的混凝土标号", "")), False)
        WriteCellS(fRow, 5, 1, "梁混凝土等级:" & Data.getdata(Data.FindValue("十字梁桩式的承台混凝土标号", "")), False)
        WriteCellS(fRow, 5, 2, "保护层厚度:" & Data.getdata(Data.FindValue("十字梁桩式保护层厚度", "")) & "mm", False)


        ' The beam height reads the 承台厚度 key under the Hc label. The beam width in row 7 is
        ' labelled in mm, while length and height are in m.
        WriteCellS(fRow, 6, 1, "十字梁梁长:" & Data.getdata(Data.FindValue("十字梁桩式梁长度", "")) & "m", False)
        WriteCellS(fRow, 6, 2, "十字梁梁高度:Hc=" & Data.getdata(Data.FindValue("十字梁桩式承台厚度", "")) & "m", False)

        WriteCellS(fRow, 7, 1, "十字梁梁宽度:l=" & Data.getdata(Data.FindValue("十字梁桩式梁宽度", "")) & "mm", False)

        WriteCellS(fRow, 7, 2, "梁钢筋级别:" & Data.getdata(Data.FindValue("十字梁桩式钢筋级别s", "")), False)

        WriteCellS(fRow, 8, 1, "承台顶面覆土厚度:D=" & Data.getdata(Data.FindValue("十字梁桩式基础埋深", "")) & "m", False)

        ' Shape 0 writes a diameter label, and any other value a square side label. Both use the
        ' 十字梁桩式桩直径 value.
        If Data.getdata(Data.FindValue("十字梁桩式的桩形状", "")) = 0 Then
            WriteCellS(fRow, 8, 2, "桩直径:d=" & Data.getdata(Data.FindValue("十字梁桩式桩直径", "")) & "m", False)
        Else
            WriteCellS(fRow, 8, 2, "方桩边长:d=" & Data.getdata(Data.FindValue("十字梁桩式桩直径", "")) & "m", False)
        End If

        WriteCellS(fRow, 9, 1, "桩间距:a=" & Data.getdata(Data.FindValue("十字梁桩式桩间距", "")) & "m", False)
        WriteCellS(fRow, 9, 2, "桩钢筋级别:" & Data.getdata(Data.FindValue("十字梁桩式桩钢筋级别s", "")), False)
        WriteCellS(fRow, 10, 1, "桩入土深度:" & Data.getdata(Data.FindValue("十字梁桩式桩的入土深度", "")) & "m", False)
        WriteCellS(fRow, 10, 2, "桩型与工艺:" & Data.getdata(Data.FindValue("十字梁桩式桩型与工艺s", "")), False)

        ' Uses the same key and the same greater-than-zero test as the sizing check, so the write
        ' to row 11 matches the 11-row table.
        If Data.getdata(Data.FindValue("十字梁桩式的空心桩的空心直径", "")) > 0 Then
            WriteCellS(fRow, 11, 1, "桩空心直径:" & Data.getdata(Data.FindValue("十字梁桩式的空心桩的空心直径", "")) & "m", False)
        End If
        ' The final load branch fills the four cells left open in rows 1 to 3. Only Case 0 reads a
        ' 十字梁桩式-prefixed key, for the tower bending moment.
        Select Case Int(Data.getdata(Data.FindValue("计算方式", "")))
            Case 0
                WriteCellS(fRow, 1, 2, "塔机自重标准值:Fk1=" & Data.getdata(Data.FindValue("塔吊自重", "")) & "kN", False)
                WriteCellS(fRow, 2, 1, "起重荷载标准值:Fqk=" & Data.getdata(Data.FindValue("最大起重荷载", "")) & "kN", False)
                WriteCellS(fRow, 2, 2, "塔吊最大起重力矩:M=" & Data.getdata(Data.FindValue("最大起重力矩", "")) & "kN.m", False)
                WriteCellS(fRow, 3, 1, "非工作状态下塔身弯矩:M=" & Data.getdata(Data.FindValue("十字梁桩式承台塔身弯矩", "")) & "kN.m", False)
            Case Else
                WriteCellS(fRow, 1, 2, "塔机工作状态:Fv=" & Data.getdata(Data.FindValue("工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("工作状态水平力", "")) & "kN", False)
                WriteCellS(fRow, 2, 1, "塔机非工作状态:Fv=" & Data.getdata(Data.FindValue("非工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("非工作状态水平力", "")) & "kN", False)

                WriteCellS(fRow, 2, 2, "工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("工作状态倾覆力矩", "")) & "kN.m", False)
                WriteCellS(fRow, 3, 1, "非工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")) & "kN.m", False)
        End Select
    End Sub

End Class
