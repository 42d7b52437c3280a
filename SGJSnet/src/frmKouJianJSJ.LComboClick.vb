' Sets up the tie-member section of the form. When the member type changes, LComboClick first
' enables or disables inputs and refills the section list. LmatCalculation then reads every
' control into the shared L_ fields through LGetData, derives the radius of gyration (L_fmat_ii)
' and area (L_fmat_AA), and writes both back through LSetData. LComboClick must run before
' LmatCalculation, because LGetData reads LComboBoxEdit7, which LComboClick has just refilled.
' Lloadpic works on its own: it picks a diagram from three combos, stores the bare file name under
' "连墙件计算书配图" and shows the picture.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports Microsoft.VisualBasic
Partial Public Class frmKouJianJSJ
    Inherits BaseForm

#Region "图片加载任务函数"
    Private Sub Lloadpic()
        Dim strPath As String
        strPath = app.path()
        ' If the base path already ends in a backslash, "bmp\" is appended; otherwise "/bmp/" is
        ' appended, with forward slashes.
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If

        Dim strPicName As String
        ' Indexes 2 and 3 share the same picture. Case Else covers no selection (-1) and any index
        ' above 5, falling back to the first picture.
        Select Case LComboBoxEdit2.SelectedIndex
            Case 0 '扣件扣接
                strPicName = "Lian_KouJ.jpg"
            Case 1 '扣件旱封
                strPicName = "Lian_HanF.jpg"
            Case 2 '预埋螺母
                strPicName = "Lian_LuoS.jpg"
            Case 3 '预埋螺杆
                strPicName = "Lian_LuoS.jpg"
            Case 4 '长挑梁
                strPicName = "Lian_LaJie.jpg"
            Case 5 '长挑梁斜拉
                strPicName = "Lian_LaCheng.jpg"
                ' For type 5, LComboBoxEdit12 index 0 selects the K family of four pictures and
                ' any other index selects the P family of three. Within a family, LComboBoxEdit13
                ' picks the number, and any unmatched index (including -1) gets the last picture
                ' of that family.
                If LComboBoxEdit12.SelectedIndex = 0 Then
                    '一种方式斜拉
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        strPicName = "Lian_LaChengK1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        strPicName = "Lian_LaChengK2.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 2 Then
                        strPicName = "Lian_LaChengK3.jpg"
                    Else
                        strPicName = "Lian_LaChengK4.jpg"
                    End If
                Else
                    '二种方式斜拉
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        strPicName = "Lian_LaChengP1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        strPicName = "Lian_LaChengP2.jpg"
                    Else
                        strPicName = "Lian_LaChengP3.jpg"
                    End If
                End If
            Case Else
                strPicName = "Lian_KouJ.jpg"
        End Select

        '记录图片
        Data.setValue("连墙件计算书配图", strPicName, "")

        ' The bare name has already been recorded above, so the full path is built only for
        ' loading the file.
        strPicName = strPath & strPicName
        ' Dir returns an empty string when the file does not exist. In that case the current
        ' picture stays and only a message box is shown.
        If Dir(strPicName) <> "" Then
            ' The old image is taken before the new one is assigned and disposed only afterwards,
            ' so the control never shows a disposed image. Disposing also releases the lock that
            ' Image.FromFile keeps on the previous file.
            Dim oldImage As System.Drawing.Image = Me.LPictureEdit1.Image
            Me.LPictureEdit1.Image = System.Drawing.Image.FromFile(strPicName)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Else
            MsgBox("加载示意图失败，请查看是否文件缺失。")
        End If
    End Sub
#End Region
    ''' <summary>
    ''' The enable state and list are reset first so that LmatCalculation reads the new section list
    ''' and its default selection.
    ''' </summary>
    Private Sub LComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LComboBoxEdit6.SelectedIndexChanged
        Call LComboClick()
        Call LmatCalculation()
    End Sub
    ''' <summary>
    ''' Every control is re-enabled before the Select Case disables some of them. Without this
    ''' reset, controls disabled by an earlier type would stay disabled after switching.
    ''' </summary>
    Private Sub LComboClick()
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
        ' Type 0 keeps tube diameter and thickness enabled but empties and disables the section
        ' list. LmatCalculation computes area and radius from the tube size instead.
        Select Case LComboBoxEdit6.SelectedIndex '预先设置连墙杆类型设选择参数
            Case 0
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
                LComboBoxEdit7.Properties.Items.Clear()

            Case 1

                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False

                ' Types 1 to 3 disable the tube inputs and the LTextEdit9 value, and refill
                ' LComboBoxEdit7 with the matching section names, which are passed to the yTable
                ' lookups.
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
                    ' A selection is set after each refill so that LGetData reads a real name
                    ' instead of index -1 and empty text.
                    LComboBoxEdit7.SelectedIndex = 0
                End With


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
                    LComboBoxEdit7.SelectedIndex = 0
                End With

            Case 3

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
                    ' The angle list defaults to index 20, the 21st entry, "角钢L56X3", rather than
                    ' the first entry.
                    LComboBoxEdit7.SelectedIndex = 20
                End With

            ' Type 4 disables the section list, the tube inputs and the three LTextEdit16 to 18
            ' inputs, but leaves LLabel20 and LTextEdit9 enabled. LComboBoxEdit7 keeps whatever
            ' items it held before.
            Case 4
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

            ' Type 5 disables the section, tube and LTextEdit9 inputs, but leaves LTextEdit16, 17
            ' and 18 editable for values typed by hand.
            Case 5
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
    ''' <summary>
    ''' LGetData also loads L_fmat_AA and L_fmat_ii from the text boxes. For types 4 and 5, and any
    ''' index outside 0 to 3, no case overwrites them, so LSetData simply writes the typed values
    ''' back reformatted.
    ''' </summary>
    Private Sub LmatCalculation()
        Call LGetData()
        Dim fDD As Double, DD As Double
        Select Case L_nType
            Case 0
                L_strMatName = "钢管Φ" & LComboBoxEdit10.Text & "×" & LComboBoxEdit8.Text & "mm"
                fDD = L_fTubeD
                DD = L_fTubeT
                Dim fInnerD As Double
                ' The inner diameter is the outer diameter minus twice the wall thickness. For
                ' example, 48 by 3.5 gives 41, so ii = sqrt(48² + 41²) / 4 = sqrt(3985) / 4 ≈
                ' 15.78. The area is π(2304 − 1681) / 4 ≈ 489.30.
                fInnerD = fDD - DD * 2
                If fDD <= 0 Then fDD = 0.0001
                L_fmat_ii = ((fDD ^ 2 + fInnerD ^ 2) ^ 0.5) / 4
                L_fmat_AA = 3.141592502593994 * (fDD * fDD - fInnerD * fInnerD) / 4

            ' For channel and I-beam types, the combo text is passed directly as the key to the
            ' yTable lookups for radius of gyration and area.
            Case 1, 2
                L_strMatName = L_strGang
                L_fmat_ii = yTable.GetModelSteelHuiZhuan(L_strMatName)
                L_fmat_AA = yTable.GetModelSteelA(L_strMatName)

            Case 3
                ' For angles, the combo text is first passed through Me.trans, and its result is
                ' used both as the stored material name and as the lookup key.
                L_strMatName = Me.trans(L_strGang)
                L_fmat_ii = yTable.GetModelSteelHuiZhuan(L_strMatName)
                L_fmat_AA = yTable.GetModelSteelA(L_strMatName)
        End Select
        ' Both derived values are written back to the text boxes, so the next LGetData reads them
        ' from there.
        Call LSetData()
    End Sub
    ''' <summary>
    ''' Val reads only the leading numeric part of the text and returns 0 for empty or non-numeric
    ''' text. A blank field therefore becomes 0 rather than raising an error.
    ''' </summary>
    Private Sub LGetData()
        L_nType = LComboBoxEdit6.SelectedIndex
        L_strType = LComboBoxEdit6.Text
        L_nGang = LComboBoxEdit7.SelectedIndex
        L_strGang = LComboBoxEdit7.Text
        ' The tube sizes are parsed from the combo text itself, not from an index, so any typed or
        ' listed value that starts with a number is accepted.
        L_fTubeD = Val(LComboBoxEdit10.Text)
        L_fTubeT = Val(LComboBoxEdit8.Text)
        L_fmat_AA = Val(LTextEdit16.Text)
        L_fmat_ii = Val(LTextEdit17.Text)
        L_fmat_ff = Val(LTextEdit18.Text)
        L_fPmax = Val(LTextEdit9.Text)
    End Sub
    Private Sub LSetData()
        ' The format "###0.00" always gives two decimals and no thousands separator. For example,
        ' 489.3 becomes "489.30" and 15.7815 becomes "15.78".
        LTextEdit17.Text = Format(L_fmat_ii, "###0.00")
        LTextEdit16.Text = Format(L_fmat_AA, "###0.00")
    End Sub
End Class
