' Builds tower-crane plan documents through the shared WordApp object, one method per foundation
' variant. Every method follows the same sequence: initDoc, then template files interleaved with
' WriteProInfo and writeTowerInfo, then a detailed-drawing heading, then any matching .wmf
' drawings found in the work folder, then SaveDoc. The variants without "New" in their name insert
' a fixed list of .docx templates by name. The "New" variants insert the three templates held in
' strFile1, strFile2 and strFile3. The steps have to run in this order, because each insert is
' issued after the previous one and the document is only saved at the end.
Imports SGJSnet.clsWordBasic
Imports TXTextControl
Imports System.Math


Partial Public Class clsCalcuOutPut

    ''' <summary>
    ''' Single-pole variant. It uses the strFile1 to strFile3 templates and inserts up to four
    ''' drawings whose names carry the "_SP" suffix.
    ''' </summary>
    Private Sub WriteTowerFA_SinglePoleNew()
        With WordApp
            .initDoc("未命名专项方案")
            ' The project info is written after the first template and the tower info after the
            ' second, so each block of generated text sits between the templates in call order.
            .InsertTemplateFile(strFile1)
            WriteProInfo()
            ' SetDefault is called after each block of generated text and after the drawings,
            ' before the next template or the save.
            .SetDefault()
            .InsertTemplateFile(strFile2)
            writeTowerInfo()
            .SetDefault()
            .InsertTemplateFile(strFile3)
            ' The heading style is set before the heading line, and the SetTitle4 call switches
            ' style before the drawings that follow it.
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' Dir returns an empty string when no file matches, so a drawing that was never
            ' generated is skipped without an error. For example, if gCurFileName is "A", this
            ' checks getWorkPath() & "\FuZhou_li_SPA.wmf".
            If Dir(getWorkPath() & "\FuZhou_li_SP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou_li_SP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FuZhou1_SP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou1_SP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\SavageJiChu_SP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\SavageJiChu_SP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\SinglePole_PM_SP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\SinglePole_PM_SP" & gCurFileName & ".wmf", 0, 0, True, True)
            .SetDefault()
            ' This variant saves under a different name from the one passed to initDoc.
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub
    ''' <summary>
    ''' Four-pole variant built from the fixed template list. Its drawings carry the "_FP" suffix.
    ''' </summary>
    Private Sub WriteTowerFA_FourPole()
        With WordApp
            .initDoc("未命名专项方案")
            ' 401.docx comes directly before writeTowerInfo, so the tower data lands between 401
            ' and 402.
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
            ' The "ZJ" template is included here, in ShiZi and in WriteTowerFA, but not in
            ' WriteTowerFA_SA.
            .InsertTemplateFile("403塔吊基础ZJ.docx")
            .InsertTemplateFile("501塔吊基础.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            ' The four drawings are checked and inserted in this fixed order, so whichever ones
            ' exist appear in the document in this sequence.
            If Dir(getWorkPath() & "\FuZhou_li_FP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou_li_FP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FuZhou1_FP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou1_FP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FourPoleJiChu_FP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FourPoleJiChu_FP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf", 0, 0, True, True)
            .SetDefault()
            ' Unlike the other fixed-list variants, this one saves under the same name it was
            ' initialised with.
            .SaveDoc("未命名专项方案")
        End With
    End Sub
    ''' <summary>
    ''' Same drawing set and save name as WriteTowerFA_FourPole, but the templates come from
    ''' strFile1 to strFile3 instead of the fixed list.
    ''' </summary>
    Private Sub WriteTowerFA_FourPoleNew()
        With WordApp
            .initDoc("未命名专项方案")
            ' strFile1 to strFile3 must already hold template file names before this runs, because
            ' they are read as-is here.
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
            If Dir(getWorkPath() & "\FuZhou_li_FP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou_li_FP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FuZhou1_FP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou1_FP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FourPoleJiChu_FP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FourPoleJiChu_FP" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FourPoleJiChu_PM_FP" & gCurFileName & ".wmf", 0, 0, True, True)
            .SetDefault()
            .SaveDoc("未命名专项方案")
        End With
    End Sub
    ''' <summary>
    ''' ShiZi variant. Its template list is identical to the FourPole one, and its drawings carry
    ''' the "_ShiZi" suffix.
    ''' </summary>
    Private Sub WriteTowerFA_ShiZi()
        With WordApp
            .initDoc("未命名专项方案")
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
            ' These are the same four drawing kinds as in the FourPole variants, distinguished
            ' only by the "_ShiZi" suffix placed before gCurFileName.
            If Dir(getWorkPath() & "\FuZhou_li_ShiZi" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou_li_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FuZhou1_ShiZi" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou1_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\ShiZiJiChu_ShiZi" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\ShiZiJiChu_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True)
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub
    ''' <summary>
    ''' ShiZi variant using the strFile1 to strFile3 templates, with the same drawing set as
    ''' WriteTowerFA_ShiZi.
    ''' </summary>
    Private Sub WriteTowerFA_ShiZiNew()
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
            If Dir(getWorkPath() & "\FuZhou_li_ShiZi" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou_li_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FuZhou1_ShiZi" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou1_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\ShiZiJiChu_ShiZi" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\ShiZiJiChu_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\ShiZiJiChu_PM_ShiZi" & gCurFileName & ".wmf", 0, 0, True, True)
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With

    End Sub
    ''' <summary>
    ''' Sa variant. It uses a shorter fixed template list and inserts only three drawings with the
    ''' "_Sa" suffix.
    ''' </summary>
    Private Sub WriteTowerFA_SA()
        With WordApp
            .initDoc("未命名专项方案")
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
            ' Here 402 is followed directly by 501, without the "ZJ" template used in the other
            ' fixed-list variants.
            .InsertTemplateFile("501塔吊基础.docx")
            .InsertTemplateFile("601.docx")
            .InsertTemplateFile("701.docx")
            .InsertTemplateFile("801.docx")
            .InsertTemplateFile("901.docx")
            .SetTitle3()
            .InsertLineString("施工详图：")
            .SetTitle4()
            If Dir(getWorkPath() & "\FuZhou_li_Sa" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou_li_Sa" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FuZhou1_Sa" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou1_Sa" & gCurFileName & ".wmf", 0, 0, True, True)
            ' Unlike the other variants, no plan-view ("_PM") drawing is checked for here.
            If Dir(getWorkPath() & "\SavageJiChu_Sa" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\SavageJiChu_Sa" & gCurFileName & ".wmf", 0, 0, True, True)
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub
    ''' <summary>
    ''' Sa variant using the strFile1 to strFile3 templates, with the same three drawings as
    ''' WriteTowerFA_SA.
    ''' </summary>
    Private Sub WriteTowerFA_SANew()
        With WordApp
            ' Only this variant initialises the document with the same name it later saves under.
            .initDoc("高层固定式塔吊装拆方案")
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
            If Dir(getWorkPath() & "\FuZhou_li_Sa" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou_li_Sa" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FuZhou1_Sa" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou1_Sa" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\SavageJiChu_Sa" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\SavageJiChu_Sa" & gCurFileName & ".wmf", 0, 0, True, True)
            .SetDefault()
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub

    ''' <summary>
    ''' Base variant. It uses the full fixed template list, and its drawing names have no variant
    ''' suffix, so they are the bare prefix followed directly by gCurFileName.
    ''' </summary>
    Private Sub WriteTowerFA()
        With WordApp
            .initDoc("未命名专项方案")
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
            ' With no suffix, gCurFileName "A" gives "\FuZhou_liA.wmf", whereas the FourPole
            ' variants would give "\FuZhou_li_FPA.wmf" for the same value.
            If Dir(getWorkPath() & "\FuZhou_li" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou_li" & gCurFileName & ".wmf", 0, 0, True, True)
            If Dir(getWorkPath() & "\FuZhou1" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\FuZhou1" & gCurFileName & ".wmf", 0, 0, True, True)
            ' BanShiJiChu is a drawing kind used only by this variant.
            If Dir(getWorkPath() & "\BanShiJiChu" & gCurFileName & ".wmf") <> "" Then .InsertBmpFile(getWorkPath() & "\BanShiJiChu" & gCurFileName & ".wmf", 0, 0, True, True)
            .SetDefault()
            ' The document is saved only after every template and every available drawing has been
            ' inserted.
            .SaveDoc("高层固定式塔吊装拆方案")
        End With
    End Sub

End Class
