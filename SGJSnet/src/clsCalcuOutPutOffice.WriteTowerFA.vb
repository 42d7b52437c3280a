' Builds the Word construction plan for a fixed high-rise tower crane, with one private routine
' per foundation layout named in the section markers, plus one routine whose drawing names carry
' no suffix. Every routine drives the shared WordApp object in the same order: it starts a
' document, inserts templates, writes project data and tower data at fixed points between them,
' adds a detail-drawing heading, inserts whichever .wmf drawings exist in the work path for the
' current file, resets formatting and saves. The older routines name their template files
' directly, while the New routines take three templates from strFile1, strFile2 and strFile3. The
' prefix and suffix in each drawing file name decide which layout's images are picked up.
Partial Public Class clsCalcuOutPutOffice

#Region "高层固定式塔吊套打使用"


    '-------------------单点------------
    Private Sub WriteTowerFA_SinglePoleNew()
        ' Single-pole layout built from the three template fields. Only drawings whose names carry
        ' the _SP suffix are considered.
        With WordApp
            .initDoc()
            .InsertTemplateFile(strFile1)
            ' Project data is written at this point, after the first template and before the
            ' second, so moving this call moves that data in the document.
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            ' Tower data is written after the second template. Changing the template order changes
            ' where this data lands.
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile(strFile3)
            ' The heading line is emitted between SetTitle3 and SetTitle4, and the drawings follow
            ' SetTitle4.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Each drawing path is getWorkPath() plus a fixed prefix, the layout suffix and
            ' gCurFileName. For a work path C:\W and a current file name A, this one is
            ' C:\W\FuZhou_li_SPA.wmf. Dir$ returns an empty string when no file matches, so a
            ' missing drawing is skipped and does not stop the document.
            If Dir$(getWorkPath() & "\FuZhou_li_SP" & gCurFileName & ".wmf") <> "" Then  ''附着

                .InsertBmpFile(getWorkPath() & "\FuZhou_li_SP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            If Dir$(getWorkPath() & "\FuZhou1_SP" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FuZhou1_SP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            If Dir$(getWorkPath() & "\SavageJiChu_SP" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\SavageJiChu_SP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            ' Drawings are inserted in the order they are tested, so this one comes after any of
            ' the earlier three that exist.
            If Dir$(getWorkPath() & "\SinglePole_PM_SP" & gCurFileName & ".wmf") <> "" Then
                .InsertBmpFile(getWorkPath() & "\SinglePole_PM_SP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            .SetDefault()
            ' The document is saved under the plan title. The two four-pole routines are the only
            ' ones that call SaveDoc without a name.
            .SaveDoc("高层固定式塔吊装拆方案")
        End With

    End Sub

    '-------------------四肢------------

    Private Sub WriteTowerFA_FourPole()
        ' Four-pole layout with a fixed template list instead of the strFile fields. Its drawings
        ' use the _FP suffix.
        With WordApp
            .initDoc()
            ' Template order is the section order of the document: 101 first, then the foundation
            ' templates up to 401, where tower data is written, then 402 through 901.
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102塔吊基础.docx")
            .InsertTemplateFile("201塔吊基础.docx")
            .InsertTemplateFile("301塔吊基础.docx")
            .InsertTemplateFile("401.docx")
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile("402塔吊基础.docx")
            ' 403塔吊基础ZJ.docx is included here, but WriteTowerFA_SA leaves it out.
            .InsertTemplateFile("403塔吊基础ZJ.docx")
            .InsertTemplateFile("501塔吊基础.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir$(getWorkPath() & "\FuZhou_li_FP" & gCurFileName & ".wmf") <> "" Then  ''附着

                .InsertBmpFile(getWorkPath() & "\FuZhou_li_FP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            If Dir$(getWorkPath() & "\FuZhou1_FP" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FuZhou1_FP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            ' The two foundation drawings, FourPoleJiChu and FourPoleJiChu_PM, come after the two
            ' attachment drawings.
            If Dir$(getWorkPath() & "\FourPoleJiChu_FP" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FourPoleJiChu_FP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            If Dir$(getWorkPath() & "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            .SetDefault()
            ' Saved with no name argument, unlike the single-pole, cross, SA and unsuffixed
            ' routines.
            .SaveDoc()
        End With

    End Sub
    ''' <summary>
    ''' Uses the same drawing set and the same unnamed save as WriteTowerFA_FourPole, but takes its
    ''' templates from strFile1 to strFile3.
    ''' </summary>
    Private Sub WriteTowerFA_FourPoleNew()
        With WordApp
            .initDoc()
            .InsertTemplateFile(strFile1)
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile(strFile2)
            writeTowerInfo()
            .SetDefault()
            ' strFile3 is the last template, so everything after it is the heading and the
            ' drawings.
            .InsertTemplateFile(strFile3)
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir$(getWorkPath() & "\FuZhou_li_FP" & gCurFileName & ".wmf") <> "" Then  ''附着

                .InsertBmpFile(getWorkPath() & "\FuZhou_li_FP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            If Dir$(getWorkPath() & "\FuZhou1_FP" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FuZhou1_FP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            If Dir$(getWorkPath() & "\FourPoleJiChu_FP" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FourPoleJiChu_FP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            If Dir$(getWorkPath() & "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            .SetDefault()
            .SaveDoc()
        End With

    End Sub


    '-------------------十字标准------------
    Private Sub WriteTowerFA_ShiZi()
        ' Cross layout. Its template list matches WriteTowerFA_FourPole, its drawing names use the
        ' _ShiZi suffix, and the result is saved under the plan title.
        With WordApp
            .initDoc()
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102塔吊基础.docx")
            .InsertTemplateFile("201塔吊基础.docx")
            .InsertTemplateFile("301塔吊基础.docx")
            .InsertTemplateFile("401.docx")
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile("402塔吊基础.docx")
            .InsertTemplateFile("403塔吊基础ZJ.docx")
            .InsertTemplateFile("501塔吊基础.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir$(getWorkPath() & "\FuZhou_li_ShiZi" & gCurFileName & ".wmf") <> "" Then  ''附着

                .InsertBmpFile(getWorkPath() & "\FuZhou_li_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            If Dir$(getWorkPath() & "\FuZhou1_ShiZi" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FuZhou1_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            ' ShiZiJiChu_ShiZi is tested before ShiZiJiChu_PM_ShiZi, so when both exist they
            ' appear in that order.
            If Dir$(getWorkPath() & "\ShiZiJiChu_ShiZi" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\ShiZiJiChu_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            If Dir$(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With

    End Sub

    '-------------------十字标准------------
    Private Sub WriteTowerFA_ShiZiNew()
        ' Template-field version of WriteTowerFA_ShiZi, with the same four _ShiZi drawings and the
        ' same saved title.
        With WordApp
            .initDoc()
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
            If Dir$(getWorkPath() & "\FuZhou_li_ShiZi" & gCurFileName & ".wmf") <> "" Then  ''附着

                .InsertBmpFile(getWorkPath() & "\FuZhou_li_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            If Dir$(getWorkPath() & "\FuZhou1_ShiZi" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FuZhou1_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            If Dir$(getWorkPath() & "\ShiZiJiChu_ShiZi" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\ShiZiJiChu_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            If Dir$(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With

    End Sub


    '-------------------sa------------
    Private Sub WriteTowerFA_SA()
        ' SA layout. It follows the fixed four-pole template list but without 403塔吊基础ZJ.docx, and
        ' it looks for only three drawings.
        With WordApp
            .initDoc()
            .InsertTemplateFile("101.docx")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102塔吊基础.docx")
            .InsertTemplateFile("201塔吊基础.docx")
            .InsertTemplateFile("301塔吊基础.docx")
            .InsertTemplateFile("401.docx")
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile("402塔吊基础.docx")
            .InsertTemplateFile("501塔吊基础.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir$(getWorkPath() & "\FuZhou_li_Sa" & gCurFileName & ".wmf") <> "" Then  ''附着

                .InsertBmpFile(getWorkPath() & "\FuZhou_li_Sa" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            If Dir$(getWorkPath() & "\FuZhou1_Sa" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FuZhou1_Sa" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            ' The SavageJiChu prefix is also used by the single-pole routine, but the _Sa suffix
            ' keeps these files apart from the _SP ones.
            If Dir$(getWorkPath() & "\SavageJiChu_Sa" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\SavageJiChu_Sa" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With

    End Sub
    ''' <summary>
    ''' Template-field version of WriteTowerFA_SA, looking for the same three _Sa drawings.
    ''' </summary>
    Private Sub WriteTowerFA_SANew()
        With WordApp
            .initDoc()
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
            If Dir$(getWorkPath() & "\FuZhou_li_Sa" & gCurFileName & ".wmf") <> "" Then  ''附着

                .InsertBmpFile(getWorkPath() & "\FuZhou_li_Sa" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            If Dir$(getWorkPath() & "\FuZhou1_Sa" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FuZhou1_Sa" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            If Dir$(getWorkPath() & "\SavageJiChu_Sa" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\SavageJiChu_Sa" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With

    End Sub


    '-----------------------
    Private Sub WriteTowerFA()
        ' Uses the same fixed template list as the four-pole and cross routines, but its drawing
        ' names carry no layout suffix.
        With WordApp
            .initDoc()
            .InsertTemplateFile("101.docx")
            WriteProInfo()

            .SetDefault()
            .InsertTemplateFile("102塔吊基础.docx")
            .InsertTemplateFile("201塔吊基础.docx")
            .InsertTemplateFile("301塔吊基础.docx")
            .InsertTemplateFile("401.docx")
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile("402塔吊基础.docx")
            .InsertTemplateFile("403塔吊基础ZJ.docx")
            .InsertTemplateFile("501塔吊基础.docx")

            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()

            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Without a suffix the name is just the prefix plus gCurFileName, so for a file name A
            ' this is FuZhou_liA.wmf.
            If Dir$(getWorkPath() & "\FuZhou_li" & gCurFileName & ".wmf") <> "" Then  ''附着

                .InsertBmpFile(getWorkPath() & "\FuZhou_li" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If

            If Dir$(getWorkPath() & "\FuZhou1" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\FuZhou1" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图
            End If
            ' BanShiJiChu is the only foundation drawing looked for here, so this section holds at
            ' most three drawings.
            If Dir$(getWorkPath() & "\BanShiJiChu" & gCurFileName & ".wmf") <> "" Then

                .InsertBmpFile(getWorkPath() & "\BanShiJiChu" & gCurFileName & ".wmf", 0, 0, True, True) ''插入位图

            End If
            .SetDefault()
            ' Saved under the same plan title as the single-pole, cross and SA routines.
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub

#End Region


End Class
