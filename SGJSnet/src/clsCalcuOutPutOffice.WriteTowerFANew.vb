' Builds a Word document by inserting three template files in order, writing project and tower
' data after the first two, then adding a heading and whichever detail drawings exist before
' saving.
Partial Public Class clsCalcuOutPutOffice


    Private Sub WriteTowerFANew()
        With WordApp
            .initDoc("")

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

            ' Dir returns an empty string when no matching file exists, so each drawing named with
            ' its prefix plus gCurFileName is skipped silently when absent.
            If Not (Dir(getWorkPath() & "\FuZhou_li" & gCurFileName & ".wmf", FileAttribute.Normal) = "") Then _
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou_li" & gCurFileName & ".wmf", 0, 0, True, True)

            If Not (Dir(getWorkPath() & "\FuZhou1" & gCurFileName & ".wmf", FileAttribute.Normal) = "") Then _
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou1" & gCurFileName & ".wmf", 0, 0, True, True)


            If Not (Dir(getWorkPath() & "\BanShiJiChu" & gCurFileName & ".wmf", FileAttribute.Normal) = "") Then _
           WordApp.InsertBmpFile(getWorkPath() & "\BanShiJiChu" & gCurFileName & ".wmf", 0, 0, True, True)


            .SetDefault()


            .SaveDoc("高层固定式塔吊装拆方案")
        End With

    End Sub

End Class
