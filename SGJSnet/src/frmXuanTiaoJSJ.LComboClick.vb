' Handles the events of this partial form: it repaints the preview picture Picture1 when inputs
' change, swaps labels and default values between distance and angle modes, rebuilds dependent
' combo lists, and loads diagram images from a bmp folder under the application path. For the
' wall-tie part, the load handler and LComboBoxEdit6 changes run LComboClick first, which enables
' the relevant inputs and fills the section list, and then LmatCalculation, which reads inputs
' through LGetData, derives section area and radius of gyration, and writes them back through
' LSetData. State is shared through form-level L_ fields and globals such as glngJSJSign,
' glngModSign and gstrReturnVal.
Imports DevExpress.XtraEditors
Partial Class frmXuanTiaoJSJ
    Inherits BaseForm

    '---------------变量--------------------- 

    Public WithEvents LTextEdit18 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' These editors are declared WithEvents so that Handles clauses can bind to them.
    ''' LComboBoxEdit6 below depends on this. LComboClick enables or disables each of them depending
    ''' on the selected member type.
    ''' </summary>
    Public WithEvents LTextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit13 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the selection map as a modal dialog, so this handler does not return until the
        ' dialog closes.
        frmXuanTiaoMap.ShowDialog()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmXuanTiaoMap1.ShowDialog()
    End Sub

    Private Sub ComboBoxEdit5_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit5.ButtonClick
        ' Button 1 is the extra button that the SelectedIndexChanged handler below shows only when
        ' item 2 is selected. Clicking it reopens the parameter window without changing the
        ' selection.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' The button is hidden first and shown again only for index 2, so it is never left visible
        ' after the user moves to another item.
        Me.ComboBoxEdit5.Properties.Buttons(1).Visible = False
        If Me.ComboBoxEdit5.SelectedIndex = 2 Then
            frmHeZaiParam.ShowMe()
            Me.ComboBoxEdit5.Properties.Buttons(1).Visible = True
        End If
    End Sub

    '-----------------立杆稳定性画图刷新-----------------------
    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        Me.Picture1.Refresh()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Me.Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        If Me.ComboBoxEdit11.SelectedIndex = 0 Then
            ' Index 0 means the field holds a distance. Any other index means it holds an angle.
            ' The default text is reset along with the label, so a value in one unit is never read
            ' as the other. Setting TextEdit10.Text also raises TextEdit10_EditValueChanged, which
            ' refreshes the picture.
            Me.Label19.Text = "上部拉绳点与墙支点的距离(m)"
            Me.TextEdit10.Text = "5.00"
        Else
            Me.Label19.Text = "拉绳与水平钢梁的夹角(度)"
            Me.TextEdit10.Text = "30"
        End If
        Me.Picture1.Refresh()
    End Sub


    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        If Me.ComboBoxEdit12.SelectedIndex = 0 Then
            ' This follows the same distance-or-angle switch as ComboBoxEdit11, applied to Label20
            ' and TextEdit11. The defaults are "5.00" for distance and "30" for angle.
            Me.Label20.Text = "下部支点与墙支点的距离(m)"
            Me.TextEdit11.Text = "5.00"
        Else
            Me.Label20.Text = "斜撑与水平钢梁的夹角(度)"
            Me.TextEdit11.Text = "30"
        End If
        Me.Picture1.Refresh()
    End Sub

    Private Sub TextEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.EditValueChanged
        Me.Picture1.Refresh()
    End Sub

    Private Sub TextEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged
        Me.Picture1.Refresh()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        Me.Picture1.Refresh()
    End Sub

    '-------------------根据类别钢管/扁担/槽钢/角钢对参数进行设置（主要用于立杆稳定性计算，包括局部构件指定计算中的设置）--------------------
    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        ' setControl2 adjusts the controls for the new type before LoadPic chooses the
        ' PictureEdit2 diagram by index. The repaint comes last, so it draws with the updated
        ' settings.
        setControl2()
        LoadPic()
        Me.Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        ' Unlike ComboBoxEdit6, this change leaves the diagram images alone. It only re-applies
        ' the control settings and repaints.
        setControl2()
        Me.Picture1.Refresh()
    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Me.Picture1.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the document identified by the key "2002" through ShowWord.
        ShowWord("2002")
    End Sub

    Public Overrides Sub FinishSelDraw()
        ' This override copies the shared gstrReturnVal into the popup edit and closes the popup.
        ' An empty string is treated as no selection, so the text stays as it was and the popup
        ' stays open.
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit1.Text = gstrReturnVal
            Me.PopupContainerEdit1.ClosePopup()
        End If
    End Sub


    Public Overrides Sub FinishSelJM()
        ' This works the same way as FinishSelDraw, but targets PopupContainerEdit2.
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit2.Text = gstrReturnVal
            Me.PopupContainerEdit2.ClosePopup()
        End If
    End Sub


    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' Both check boxes run setControl, so the enabled state always reflects both of them
        ' together. The picture is then repainted.
        setControl()
        Me.Picture1.Refresh()
    End Sub

    Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        setControl()
        Me.Picture1.Refresh()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Shows a fixed note on whether the steel wire rope takes part in the cantilever beam
        ' calculation. No state is changed.
        MsgBox("根据扣件脚手架2011新规范6.10条规定：" & vbCrLf & "钢丝绳和钢拉杆不参与悬挑梁计算。" & vbCrLf & "计算时不需设置钢丝绳；如特殊情况参与计算时选择设置钢丝绳。")
    End Sub

    Private Sub LoadPic()
        Dim patch As String
        ' app.path may or may not end in a backslash. If it does, "bmp\" is appended; otherwise
        ' "/bmp/" is appended. Either way the result is the bmp folder path with a trailing
        ' separator.
        patch = app.path()
        If Strings.Right(patch, 1) = "\" Then
            patch = patch & "bmp\"
        Else
            patch = patch & "/bmp/"
        End If
        SetPicImage(Me.PictureEdit1, patch & "Z4.0.1.bmp")
        SetPicImage(Me.PictureEdit2, patch & "XuanT.1.JJ.wmf")
        ' PictureEdit2 is chosen by ComboBoxEdit6: index 0 loads the JJ image, index 1 the GJ
        ' image, and every other index, including -1 when nothing is selected, the LJ image.
        If ComboBoxEdit6.SelectedIndex = 0 Then
            SetPicImage(Me.PictureEdit2, patch & "XuanT.1.JJ.wmf")
        ElseIf ComboBoxEdit6.SelectedIndex = 1 Then
            SetPicImage(Me.PictureEdit2, patch & "XuanT.1.GJ.wmf")
        Else
            SetPicImage(Me.PictureEdit2, patch & "XuanT.1.LJ.wmf")
        End If
    End Sub

    Private Sub SetPicImage(ByVal edit As DevExpress.XtraEditors.PictureEdit, ByVal file As String)
        ' The new image is assigned before the old one is disposed, so the control never holds a
        ' disposed image. If FromFile throws, for example on a missing file, the old image stays
        ' in place and is not disposed.
        Dim oldImage As System.Drawing.Image = edit.Image
        edit.Image = System.Drawing.Bitmap.FromFile(file)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    '------------扣件脚手架设置新规范（由于设置立杆不同规格时，载荷永久/施工有变化，在上面和扣件脚手架荷载设置公用同一变量）--------------------------
    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        Dim coll As DevExpress.XtraEditors.Controls.ComboBoxItemCollection
        ' Rebuilds the item list of ComboBoxEdit3 inside the embedded HeZhai_JSJ1 control to match
        ' the type chosen here. Indices 0 and 2 get the same list that SetCombo builds. Index 3
        ' gets its own list and is the only case that sets glngJSJSign to 3. Every other index
        ' gets a third list and sets the flag to 0.
        coll = Me.HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        coll.Clear()
        If ComboBoxEdit15.SelectedIndex = 0 Or ComboBoxEdit15.SelectedIndex = 2 Then
            coll.Add("砌筑工程作业脚手架")
            coll.Add("其他主体结构工程作业脚手架")
            coll.Add("装饰装修作业脚手架")
            coll.Add("防护作业脚手架")
            coll.Add("其他作业脚手架")
            ' After Clear there is no valid selection, so each branch selects the first new item
            ' explicitly.
            Me.HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0
        ElseIf ComboBoxEdit15.SelectedIndex = 3 Then
            coll.Add("混凝土、砌筑工程作业")
            coll.Add("装饰装修工程作业")
            coll.Add("普通钢结构脚手架作业")
            coll.Add("轻型钢结构及空间网格结构脚手架作业")
            coll.Add("防护作业")
            glngJSJSign = 3
            Me.HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        Else
            coll.Add("装修脚手架")
            coll.Add("混凝土、砌筑结构脚手架")
            coll.Add("轻型钢结构及空间网格结构脚手架")
            coll.Add("普通钢结构脚手架")
            coll.Add("其他用途脚手架")
            Me.HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0
        End If
        ' This only drops the local reference. The items stay in the combo.
        coll = Nothing
    End Sub

    Private Sub SetCombo()
        Dim coll As DevExpress.XtraEditors.Controls.ComboBoxItemCollection
        ' Resets ComboBoxEdit3 to the list used for ComboBoxEdit15 indices 0 and 2, and resets
        ' glngJSJSign to 0 to match.
        coll = Me.HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        coll.Clear()
        coll.Add("砌筑工程作业脚手架")
        coll.Add("其他主体结构工程作业脚手架")
        coll.Add("装饰装修作业脚手架")
        coll.Add("防护作业脚手架")
        coll.Add("其他作业脚手架")
        Me.HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        glngJSJSign = 0
        coll = Nothing
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        ' Opens the structural safety coefficient window with the argument 0.
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim temp As Double
        temp = 0
        ' Val reads the leading number of the text, and non-numeric text gives 0. Example: "2"
        ' becomes 2 × 1.25 + 0.01 = 2.51, shown as "2.51". Empty text gives 0.01, shown as "0.01".
        temp = Val(TextEdit1.Text)
        temp = temp * 1.25 + 0.01
        TextEdit42.Text = Format(temp, "###0.00")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim temp As Double
        temp = 0
        ' Uses the same scaling as Button3, reading TextEdit4 and writing to TextEdit43. Example:
        ' "1.8" becomes 1.8 × 1.25 + 0.01 = 2.26.
        temp = Val(TextEdit4.Text)
        temp = temp * 1.25 + 0.01
        TextEdit43.Text = Format(temp, "###0.00")
    End Sub

    Private Sub JsJ_DS1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Picture1.Refresh()
    End Sub


    '------------------------连墙件-----------------------------
    Private Sub frmLianQ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global module flag is set to 1 before anything else runs.
        glngModSign = 1
        LLoadCombo()
        LoadPic()
        ' The order matters. LComboClick fills LComboBoxEdit7 and selects its default item.
        ' LmatCalculation then reads that selection through LGetData, so the section text boxes
        ' show computed values when the form opens.
        LComboClick()
        LmatCalculation()
        ' Group controls 3, 4, 7 and 8 are moved onto group 6's position and hidden, so whichever
        ' one is shown later appears in the same place.
        Me.LGroupControl3.Location = Me.LGroupControl6.Location
        Me.LGroupControl3.Visible = False
        Me.LGroupControl4.Location = Me.LGroupControl6.Location
        Me.LGroupControl4.Visible = False
        Me.LGroupControl7.Location = Me.LGroupControl6.Location
        Me.LGroupControl7.Visible = False
        Me.LGroupControl8.Location = Me.LGroupControl6.Location
        Me.LGroupControl8.Visible = False

        '----------------新嵌入的风荷载-----------------------
        Wind_JSJ1.CheckEdit1.Visible = False
        ' The wind-load check box is forced on and hidden so the user cannot turn it off.
        Wind_JSJ1.CheckEdit1.Checked = True

        ' Numbers are assigned to Text properties and converted to strings implicitly, for example
        ' 0.3 becomes "0.3".
        Wind_JSJ1.PopupContainerEdit3.Text = 0.3
        Wind_JSJ1.PopupContainerEdit1.Text = 1
        Wind_JSJ1.PopupContainerEdit2.Text = 1.28
    End Sub

    Private Sub Lloadpic()
        Dim patch As String
        Dim filename As String
        patch = app.path()
        If Strings.Right(patch, 1) = "\" Then
            patch = patch & "bmp\"
        Else
            patch = patch & "/bmp/"
        End If
        ' The file name depends on LComboBoxEdit2. Indices 2 and 3 share one image, and an
        ' unmatched index, including -1, falls back to the index-0 image. Index 5 is refined
        ' further by LComboBoxEdit12 and LComboBoxEdit13. Example: 12 at index 0 and 13 at index 1
        ' gives "Lian_LaChengK2.jpg". With 12 at another index, 13 at index 2 or above gives the
        ' P3 image.
        Select Case LComboBoxEdit2.SelectedIndex
            Case 0
                filename = "Lian_KouJ.jpg"
            Case 1
                filename = "Lian_HanF.jpg"
            Case 2
                filename = "Lian_LuoS.jpg"
            Case 3
                filename = "Lian_LuoS.jpg"
            Case 4
                filename = "Lian_LaJie.jpg"
            Case 5
                filename = "Lian_LaCheng.jpg"
                If LComboBoxEdit12.SelectedIndex = 0 Then
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        filename = "Lian_LaChengK1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        filename = "Lian_LaChengK2.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 2 Then
                        filename = "Lian_LaChengK3.jpg"
                    Else
                        filename = "Lian_LaChengK4.jpg"
                    End If
                Else
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        filename = "Lian_LaChengP1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        filename = "Lian_LaChengP2.jpg"
                    Else
                        filename = "Lian_LaChengP3.jpg"
                    End If
                End If
            Case Else
                filename = "Lian_KouJ.jpg"
        End Select
        ' The bare file name, without the folder, is stored under this key before the path is
        ' prepended.
        Data.SetValue("连墙件计算书配图", filename, "")
        filename = patch & filename
        ' Dir returns an empty string when the file is missing. In that case a message is shown
        ' and the current image is kept, instead of letting FromFile throw.
        If Dir(filename) <> "" Then
            Dim oldImage As System.Drawing.Image = LPictureEdit1.Image
            LPictureEdit1.Image = System.Drawing.Bitmap.FromFile(filename)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Else
            MsgBox("加载示意图失败，请查看是否文件缺失。")
        End If
    End Sub

    Private Sub LComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit6.SelectedIndexChanged
        ' The controls and the section list are updated first, so LmatCalculation reads the
        ' default section for the new type.
        LComboClick()
        LmatCalculation()
    End Sub

    '连墙杆根据所选情况变化格式
    Private Sub LComboClick()
        ' Every control is enabled first, so each case below only lists what it disables. An index
        ' not handled below, such as -1, leaves everything enabled.
        LLabel16.Enabled = True
        LComboBoxEdit7.Enabled = True
        LLabel27.Enabled = True
        LLabel4.Enabled = True
        LLabel5.Enabled = True
        LComboBoxEdit10.Enabled = True
        LComboBoxEdit8.Enabled = True
        LLabel17.Enabled = True
        LTextEdit16.Enabled = True
        LLabel18.Enabled = True
        LTextEdit17.Enabled = True
        LLabel19.Enabled = True
        LTextEdit18.Enabled = True
        LLabel20.Enabled = True
        LTextEdit9.Enabled = True
        Select Case LComboBoxEdit6.SelectedIndex
            Case 0 '扣件
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
                ' Type 0 uses the tube diameter and thickness combos instead of a section list, so
                ' the list is emptied.
                LComboBoxEdit7.Properties.Items.Clear()
            Case 1
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
                With LComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("10号工字钢")
                    .Add("12.6号工字钢")
                    .Add("14号工字钢")
                    .Add("16号工字钢")
                    .Add("18号工字钢")
                    .Add("20a号工字钢")
                    .Add("20b号工字钢")
                    .Add("22a号工字钢")
                    .Add("22b号工字钢")
                    .Add("25a号工字钢")
                    .Add("25b号工字钢")
                    .Add("28a号工字钢")
                    .Add("28b号工字钢")
                    .Add("32a号工字钢")
                    .Add("32b号工字钢")
                    .Add("32c号工字钢")
                    .Add("36a号工字钢")
                    .Add("36b号工字钢")
                    .Add("36c号工字钢")
                    .Add("40a号工字钢")
                    .Add("40b号工字钢")
                    .Add("40c号工字钢")
                    .Add("45a号工字钢")
                    .Add("45b号工字钢")
                    .Add("45c号工字钢")
                    .Add("50a号工字钢")
                    .Add("50b号工字钢")
                    .Add("50c号工字钢")
                    .Add("56a号工字钢")
                    .Add("56b号工字钢")
                    .Add("56c号工字钢")
                    .Add("63a号工字钢")
                    .Add("63b号工字钢")
                    .Add("63c号工字钢")
                End With
                ' Each rolled-section list starts at its first entry, because LmatCalculation
                ' looks up properties by this text.
                LComboBoxEdit7.SelectedIndex = 0
            Case 2
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
                With LComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("[5槽钢")
                    .Add("[6.3槽钢")
                    .Add("[8槽钢")
                    .Add("[10槽钢")
                    .Add("[12.6槽钢")
                    .Add("[14a槽钢")
                    .Add("[14b槽钢")
                    .Add("[16a槽钢")
                    .Add("[16b槽钢")
                    .Add("[18a槽钢")
                    .Add("[18b槽钢")
                    .Add("[20a槽钢")
                    .Add("[20b槽钢")
                    .Add("[22a槽钢")
                    .Add("[22b槽钢")
                    .Add("[25a槽钢")
                    .Add("[25b槽钢")
                    .Add("[25c槽钢")
                    .Add("[28a槽钢")
                    .Add("[28b槽钢")
                    .Add("[28c槽钢")
                    .Add("[32a槽钢")
                    .Add("[32b槽钢")
                    .Add("[32c槽钢")
                    .Add("[36a槽钢")
                    .Add("[36b槽钢")
                    .Add("[36c槽钢")
                    .Add("[40a槽钢")
                    .Add("[40b槽钢")
                    .Add("[40c槽钢")
                End With
                LComboBoxEdit7.SelectedIndex = 0
            Case 3 '双角钢
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
                With LComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("角钢L20X3")
                    .Add("角钢L20X4")
                    .Add("角钢L25X3")
                    .Add("角钢L25X4")
                    .Add("角钢L30X3")
                    .Add("角钢L30X4")
                    .Add("角钢L36X3")
                    .Add("角钢L36X4")
                    .Add("角钢L36X5")
                    .Add("角钢L40X3")
                    .Add("角钢L40X4")
                    .Add("角钢L40X5")
                    .Add("角钢L45X3")
                    .Add("角钢L45X4")
                    .Add("角钢L45X5")
                    .Add("角钢L45X6")
                    .Add("角钢L50X3")
                    .Add("角钢L50X4")
                    .Add("角钢L50X5")
                    .Add("角钢L50X6")
                    .Add("角钢L56X3")
                    .Add("角钢L56X4")
                    .Add("角钢L56X5")
                    .Add("角钢L56X8")
                    .Add("角钢L63X4")
                    .Add("角钢L63X5")
                    .Add("角钢L63X6")
                    .Add("角钢L63X8")
                    .Add("角钢L63X10")
                    .Add("角钢L70X4")
                    .Add("角钢L70X5")
                    .Add("角钢L70X6")
                    .Add("角钢L70X7")
                    .Add("角钢L70X8")
                    .Add("角钢L75X5")
                    .Add("角钢L75X6")
                    .Add("角钢L75X7")
                    .Add("角钢L75X8")
                    .Add("角钢L75X10")
                    .Add("角钢L80X5")
                    .Add("角钢L80X6")
                    .Add("角钢L80X7")
                    .Add("角钢L80X8")
                    .Add("角钢L80X10")
                    .Add("角钢L90X6")
                    .Add("角钢L90X7")
                    .Add("角钢L90X8")
                    .Add("角钢L90X10")
                    .Add("角钢L90X12")
                    .Add("角钢L100X6")
                    .Add("角钢L100X7")
                    .Add("角钢L100X8")
                    .Add("角钢L100X10")
                    .Add("角钢L100X12")
                    .Add("角钢L100X14")
                    .Add("角钢L100X16")
                    .Add("角钢L110X7")
                    .Add("角钢L110X8")
                    .Add("角钢L110X10")
                    .Add("角钢L110X12")
                    .Add("角钢L110X14")
                    .Add("角钢L125X8")
                    .Add("角钢L125X10")
                    .Add("角钢L125X12")
                    .Add("角钢L125X14")
                    .Add("角钢L140X10")
                    .Add("角钢L140X12")
                    .Add("角钢L140X14")
                    .Add("角钢L140X16")
                    .Add("角钢L160X10")
                    .Add("角钢L160X12")
                    .Add("角钢L160X14")
                    .Add("角钢L160X16")
                    .Add("角钢L180X12")
                    .Add("角钢L180X14")
                    .Add("角钢L180X16")
                    .Add("角钢L180X18")
                    .Add("角钢L200X14")
                    .Add("角钢L200X16")
                    .Add("角钢L200X18")
                    .Add("角钢L200X20")
                    .Add("角钢L200X24")
                End With
                ' This list starts at index 20, which is "角钢L56X3", instead of the first entry.
                LComboBoxEdit7.SelectedIndex = 20
            Case 4 '无
                ' Type 4 disables the section, tube and property inputs but leaves LLabel20 and
                ' LTextEdit9 enabled. It does not clear LComboBoxEdit7, so the previous list stays
                ' in it.
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel17.Enabled = False
                LTextEdit16.Enabled = False
                LLabel18.Enabled = False
                LTextEdit17.Enabled = False
                LLabel19.Enabled = False
                LTextEdit18.Enabled = False
            Case 5 '拉杆
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
        End Select
    End Sub

    Private Sub LmatCalculation()
        Dim AA As Double
        Dim BB As Double
        Dim ff As Double
        ' LGetData first loads every field from the controls, so a type that is not computed below
        ' keeps the area and radius typed in LTextEdit16 and LTextEdit17. LSetData then writes
        ' them back reformatted.
        LGetData()
        Select Case L_nType
            Case 0  '钢管相关的计算。
                Me.L_strMatName = "钢管Φ" & LComboBoxEdit10.Text & "×" & LComboBoxEdit8.Text & "mm"
                ' For a tube, AA is the outer diameter and BB = AA − 2 × thickness is the inner
                ' diameter. The radius of gyration is √(AA² + BB²) / 4. Example: 48 and 3.0 give
                ' BB = 42, √(2304 + 1764) / 4 ≈ 15.94, and area π × (2304 − 1764) / 4 ≈ 424.12.
                AA = L_fTubeD
                ff = L_fTubeT
                BB = AA - ff * 2
                ' The floor on AA is applied after BB has already been computed from the original
                ' value.
                If AA <= 0 Then AA = 0.0001
                L_fmat_ii = ((AA ^ 2 + BB ^ 2) ^ 0.5) / 4
                '更正截面积计算错误
                L_fmat_AA = 3.141592502593994 * (AA * AA - BB * BB) / 4
            Case 1, 2
                L_strMatName = L_strGang
                ' I-beam and channel names are looked up directly in yTable to get the radius of
                ' gyration and the area.
                L_fmat_ii = yTable.GetModelSteelHuiZhuan(L_strMatName)
                L_fmat_AA = yTable.GetModelSteelA(L_strMatName)
            Case 3 ' 双角钢
                ' The angle-section name is passed through trans before the same yTable lookups.
                L_strMatName = trans(L_strGang)
                L_fmat_ii = yTable.GetModelSteelHuiZhuan(L_strMatName)
                L_fmat_AA = yTable.GetModelSteelA(L_strMatName)
        End Select
        LSetData()
    End Sub

    Private Sub LGetData()
        ' Every value comes from control text through Val, which takes the leading number and
        ' gives 0 for empty or non-numeric text. L_fmat_ff and L_fPmax are read here, but LSetData
        ' does not write them back.
        L_nType = LComboBoxEdit6.SelectedIndex
        L_strType = LComboBoxEdit6.Text
        L_nGang = LComboBoxEdit7.SelectedIndex
        L_strGang = LComboBoxEdit7.Text
        L_fTubeD = Val(LComboBoxEdit10.Text)
        L_fTubeT = Val(LComboBoxEdit8.Text)
        L_fmat_AA = Val(LTextEdit16.Text)
        L_fmat_ii = Val(LTextEdit17.Text)
        L_fmat_ff = Val(LTextEdit18.Text)
        L_fPmax = Val(LTextEdit9.Text)
    End Sub

    Private Sub LSetData()
        ' Only the radius of gyration and the area are written back, each formatted to two
        ' decimals, for example 15.9391 becomes "15.94".
        LTextEdit17.Text = Format(L_fmat_ii, "###0.00")
        LTextEdit16.Text = Format(L_fmat_AA, "###0.00")
    End Sub

End Class
