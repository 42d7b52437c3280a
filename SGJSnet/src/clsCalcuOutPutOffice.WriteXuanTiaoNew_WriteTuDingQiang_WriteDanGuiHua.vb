' Builds Word construction-plan documents for a cantilevered unloading platform, a soil-nailed
' wall and an underground diaphragm wall, all through the shared WordApp object. Each writer
' follows the same order: initDoc starts a new document, a header template is inserted and
' WriteProInfo adds project details, further templates and parameter lines read from Data follow,
' then a drawing heading, an optional picture and SaveDoc. The soil-nail and diaphragm-wall
' writers also build a soil-layer table from comma-separated lists in Data. The "New" variants
' take their templates from strFile1, strFile2 and strFile3 instead of fixed .doc names.
' GetPicture maps two indices to a bitmap path under the application's bmp folder.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DevExpress.XtraEditors

Partial Public Class clsCalcuOutPutOffice

#Region "悬挑式卸料平台计算书"


#Region "悬挑式卸料平台施工方案"

    ''' <summary>
    ''' Writes the unloading-platform plan. The beam lines sit between the strFile2 and strFile3
    ''' templates, so moving them changes where they appear in the finished document.
    ''' </summary>
    Private Sub WriteXuanTiaoNew()
        ' For each beam, the model and the orientation are read as separate values and later
        ' joined with no separator, model first.
        Dim ZLCXinTu As String = Data.getdata(Data.FindValue("卸料平台主梁槽钢槽口朝向T", ""))
        Dim ZLCXingHao As String = Data.getdata(Data.FindValue("卸料平台主梁槽钢型号T", ""))

        Dim CLCXinTu As String = Data.getdata(Data.FindValue("卸料平台次梁槽钢槽口朝向T", ""))
        Dim CLCXingHao As String = Data.getdata(Data.FindValue("卸料平台次梁槽钢型号T", ""))
        With WordApp

            .initDoc("")

            .InsertTemplateFile(strFile1)
            ' WriteProInfo runs right after the first template, so the project details follow that
            ' template in the document.
            WriteProInfo()

            .SetDefault()

            .InsertTemplateFile(strFile2)

            .SetDefault()

            .InsertLineString("主梁采用" & ZLCXingHao & ZLCXinTu)
            .InsertLineString(" 次梁采用" & CLCXingHao & CLCXinTu)

            .InsertLineString("其材质应符合JGJ80-01的技术条件；")
            .SetDefault()

            .InsertTemplateFile(strFile3)

            .SetTitle3()
            .InsertLineString("施工详图：")
            ' Dir returns an empty string when the file is absent, so the drawing is optional.
            ' Unlike TUDING.WMF below, this file is left on disk after it is inserted.
            If Dir(getWorkPath() + "\XieLiao1.WMF") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() + "\XieLiao1.WMF", 0, 0, True, True)
            End If
            .SetDefault()

            .SaveDoc("悬挑式卸料平台方案")

        End With
    End Sub

#End Region
#End Region


#Region "土钉墙计算书"

    ''' <summary>
    ''' Writes the soil-nailed wall plan from a fixed list of template files. Elevations and the
    ''' soil table sit between 401.doc and 402基坑TDQ.doc, and the remaining templates follow in
    ''' numbered order.
    ''' </summary>
    Private Sub WriteTuDingQiang()
        ' These locals have no declared type, so they are Object. With Option Strict Off, the loop
        ' counter and the row arithmetic are late-bound.
        Dim iPile
        Dim TSHCengMing
        Dim TSHCengHou As String
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102基坑TDQ.doc")
            .InsertTemplateFile("201基坑.doc")
            .InsertTemplateFile("301基坑.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()
            .InsertLineString("本工程采用土钉墙作为深基坑支护的挡土结构。")
            .InsertLineString("地面标高" & Data.getdata(Data.FindValue("土钉墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & Data.getdata(Data.FindValue("土钉墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下水标高" & Data.getdata(Data.FindValue("土钉墙方案地下水标高", "")) & "m.")
            .InsertLineString("地质勘探数据表：")

            TSHCengMing = Data.getdata(Data.FindValue("土钉墙方案土名称", ""))
            ' The table has one header row plus one row per getNumStr result on the name list,
            ' with six columns. If getNumStr gives 3, the table has 4 rows and the loop fills rows
            ' 2 to 4 with layers 1 to 3.
            .InsertTable(getNumStr(TSHCengMing, ",") + 1, 6)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")

            ' Row i takes item i-1 from every list, so the thickness, unit-weight, cohesion and
            ' friction-angle lists must list layers in the same order as the names.
            For iPile = 2 To getNumStr(TSHCengMing, ",") + 1
                .WritCellText(1, iPile, 1, CStr(iPile - 1))
                .WritCellText(1, iPile, 2, GetSubStr(TSHCengMing, iPile - 1, ","))

                ' The same key is read on every pass, so each pass gets the same list and differs
                ' only in which item it takes.
                TSHCengHou = Data.getdata(Data.FindValue("土钉墙方案土层厚度", ""))
                .WritCellText(1, iPile, 3, GetSubStr(TSHCengHou, iPile - 1, ","))

                TSHCengHou = Data.getdata(Data.FindValue("土钉墙方案重度", ""))
                .WritCellText(1, iPile, 4, GetSubStr(TSHCengHou, iPile - 1, ","))

                TSHCengHou = Data.getdata(Data.FindValue("土钉墙方案内聚力", ""))
                .WritCellText(1, iPile, 5, GetSubStr(TSHCengHou, iPile - 1, ","))

                TSHCengHou = Data.getdata(Data.FindValue("土钉墙方案内摩擦角", ""))
                .WritCellText(1, iPile, 6, GetSubStr(TSHCengHou, iPile - 1, ","))
            Next iPile

            ' The empty line ends the table before default formatting resumes and the next
            ' templates are inserted.
            .InsertLineString("")
            .SetDefault()
            .InsertTemplateFile("402基坑TDQ.doc")
            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")

            .SetTitle3()
            .InsertLineString("施工详图：")
            ' The file name is joined to getCFGPath() with no separator, unlike the "\" added
            ' after getWorkPath() in the platform writer.
            If Dir(getCFGPath() + "TUDING.WMF") <> "" Then
                .SetTitle4()
                .InsertLineString("土钉墙剖面图")
                .InsertBmpFile(getCFGPath() + "TUDING.WMF", 0, 0, True, True)
                ' The drawing is deleted once it is embedded. A second run without a newly
                ' generated TUDING.WMF writes the heading but no picture.
                Kill(getCFGPath() + "TUDING.WMF")
            End If
            .SetDefault()
            .SaveDoc("土钉墙施工方案")
        End With
    End Sub

#End Region

#Region "土钉墙新施工方案"

    ''' <summary>
    ''' Same content as WriteTuDingQiang, but it uses strFile1, strFile2 and strFile3 in place of
    ''' the numbered templates. It saves under the same title, so both variants produce documents
    ''' named alike.
    ''' </summary>
    Private Sub WriteTuDingQiangNew()

        Dim iPile
        Dim TSHCengMing
        Dim TSHCengHou As String
        With WordApp

            .initDoc("")

            .InsertTemplateFile(strFile1)
            WriteProInfo()

            .SetDefault()

            .InsertTemplateFile(strFile2)

            .SetDefault()

            .InsertLineString("本工程采用土钉墙作为深基坑支护的挡土结构。")
            .InsertLineString("地面标高" & Data.getdata(Data.FindValue("土钉墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & Data.getdata(Data.FindValue("土钉墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下水标高" & Data.getdata(Data.FindValue("土钉墙方案地下水标高", "")) & "m.")
            .InsertLineString("地质勘探数据表：")

            TSHCengMing = Data.getdata(Data.FindValue("土钉墙方案土名称", ""))
            .InsertTable(getNumStr(TSHCengMing, ",") + 1, 6)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")

            For iPile = 2 To getNumStr(TSHCengMing, ",") + 1
                .WritCellText(1, iPile, 1, CStr(iPile - 1))
                .WritCellText(1, iPile, 2, GetSubStr(TSHCengMing, iPile - 1, ","))

                TSHCengHou = Data.getdata(Data.FindValue("土钉墙方案土层厚度", ""))
                .WritCellText(1, iPile, 3, GetSubStr(TSHCengHou, iPile - 1, ","))


                TSHCengHou = Data.getdata(Data.FindValue("土钉墙方案重度", ""))
                .WritCellText(1, iPile, 4, GetSubStr(TSHCengHou, iPile - 1, ","))


                TSHCengHou = Data.getdata(Data.FindValue("土钉墙方案内聚力", ""))
                .WritCellText(1, iPile, 5, GetSubStr(TSHCengHou, iPile - 1, ","))


                TSHCengHou = Data.getdata(Data.FindValue("土钉墙方案内摩擦角", ""))
                .WritCellText(1, iPile, 6, GetSubStr(TSHCengHou, iPile - 1, ","))
            Next iPile

            .InsertLineString("")
            .SetDefault()

            .InsertTemplateFile(strFile3)

            .SetTitle3()
            .InsertLineString("施工详图：")
            ' Same optional insert-then-delete handling of TUDING.WMF as the fixed-template
            ' writer.
            If Dir(getCFGPath() + "TUDING.WMF") <> "" Then
                .SetTitle4()
                .InsertLineString("土钉墙剖面图")
                .InsertBmpFile(getCFGPath() + "TUDING.WMF", 0, 0, True, True)
                Kill(getCFGPath() + "TUDING.WMF")
            End If
            .SetDefault()
            .SaveDoc("土钉墙施工方案")
        End With

    End Sub

#End Region

#Region "地下连续墙计算书"

    ''' <summary>
    ''' Writes the diaphragm-wall plan from fixed templates: wall dimensions, then elevations,
    ''' embedment depth and groundwater level, then the soil table. The Data keys carry the 地连墙方案
    ''' prefix rather than the soil-nail prefix.
    ''' </summary>
    Private Sub WriteDanGuiHua()
        Dim iPile
        Dim DLQCengMing As String
        Dim DLQCengHou As String
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102基坑DLQ.doc")
            .InsertTemplateFile("201基坑.doc")
            .InsertTemplateFile("301基坑.doc")
            .InsertTemplateFile("401.doc")
            .SetDefault()
            .InsertLineString("本工程采用地下连续墙作为深基坑支护的挡土结构,又作为永久性的地下室承重外墙。")
            .InsertLineString("连续墙总长度:" & Data.getdata(Data.FindValue("地连墙方案连续墙总长度", "")) & "m;")
            .InsertLineString("墙厚度:" & Data.getdata(Data.FindValue("地连墙方案连续墙厚度", "")) & "m;")
            .InsertLineString("墙深度:" & Data.getdata(Data.FindValue("地连墙方案连续墙深度", "")) & "m;")
            ' The strength grade is text, so this line ends with a full stop instead of the "m;"
            ' unit used for lengths.
            .InsertLineString("混凝土强度等级:" & Data.getdata(Data.FindValue("地连墙方案连续墙混凝土强度等级", "")) & "。")

            .InsertLineString("地面标高" & Data.getdata(Data.FindValue("地连墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & Data.getdata(Data.FindValue("地连墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下连续墙顶标高" & Data.getdata(Data.FindValue("地连墙方案地下连续墙顶标高", "")) & "m;")
            .InsertLineString("嵌入深度" & Data.getdata(Data.FindValue("地连墙方案嵌入深度", "")) & "m;")
            .InsertLineString("地下水标高" & Data.getdata(Data.FindValue("地连墙方案地下水标高", "")) & "m.")
            .InsertLineString("")
            .InsertLineString("地质勘探数据表：")

            DLQCengMing = Data.getdata(Data.FindValue("地连墙方案土名称", ""))
            ' Row count and row-to-item mapping match the soil-nail table: one header row, then
            ' row i holds item i-1 of each list.
            .InsertTable(getNumStr(DLQCengMing, ",") + 1, 6)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")

            For iPile = 2 To getNumStr(DLQCengMing, ",") + 1
                .WritCellText(1, iPile, 1, CStr(iPile - 1))
                .WritCellText(1, iPile, 2, GetSubStr(DLQCengMing, iPile - 1, ","))

                DLQCengHou = Data.getdata(Data.FindValue("地连墙方案土层厚度", ""))
                .WritCellText(1, iPile, 3, GetSubStr(DLQCengHou, iPile - 1, ","))

                DLQCengHou = Data.getdata(Data.FindValue("地连墙方案重度", ""))
                .WritCellText(1, iPile, 4, GetSubStr(DLQCengHou, iPile - 1, ","))

                DLQCengHou = Data.getdata(Data.FindValue("地连墙方案内聚力", ""))
                .WritCellText(1, iPile, 5, GetSubStr(DLQCengHou, iPile - 1, ","))

                DLQCengHou = Data.getdata(Data.FindValue("地连墙方案内摩擦角", ""))
                .WritCellText(1, iPile, 6, GetSubStr(DLQCengHou, iPile - 1, ","))
            Next iPile

            ' No blank line is written after this table, unlike the soil-nail writers, so the next
            ' template follows the table directly.
            .SetDefault()
            .InsertTemplateFile("402基坑DLQ.doc")
            .InsertTemplateFile("501基坑.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")

            ' Only the heading is written here; no picture insertion follows before the document
            ' is saved.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            .SaveDoc("地下连续墙施工方案")
        End With
    End Sub

    ''' <summary>
    ''' Template-variable version of WriteDanGuiHua: the same parameter lines and table, placed
    ''' between strFile2 and strFile3, and saved under the same title.
    ''' </summary>
    Private Sub WriteDanGuiHuaNew()

        Dim iPile
        Dim DLQCengMing As String
        Dim DLQCengHou As String
        With WordApp

            .initDoc("")

            .InsertTemplateFile(strFile1)
            WriteProInfo()

            .SetDefault()

            .InsertTemplateFile(strFile2)

            .SetDefault()

            .InsertLineString("本工程采用地下连续墙作为深基坑支护的挡土结构,又作为永久性的地下室承重外墙。")
            .InsertLineString("连续墙总长度:" & Data.getdata(Data.FindValue("地连墙方案连续墙总长度", "")) & "m;")
            .InsertLineString("墙厚度:" & Data.getdata(Data.FindValue("地连墙方案连续墙厚度", "")) & "m;")
            .InsertLineString("墙深度:" & Data.getdata(Data.FindValue("地连墙方案连续墙深度", "")) & "m;")
            .InsertLineString("混凝土强度等级:" & Data.getdata(Data.FindValue("地连墙方案连续墙混凝土强度等级", "")) & "。")

            .InsertLineString("地面标高" & Data.getdata(Data.FindValue("地连墙方案地面标高", "")) & "m;")
            .InsertLineString("基坑坑底标高" & Data.getdata(Data.FindValue("地连墙方案基坑坑底标高", "")) & "m;")
            .InsertLineString("地下连续墙顶标高" & Data.getdata(Data.FindValue("地连墙方案地下连续墙顶标高", "")) & "m;")
            .InsertLineString("嵌入深度" & Data.getdata(Data.FindValue("地连墙方案嵌入深度", "")) & "m;")
            .InsertLineString("地下水标高" & Data.getdata(Data.FindValue("地连墙方案地下水标高", "")) & "m.")
            .InsertLineString("")
            .InsertLineString("地质勘探数据表：")

            DLQCengMing = Data.getdata(Data.FindValue("地连墙方案土名称", ""))
            .InsertTable(getNumStr(DLQCengMing, ",") + 1, 6)
            .WritCellText(1, 1, 1, "序号")
            .WritCellText(1, 1, 2, "土名称")
            .WritCellText(1, 1, 3, "土层厚度(m)")
            .WritCellText(1, 1, 4, "重度(kN/m3)")
            .WritCellText(1, 1, 5, "内聚力(kPa)")
            .WritCellText(1, 1, 6, "内摩擦角 (°)")

            For iPile = 2 To getNumStr(DLQCengMing, ",") + 1
                .WritCellText(1, iPile, 1, CStr(iPile - 1))
                .WritCellText(1, iPile, 2, GetSubStr(DLQCengMing, iPile - 1, ","))

                DLQCengHou = Data.getdata(Data.FindValue("地连墙方案土层厚度", ""))
                .WritCellText(1, iPile, 3, GetSubStr(DLQCengHou, iPile - 1, ","))

                DLQCengHou = Data.getdata(Data.FindValue("地连墙方案重度", ""))
                .WritCellText(1, iPile, 4, GetSubStr(DLQCengHou, iPile - 1, ","))

                DLQCengHou = Data.getdata(Data.FindValue("地连墙方案内聚力", ""))
                .WritCellText(1, iPile, 5, GetSubStr(DLQCengHou, iPile - 1, ","))

                DLQCengHou = Data.getdata(Data.FindValue("地连墙方案内摩擦角", ""))
                .WritCellText(1, iPile, 6, GetSubStr(DLQCengHou, iPile - 1, ","))
            Next iPile

            .SetDefault()

            .InsertTemplateFile(strFile3)

            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetDefault()
            .SaveDoc("地下连续墙施工方案")
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Returns a path under the application directory's bmp folder. m picks the group and p picks
    ''' the item within it; groups 3 and 4 ignore p. If no case matches, both names stay empty and
    ''' only the folder path is returned.
    ''' </summary>
    Private Function GetPicture(ByVal m As Integer, ByVal p As Integer, Optional ByRef lngT As Integer = 0) As String
        Dim strPic1 As String, strPic2 As String
        strPic1 = ""
        strPic2 = ""
        ' Example: m = 2, p = 1 and the default lngT give DirectoryPath\bmp\a9.2.2.bmp; any
        ' nonzero lngT gives ...\bmp\9.2.2.bmp. Group 2 accepts p from 0 to 2, while groups 0 and
        ' 1 also accept 3.
        Select Case m
            Case 0
                Select Case p
                    Case 0
                        strPic1 = "a9.0.1.bmp"
                        strPic2 = "9.0.1.bmp"
                    Case 1
                        strPic1 = "a9.0.2.bmp"
                        strPic2 = "9.0.2.bmp"
                    Case 2
                        strPic1 = "a9.0.3.bmp"
                        strPic2 = "9.0.3.bmp"
                    Case 3
                        strPic1 = "a9.0.4.bmp"
                        strPic2 = "9.0.4.bmp"
                End Select
            Case 1
                Select Case p
                    Case 0
                        strPic1 = "a9.1.1.bmp"
                        strPic2 = "9.1.1.bmp"
                    Case 1
                        strPic1 = "a9.1.2.bmp"
                        strPic2 = "9.1.2.bmp"
                    Case 2
                        strPic1 = "a9.1.3.bmp"
                        strPic2 = "9.1.3.bmp"
                    Case 3
                        strPic1 = "a9.1.3.bmp"
                        strPic2 = "9.1.4.bmp"
                End Select
            Case 2
                Select Case p
                    Case 0
                        strPic1 = "a9.2.1.bmp"
                        strPic2 = "9.2.1.bmp"
                    Case 1
                        strPic1 = "a9.2.2.bmp"
                        strPic2 = "9.2.2.bmp"
                    Case 2
                        strPic1 = "a9.2.3.bmp"
                        strPic2 = "9.2.3.bmp"
                End Select
            Case 3
                strPic1 = "a9.3.1.bmp"
                strPic2 = "9.3.1.bmp"
            Case 4
                strPic1 = "a9.4.1.bmp"
                strPic2 = "9.4.1.bmp"
        End Select
        ' lngT chooses between the two names: 0, the default, gives the "a"-prefixed file and any
        ' other value gives the plain one. It is passed ByRef but never assigned here.
        If lngT = 0 Then
            GetPicture = My.Application.Info.DirectoryPath + "\bmp\" & strPic1
        Else
            GetPicture = My.Application.Info.DirectoryPath + "\bmp\" & strPic2
        End If
    End Function

    ''' <summary>
    ''' Drops this object's reference to WordApp by setting it to Nothing. Every writer above goes
    ''' through WordApp, so none of them can run after this without WordApp being assigned again.
    ''' </summary>
    Private Sub Class_Terminate_Renamed()
        WordApp = Nothing

    End Sub


End Class
