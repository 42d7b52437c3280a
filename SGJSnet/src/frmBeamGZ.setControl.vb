' Sets up a beam formwork support form and renders its preview picture. setControl switches
' controls' visibility, enabled state, captions and some values according to the flags mblnWK,
' mblnJG and mblnShangHai and to the selections in ComboBoxEdit1, ComboBoxEdit6 and CheckEdit1.
' Its blocks run in sequence and later blocks deliberately override earlier ones, so their order
' decides the final state. DrawWMFPic packs the current input texts into a semicolon-separated
' string, passes it to MdiMain.DRAWOUT with the application folder, then loads the yCAL_BEAM_H.WMF
' file from that folder into PictureEdit1.
Imports System.IO
Imports System.Data.SQLite
Partial Public Class frmBeamGZ
    Inherits BaseForm

    ''' <summary>
    ''' Public text value placed in the fourteenth field of the parameter string that DrawWMFPic
    ''' builds.
    ''' </summary>
    Public mstrDis As String

    Private Sub setControl()
        ' Label31 is hidden first so that only the mblnWK branch below shows it.
        Label31.Visible = False
        If mblnWK Then         '无盘扣脚手架 
            ComboBoxEdit1.Visible = False
            Label31.Visible = True
            SimpleButton1.Visible = False
            Label15.Enabled = False
            TextEdit11.Enabled = False
            ButtonEdit2.Properties.Buttons(0).visible = True
            ButtonEdit4.Properties.Buttons(0).visible = True
            ButtonEdit5.Properties.Buttons(0).visible = True

        Else
            ComboBoxEdit1.Visible = True
            SimpleButton1.Visible = True
            Label15.Enabled = True
            TextEdit11.Enabled = True
            ButtonEdit2.Properties.Buttons(0).visible = False
            ButtonEdit4.Properties.Buttons(0).visible = False
            ButtonEdit5.Properties.Buttons(0).visible = False

        End If

        ' These controls are reset to hidden and only the mblnJG branch shows them again. When
        ' mblnWK is set without mblnJG, neither branch runs, so they stay hidden.
        Label3.Visible = False
        ComboBoxEdit10.Visible = False
        Label39.Visible = False
        TextEdit16.Visible = False
        Label40.Visible = False
        TextEdit21.Visible = False
        Label35.Visible = False
        TextEdit8.Visible = False

        ' mblnJG is tested first, so its layout wins even when mblnWK is also set.
        If mblnJG Then
            Label2.Visible = False
            ComboBoxEdit1.Visible = False
            Label3.Visible = True
            Label3.Text = "依据《建筑施工临时支撑结构技术规范》JGJ 300-2013"

            ComboBoxEdit9.Visible = False       '无风载
            ComboBoxEdit10.Visible = True        '执行规范
            Label36.Visible = False
            Label39.Visible = True
            TextEdit20.Visible = False           '调整系数
            TextEdit16.Visible = True            '横杆步矩    ----------
            Label38.Visible = False              '纵对架体长度比
            Label40.Visible = True
            TextEdit6.Visible = False
            TextEdit21.Visible = True          '   架体剪刀撑宽度     -------
            Label15.Visible = False
            Label35.Visible = True
            TextEdit11.Visible = False               '钢管温度    -----------
            TextEdit8.Visible = True

        ElseIf Not mblnWK Then

            Label2.Visible = True
            ComboBoxEdit1.Visible = True
            Label3.Visible = False
            ComboBoxEdit9.Visible = True
            ComboBoxEdit10.Visible = False
            Label36.Visible = True
            Label39.Visible = False
            TextEdit20.Visible = True
            TextEdit16.Visible = False
            Label38.Visible = True
            Label40.Visible = False
            TextEdit6.Visible = True
            TextEdit21.Visible = False
            Label15.Visible = True
            Label35.Visible = False
            TextEdit11.Visible = True
            TextEdit8.Visible = False
        End If

        ' ComboBoxEdit6 index 0 turns off the TextEdit18/TextEdit19 pair and their labels. Any
        ' other index, including -1 for no selection, turns them on.
        If ComboBoxEdit6.SelectedIndex = 0 Then
            Label26.Enabled = False
            Label27.Enabled = False
            TextEdit18.Enabled = False
            TextEdit19.Enabled = False
        Else
            Label26.Enabled = True
            Label27.Enabled = True
            TextEdit18.Enabled = True
            TextEdit19.Enabled = True
        End If
        ' ComboBoxEdit1.SelectedIndex is still read while ComboBoxEdit1 is hidden, so a stale
        ' selection keeps affecting the layout.
        If ComboBoxEdit1.SelectedIndex = 0 Or ComboBoxEdit1.SelectedIndex = 1 Or ComboBoxEdit1.SelectedIndex = 3 Then
            Wind_JSJ1.CheckEdit1.Visible = True
        Else
            Wind_JSJ1.CheckEdit1.Visible = False
        End If
        Label29.Enabled = CheckEdit1.Checked
        Label30.Enabled = CheckEdit1.Checked
        Label32.Enabled = CheckEdit1.Checked
        ButtonEdit3.Enabled = CheckEdit1.Checked
        TextEdit1.Enabled = CheckEdit1.Checked
        PopupContainerEdit3.Enabled = CheckEdit1.Checked
        ' Index 1 overwrites the user's entries on every call: ButtonEdit6 becomes 2, TextEdit17
        ' becomes 0 and TextEdit20 becomes 0.9.
        If ComboBoxEdit1.SelectedIndex = 1 Then                    '梁板模板
            Label21.Enabled = False
            TextEdit17.Enabled = False
            ButtonEdit6.Text = 2
            Label21.Text = "施工人员及设备荷载标准值(kN/m^2)"

            TextEdit17.Text = 0
            Label33.Enabled = False
            ComboBoxEdit9.Enabled = False
            TextEdit20.Text = "0.9"

        Else
            Label33.Enabled = True
            ComboBoxEdit9.Enabled = True
        End If
        ' Runs after the index check so that mblnWK keeps ComboBoxEdit9 disabled whatever is
        ' selected.
        If mblnWK Then
            Label33.Enabled = False
            ComboBoxEdit9.Enabled = False
        End If
        ' Overrides the 2 set for index 1, so under mblnJG ButtonEdit6 ends as 0 and locked.
        If mblnJG Then
            ButtonEdit6.Enabled = False              '作业人员荷载
            ButtonEdit6.Text = 0
        End If
        If ComboBoxEdit1.SelectedIndex = 2 Then
            TextEdit20.Enabled = True
            TextEdit22.Enabled = True
            TextEdit6.Enabled = True
            Label36.Enabled = True
            Label37.Enabled = True
            Label38.Enabled = True
            Label38.Text = "承载力设计值调整系数"
        Else
            TextEdit20.Enabled = False
            TextEdit22.Enabled = False
            TextEdit6.Enabled = False
            Label36.Enabled = False
            Label37.Enabled = False
            Label38.Enabled = False
        End If
        ' Runs after the index-2 block, so indices 3 and 4 re-enable the fields it just disabled.
        ' It also shows Label39/TextEdit16 again after the non-JG branch hid them.
        If ComboBoxEdit1.SelectedIndex = 3 Or ComboBoxEdit1.SelectedIndex = 4 Then
            Label50.Visible = True
            Label51.Visible = True
            TextEdit30.Visible = True
            TextEdit31.Visible = True
            Label38.Text = "架体宽度(跨度方向)"

            Label39.Visible = True
            TextEdit16.Visible = True
            TextEdit20.Enabled = True
            TextEdit22.Enabled = True
            TextEdit6.Enabled = True
        Else
            Label50.Visible = False
            Label51.Visible = False
            TextEdit30.Visible = False
            TextEdit31.Visible = False
        End If

        ' Re-enables fields that the index-1 block disabled and replaces its TextEdit17 value of 0
        ' with 2.5.
        If mblnJG Then
            Label33.Enabled = True
            Label37.Enabled = True
            Label21.Enabled = True
            TextEdit22.Enabled = True
            TextEdit17.Enabled = True
            Label21.Text = "施工均布荷载标准值(kN/m2)"

            TextEdit17.Text = 2.5
        End If
        ' Runs last and does not depend on mblnJG. It hides the items shown above and unlocks
        ' ButtonEdit6, but keeps whatever value it already holds.
        If mblnShangHai Then
            Label3.Text = "上海市《钢管扣件式模板垂直支撑系统安全技术规程》2011"
            Label35.Text = "钢管的计算温差(°C)"
            TextEdit16.Visible = False
            TextEdit21.Visible = False
            TextEdit22.Visible = False
            Label39.Visible = False
            Label40.Visible = False
            Label37.Visible = False
            ComboBoxEdit10.Enabled = False
            ButtonEdit6.Enabled = True

            Label50.Visible = False
            Label51.Visible = False
            TextEdit30.Visible = False
            TextEdit31.Visible = False
        End If

    End Sub

    Private Sub DrawWMFPic()
        ' Any error skips to the next statement. A failed draw or file read therefore leaves the
        ' previous picture shown.
        On Error Resume Next

        ' No picture is drawn or refreshed at all when mblnWK is set.
        If mblnWK Then Exit Sub
        Dim n As Long = 0
        Dim mvarParaValue As String
        Dim strPath As String
        strPath = app.Path
        ' Adds the trailing backslash so the file name can be appended directly.
        If Strings.Right(strPath, 1) <> "\" Then strPath = strPath & "\"
        ' Fields are positional. Inserting or reordering one shifts every later value to a
        ' different slot of the string given to DRAWOUT.
        mvarParaValue = ButtonEdit2.Text
        mvarParaValue = mvarParaValue + ";" + TextEdit4.Text
        mvarParaValue = mvarParaValue + ";" + ButtonEdit4.Text
        Dim K As Integer
        ' An empty selection (-1) would give 6 and is raised to 7. Index 2 gives 9.
        K = ComboBoxEdit2.SelectedIndex + 7
        If K < 7 Then K = 7
        mvarParaValue = mvarParaValue & ";" & K
        mvarParaValue = mvarParaValue + ";" + ButtonEdit5.Text
        mvarParaValue = mvarParaValue + ";" + TextEdit9.Text
        mvarParaValue = mvarParaValue + ";" + TextEdit14.Text
        mvarParaValue = mvarParaValue + ";" + TextEdit15.Text
        mvarParaValue = mvarParaValue + ";" + TextEdit2.Text
        mvarParaValue = mvarParaValue + ";" + TextEdit3.Text
        mvarParaValue = mvarParaValue + ";" + SpinEdit2.Text
        mvarParaValue = mvarParaValue + ";" + SpinEdit1.Text
        ' Adds 0 when the text reads "automatic adjustment by software", and 1 for anything else.
        If ButtonEdit1.Text = "软件自动调整" Then
            mvarParaValue = mvarParaValue + ";0"
        Else
            mvarParaValue = mvarParaValue + ";1"
        End If
        mvarParaValue = mvarParaValue + ";" + mstrDis
        mvarParaValue = mvarParaValue & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
        mvarParaValue = mvarParaValue & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex
        mvarParaValue = mvarParaValue + ";0"
        ' The parentheses around strPath force it to be passed by value, so DRAWOUT cannot change
        ' the local path.
        Call MdiMain.DRAWOUT(6, mvarParaValue, (strPath))

        If Dir(strPath + "yCAL_BEAM_H.WMF") <> "" Then
            Dim oldImage As System.Drawing.Image = PictureEdit1.Image
            ' Loading from an in-memory copy of the bytes rather than from the file keeps the file
            ' from staying locked by the image, so the next draw can replace it.
            Dim newImage As System.Drawing.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(strPath & "yCAL_BEAM_H.WMF")))
            If newImage IsNot Nothing Then
                PictureEdit1.Image = newImage
                ' The old image is disposed only after the new one is displayed, and never if both
                ' are the same object.
                If oldImage IsNot Nothing AndAlso oldImage IsNot newImage Then oldImage.Dispose()
            End If
        End If

    End Sub


End Class
