Imports DevExpress.Tutorials
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports TXTextControl

Partial Public Class frmBigBeamCM_SH
    Inherits BaseForm

    Private Function SaveDataToFile() As Boolean
        ' Any runtime error from here on jumps to lp, which reports it, returns False and closes
        ' the file.
        On Error GoTo lp
        Dim my_TempData_files As String
        '检查必要的文件是否存在
        my_TempData_files = getCFGPath()
        ' The file name is appended directly to this path, so an empty path leaves nowhere to
        ' write. The function stops before any file is opened.
        If my_TempData_files = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        ' The result is set to True up front, and only the handler at lp sets it back to False.
        SaveDataToFile = True
        ' ff is the one file number that both the normal exit and the error handler close.
        Dim ff As Integer = FreeFile()
        Dim L1, L2, L3, L4 As Double, lngSelect, j As Integer
        Dim sA, sB As String
        ' OpenMode.Output creates the file or empties an existing one, so no values from an
        ' earlier run are left in it.
        FileOpen(ff, my_TempData_files & "CAL_TWall.DAT", OpenMode.Output)
        ' Both branches write the same lines in the same order. Only the keys differ, plus the
        ' offset used in the spacing list (10 here, 50 in the other branch).
        If glngSign = 31 Then

            Dim nYJLG As Integer
            ' A nonzero flag changes two later lines: the bolt count and the horizontal spacing
            ' list.
            nYJLG = c2dbl(getdata(FindValue("大梁侧模上下位置考虑压角龙骨")))

            ' Each value goes through formatStr with width 15 and "#". The literal lines further
            ' down are already written in that same 15-character, '#'-filled form.
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模断面高度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模断面宽度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模两侧楼板厚度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模面板材料")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模小钢模")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模支设方式")), 15, "#"))

            If nYJLG = 0 Then
                PrintLine(ff, formatStr(getdata(FindValue("大梁侧模对拉螺栓道数")), 15, "#"))
            Else
                ' With the flag set, the count is written two higher. For example, 3 becomes 5,
                ' which matches the two entries added to the spacing list below.
                lngSelect = c2dbl(getdata(FindValue("大梁侧模对拉螺栓道数")))

                PrintLine(ff, formatStr(CStr(lngSelect + 2), 15, "#"))
            End If


            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模内龙骨支撑数量")), 15, "#"))


            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模外龙骨间距")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模内龙骨间距")), 15, "#"))

            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模对拉螺栓断面跨度方向间距")), 15, "#"))


            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模内龙骨龙骨材料")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模外龙骨龙骨材料")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模内龙骨截面类型")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模外龙骨截面类型")), 15, "#"))

            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模内龙骨宽度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模内龙骨高度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模内龙骨厚度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模外龙骨宽度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模外龙骨高度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模外龙骨厚度")), 15, "#"))

            If nYJLG = 0 Then
                PrintLine(ff, formatStr(getdata(FindValue("大梁侧模对拉螺栓水平间距")), 15, "#"))
            Else
                sA = getdata(FindValue("大梁侧模对拉螺栓水平间距"))
                L2 = c2dbl(getdata(FindValue("大梁侧模断面高度")))
                L3 = c2dbl(getdata(FindValue("大梁侧模两侧楼板厚度")))

                L1 = c2dbl(GetSubStr(sA, getNumStr(sA, ","), ","))
                L4 = 0
                ' L4 is the sum of every entry in the entered list, and it sizes the closing entry
                ' below.
                For j = 1 To getNumStr(sA, ",")
                    L4 = L4 + c2dbl(GetSubStr(sA, j, ","))
                Next
                ' The & operator binds more loosely than -, so each subtraction runs before the
                ' join. Example, reading getNumStr as the item count and GetSubStr as the j-th
                ' item, as these loops use them: sA "200,300", height 800 and slab 120 give L4 =
                ' 500 and sB "10,190,300,170". Those entries sum to 800 - 120 - 10 = 670.
                sB = "10," & c2dbl(GetSubStr(sA, 1, ",")) - 10
                For j = 2 To getNumStr(sA, ",")
                    sB = sB & "," & GetSubStr(sA, j, ",")
                Next
                ' The closing entry is whatever is left of the height minus slab thickness after
                ' the entered spacings and the 10 offset.
                sB = sB & "," & L2 - L3 - L4 - 10



                PrintLine(ff, formatStr(sB, 15, "#"))
            End If

            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模对拉螺栓的直径")), 15, "#"))

            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模大梁侧模新浇混凝土侧压力")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("大梁侧模大梁侧模倾倒混凝土侧压力")), 15, "#"))

            ' A FindValue result of -1 is treated as the key being absent. In that case seven
            ' fixed lines replace the seven read here, so the following lines keep their
            ' positions. The 1.00 line is written the same way in both cases.
            If FindValue("大梁侧压力计算位置至新浇砼顶面总高") <> -1 Then
                PrintLine(ff, formatStr(getdata(FindValue("混凝土的重力密度")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("混凝土的初凝时间")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("混凝土的入模温度")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("混凝土的浇筑速度")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("大梁侧压力计算位置至新浇砼顶面总高")), 15, "#"))
                PrintLine(ff, "1.00###########")
                PrintLine(ff, formatStr(getdata(FindValue("混凝土坍落度影响修正系数")), 15, "#"))
            Else

                PrintLine(ff, "24.00##########")
                PrintLine(ff, "0.00###########")
                PrintLine(ff, "20.0###########")
                PrintLine(ff, "2.50###########")
                PrintLine(ff, "1.20###########")
                PrintLine(ff, "1.00###########")
                PrintLine(ff, "0.85###########")

            End If


            ' Same rule as above: either seven lines from the inputs or seven fixed lines, so the
            ' line count never changes.
            If FindValue("材料选择面板的厚度") <> -1 Then
                PrintLine(ff, formatStr(getdata(FindValue("材料选择面板的厚度")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择面板剪切强度设计值")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择面板抗弯强度设计值")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择面板的弹性模量")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择木方抗剪强度设计值")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择木方抗弯强度设计值")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择木方的弹性模量")), 15, "#"))

            Else

                PrintLine(ff, "15.00##########")
                PrintLine(ff, "1.40###########")
                PrintLine(ff, "17.0###########")
                PrintLine(ff, "9000###########")
                PrintLine(ff, "1.70###########")
                PrintLine(ff, "17.0###########")
                PrintLine(ff, "9000###########")


            End If
        Else

            ' This key set mirrors the first branch line for line, but builds the spacing list
            ' with 50 in place of 10.
            Dim nYJLG As Integer
            nYJLG = c2dbl(getdata(FindValue("墙梁侧模上下位置考虑压角龙骨")))

            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模断面高度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模断面宽度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模两侧楼板厚度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模面板材料")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模小钢模")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模支设方式")), 15, "#"))

            If nYJLG = 0 Then
                PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模对拉螺栓道数")), 15, "#"))
            Else
                ' Same two-higher count as in the first branch, to match the two entries added to
                ' the spacing list.
                lngSelect = c2dbl(getdata(FindValue("墙梁侧模对拉螺栓道数")))

                PrintLine(ff, formatStr(CStr(lngSelect + 2), 15, "#"))
            End If


            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模内龙骨支撑数量")), 15, "#"))


            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模外龙骨间距")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模内龙骨间距")), 15, "#"))

            PrintLine(ff, getdata(FindValue("墙梁侧模对拉螺栓断面跨度方向间距")))


            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模内龙骨龙骨材料")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模外龙骨龙骨材料")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模内龙骨截面类型")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模外龙骨截面类型")), 15, "#"))

            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模内龙骨宽度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模内龙骨高度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模内龙骨厚度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模外龙骨宽度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模外龙骨高度")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模外龙骨厚度")), 15, "#"))

            If nYJLG = 0 Then
                PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模对拉螺栓水平间距")), 15, "#"))
            Else

                sA = getdata(FindValue("墙梁侧模对拉螺栓水平间距"))
                L2 = c2dbl(getdata(FindValue("墙梁侧模断面高度")))
                L3 = c2dbl(getdata(FindValue("墙梁侧模两侧楼板厚度")))

                L1 = c2dbl(GetSubStr(sA, getNumStr(sA, ","), ","))
                L4 = 0
                For j = 1 To getNumStr(sA, ",")
                    L4 = L4 + c2dbl(GetSubStr(sA, j, ","))
                Next
                ' Same construction as the first branch with 50. For example, sA "200,300", height
                ' 800 and slab 120 give "50,150,300,130".
                sB = "50," & c2dbl(GetSubStr(sA, 1, ",")) - 50
                For j = 2 To getNumStr(sA, ",")
                    sB = sB & "," & GetSubStr(sA, j, ",")
                Next
                sB = sB & "," & L2 - L3 - L4 - 50
                PrintLine(ff, formatStr(sB, 15, "#"))
            End If

            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模对拉螺栓的直径")), 15, "#"))


            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模大梁侧模新浇混凝土侧压力")), 15, "#"))
            PrintLine(ff, formatStr(getdata(FindValue("墙梁侧模大梁侧模倾倒混凝土侧压力")), 15, "#"))

            ' Absent or present, exactly seven lines are written here, as in the first branch.
            If FindValue("墙梁侧压力计算位置至新浇砼顶面总高") <> -1 Then
                PrintLine(ff, formatStr(getdata(FindValue("混凝土的重力密度")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("混凝土的初凝时间")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("混凝土的入模温度")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("混凝土的浇筑速度")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("墙梁侧压力计算位置至新浇砼顶面总高")), 15, "#"))
                PrintLine(ff, "1.00###########")
                PrintLine(ff, formatStr(getdata(FindValue("混凝土坍落度影响修正系数")), 15, "#"))
            Else

                PrintLine(ff, "24.00##########")
                PrintLine(ff, "0.00###########")
                PrintLine(ff, "20.0###########")
                PrintLine(ff, "2.50###########")
                PrintLine(ff, "1.20###########")
                PrintLine(ff, "1.00###########")
                PrintLine(ff, "0.85###########")

            End If


            If FindValue("材料选择面板的厚度") <> -1 Then
                PrintLine(ff, formatStr(getdata(FindValue("材料选择面板的厚度")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择面板剪切强度设计值")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择面板抗弯强度设计值")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择面板的弹性模量")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择木方抗剪强度设计值")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择木方抗弯强度设计值")), 15, "#"))
                PrintLine(ff, formatStr(getdata(FindValue("材料选择木方的弹性模量")), 15, "#"))

            Else

                PrintLine(ff, "15.00##########")
                PrintLine(ff, "1.40###########")
                PrintLine(ff, "17.0###########")
                PrintLine(ff, "9000###########")
                PrintLine(ff, "1.70###########")
                PrintLine(ff, "17.0###########")
                PrintLine(ff, "9000###########")


            End If
        End If


        ' The lines from here on are written for both key sets.
        PrintLine(ff, formatStr(getdata(FindValue("柱模板面板计算方式")), 15, "#"))
        '面板活荷载分项考虑
        If Val(Me.ButtonEdit2.Text) <= 4 Then
            ' Val reads only the leading number in ButtonEdit2's text. Empty or non-numeric text
            ' gives 0, so it also writes this fixed line.
            PrintLine(ff, "1.40###########")
        Else
            PrintLine(ff, formatStr(getdata(FindValue("柱模板面板活荷载分项系数")), 15, "#"))

        End If

        ' Writes the same flag that was read into nYJLG, picked by glngSign in the same way.
        PrintLine(ff, formatStr(getdata(FindValue(If(glngSign = 31, "大梁侧模上下位置考虑压角龙骨", "墙梁侧模上下位置考虑压角龙骨"))), 15, "#"))
        PrintLine(ff, formatStr(getdata(FindValue("结构重要性系数")), 15, "#"))
        ' gfImp_XiShu is updated only on the normal path, after every line is written. An earlier
        ' error leaves it unchanged.
        gfImp_XiShu = c2dbl(getdata(FindValue("结构重要性系数")))

        FileClose(ff)
        ' Exit Function keeps the normal path from running into the handler, so the result stays
        ' the True set earlier.
        Exit Function
lp:
        ' Returning False here makes Calc exit before it runs JS.exe.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        ' The file is closed on the error path too, which releases ff for later FreeFile calls.
        FileClose(ff)
    End Function

End Class
