' Produces a Word document for a tower crane installation and removal plan. It starts a new
' document, inserts three template files in order with project and tower details written between
' them, appends whichever detail drawings exist in the work folder, and saves it.
Partial Public Class clsCalcuOutPut
    Private Sub WriteTowerFANew()

#Disable Warning BC42016 ' 将类型“Integer”隐式转换为“Boolean”。
        With WordApp
            .initDoc("未命名专项方案")
            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile(strFile3)
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Each drawing path is a prefix plus gCurFileName in the work folder, and Dir returns
            ' an empty string when that file is absent, so missing drawings are skipped rather
            ' than inserted.
            If (Dir(getWorkPath() + "\FuZhou_li" & gCurFileName & ".wmf") <> "") Then
                .InsertBmpFile(getWorkPath() + "\FuZhou_li" & gCurFileName & ".wmf")
            End If
            If (Dir(getWorkPath() + "\FuZhou1" & gCurFileName & ".wmf") <> "") Then
                .InsertBmpFile(getWorkPath() + "\FuZhou1" & gCurFileName & ".wmf")
            End If
            If (Dir(getWorkPath() + "\BanShiJiChu" & gCurFileName & ".wmf") <> "") Then
                .InsertBmpFile(getWorkPath() + "\BanShiJiChu" & gCurFileName & ".wmf")
            End If
            .SetDefault()
            ' The document is saved under a fixed title, whatever name initDoc gave it.
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
#Enable Warning BC42016 ' 将类型“Integer”隐式转换为“Boolean”。
    End Sub

End Class
