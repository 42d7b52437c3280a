Imports SGJSnet
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms
Imports DocumentFormat.OpenXml.Packaging

' Calculation books: a report writer run from clsOutPut.WriteBook fills the book window frmBook,
' whose .rtf reopens with the same text; and a scheme written through clsWordNewApp is a .docx
' whose text holds what the writer put in.
Public Class BookTests

    <Fact>
    Public Sub HeatingReportFillsTheBookAndItsRtfReopens()
        Dim strBmp As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(strBmp)
        Using bmp As New Bitmap(40, 20)
            bmp.Save(strBmp & "19.3.0.bmp")
        End Using

        ReDim Data.mstrdata(0)
        Data.CurSubPro = "20101&1&P1&工程一"
        Data.SetValue("采暖所有围护结构的表面积之和", "100", "")
        Data.SetValue("采暖围护结构的传热系数", "2", "")
        Data.SetValue("采暖室内计算温度", "18", "")
        Data.SetValue("采暖室外计算温度", "-10", "")
        Data.SetValue("采暖透风系数", "1.1", "")
        Data.SetValue("采暖计算所需总热量", "0", "")
        Data.SetValue("采暖在一定压力下蒸汽的含热量", "0", "")
        Data.SetValue("采暖有效利用系数", "0", "")
        Data.SetValue("采暖蒸汽用量", "0", "")
        Data.SetValue("采暖蒸汽的比容", "0", "")
        Data.SetValue("采暖蒸汽的速度", "0", "")
        Data.SetValue("采暖采暖耗热量计算", "1", "")
        Data.SetValue("采暖蒸汽用量和锅炉选择计算", "0", "")
        Data.SetValue("采暖蒸汽管道管径计算", "0", "")

        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gstrCaption = "工地临时供热"
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmSuportWarm"
            gclsOutPut.WriteBook(strBmp, strBmp, 24, frm)
        End Using

        Dim strBook As String = frmBk.frmBookOut.Text
        Assert.Contains("工地临时供热计算书", strBook)
        Assert.Contains("采暖耗热量计算:", strBook)
        Assert.Contains("经计算得 Q=3.6×100×2×(18+10)×1.1=22176.00(kJ/h)。", strBook)

        Dim strRtf As String = strBmp & "book.rtf"
        Assert.True(frmBk.SaveBook(strRtf))
        Dim reopened As New TXTextControl.TextControl
        reopened.Load(strRtf, TXTextControl.StreamType.RichTextFormat)
        Assert.Equal(strBook, reopened.Text)
        frmBk.Close()
        Directory.Delete(strBmp, True)
    End Sub

    <Fact>
    Public Sub PipeBookInsertsItsPictureByABackslashPathAndRunsToItsLastLine()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir & "/bmp")
        Using bmp As New Bitmap(40, 20)
            bmp.Save(strDir & "/bmp/19.1.17.bmp")
        End Using

        ReDim Data.mstrdata(0)
        Data.CurSubPro = "10061&1&P1&工程一"
        Data.SetValue("供水管径施工工地总用水量", "10", "")
        Data.SetValue("供水管径管网中水流速度", "1.5", "")
        app = New App1
        MdiMain.frmM = Nothing
        frmTestMyControl = New frmTestMyControl1
        gblnSigleCalc = False
        blnWordBook = True
        gclsOutPut = New clsOutPut
        Using frm As New Form
            frm.Name = "frmPoleDicCalcu"
            ' as the form joins it: app.path & "\bmp\"
            gclsOutPut.WriteBook(strDir & "\bmp\", strDir & "\", 24, frm)
        End Using

        Assert.Contains("临时网路需用内径为92mm 供水管。", frmBk.frmBookOut.Text)
        Assert.Single(frmBk.frmBookOut.Images.Cast(Of Object)())
        frmBk.Close()
        Directory.Delete(strDir, True)
    End Sub

    <Fact>
    Public Sub SchemeDocxHoldsTheWritersHeadingsAndFigures()
        Dim w As New clsWordNewApp
        w.initDoc()
        w.SetTitle1()
        w.InsertLineString("第一章 工程概况")
        w.SetDefault()
        w.InsertLineString("立杆轴力设计值 N=12.50kN")
        w.InsertTable(2, 6)
        w.WritCellText(1, 2, 6, "8.50")
        gstrSelected = ""
        w.SaveDoc("测试方案")

        Try
            Using doc As WordprocessingDocument = WordprocessingDocument.Open(gFangAnFileName, False)
                Dim body = doc.MainDocumentPart.Document.Body
                Dim paras = body.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.Paragraph)().ToList()
                Dim heading = paras.First(Function(p) p.InnerText = "第一章 工程概况")
                Assert.Equal("1", heading.ParagraphProperties.ParagraphStyleId.Val.Value)
                Assert.Contains(paras, Function(p) p.InnerText = "立杆轴力设计值 N=12.50kN")
                Dim cell = body.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.TableRow)().ElementAt(1) _
                    .Elements(Of DocumentFormat.OpenXml.Wordprocessing.TableCell)().ElementAt(5)
                Assert.Equal("8.50", cell.InnerText)
            End Using
        Finally
            File.Delete(gFangAnFileName)
        End Try
    End Sub

End Class
