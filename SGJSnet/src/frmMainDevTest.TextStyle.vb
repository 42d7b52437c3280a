' Handles the text-style part of the main form's ribbon. Choosing a named style loads its font and
' colour into the ribbon controls; the 结论 style loads two colours instead. The font and colour
' galleries edit the shared SelectFont and cp.ResultColor values. Saving writes those values back
' as a delimited string in BKSet.xml beside the executable and then calls BookFast.InitFormat. The
' form also closes MDI children and records calculation books in a list whose item keys embed the
' book path. Most methods first show their own name in a message box when MdiMain.blnMsgboxTest is
' set, as a call trace.
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports System.Xml
Imports Xceed.Words.NET
Imports Xceed.Document.NET

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraBars.Helpers
Imports Xceed.Document.NET.Formatting
Imports DevExpress.Tutorials.Controls
Imports DevExpress.Tutorials
Imports System.Linq
Partial Public Class frmMainDevTest
    Inherits DevExpress.XtraEditors.XtraForm

    Private Const MaxRecentFiles As Integer = 10

    ''' <summary>
    ''' Saves the ribbon's current settings for StyleName after a Yes/No confirmation. Nothing is
    ''' saved on No or when GetTextStyleIndex returns a negative index. The style is read from and
    ''' written to row 0, in the column that the index selects.
    ''' </summary>
    Private Sub SaveTextStyle(ByVal StyleName As String)
        If MdiMain.blnMsgboxTest Then MsgBox("SaveTextStyle")

        Dim ShareSize As Double

        Dim mIndex As Integer
        Dim mStyle As String
        Dim mFontName As String
        Dim dt As DataTable
        Dim myFontColor As Color
        Dim myConColor1 As Color
        Dim myConColor2 As Color
        Dim arrColor As Object()
        Dim myFontSize As Double
        Dim myBold As Boolean
        Dim myItalic As Boolean
        mIndex = -1
        mStyle = ""
        If MsgBox("是否保存 " + StyleName + " 当前设置?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, MdiMain.AppTitle) = MsgBoxResult.No Then Exit Sub
        mIndex = GetTextStyleIndex(StyleName)

        If mIndex < 0 Then Exit Sub
        ' The five columns, in this order, are the slots that mIndex addresses, and arrColor below
        ' has one entry per column.
        dt = New DataTable("BK")
        dt.Columns.Add("标题1", Type.GetType("System.String"))
        dt.Columns.Add("标题2", Type.GetType("System.String"))
        dt.Columns.Add("标题3", Type.GetType("System.String"))
        dt.Columns.Add("正文", Type.GetType("System.String"))
        dt.Columns.Add("其他", Type.GetType("System.String"))
        ' ReDim to upper bound 4 gives five entries, one per column, so the array can be added as
        ' a single row.
        ReDim arrColor(4)

        If System.IO.File.Exists(Application.StartupPath + "\BKSet.xml") Then
            dt.ReadXml(Application.StartupPath + "\BKSet.xml")
            ' The file must hold at least one row. The old entry is parsed so that its third ';'
            ' field, ShareSize, can be carried over unchanged.
            mStyle = dt.Rows(0).Item(mIndex)

            ' The 结论 style stores two colours, each as R,G,B, joined by ';', and has no font part.
            If StyleName = "结论" Then
                myConColor1 = iConColor1.EditValue
                myConColor2 = iConColor2.EditValue
                dt.Rows(0).Item(mIndex) = myConColor1.R & "," & myConColor1.G & "," & myConColor1.B & ";" & myConColor2.R & "," & myConColor2.G & "," & myConColor2.B
            Else
                ' Font name, colour, size, bold and italic are read from the old string, but only
                ' ShareSize feeds the new value; everything else comes from the current controls.
                mFontName = GetSubStr(GetSubStr(mStyle, 2, ";"), 3, ",")
                myFontColor = Color.FromArgb(GetSubStr(GetSubStr(mStyle, 1, ";"), 1, ","), GetSubStr(GetSubStr(mStyle, 1, ";"), 2, ","), GetSubStr(GetSubStr(mStyle, 1, ";"), 3, ","))
                myFontSize = GetSubStr(GetSubStr(mStyle, 2, ";"), 1, ",")
                myBold = GetSubStr(GetSubStr(mStyle, 2, ";"), 2, ",")
                myItalic = GetSubStr(GetSubStr(mStyle, 2, ";"), 4, ",")
                ShareSize = GetSubStr(mStyle, 3, ";")

                ' The format is R,G,B;size,bold,name,italic;ShareSize. Example: colour 255,0,0
                ' with a bold 12 pt 宋体 font and an old ShareSize of 0 gives
                ' "255,0,0;12,TRUE,宋体,FALSE;0".
                dt.Rows(0).Item(mIndex) = cp.ResultColor.R & "," & cp.ResultColor.G & "," & cp.ResultColor.B & ";" & SelectFont.Size.ToString() & "," & IIf(SelectFont.Bold, "TRUE", "FALSE") & "," & SelectFont.Name & "," & IIf(SelectFont.Italic, "TRUE", "FALSE") & ";" & ShareSize
            End If
        Else
            ' With no file yet, the code starts from built-in values for all five slots and
            ' overwrites only the slot being saved, so the new file holds one full row.
            arrColor(0) = "0,0,0;21.75,True,宋体,False;0"
            arrColor(1) = "0,0,0;14.25,True,宋体,False;0"
            arrColor(2) = "0,0,0;14.25,True,宋体,False;0"
            arrColor(3) = "0,0,0;12,False,宋体,False;0"
            arrColor(4) = "0,100,0;255,0,0"
            If StyleName = "结论" Then
                myConColor1 = iConColor1.EditValue
                myConColor2 = iConColor2.EditValue
                arrColor(mIndex) = myConColor1.R & "," & myConColor1.G & "," & myConColor1.B & ";" & myConColor2.R & "," & myConColor2.G & "," & myConColor2.B
            Else
                mStyle = arrColor(mIndex)
                mFontName = GetSubStr(GetSubStr(mStyle, 2, ";"), 3, ",")
                myFontColor = Color.FromArgb(GetSubStr(GetSubStr(mStyle, 1, ";"), 1, ","), GetSubStr(GetSubStr(mStyle, 1, ";"), 2, ","), GetSubStr(GetSubStr(mStyle, 1, ";"), 3, ","))
                myFontSize = GetSubStr(GetSubStr(mStyle, 2, ";"), 1, ",")
                myBold = GetSubStr(GetSubStr(mStyle, 2, ";"), 2, ",")
                myItalic = GetSubStr(GetSubStr(mStyle, 2, ";"), 4, ",")
                ' ShareSize is never assigned on this path, so the third field is written as the
                ' Double default 0, matching the built-in strings above.
                arrColor(mIndex) = cp.ResultColor.R & "," & cp.ResultColor.G & "," & cp.ResultColor.B & ";" & SelectFont.Size.ToString() & "," & IIf(SelectFont.Bold, "TRUE", "FALSE") & "," & SelectFont.Name & "," & IIf(SelectFont.Italic, "TRUE", "FALSE") & ";" & ShareSize
            End If
            dt.Rows.Add(arrColor)
        End If
        ' Writes the whole table back over the file, and only then calls BookFast.InitFormat.
        dt.WriteXml(Application.StartupPath + "\BKSet.xml")
        Call BookFast.InitFormat()
    End Sub

    Private Sub iFont_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles iFont.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iFont_ItemClick")

        Call ShowFontDialog()
    End Sub
    ''' <summary>
    ''' Edits a clone of SelectFont, so the dialog cannot change the current font. SelectFont is
    ''' replaced only when the user confirms with OK, and nothing happens while no text style is
    ''' chosen.
    ''' </summary>
    Private Sub ShowFontDialog()
        If MdiMain.blnMsgboxTest Then MsgBox("ShowFontDialog")

        If iTextStyle.EditValue.Equals("") Then Exit Sub
        Dim font As Font = Nothing
        font = DirectCast(SelectFont.Clone(), Font)
        Dim dialog As XtraFontDialog = New XtraFontDialog(font)

        If dialog.ShowDialog() = DialogResult.OK Then
            SelectFont = dialog.ResultFont
        End If
    End Sub
    ''' <summary>
    ''' Switching style reloads the ribbon controls, passing the edit value as the style name.
    ''' </summary>
    Private Sub iTextStyle_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles iTextStyle.EditValueChanged
        If MdiMain.blnMsgboxTest Then MsgBox("iTextStyle_EditValueChanged")

        LoadStyle(iTextStyle.EditValue)
    End Sub

    ''' <summary>
    ''' For 结论, the font and font-colour items are hidden and the two colour pickers are shown and
    ''' filled from the stored R,G,B;R,G,B string. Any other style hides the pickers and leaves
    ''' loading to InitTextStyle.
    ''' </summary>
    Private Sub LoadStyle(ByVal mStyleName As String)
        If MdiMain.blnMsgboxTest Then MsgBox("LoadStyle")

        Dim StyleString As String
        If mStyleName = "结论" Then
            iFont.Visibility = BarItemVisibility.Never
            iFontColor.Visibility = BarItemVisibility.Never
            iConColor1.Visibility = BarItemVisibility.Always
            iConColor2.Visibility = BarItemVisibility.Always
            StyleString = GetTextStyleString("结论")
            iConColor1.EditValue = Color.FromArgb(GetSubStr(GetSubStr(StyleString, 1, ";"), 1, ","), GetSubStr(GetSubStr(StyleString, 1, ";"), 2, ","), GetSubStr(GetSubStr(StyleString, 1, ";"), 3, ","))
            iConColor2.EditValue = Color.FromArgb(GetSubStr(GetSubStr(StyleString, 2, ";"), 1, ","), GetSubStr(GetSubStr(StyleString, 2, ";"), 2, ","), GetSubStr(GetSubStr(StyleString, 2, ";"), 3, ","))
        Else
            iFont.Visibility = BarItemVisibility.Always
            iFontColor.Visibility = BarItemVisibility.Always
            iConColor1.Visibility = BarItemVisibility.Never
            iConColor2.Visibility = BarItemVisibility.Never
            Call InitTextStyle(mStyleName)
        End If
    End Sub

    Private Sub CreateColorPopup(ByVal container As PopupControlContainer)
        If MdiMain.blnMsgboxTest Then MsgBox("CreateColorPopup")
    End Sub

    ''' <summary>
    ''' Refreshes the gallery check marks from cp.ResultColor.
    ''' </summary>
    Private Sub OnColorClick(ByVal sender As Object, ByVal e As EventArgs)
        If MdiMain.blnMsgboxTest Then MsgBox("OnColorClick")

        Call InitTextColor()
    End Sub

    ''' <summary>
    ''' In both colour groups, clears every item and then checks and scrolls to each item whose R, G
    ''' and B equal cp.ResultColor. Components are compared because Color equality also compares
    ''' names, so Color.Red would not equal Color.FromArgb(255,0,0). Alpha is ignored.
    ''' </summary>
    Private Sub InitTextColor()
        If MdiMain.blnMsgboxTest Then MsgBox("InitTextColor")

        Dim iItem As GalleryItem
        For Each iItem In gddFontColor.Gallery.Groups(0).Items
            iItem.Checked = False
            Dim tempColor As Color = iItem.Tag
            If tempColor.R = cp.ResultColor.R And tempColor.G = cp.ResultColor.G And tempColor.B = cp.ResultColor.B Then
                iItem.Checked = True
                gddFontColor.Gallery.MakeVisible(iItem)
            End If
        Next
        For Each iItem In gddFontColor.Gallery.Groups(1).Items
            iItem.Checked = False
            Dim tempColor As Color = iItem.Tag
            If tempColor.R = cp.ResultColor.R And tempColor.G = cp.ResultColor.G And tempColor.B = cp.ResultColor.B Then
                iItem.Checked = True
                gddFontColor.Gallery.MakeVisible(iItem)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills group 0 with web colours, skipping Transparent, and group 1 with system colours. Each
    ''' item keeps its Color in Tag, which the draw and click handlers below cast back. BeginUpdate
    ''' and EndUpdate suspend redrawing while the items are added.
    ''' </summary>
    Private Sub InitColorGallery()
        If MdiMain.blnMsgboxTest Then MsgBox("InitColorGallery")

        gddFontColor.BeginUpdate()

        For Each webColor As Color In ColorListBoxViewInfo.WebColors
            If webColor = Color.Transparent Then Continue For
            Dim item As New GalleryItem()
            item.Caption = webColor.Name
            item.Tag = webColor
            item.Hint = webColor.Name
            gddFontColor.Gallery.Groups(0).Items.Add(item)
        Next webColor

        For Each systemColor As Color In ColorListBoxViewInfo.SystemColors
            Dim item As New GalleryItem()
            item.Caption = systemColor.Name
            item.Tag = systemColor
            gddFontColor.Gallery.Groups(1).Items.Add(item)
        Next systemColor

        gddFontColor.EndUpdate()
    End Sub

    ''' <summary>
    ''' Paints the item's image area with its Tag colour. Setting Handled stops the gallery from
    ''' drawing its default image over it.
    ''' </summary>
    Private Sub gddFontColor_GalleryCustomDrawItemImage(ByVal sender As Object, ByVal e As GalleryItemCustomDrawEventArgs) Handles gddFontColor.GalleryCustomDrawItemImage
        If MdiMain.blnMsgboxTest Then MsgBox("gddFontColor_GalleryCustomDrawItemImage")

        Dim itemColor As Color = CType(e.Item.Tag, Color)
        Using brush As New SolidBrush(itemColor)
            e.Cache.FillRectangle(brush, e.Bounds)
            e.Handled = True
        End Using
    End Sub


    ''' <summary>
    ''' Adopts the clicked colour as cp.ResultColor, which SaveTextStyle writes, then updates the
    ''' check marks.
    ''' </summary>
    Private Sub gddFontColor_GalleryItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles gddFontColor.GalleryItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("gddFontColor_GalleryItemClick")

        cp.ResultColor = CType(e.Item.Tag, Color)
        Call InitTextColor()
    End Sub

    Private Sub InitFontGallery()
        If MdiMain.blnMsgboxTest Then MsgBox("InitFontGallery")

        InitFont(gddFont.Gallery.Groups(0))
    End Sub

    ''' <summary>
    ''' Adds one item per installed font family that supports the regular style, looking at most at
    ''' the first 500 families, each with an "Aa" preview image. Tag holds a 9 pt font; a symbol
    ''' font gets the default appearance font there instead and is labelled in its description.
    ''' </summary>
    Private Sub InitFont(ByVal groupDropDown As GalleryItemGroup)
        If MdiMain.blnMsgboxTest Then MsgBox("InitFont")

        Dim fonts As Integer = 0
        Dim i As Integer = 0
        fonts = FontFamily.Families.Length
        If fonts > 500 Then
            fonts = 500
        End If
        While i < fonts
            Dim fontName As String
            If FontFamily.Families(i).IsStyleAvailable(FontStyle.Regular) Then
                fontName = FontFamily.Families(i).Name
                Dim item As New GalleryItem()
                item.Caption = fontName
                item.Image = GetFontImage(32, 28, fontName, 12)
                item.HoverImage = item.Image
                item.Description = fontName
                item.Hint = fontName
                Try
                    item.Tag = New Font(fontName, 9)
                    If ControlUtils.IsSymbolFont(CType(item.Tag, System.Drawing.Font)) Then
                        item.Tag = New Font(DevExpress.Utils.AppearanceObject.DefaultFont.FontFamily, 9)
                        item.Description += " (Symbol Font)"
                    End If
                Catch
                    ' A family whose Font cannot be created is skipped. i must be advanced here
                    ' because Continue While bypasses the increment at the loop end, which would
                    ' otherwise retry the same family forever.
                    i += 1
                    Continue While
                End Try
                groupDropDown.Items.Add(item)
            End If
            i += 1
        End While

    End Sub

    ''' <summary>
    ''' Returns a width by height bitmap with "Aa" in the named font, centred on white. If creating
    ''' the font or drawing fails, the error is swallowed and the bitmap is returned unfilled.
    ''' </summary>
    Private Function GetFontImage(ByVal width As Integer, ByVal height As Integer, ByVal fontName As String, ByVal fontSize As Integer) As System.Drawing.Image
        If MdiMain.blnMsgboxTest Then MsgBox("GetFontImage")

        Dim imageRect As New Rectangle(0, 0, width, height)
        Dim image As System.Drawing.Image = New Bitmap(width, height)
        Try
            Using imageFont As New Font(fontName, fontSize)
                Dim g As Graphics = Graphics.FromImage(image)
                g.FillRectangle(Brushes.White, imageRect)
                Using sf As New StringFormat()
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Center
                    g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
                    g.DrawString("Aa", imageFont, Brushes.Black, CType(imageRect, RectangleF), sf)
                    g.Dispose()
                End Using
            End Using
        Catch
        End Try
        Return image
    End Function

    ''' <summary>
    ''' Checks only the clicked font and changes the family while keeping size and style. The
    ''' caption then shows the result; for example, style 正文 with 宋体 at 12 gives "正文 [宋体 12]".
    ''' </summary>
    Private Sub gddFont_GalleryItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs) Handles gddFont.GalleryItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("gddFont_GalleryItemClick")

        Dim iItem As GalleryItem
        For Each iItem In gddFont.Gallery.Groups(0).Items
            iItem.Checked = False
        Next

        e.Item.Checked = True
        gddFont.Gallery.MakeVisible(e.Item)
        SelectFont = New Font(e.Item.Caption, SelectFont.Size, SelectFont.Style)
        iFont.Caption = iTextStyle.EditValue.ToString & " [" & SelectFont.Name & " " & SelectFont.Size & "]"
    End Sub

    Private Sub beiFontSize_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles beiFontSize.EditValueChanged
        If MdiMain.blnMsgboxTest Then MsgBox("beiFontSize_EditValueChanged")

        ' A Font's size cannot be changed in place, so SelectFont is rebuilt with the new edit
        ' value as its size, keeping its name and style.
        SelectFont = New Font(SelectFont.Name, beiFontSize.EditValue, SelectFont.Style)
        iFont.Caption = iTextStyle.EditValue.ToString & " [" & SelectFont.Name & " " & SelectFont.Size & "]"
    End Sub
    Private Sub bbiFontColorPopup1_DownChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiFontColorPopup1.DownChanged
    End Sub
    Private Sub iStyleSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iStyleSave.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iStyleSave_ItemClick")

        ' Saves the settings of the style currently chosen in iTextStyle.
        SaveTextStyle(iTextStyle.EditValue)
    End Sub

    Private Sub RibbonPageGroup5_CaptionButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs) Handles RibbonPageGroup5.CaptionButtonClick
        If MdiMain.blnMsgboxTest Then MsgBox("RibbonPageGroup5_CaptionButtonClick")

        ' After the modal frmBKSet dialog closes, the current style is loaded again so the ribbon
        ' reads the stored values anew.
        Dim dlg As New frmBKSet
        dlg.ShowDialog()
        LoadStyle(iTextStyle.EditValue)

    End Sub
    Private Sub InitData()
        If MdiMain.blnMsgboxTest Then MsgBox("InitData")

    End Sub

    ''' <summary>
    ''' Closes the active MDI child unless its name is frmDefault in any letter case. With no active
    ''' child, nothing happens.
    ''' </summary>
    Private Sub CloseWindow()
        If MdiMain.blnMsgboxTest Then MsgBox("CloseWindow")

        If Me.ActiveMdiChild IsNot Nothing Then
            If UCase(Me.ActiveMdiChild.Name) <> "FRMDEFAULT" Then Me.ActiveMdiChild.Close()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If MdiMain.blnMsgboxTest Then MsgBox("Timer1_Tick")

        Exit Sub
    End Sub


    ''' <summary>
    ''' Removes any list item for the same path before adding the book, so each path appears once.
    ''' The list is then saved through gclsOutPut.SaveBookToXML.
    ''' </summary>
    Public Sub AddCalcuBook(ByVal strCaption As String, ByVal strPath As String)
        If MdiMain.blnMsgboxTest Then MsgBox("AddCalcuBook")

        ' After any runtime error, execution goes on with the next statement. For example, a name
        ' shorter than 61 characters makes Substring(1, 60) fail, leaving strTmp as the whole
        ' name.
        On Error Resume Next
        Dim i As Integer
        Dim strTmp As String
        Dim objItem As ListViewItem
        ' Walks backwards so that RemoveAt does not shift the indexes still to be visited.
        For i = lstCulcuNote.Items.Count - 1 To 0 Step -1
            strTmp = lstCulcuNote.Items.Item(i).Name
            ' Keys written below put 100 spaces after the path, so the text before that run is the
            ' path. Otherwise, characters 1 to 60 (skipping the first) are trimmed and used.
            If strTmp.IndexOf(Space(100)) >= 0 Then
                strTmp = strTmp.Substring(0, strTmp.IndexOf(Space(100)))
            Else
                strTmp = Trim(strTmp.Substring(1, 60))
            End If
            If strTmp = strPath Then lstCulcuNote.Items.RemoveAt(i)
        Next i

        ' The key is the path, 100 spaces, then gstrCurPro and gstrModType; the caption is the
        ' book title and "h" is the image key.
        objItem = lstCulcuNote.Items.Add(strPath + Space(100) + gstrCurPro + gstrModType, strCaption, "h")
        gclsOutPut.SaveBookToXML()
    End Sub


End Class
