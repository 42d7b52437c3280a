' Lets the user edit named text styles from the ribbon and save them to BKSet.xml beside the
' executable. Picking a style name loads its stored string and splits it into color, font and row
' spacing, which fill the font gallery, the size editor and cp.ResultColor. Gallery clicks, the
' size editor and the font dialog replace SelectFont, and saving writes the current values back
' before calling BookFast.InitFormat. A style string puts ";" between sections and "," between
' fields: "R,G,B;size,bold,fontname,italic;rowspacing". The "结论" style instead holds two RGB
' triples, edited through iConColor1 and iConColor2.
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars.Localization
Imports DevExpress.Utils.Controls
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.Utils.Taskbar
Imports DevExpress.Data
Imports DevExpress.Tutorials
Imports DevExpress.Tutorials.Controls
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FontStyle Save"
    ''' <summary>
    ''' Parses the stored string for StyleName into the ribbon controls. With
    ''' "0,0,0;12,False,&lt;font&gt;,False;0" the color is black, the size 12, bold and italic are
    ''' off, and the font name is the third field of the second section.
    ''' </summary>
    Private Sub InitTextStyle(ByVal StyleName As String)
        Dim oItem As GalleryItem
        Dim oStyle As FontStyle
        Dim blnBold, blnItalic As Boolean
        Dim intSize As Single
        Dim strFont As String

        Dim oColor As Color
        Dim dblRowSpacing As Double
        Dim tst As String

        oStyle = FontStyle.Regular
        tst = GetTextStyleString(StyleName)
        strFont = GetSubStr(GetSubStr(tst, 2, ";"), 3, ",")
        ' The three fields of the first section are strings, converted implicitly to the integer
        ' R, G and B arguments.
        oColor = Color.FromArgb(GetSubStr(GetSubStr(tst, 1, ";"), 1, ","), GetSubStr(GetSubStr(tst, 1, ";"), 2, ","), GetSubStr(GetSubStr(tst, 1, ";"), 3, ","))
        intSize = GetSubStr(GetSubStr(tst, 2, ";"), 1, ",")
        blnBold = GetSubStr(GetSubStr(tst, 2, ";"), 2, ",")
        blnItalic = GetSubStr(GetSubStr(tst, 2, ";"), 4, ",")
        dblRowSpacing = GetSubStr(tst, 3, ";")
        ' All checks are cleared first, so that at most the one item matched below stays checked.
        For Each oItem In gddFont.Gallery.Groups(0).Items
            oItem.Checked = False
        Next oItem
        For Each oItem In gddFont.Gallery.Groups(0).Items
            ' The caption must equal the stored font name exactly. If no family matches, nothing
            ' is checked, but SelectFont is still built from that name.
            If oItem.Caption.Equals(strFont) Then
                oItem.Checked = True
                gddFont.Gallery.MakeVisible(oItem)
                Exit For
            End If
        Next oItem
        ' Bold and italic are OR-ed onto Regular, so both flags set gives Bold Or Italic.
        If blnBold Then
            oStyle = oStyle Or FontStyle.Bold
        End If
        If blnItalic Then
            oStyle = oStyle Or FontStyle.Italic
        End If
        SelectFont = New Font(strFont, intSize, oStyle)
        ' Setting this value raises beiFontSize_EditValueChanged, which rebuilds SelectFont with
        ' the same name, size and style.
        beiFontSize.EditValue = intSize
        cp.ResultColor = oColor
        ' Gives a caption such as "StyleName [Name 12]", using the values of the Font actually
        ' created.
        Me.iFont.Caption = StyleName & " [" & SelectFont.Name & " " & SelectFont.Size & "]"
        Me.iFontColor.Caption = StyleName & " 颜色"
    End Sub
    ''' <summary>
    ''' After the user confirms, replaces the stored string for StyleName with the current ribbon
    ''' values, leaving the other styles' strings untouched. It then rewrites BKSet.xml in full.
    ''' </summary>
    Private Sub SaveTextStyle(ByVal StyleName As String)
        Dim blnBold, blnItalic As Boolean
        Dim intSize As Double
        Dim strFont As String
        Dim oColor As Color
        Dim intIndex As Integer = -1
        Dim strStyle As String = ""
        Dim dblRowSpacing As Double
        Dim objTble As DataTable
        If MsgBox("是否保存 " & StyleName & " 当前设置?", vbQuestion + vbYesNo, MdiMain.AppTitle) = vbNo Then Exit Sub
        intIndex = GetTextStyleIndex(StyleName)
        ' A name for which GetTextStyleIndex gives a negative index is not saved.
        If intIndex < 0 Then Exit Sub
        ' The five string columns, in this order, line up with the style indexes 0 to 4 used in
        ' both branches.
        objTble = New DataTable("BK")
        objTble.Columns.Add("标题1", Type.GetType("System.String"))
        objTble.Columns.Add("标题2", Type.GetType("System.String"))
        objTble.Columns.Add("标题3", Type.GetType("System.String"))
        objTble.Columns.Add("正文", Type.GetType("System.String"))
        objTble.Columns.Add("其他", Type.GetType("System.String"))
        ' Bounds 0 to 4 give five elements, one for each column.
        Dim objColl(4) As Object
        If System.IO.File.Exists(Application.StartupPath & "\BKSet.xml") Then
            Dim xmlSettings As New System.Xml.XmlReaderSettings()
            xmlSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            xmlSettings.XmlResolver = Nothing
            Using xmlReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(Application.StartupPath & "\BKSet.xml", xmlSettings)
                objTble.ReadXml(xmlReader)
            End Using
            ' Only the first row of the file is read and written, so the file must contain at
            ' least one row.
            strStyle = objTble.Rows(0).Item(intIndex)
            If StyleName = "结论" Then
                Dim Colors1 As Color = iConColor1.EditValue
                Dim Colors2 As Color = iConColor2.EditValue
                ' Stores "R,G,B;R,G,B" from the two color editors, which is the layout LoadStyle
                ' parses for this style.
                objTble.Rows(0).Item(intIndex) = Colors1.R & "," & Colors1.G & "," & Colors1.B & ";" & Colors2.R & "," & Colors2.G & "," & Colors2.B

            Else
                ' The old string is parsed so that its row-spacing section can be carried over;
                ' color, size, bold, name and italic all come from the current controls.
                strFont = GetSubStr(GetSubStr(strStyle, 2, ";"), 3, ",")
                oColor = Color.FromArgb(GetSubStr(GetSubStr(strStyle, 1, ";"), 1, ","), GetSubStr(GetSubStr(strStyle, 1, ";"), 2, ","), GetSubStr(GetSubStr(strStyle, 1, ";"), 3, ","))
                intSize = GetSubStr(GetSubStr(strStyle, 2, ";"), 1, ",")
                blnBold = GetSubStr(GetSubStr(strStyle, 2, ";"), 2, ",")
                blnItalic = GetSubStr(GetSubStr(strStyle, 2, ";"), 4, ",")
                dblRowSpacing = GetSubStr(strStyle, 3, ";")
                ' Writes the same section order that InitTextStyle reads. Bold and italic are
                ' written as "TRUE"/"FALSE", and the size uses the current culture's ToString.
                objTble.Rows(0).Item(intIndex) = cp.ResultColor.R & "," & cp.ResultColor.G & "," & cp.ResultColor.B & ";" & Me.SelectFont.Size.ToString & "," & IIf(Me.SelectFont.Bold, "TRUE", "FALSE") & "," & Me.SelectFont.Name & "," & IIf(Me.SelectFont.Italic, "TRUE", "FALSE") & ";" & dblRowSpacing
            End If
        Else
            ' With no file yet, a default row is built. Only the entry for this style is then
            ' replaced by the current values.
            objColl(0) = "0,0,0;21.75,True,宋体,False;0"
            objColl(1) = "0,0,0;14.25,True,宋体,False;0"
            objColl(2) = "0,0,0;14.25,True,宋体,False;0"
            objColl(3) = "0,0,0;12,False,宋体,False;0"
            objColl(4) = "0,100,0;255,0,0"
            ' Here intIndex must be in 0 to 4, or indexing objColl fails.
            strStyle = objColl(intIndex)
            If StyleName = "结论" Then
                Dim Colors1 As Color = iConColor1.EditValue
                Dim Colors2 As Color = iConColor2.EditValue
                objColl(intIndex) = Colors1.R & "," & Colors1.G & "," & Colors1.B & ";" & Colors2.R & "," & Colors2.G & "," & Colors2.B
            Else
                strFont = GetSubStr(GetSubStr(strStyle, 2, ";"), 3, ",")
                oColor = Color.FromArgb(GetSubStr(GetSubStr(strStyle, 1, ";"), 1, ","), GetSubStr(GetSubStr(strStyle, 1, ";"), 2, ","), GetSubStr(GetSubStr(strStyle, 1, ";"), 3, ","))
                intSize = GetSubStr(GetSubStr(strStyle, 2, ";"), 1, ",")
                blnBold = GetSubStr(GetSubStr(strStyle, 2, ";"), 2, ",")
                blnItalic = GetSubStr(GetSubStr(strStyle, 2, ";"), 4, ",")
                objColl(intIndex) = cp.ResultColor.R & "," & cp.ResultColor.G & "," & cp.ResultColor.B & ";" & Me.SelectFont.Size.ToString & "," & IIf(Me.SelectFont.Bold, "TRUE", "FALSE") & "," & Me.SelectFont.Name & "," & IIf(Me.SelectFont.Italic, "TRUE", "FALSE") & ";" & dblRowSpacing
            End If

            ' The array fills the five columns in order as a single new row.
            objTble.Rows.Add(objColl)
        End If
        ' Overwrites the whole file, including the unchanged columns read earlier.
        objTble.WriteXml(Application.StartupPath & "\BKSet.xml")
        BookFast.InitFormat()
    End Sub
    Private Sub iFont_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iFont.ItemClick
        ShowFontDialog()
    End Sub
    ''' <summary>
    ''' Opens the font dialog on a clone of SelectFont, so the current font is replaced only when
    ''' the dialog returns OK.
    ''' </summary>
    Private Sub ShowFontDialog()
        ' No style is selected, so there is nothing for the font to apply to.
        If iTextStyle.EditValue.Equals("") Then Exit Sub
        Dim FontInfo As Font
        FontInfo = Nothing
        FontInfo = SelectFont.Clone()
        Using fontDialog As New XtraFontDialog(FontInfo)
            If fontDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.SelectFont = fontDialog.ResultFont
            End If
        End Using
    End Sub
    Private Sub iTextStyle_EditValueChanged(sender As Object, e As EventArgs) Handles iTextStyle.EditValueChanged
        ' The designer's empty value names no style (as in ShowFontDialog).
        If CStr(iTextStyle.EditValue) = "" Then Exit Sub
        LoadStyle(CStr(iTextStyle.EditValue))
    End Sub
    ''' <summary>
    ''' Shows the controls that suit the style. "结论" swaps the font and font-color items for two
    ''' color editors, and any other name loads a font through InitTextStyle.
    ''' </summary>
    Private Sub LoadStyle(ByVal mStyleName As String)
        Dim StyleStr As String

        If mStyleName = "结论" Then
            Me.iFont.Visibility = BarItemVisibility.Never
            Me.iFontColor.Visibility = BarItemVisibility.Never
            Me.iConColor1.Visibility = BarItemVisibility.Always
            Me.iConColor2.Visibility = BarItemVisibility.Always
            StyleStr = GetTextStyleString("结论")
            ' The first section goes to iConColor1 and the second to iConColor2. For the default
            ' "0,100,0;255,0,0" these are (0,100,0) and (255,0,0).
            iConColor1.EditValue = Color.FromArgb(GetSubStr(GetSubStr(StyleStr, 1, ";"), 1, ","), GetSubStr(GetSubStr(StyleStr, 1, ";"), 2, ","), GetSubStr(GetSubStr(StyleStr, 1, ";"), 3, ","))
            iConColor2.EditValue = Color.FromArgb(GetSubStr(GetSubStr(StyleStr, 2, ";"), 1, ","), GetSubStr(GetSubStr(StyleStr, 2, ";"), 2, ","), GetSubStr(GetSubStr(StyleStr, 2, ";"), 3, ","))

        Else
            Me.iFont.Visibility = BarItemVisibility.Always
            Me.iFontColor.Visibility = BarItemVisibility.Always
            Me.iConColor1.Visibility = BarItemVisibility.Never
            Me.iConColor2.Visibility = BarItemVisibility.Never
            InitTextStyle(mStyleName)
        End If

    End Sub
    ''' <summary>
    ''' Binds cp to the popup container and to iFontColor, and keeps the color gallery in step with
    ''' each color clicked in the popup.
    ''' </summary>
    Private Sub CreateColorPopup(ByVal container As PopupControlContainer)
        cp = New ColorPopup(container, iFontColor, Me)
        AddHandler cp.ColorClick, AddressOf OnColorClick
    End Sub
    Private Sub OnColorClick(ByVal sender As Object, ByVal e As EventArgs)
        InitTextColor()
    End Sub
    ''' <summary>
    ''' Checks every gallery item in either group whose R, G and B equal cp.ResultColor. Alpha is
    ''' ignored, and if a web color and a system color share RGB values, both end up checked.
    ''' </summary>
    Private Sub InitTextColor()
        Dim oItem As GalleryItem
        Dim oColor As Color
        For Each oItem In gddFontColor.Gallery.Groups(0).Items
            oItem.Checked = False
            oColor = oItem.Tag
            If (oColor.R = cp.ResultColor.R And oColor.G = cp.ResultColor.G) And oColor.B = cp.ResultColor.B Then
                oItem.Checked = True
                gddFontColor.Gallery.MakeVisible(oItem)
            End If
        Next oItem
        For Each oItem In gddFontColor.Gallery.Groups(1).Items
            oItem.Checked = False
            oColor = oItem.Tag
            If (oColor.R = cp.ResultColor.R And oColor.G = cp.ResultColor.G) And oColor.B = cp.ResultColor.B Then
                oItem.Checked = True
                gddFontColor.Gallery.MakeVisible(oItem)
            End If
        Next oItem
    End Sub
    ''' <summary>
    ''' Group 0 gets the web colors and group 1 the system colors. Each item keeps its Color in Tag,
    ''' which the drawing and click handlers cast back.
    ''' </summary>
    Private Sub InitColorGallery()
        Dim Color As Color
        ' BeginUpdate/EndUpdate batch the additions into a single refresh.
        Me.gddFontColor.BeginUpdate()
        For Each c As Object In ColorListBoxViewInfo.WebColors
            Color = CType(c, Color)
            ' Transparent is left out of the web group, since its swatch would draw as nothing.
            If Color = Color.Transparent Then Continue For
            Dim item As New GalleryItem()
            item.Caption = Color.Name
            item.Tag = Color
            item.Hint = Color.Name
            gddFontColor.Gallery.Groups(0).Items.Add(item)
        Next c
        For Each c As Object In ColorListBoxViewInfo.SystemColors
            Color = CType(c, Color)
            Dim item As New GalleryItem()
            item.Caption = Color.Name
            item.Tag = Color
            gddFontColor.Gallery.Groups(1).Items.Add(item)
        Next c
        Me.gddFontColor.EndUpdate()
    End Sub
    ''' <summary>
    ''' Paints each item as a solid swatch of its Tag color over the full item bounds. Handled stops
    ''' the gallery from drawing its own image.
    ''' </summary>
    Private Sub gddFontColor_GalleryCustomDrawItemImage(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemCustomDrawEventArgs) Handles gddFontColor.GalleryCustomDrawItemImage
        Dim Color As Color = CType(e.Item.Tag, Color)
        Dim brush As Brush = New SolidBrush(Color)
        Try
            e.Cache.FillRectangle(brush, e.Bounds)
            e.Handled = True
        Finally
            If brush IsNot Nothing Then
                brush.Dispose()
            End If
        End Try
    End Sub

    Private Sub gddFontColor_GalleryItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemClickEventArgs) Handles gddFontColor.GalleryItemClick
        ' The clicked swatch becomes the current color, and the checks are then resynced to match
        ' it.
        cp.ResultColor = CType(e.Item.Tag, Color)
        InitTextColor()

    End Sub
    Private Sub InitFontGallery()
        Dim group As DevExpress.XtraBars.Ribbon.GalleryItemGroup = gddFont.Gallery.Groups(0)

        Me.InitFont(group)

    End Sub
    ''' <summary>
    ''' Adds one item per installed font family that supports the Regular style, up to the first 500
    ''' families. Each item has an "Aa" preview image.
    ''' </summary>
    Private Sub InitFont(ByVal groupDropDown As DevExpress.XtraBars.Ribbon.GalleryItemGroup)


        Dim fName As String



        Dim groupDropDownItem As DevExpress.XtraBars.Ribbon.GalleryItem

        Dim i As Integer = 0
        Dim cnt As Integer = 0
        cnt = System.Drawing.FontFamily.Families.Length
        ' The number of families scanned is capped at 500, so families beyond that index are never
        ' listed.
        If cnt > 500 Then
            cnt = 500
        End If
        While i < cnt
            If System.Drawing.FontFamily.Families(i).IsStyleAvailable(FontStyle.Regular) Then
                fName = System.Drawing.FontFamily.Families(i).Name
                groupDropDownItem = New DevExpress.XtraBars.Ribbon.GalleryItem()

                groupDropDownItem.Caption = fName
                groupDropDownItem.Image = GetFontImage(32, 28, fName, 12)
                groupDropDownItem.HoverImage = groupDropDownItem.Image
                groupDropDownItem.Description = fName
                groupDropDownItem.Hint = fName
                Try
                    groupDropDownItem.Tag = New Font(fName, 9)
                    ' A symbol font keeps its own name as the caption, but its Tag holds a 9-point
                    ' default-family font and its description is marked.
                    If ControlUtils.IsSymbolFont(groupDropDownItem.Tag) Then
                        groupDropDownItem.Tag = New Font(AppearanceObject.DefaultFont.FontFamily, 9)
                        groupDropDownItem.Description &= " (Symbol Font)"
                    End If
                Catch
                    ' If creating the font fails, the family is skipped. The index must be
                    ' advanced here, because Continue While bypasses the increment at the end of
                    ' the loop.
                    i = i + 1
                    Continue While
                End Try
                groupDropDown.Items.Add(groupDropDownItem)
            End If
            i = i + 1
        End While

    End Sub
    ''' <summary>
    ''' Renders "Aa" centered on a white bitmap of the given size. If the font cannot be created or
    ''' drawn, the bitmap is still returned, just without the preview.
    ''' </summary>
    Private Function GetFontImage(ByVal width As Integer, ByVal height As Integer, ByVal fontName As String, ByVal fontSize As Integer) As Image
        Dim rect As New Rectangle(0, 0, width, height)
        ' Assigning to the function name sets the value that is returned, including when the Catch
        ' swallows a drawing error.
        GetFontImage = New Bitmap(width, height)
        Try
            Using fnt As New Font(fontName, fontSize)
                Dim g As Graphics = Graphics.FromImage(GetFontImage)
                g.FillRectangle(Brushes.White, rect)
                Using sf As New StringFormat()
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Center
                    g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
                    g.DrawString("Aa", fnt, Brushes.Black, rect, sf)
                    g.Dispose()
                End Using
            End Using
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Checks only the clicked family. SelectFont is rebuilt with that name while its size and
    ''' style are kept.
    ''' </summary>
    Private Sub gddFont_GalleryItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemClickEventArgs) Handles gddFont.GalleryItemClick
        Dim oItem As GalleryItem
        For Each oItem In gddFont.Gallery.Groups(0).Items
            oItem.Checked = False
        Next oItem
        e.Item.Checked = True
        gddFont.Gallery.MakeVisible(e.Item)
        SelectFont = New Font(e.Item.Caption, SelectFont.Size, SelectFont.Style)
        Me.iFont.Caption = iTextStyle.EditValue.ToString & " [" & SelectFont.Name & " " & SelectFont.Size & "]"
    End Sub
    Private Sub beiFontSize_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles beiFontSize.EditValueChanged
        ' Keeps the current name and style and takes the edited value, converted to Single, as the
        ' new size.
        SelectFont = New Font(SelectFont.Name, CSng(beiFontSize.EditValue), SelectFont.Style)
        Me.iFont.Caption = iTextStyle.EditValue.ToString & " [" & SelectFont.Name & " " & SelectFont.Size & "]"
    End Sub
    Private Sub bbiFontColorPopup1_DownChanged(sender As System.Object, e As ItemClickEventArgs) Handles bbiFontColorPopup1.DownChanged

    End Sub

    Private Sub iStyleSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iStyleSave.ItemClick
        ' Saves the current values under the style name selected in iTextStyle.
        SaveTextStyle(CStr(iTextStyle.EditValue))
    End Sub

    ''' <summary>
    ''' Shows frmBKSet modally, then reloads the selected style from storage so the ribbon matches
    ''' what is stored.
    ''' </summary>
    Private Sub RibbonPageGroup5_CaptionButtonClick(sender As Object, e As RibbonPageGroupEventArgs) Handles RibbonPageGroup5.CaptionButtonClick
        Using frmBKSet As New frmBKSet
            frmBKSet.ShowDialog()
        End Using
        LoadStyle(CStr(iTextStyle.EditValue))
    End Sub
#End Region

#Region "TreeList"
    ''' <summary>
    ''' Fills lstPro with two root projects. Each node takes text, a date and a number, and
    ''' StateImageIndex is 0 for projects, 1 for the deliverable and 2 for tasks.
    ''' </summary>
    Private Sub InitData()
        Dim nodeParent As TreeListNode = Nothing
        Dim nodeChild As TreeListNode = Nothing
        ' nodeChild is still Nothing, so the node is appended at root level.
        nodeParent = Me.lstPro.AppendNode(New Object() {"Project A", New DateTime(2003, 4, 24), 1}, nodeChild)
        nodeParent.StateImageIndex = 0
        ' Reassigning nodeParent makes the deliverable the parent of the next two tasks.
        nodeParent = Me.lstPro.AppendNode(New Object() {"Deliverable 1", New DateTime(2003, 4, 26), 0}, nodeParent)
        nodeParent.StateImageIndex = 1
        Me.lstPro.AppendNode(New Object() {"This task is mine A", New DateTime(2003, 5, 10), 2}, nodeParent).StateImageIndex = 2
        Me.lstPro.AppendNode(New Object() {"This task is not mine A", New DateTime(2003, 5, 4), 1}, nodeParent).StateImageIndex = 2

        nodeParent = Me.lstPro.AppendNode(New Object() {"Project B", New DateTime(2003, 5, 24), 2}, nodeChild)
        Me.lstPro.AppendNode(New Object() {"This task is mine B", New DateTime(2003, 6, 20), 0}, nodeParent).StateImageIndex = 2
        Me.lstPro.AppendNode(New Object() {"This task is not mine B", New DateTime(2003, 7, 4), 2}, nodeParent).StateImageIndex = 2
        nodeParent.StateImageIndex = 0

        ' Nodes are expanded before the columns are fitted, so the widths account for the child
        ' rows too.
        Me.lstPro.ExpandAll()
        Me.lstPro.BestFitColumns()
    End Sub
#End Region

#Region "Close no mdichildwindow"
    ''' <summary>
    ''' Closes the active MDI child unless its name, compared without regard to case, is
    ''' FRMDEFAULTNEW, which stays open.
    ''' </summary>
    Private Sub CloseWindow()
        If Not Me.ActiveMdiChild Is Nothing Then
            If UCase(Me.ActiveMdiChild.Name) <> "FRMDEFAULTNEW" Then
                Me.ActiveMdiChild.Close()
            End If
        End If
    End Sub
#End Region
    Private Sub Form1_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' MdiMain.BlnPointActive is True only while this form is the active one.
        MdiMain.BlnPointActive = False
    End Sub

    Private Sub Form1_Activate(sender As Object, e As EventArgs) Handles Me.Activated
        MdiMain.BlnPointActive = True
    End Sub
End Class
