' Builds the parameter tables that open three tower-crane calculation reports: the tower body with
' temporary ties, four-point attachment, and three-point attachment during erection and
' dismantling. Each routine sets the font, inserts a two-column table under a fixed id, and then
' fills cells by row and column. Each cell holds a Chinese label joined to a value that
' Data.FindValue locates by key and Data.getdata reads. Stored option codes choose the table
' height and which values go into which cells, so the row count picked when the table is inserted
' must cover the highest row that any later branch writes. All three routines share one branch on
' the calculation mode, which decides whether rated crane loads or working and non-working force
' pairs fill the load cells.
Imports VDProApp
Imports VDProLib
Imports Xceed.Words.NET
Imports Xceed.Document.NET
Imports VDProLib5


Partial Public Class clsTowerOutPut
    Inherits ClsBK

#Region "塔身、临时拉结轴向力和弯矩计算书"
    ''塔身、临时拉结轴向力和弯矩计算书
    Private Sub WriteParamInfo_Sa()
        ' Called before the table is inserted, so the font state is already set when the cells are
        ' produced.
        setFont(False, Color.Black, -1, False, 0, 0, True, False)
        Dim varID As Object
        ' Every WriteCellS call below must use the same id as the InsertTable call, or the text
        ' will not reach this table.
        Const tableId As Short = 11
        ' Seven rows by two columns, which matches the highest row (7) and column (2) written
        ' anywhere in this routine.
        InsertTable(tableId, 7, 2, False)

        ' Each lookup passes the key with an empty second argument and reads the value of the
        ' entry found; the crane model is written without a unit.
        WriteCellS(tableId, 1, 1, "塔吊型号:" & Data.getdata(Data.FindValue("塔吊型号", "")), False)
        ' Because + binds tighter than &, the unit is joined to the looked-up value first and the
        ' label is prefixed afterwards; for text values the result matches left-to-right joining,
        ' e.g. a stored 40 gives "塔吊计算高度:H=40m".
        WriteCellS(tableId, 3, 1, "塔吊计算高度:H=" & Data.getdata(Data.FindValue("塔吊起重高度", "")) + "m", False)
        WriteCellS(tableId, 3, 2, "塔身宽度:B=" & Data.getdata(Data.FindValue("塔吊作用宽度", "")) + "m", False)
        WriteCellS(tableId, 4, 2, "承台混凝土等级:" & Data.getdata(Data.FindValue("混凝土标号", "")), False)
        WriteCellS(tableId, 5, 1, "钢筋级别:" & Data.getdata(Data.FindValue("天然地基基础钢筋级别s", "")), False)
        WriteCellS(tableId, 5, 2, "地基承载力特征值:" & Data.getdata(Data.FindValue("地基承载力设计值", "")) + "kPa", False)
        WriteCellS(tableId, 6, 1, "承台宽度:Bc=" & Data.getdata(Data.FindValue("宽度", "")) + "m", False)
        WriteCellS(tableId, 6, 2, "承台厚度:h=" & Data.getdata(Data.FindValue("厚度", "")) + "m", False)
        WriteCellS(tableId, 7, 1, "承台覆土厚度:" & Data.getdata(Data.FindValue("埋深", "")) + "m", False)
        ' Int drops the fractional part toward negative infinity, e.g. 1.7 becomes 1 and -0.5
        ' becomes -1, so only stored modes from 0 up to but not including 1 reach Case 0.
        varID = Int(Data.getdata(Data.FindValue("计算方式", "")))
        Select Case varID
            ' Mode 0 lists the rated crane data (self weight, maximum lifting load, maximum
            ' lifting moment) and puts the non-working tower-body moment in cell (4,1).
            Case 0
                WriteCellS(tableId, 1, 2, "塔机自重标准值:Fk1=" & Data.getdata(Data.FindValue("塔吊自重", "")) + "kN", False)
                WriteCellS(tableId, 2, 1, "起重荷载标准值:Fqk=" & Data.getdata(Data.FindValue("最大起重荷载", "")) + "kN", False)
                WriteCellS(tableId, 2, 2, "塔吊最大起重力矩:M=" & Data.getdata(Data.FindValue("最大起重力矩", "")) + "kN.m", False)

                WriteCellS(tableId, 4, 1, "非工作状态下塔身弯矩:M=" & Data.getdata(Data.FindValue("桩式基础承台塔身弯矩", "")) + "kN.m", False)
            ' Any other mode lists the vertical and horizontal forces for the working and
            ' non-working states, plus both overturning moments, in the same four cells that Case
            ' 0 uses, so the table shape does not depend on the mode.
            Case Else
                WriteCellS(tableId, 1, 2, "塔机工作状态:Fv=" & Data.getdata(Data.FindValue("工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("工作状态水平力", "")) & "kN", False)
                WriteCellS(tableId, 2, 1, "塔机非工作状态:Fv=" & Data.getdata(Data.FindValue("非工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("非工作状态水平力", "")) & "kN", False)
                WriteCellS(tableId, 2, 2, "工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("工作状态倾覆力矩", "")) + "kN.m", False)

                WriteCellS(tableId, 4, 1, "非工作状态倾覆力矩:M=" & Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")) + "kN.m", False)
        End Select
    End Sub
#End Region

#Region "四附着装拆状态杆件内力计算书"
    ''' <summary>
    ''' Fills table 12 for the four-point attachment report. One stored layout code decides both the
    ''' table height and which attachment-point cells are written; it is read twice, first compared
    ''' directly and then passed through Int.
    ''' </summary>
    Private Sub WriteParamInfo_ShiCling()
        setFont(False, Color.Black, -1, False, 0, 0, True, False)
        Dim varID As Object
        Const tableId As Short = 12

        ' Layout 0 writes only up to row 7 (three distances); every other layout writes into row
        ' 8, so it gets an eight-row table.
        If Data.getdata(Data.FindValue("四附着附着附着布置形式", "")) = 0 Then
            InsertTable(tableId, 7, 2, False)
        Else
            InsertTable(tableId, 8, 2, False)
        End If

        WriteCellS(tableId, 1, 1, "塔吊型号:" & Data.getdata(Data.FindValue("四附着塔吊型号", "")), False)
        WriteCellS(tableId, 2, 2, "塔吊计算高度:H=" & Data.getdata(Data.FindValue("四附着塔吊高度", "")) + "m", False)
        WriteCellS(tableId, 3, 1, "塔身宽度:B=" & Data.getdata(Data.FindValue("四附着附着塔吊边长C", "")) + "m", False)
        WriteCellS(tableId, 3, 2, "附着框宽度:" & Data.getdata(Data.FindValue("四附着附着框宽度", "")) + "m", False)
        WriteCellS(tableId, 4, 1, "最大扭矩:" & Data.getdata(Data.FindValue("四附着回转扭矩", "")) + "kN.m", False)

        WriteCellS(tableId, 5, 1, "附着节点数:" & Data.getdata(Data.FindValue("四附着附着节点数", "")), False)
        ' The attachment heights are written exactly as stored, as one text value, with no unit
        ' appended.
        WriteCellS(tableId, 5, 2, "各层附着高度分别(m):" & Data.getdata(Data.FindValue("四附着各层附着高度hi", "")), False)

        ' The section code decides how the attachment bar is described: 4 gives a lattice member
        ' by model, 5 a round pipe as outer diameter × wall thickness, 6 a square tube with side
        ' and wall in mm, and any other code the model text under the same key as code 4. Val
        ' reads the leading number of the text and returns 0 when there is none, so such text
        ' falls to the last branch.
        If Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 4 Then
            WriteCellS(tableId, 6, 1, "附着杆选用格构式：" & Data.getdata(Data.FindValue("四附着附着工字钢型号", "")), False)
        ElseIf Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 5 Then
            WriteCellS(tableId, 6, 1, "附着杆选用钢管：" & Data.getdata(Data.FindValue("四附附着钢管外径", "")) & "×" & Data.getdata(Data.FindValue("四附附着钢管壁厚", "")), False)

        ElseIf Val(Data.getdata(Data.FindValue("四附着附着截面特征", ""))) = 6 Then
            WriteCellS(tableId, 6, 1, "附着杆选用方钢管：边长" & Data.getdata(Data.FindValue("四附附着钢管外径", "")) + "mm，壁厚" & Data.getdata(Data.FindValue("四附附着钢管壁厚", "")) + "mm", False)
        Else
            WriteCellS(tableId, 6, 1, "附着杆选用：" & Data.getdata(Data.FindValue("四附着附着工字钢型号", "")), False)
        End If

        ' Layouts 0 to 2 are distance based, and each reads its own key set (keys ending in B for
        ' 1 and C for 2); layouts 1 and 2 also fill a3 and a4 in row 8.
        varID = Int(Data.getdata(Data.FindValue("四附着附着附着布置形式", "")))
        Select Case varID
            Case 0
                WriteCellS(tableId, 6, 2, "附着点1到塔吊的竖向距离:b1=" + Data.getdata(Data.FindValue("四附着附着点1到塔吊的竖向距离b1", "")) + "m", False)
                WriteCellS(tableId, 7, 1, "附着点1到塔吊的横向距离:a1=" + Data.getdata(Data.FindValue("四附着附着点1到塔吊的横向距离a1", "")) + "m", False)
                WriteCellS(tableId, 7, 2, "附着点1到附着点2的距离:a2=" + Data.getdata(Data.FindValue("四附着附着点1到附着点2的距离a2", "")) + "m", False)
            Case 1
                WriteCellS(tableId, 6, 2, "附着点1到塔吊的竖向距离:b1=" + Data.getdata(Data.FindValue("四附附着点1到塔吊的竖向距离b1B", "")) + "m", False)
                WriteCellS(tableId, 7, 1, "附着点1到塔吊的横向距离:a1=" + Data.getdata(Data.FindValue("四附附着点1到塔吊的横向距离a1B", "")) + "m", False)
                WriteCellS(tableId, 7, 2, "附着点1到附着点2的距离:a2=" + Data.getdata(Data.FindValue("四附附着点1到附着点2的距离a2B", "")) + "m", False)
                WriteCellS(tableId, 8, 1, "附着点1到附着点3的距离:a3=" + Data.getdata(Data.FindValue("四附附着点1到附着点3的距离a3B", "")) + "m", False)

                WriteCellS(tableId, 8, 2, "附着点1到附着点4的距离:a4=" + Data.getdata(Data.FindValue("四附附着点1到附着点4的距离a4B", "")) + "m", False)

            Case 2
                WriteCellS(tableId, 6, 2, "附着点1到塔吊的竖向距离:b1=" + Data.getdata(Data.FindValue("四附附着点1到塔吊的竖向距离b1C", "")) + "m", False)
                WriteCellS(tableId, 7, 1, "附着点1到塔吊的横向距离:a1=" + Data.getdata(Data.FindValue("四附附着点1到塔吊横向的距离a2C", "")) + "m", False)
                WriteCellS(tableId, 7, 2, "附着点1到附着点2的距离:a2=" + Data.getdata(Data.FindValue("四附附着点1到附着点2的距离a1C", "")) + "m", False)
                WriteCellS(tableId, 8, 1, "附着点1到附着点3的距离:a3=" + Data.getdata(Data.FindValue("四附附着点1到附着点3的距离a3C", "")) + "m", False)

                WriteCellS(tableId, 8, 2, "附着点1到附着点4的距离:a4=" + Data.getdata(Data.FindValue("四附附着点1到附着点4的距离a4C", "")) + "m", False)

            ' The remaining codes split in two. Codes 3 to 7 give points A–D as X and Y offsets
            ' from the centre. Any other code, including negative values and codes of 8 or more,
            ' gives four point coordinates, each with the tower binding point it joins. Rows 6–8
            ' are used either way, which fits the eight-row table inserted for every non-zero
            ' layout.
            Case Else
                If varID <> 3 AndAlso varID <> 4 AndAlso varID <> 5 AndAlso varID <> 6 AndAlso varID <> 7 Then
                    WriteCellS(tableId, 6, 2, "附着点1坐标(m):(" & Data.getdata(Data.FindValue("附着点1横坐标", "")) & "," & Data.getdata(Data.FindValue("附着点1纵坐标", "")) & "),与" & Data.getdata(Data.FindValue("附着点1与塔身绑扎点数值", "")) & "连接", False)
                    WriteCellS(tableId, 7, 1, "附着点2坐标(m):(" & Data.getdata(Data.FindValue("附着点2横坐标", "")) & "," & Data.getdata(Data.FindValue("附着点2纵坐标", "")) & "),与" & Data.getdata(Data.FindValue("附着点2与塔身绑扎点数值", "")) & "连接", False)
                    WriteCellS(tableId, 7, 2, "附着点3坐标(m):(" & Data.getdata(Data.FindValue("附着点3横坐标", "")) & "," & Data.getdata(Data.FindValue("附着点3纵坐标", "")) & "),与" & Data.getdata(Data.FindValue("附着点3与塔身绑扎点数值", "")) & "连接", False)
                    WriteCellS(tableId, 8, 1, "附着点4坐标(m):(" & Data.getdata(Data.FindValue("附着点4横坐标", "")) & "," & Data.getdata(Data.FindValue("附着点4纵坐标", "")) & "),与" & Data.getdata(Data.FindValue("附着点4与塔身绑扎点数值", "")) & "连接", False)

                Else
                    WriteCellS(tableId, 6, 2, "附着点A与中心距离(m):XA=" & Data.getdata(Data.FindValue("附着点A横向距离", "")) & ",YA=" & Data.getdata(Data.FindValue("附着点A纵向距离", "")), False)
                    WriteCellS(tableId, 7, 1, "附着点B与中心距离(m):XB=" & Data.getdata(Data.FindValue("附着点B横向距离", "")) & ",YB=" & Data.getdata(Data.FindValue("附着点B纵向距离", "")), False)
                    WriteCellS(tableId, 7, 2, "附着点C与中心距离(m):XC=" & Data.getdata(Data.FindValue("附着点C横向距离", "")) & ",YC=" & Data.getdata(Data.FindValue("附着点C纵向距离", "")), False)
                    WriteCellS(tableId, 8, 1, "附着点D与中心距离(m):XD=" & Data.getdata(Data.FindValue("附着点D横向距离", "")) & ",YD=" & Data.getdata(Data.FindValue("附着点D纵向距离", "")), False)
                End If
        End Select

        ' This is the same mode switch as in the tower-body table, but here it fills cells (1,2),
        ' (2,1) and (4,2). In Case Else, cell (4,2) holds both overturning moments, working first
        ' and then non-working.
        varID = Int(Data.getdata(Data.FindValue("计算方式", "")))
        Select Case varID
            Case 0
                WriteCellS(tableId, 1, 2, "塔吊最大起重力矩:M=" + Data.getdata(Data.FindValue("四附着附着塔吊最大起重力矩", "")) + "kN.m", False)
                WriteCellS(tableId, 2, 1, "非工作状态下塔身弯矩:M=" & Data.getdata(Data.FindValue("四附着承台塔身弯矩", "")) + "kN.m", False)
                WriteCellS(tableId, 4, 2, "塔机自重标准值Fk1:" & Data.getdata(Data.FindValue("四附着塔机自重标准值Fk1", "")) + "kN", False)
            Case Else
                WriteCellS(tableId, 1, 2, "塔机工作状态:Fv=" & Data.getdata(Data.FindValue("工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("工作状态水平力", "")) & "kN", False)
                WriteCellS(tableId, 2, 1, "塔机非工作状态:Fv=" & Data.getdata(Data.FindValue("非工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("非工作状态水平力", "")) & "kN", False)
                WriteCellS(tableId, 4, 2, "倾覆力矩:M(工)=" & Data.getdata(Data.FindValue("工作状态倾覆力矩", "")) + "kN.m,M(非)=" & Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")) + "kN.m", False)
        End Select
    End Sub
#End Region

#Region "三附着装拆状态杆件内内力计算书 "
    ''' <summary>
    ''' Fills the three-point attachment table under id 12, the same id the four-point table uses.
    ''' The table height and point cells are chosen from the attachment type rather than from a
    ''' layout code.
    ''' </summary>
    Private Sub WriteParamInfo_Cling()
        setFont(False, Color.Black, -1, False, 0, 0, True, False)
        Dim varID As Object
        Const tableId As Short = 12

        ' Only type 2 writes row 8 (the a3 distance), so only type 2 gets eight rows; the
        ' coordinate branch used for the other types stops at row 7.
        If Data.getdata(Data.FindValue("附着类型", "")) = 2 Then
            InsertTable(tableId, 8, 2, False)
        Else
            InsertTable(tableId, 7, 2, False)
        End If

        WriteCellS(tableId, 1, 1, "塔吊型号:" & Data.getdata(Data.FindValue("塔吊型号", "")), False)
        WriteCellS(tableId, 2, 2, "塔吊计算高度:H=" & Data.getdata(Data.FindValue("塔吊高度", "")) + "m", False)
        WriteCellS(tableId, 3, 1, "塔身宽度:B=" & Data.getdata(Data.FindValue("附着塔吊边长C", "")) + "m", False)
        WriteCellS(tableId, 3, 2, "附着框宽度:" & Data.getdata(Data.FindValue("附着附着框宽度", "")) + "m", False)
        WriteCellS(tableId, 4, 1, "最大扭矩:" & Data.getdata(Data.FindValue("回转扭矩", "")) + "kN.m", False)

        WriteCellS(tableId, 5, 1, "附着节点数:" & Data.getdata(Data.FindValue("附着节点数", "")), False)
        WriteCellS(tableId, 5, 2, "各层附着高度分别(m):" & Data.getdata(Data.FindValue("各层附着高度hi", "")), False)

        If Val(Data.getdata(Data.FindValue("附着截面特征", ""))) = 4 Then
            WriteCellS(tableId, 6, 1, "附着杆选用格构式：" & Data.getdata(Data.FindValue("附着工字钢型号", "")), False)
        ElseIf Val(Data.getdata(Data.FindValue("附着截面特征", ""))) = 5 Then
            WriteCellS(tableId, 6, 1, "附着杆选用钢管：" & Data.getdata(Data.FindValue("附着钢管外径", "")) & "×" & Data.getdata(Data.FindValue("附着钢管壁厚", "")), False)

        ElseIf Val(Data.getdata(Data.FindValue("附着截面特征", ""))) = 6 Then
            WriteCellS(tableId, 6, 1, "附着杆选用方钢管：边长" & Data.getdata(Data.FindValue("附着钢管外径", "")) + "mm，壁厚" & Data.getdata(Data.FindValue("附着钢管壁厚", "")) + "mm", False)
        Else
            WriteCellS(tableId, 6, 1, "附着杆选用：" & Data.getdata(Data.FindValue("附着工字钢型号", "")), False)
        End If

        ' Types 0 and 1 write identical cells from the same keys. The stored value is compared
        ' late-bound, and any type other than 0, 1 or 2 falls through to a listing of three point
        ' coordinates.
        If Data.getdata(Data.FindValue("附着类型", "")) = 0 Then
            WriteCellS(tableId, 6, 2, "附着点1到塔吊的竖向距离:b1=" + Data.getdata(Data.FindValue("附着点1到塔吊的竖向距离b1", "")) + "m", False)
            WriteCellS(tableId, 7, 1, "附着点1到塔吊的横向距离:a1=" + Data.getdata(Data.FindValue("附着点1到塔吊的横向距离a1", "")) + "m", False)
            WriteCellS(tableId, 7, 2, "附着点1到附着点2的距离:a2=" + Data.getdata(Data.FindValue("附着点1到附着点2的距离a2", "")) + "m", False)
        ElseIf Data.getdata(Data.FindValue("附着类型", "")) = 1 Then
            WriteCellS(tableId, 6, 2, "附着点1到塔吊的竖向距离:b1=" + Data.getdata(Data.FindValue("附着点1到塔吊的竖向距离b1", "")) + "m", False)
            WriteCellS(tableId, 7, 1, "附着点1到塔吊的横向距离:a1=" + Data.getdata(Data.FindValue("附着点1到塔吊的横向距离a1", "")) + "m", False)
            WriteCellS(tableId, 7, 2, "附着点1到附着点2的距离:a2=" + Data.getdata(Data.FindValue("附着点1到附着点2的距离a2", "")) + "m", False)
        ElseIf Data.getdata(Data.FindValue("附着类型", "")) = 2 Then
            WriteCellS(tableId, 6, 2, "附着点1到塔吊的竖向距离:b1=" + Data.getdata(Data.FindValue("附着点1到塔吊的竖向距离b1", "")) + "m", False)
            WriteCellS(tableId, 7, 1, "附着点1到塔吊的横向距离:a1=" + Data.getdata(Data.FindValue("附着点1到塔吊的横向距离a1", "")) + "m", False)
            WriteCellS(tableId, 7, 2, "附着点1到附着点2的距离:a2=" + Data.getdata(Data.FindValue("附着点1到附着点2的距离a2", "")) + "m", False)
            WriteCellS(tableId, 8, 1, "附着点1到附着点3的距离:a3=" + Data.getdata(Data.FindValue("附着点1到附着点3的距离a3", "")) + "m", False)
        Else
            WriteCellS(tableId, 6, 2, "附着点1坐标(m):(" & Data.getdata(Data.FindValue("附着点1横坐标", "")) & "," & Data.getdata(Data.FindValue("附着点1纵坐标", "")) & ")", False)
            WriteCellS(tableId, 7, 1, "附着点2坐标(m):(" & Data.getdata(Data.FindValue("附着点2横坐标", "")) & "," & Data.getdata(Data.FindValue("附着点2纵坐标", "")) & ")", False)
            WriteCellS(tableId, 7, 2, "附着点3坐标(m):(" & Data.getdata(Data.FindValue("附着点3横坐标", "")) & "," & Data.getdata(Data.FindValue("附着点3纵坐标", "")) & ")", False)
        End If

        ' In mode 0, the tower-body moment and self weight come from keys specific to the
        ' three-point attachment, while the maximum lifting moment comes from the general key that
        ' the tower-body table also reads. Other modes read the same force and moment keys as the
        ' other two tables.
        varID = Int(Data.getdata(Data.FindValue("计算方式", "")))
        Select Case varID
            Case 0
                WriteCellS(tableId, 1, 2, "塔吊最大起重力矩:M=" + Data.getdata(Data.FindValue("最大起重力矩", "")) + "kN.m", False)
                WriteCellS(tableId, 2, 1, "非工作状态下塔身弯矩:M=" + Data.getdata(Data.FindValue("三附着承台塔身弯矩", "")) + "kN.m", False)
                WriteCellS(tableId, 4, 2, "塔机自重标准值Fk1:" & Data.getdata(Data.FindValue("三附着塔机自重标准值Fk1", "")) + "kN", False)
            Case Else
                WriteCellS(tableId, 1, 2, "塔机工作状态:Fv=" & Data.getdata(Data.FindValue("工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("工作状态水平力", "")) & "kN", False)
                WriteCellS(tableId, 2, 1, "塔机非工作状态:Fv=" & Data.getdata(Data.FindValue("非工作状态竖向力", "")) & "kN,Fh=" & Data.getdata(Data.FindValue("非工作状态水平力", "")) & "kN", False)
                WriteCellS(tableId, 4, 2, "倾覆力矩:M(工)=" & Data.getdata(Data.FindValue("工作状态倾覆力矩", "")) + "kN.m,M(非)=" & Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")) + "kN.m", False)
        End Select
    End Sub
#End Region

End Class
