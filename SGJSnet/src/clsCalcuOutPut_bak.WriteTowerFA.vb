' Builds tower-crane installation and dismantling plan documents in Word. Each of the three
' routines starts a fresh document through the shared WordApp. It inserts numbered template files
' in a fixed order. Project data is written after 101.doc, and tower data after 401.doc. A
' detail-drawing heading follows, then any drawing files found in the work folder. The variants
' differ only in whether 403塔吊基础ZJ.doc is included and in which drawing file names they look for.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports System.Data.OleDb
Partial Public Class clsCalcuOutPut_bak

    ''' <summary>
    ''' Variant whose drawing files carry the _ShiZi tag. It includes the 403 template and up to
    ''' four drawings.
    ''' </summary>
    Private Sub WriteTowerFA_ShiZi()
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            ' WriteProInfo writes at the current insertion point, so it must run right after
            ' 101.doc is inserted and before SetDefault and the next template.
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102塔吊基础.doc")
            .InsertTemplateFile("201塔吊基础.doc")
            .InsertTemplateFile("301塔吊基础.doc")
            .InsertTemplateFile("401.doc")
            ' writeTowerInfo fills the section opened by 401.doc. Moving it below the next
            ' InsertTemplateFile would place its text after that template instead.
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile("402塔吊基础.doc")
            .InsertTemplateFile("403塔吊基础ZJ.doc")
            .InsertTemplateFile("501塔吊基础.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            ' Title3 styles the heading line, then Title4 is set as the style for the drawings
            ' that follow.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Dir returns an empty string when the file is missing, so absent drawings are skipped
            ' silently. Each path is the work path, a fixed prefix and gCurFileName, for example
            ' FuZhou_li_ShiZi plus the current file name plus .wmf.
            If Dir(getWorkPath() & "\FuZhou_li_ShiZi" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou_li_ShiZi" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\FuZhou1_ShiZi" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou1_ShiZi" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\ShiZiJiChu_ShiZi" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\ShiZiJiChu_ShiZi" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            ' Formatting is reset before saving. All three variants save under the same document
            ' name, so the latest run's output uses that name.
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub

    ''' <summary>
    ''' Variant for the _Sa drawings. It skips the 403 template and checks three drawing files.
    ''' </summary>
    Private Sub WriteTowerFA_SA()
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102塔吊基础.doc")
            .InsertTemplateFile("201塔吊基础.doc")
            .InsertTemplateFile("301塔吊基础.doc")
            .InsertTemplateFile("401.doc")
            writeTowerInfo()
            .SetDefault()
            ' Unlike the other two routines, 403塔吊基础ZJ.doc is not inserted between 402 and 501.
            .InsertTemplateFile("402塔吊基础.doc")
            .InsertTemplateFile("501塔吊基础.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir(getWorkPath() & "\FuZhou_li_Sa" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou_li_Sa" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\FuZhou1_Sa" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou1_Sa" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            ' The foundation drawing here uses the SavageJiChu_Sa prefix rather than the
            ' ShiZiJiChu or BanShiJiChu names.
            If Dir(getWorkPath() & "\SavageJiChu_Sa" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\SavageJiChu_Sa" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub

    ''' <summary>
    ''' Variant with untagged drawing names. It uses the same template sequence as the _ShiZi
    ''' routine, including 403.
    ''' </summary>
    Private Sub WriteTowerFA()
        With WordApp
            .initDoc("")
            .InsertTemplateFile("101.doc")
            WriteProInfo()
            .SetDefault()
            .InsertTemplateFile("102塔吊基础.doc")
            .InsertTemplateFile("201塔吊基础.doc")
            .InsertTemplateFile("301塔吊基础.doc")
            .InsertTemplateFile("401.doc")
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile("402塔吊基础.doc")
            .InsertTemplateFile("403塔吊基础ZJ.doc")
            .InsertTemplateFile("501塔吊基础.doc")
            .InsertTemplateFile("601.doc")
            .InsertTemplateFile("701.doc")
            .InsertTemplateFile("801.doc")
            .InsertTemplateFile("901.doc")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' These names have no variant suffix: FuZhou_li, FuZhou1 and BanShiJiChu, each
            ' followed directly by gCurFileName.
            If Dir(getWorkPath() & "\FuZhou_li" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou_li" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\FuZhou1" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\FuZhou1" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            If Dir(getWorkPath() & "\BanShiJiChu" & mdlPublic.gCurFileName & ".wmf") <> "" Then
                WordApp.InsertBmpFile(getWorkPath() & "\BanShiJiChu" & mdlPublic.gCurFileName & ".wmf", 0, 0, True, True)
            End If
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub
End Class
