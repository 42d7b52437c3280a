' Copies the settings of five input forms between their controls and a keyed value store, in
' either direction, through Private Subs of the Data module. Each Sub takes a form and a Boolean.
' True writes each control's current state with SetValue under a fixed string key. False looks
' each key up with FindValue and either loads the stored entry through GetData or, when the lookup
' returns -1, puts a hard-coded default into the control. Radio groups and most combo boxes are
' kept as their SelectedIndex and turned back into an index with Val, while text boxes are kept
' and restored as text. The write and read branches of each Sub must use the same key for the same
' control, or the read side takes its default path.
Imports System.Data.SQLite
Imports DevExpress.XtraEditors.TextEdit
Imports Microsoft.VisualBasic.CompilerServices
Imports SGJSnet.UnitePublish

Partial Module Data

#Region "通用的SET和GET数据的函数"

    ''' <summary>
    ''' Saves or restores the material selection of a frmTopMatterSel form under keys that all start
    ''' with "顶托内托梁". With blnToData True it writes one radio index, six combo indexes and eighteen
    ''' text fields; with False it reads those same 25 keys back in a different order. Read order
    ''' does not change the result, because each key is looked up on its own.
    ''' </summary>
    Private Sub SetMatterSel(ByVal blnToData As Boolean, ByVal MSControl As frmTopMatterSel)
        ' Holds the position returned by FindValue, which is then passed to GetData. The value -1
        ' is the only one treated as "no stored entry". The other four Subs declare this as
        ' Integer, and the same comparison works for both types.
        Dim lngItem As Long
        With MSControl
            ' Write branch. Every SetValue call passes "" as its third argument, the same value
            ' each FindValue call in the read branch uses, so the two branches address the same
            ' entries.
            If blnToData Then
                ' Only the index is stored, not the item text. An entry restored later selects
                ' whatever item sits at that index, so reordering the radio group's items changes
                ' which choice a saved index stands for.
                SetValue("顶托内托梁材料类型", .RadioGroup1.SelectedIndex, "")
                SetValue("顶托内托梁工字钢钢型号", .ComboBoxEdit5.SelectedIndex, "")
                SetValue("顶托内托梁木工字梁型号", .ComboBoxEdit6.SelectedIndex, "")
                SetValue("顶托内托梁水平槽钢型号", .ComboBoxEdit1.SelectedIndex, "")
                SetValue("顶托内托梁竖直槽钢型号", .ComboBoxEdit2.SelectedIndex, "")
                SetValue("顶托内托梁钢管型号", .ComboBoxEdit3.SelectedIndex, "")
                SetValue("顶托内托梁单钢管型号", .ComboBoxEdit4.SelectedIndex, "")

                ' Text fields are stored exactly as typed and are not converted to numbers here.
                ' Anything, including non-numeric text, goes into the store and comes back
                ' unchanged in the read branch.
                SetValue("顶托内托梁木方宽", .TextEdit1.Text, "")
                SetValue("顶托内托梁木方高", .TextEdit2.Text, "")
                SetValue("顶托内托梁方钢管宽", .TextEdit3.Text, "")
                SetValue("顶托内托梁方钢管宽1", .TextEdit4.Text, "")
                SetValue("顶托内托梁方钢管厚", .TextEdit5.Text, "")
                SetValue("顶托内托梁C钢管高", .TextEdit6.Text, "")
                SetValue("顶托内托梁C钢管宽", .TextEdit7.Text, "")
                SetValue("顶托内托梁C钢管卷高", .TextEdit8.Text, "")
                SetValue("顶托内托梁C钢管高竖直", .TextEdit9.Text, "")
                SetValue("顶托内托梁C钢管宽竖直", .TextEdit10.Text, "")
                SetValue("顶托内托梁C钢管卷高竖直", .TextEdit11.Text, "")
                SetValue("顶托内托梁C钢管壁厚", .TextEdit12.Text, "")
                SetValue("顶托内托梁C钢管壁厚竖直", .TextEdit13.Text, "")
                SetValue("顶托内托梁自定义名称", .TextEdit14.Text, "")
                SetValue("顶托内托梁I", .TextEdit15.Text, "")
                SetValue("顶托内托梁W", .TextEdit16.Text, "")
                SetValue("顶托内托梁E", .TextEdit17.Text, "")
                SetValue("顶托内托梁f", .TextEdit18.Text, "")

            Else
                ' Read branch. Each field follows the same pattern: find the key, load it if
                ' found, otherwise assign a fixed default, so after this branch every control on
                ' the form has been set.
                lngItem = FindValue("顶托内托梁材料类型", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    ' Val turns the stored entry into a number, and under implicit conversion it
                    ' is narrowed to the Integer SelectedIndex. For example, a stored 2 selects
                    ' the third radio item. Val stops at the first character it cannot read as a
                    ' number, so "2abc" also gives 2.
                    .RadioGroup1.SelectedIndex = val(GetData(lngItem))
                Else
                    ' The default radio choice for a form that has never been saved is index 3,
                    ' the fourth item. SetSecondMatterSel and SetLaGan use the same default, and
                    ' SetZhiGan uses 2.
                    .RadioGroup1.SelectedIndex = 3
                End If

                ' The default here is "100" for both timber dimensions, while SetSecondMatterSel
                ' uses "50" for its first one. The two forms therefore start with different values
                ' even though their layouts match.
                lngItem = FindValue("顶托内托梁木方宽", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit1.Text = GetData(lngItem)
                Else
                    .TextEdit1.Text = "100"
                End If

                lngItem = FindValue("顶托内托梁木方高", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit2.Text = GetData(lngItem)
                Else
                    .TextEdit2.Text = "100"
                End If

                lngItem = FindValue("顶托内托梁方钢管宽", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit3.Text = GetData(lngItem)
                Else
                    .TextEdit3.Text = "50"
                End If

                lngItem = FindValue("顶托内托梁方钢管宽1", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit4.Text = GetData(lngItem)
                Else
                    .TextEdit4.Text = "50"
                End If

                lngItem = FindValue("顶托内托梁方钢管厚", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit5.Text = GetData(lngItem)
                Else
                    .TextEdit5.Text = "3"
                End If

                ' All six combo boxes default to index 0, the first item in each list. The write
                ' branch stores the combos in control order 5, 6, 1, 2, 3, 4, and this branch
                ' reads them in the same key order.
                lngItem = FindValue("顶托内托梁工字钢钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit5.SelectedIndex = val(GetData(lngItem))
                Else
                    ' Index 0 is only valid if the combo box already holds at least one item when
                    ' this runs, so the form's item lists must be filled before the read branch is
                    ' called.
                    .ComboBoxEdit5.SelectedIndex = 0
                End If

                lngItem = FindValue("顶托内托梁木工字梁型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit6.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit6.SelectedIndex = 0
                End If

                lngItem = FindValue("顶托内托梁水平槽钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit1.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit1.SelectedIndex = 0
                End If

                lngItem = FindValue("顶托内托梁竖直槽钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit2.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit2.SelectedIndex = 0
                End If

                lngItem = FindValue("顶托内托梁钢管型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit3.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit3.SelectedIndex = 0
                End If

                lngItem = FindValue("顶托内托梁单钢管型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit4.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit4.SelectedIndex = 0
                End If

                ' The C-section fields come in pairs: TextEdit6–8 and TextEdit12 use the plain
                ' keys, and TextEdit9–11 and TextEdit13 use the keys ending in "竖直". Each control
                ' must keep the key it was given in the write branch.
                lngItem = FindValue("顶托内托梁C钢管高", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit6.Text = GetData(lngItem)
                Else
                    .TextEdit6.Text = "60"
                End If

                lngItem = FindValue("顶托内托梁C钢管宽", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit7.Text = GetData(lngItem)
                Else
                    .TextEdit7.Text = "40"
                End If

                lngItem = FindValue("顶托内托梁C钢管卷高", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit8.Text = GetData(lngItem)
                Else
                    .TextEdit8.Text = "20"
                End If

                lngItem = FindValue("顶托内托梁C钢管高竖直", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit9.Text = GetData(lngItem)
                Else
                    .TextEdit9.Text = "60"
                End If

                lngItem = FindValue("顶托内托梁C钢管宽竖直", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit10.Text = GetData(lngItem)
                Else
                    .TextEdit10.Text = "40"
                End If

                lngItem = FindValue("顶托内托梁C钢管卷高竖直", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit11.Text = GetData(lngItem)
                Else
                    .TextEdit11.Text = "20"
                End If

                lngItem = FindValue("顶托内托梁C钢管壁厚", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit12.Text = GetData(lngItem)
                Else
                    .TextEdit12.Text = "3"
                End If

                lngItem = FindValue("顶托内托梁C钢管壁厚竖直", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit13.Text = GetData(lngItem)
                Else
                    .TextEdit13.Text = "3"
                End If

                lngItem = FindValue("顶托内托梁自定义名称", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit14.Text = GetData(lngItem)
                Else
                    ' The default custom-name text is "钢包木50*50" on this form, whereas
                    ' SetSecondMatterSel defaults the same field to "钢包木".
                    .TextEdit14.Text = "钢包木50*50"
                End If

                lngItem = FindValue("顶托内托梁I", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit15.Text = GetData(lngItem)
                Else
                    ' These four numeric defaults ("52.08", "20.83", "43774", "70") are set as
                    ' literal text and are identical in SetSecondMatterSel. Changing one form's
                    ' defaults does not change the other's.
                    .TextEdit15.Text = "52.08"
                End If


                lngItem = FindValue("顶托内托梁W", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit16.Text = GetData(lngItem)
                Else
                    .TextEdit16.Text = "20.83"
                End If

                lngItem = FindValue("顶托内托梁E", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit17.Text = GetData(lngItem)
                Else
                    .TextEdit17.Text = "43774"
                End If

                lngItem = FindValue("顶托内托梁f", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit18.Text = GetData(lngItem)
                Else
                    .TextEdit18.Text = "70"
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Saves or restores a frmSecondMatterSel form under keys starting with "次龙骨". The
    ''' control-to-key pairing, the 25 fields and the read order follow SetMatterSel exactly, so a
    ''' control added to one form needs matching lines in both branches here.
    ''' </summary>
    Private Sub SetSecondMatterSel(ByVal blnToData As Boolean, ByVal MSControl As frmSecondMatterSel)
        Dim lngItem As Long
        With MSControl
            If blnToData Then
                ' Radio and combo controls are stored as SelectedIndex. The read branch restores
                ' them with Val, so a stored 0 comes back as the first item.
                SetValue("次龙骨材料类型", .RadioGroup1.SelectedIndex, "")
                SetValue("次龙骨工字钢钢型号", .ComboBoxEdit5.SelectedIndex, "")
                SetValue("次龙骨木工字梁型号", .ComboBoxEdit6.SelectedIndex, "")
                SetValue("次龙骨水平槽钢型号", .ComboBoxEdit1.SelectedIndex, "")
                SetValue("次龙骨竖直槽钢型号", .ComboBoxEdit2.SelectedIndex, "")
                SetValue("次龙骨钢管型号", .ComboBoxEdit3.SelectedIndex, "")
                SetValue("次龙骨单钢管型号", .ComboBoxEdit4.SelectedIndex, "")

                SetValue("次龙骨木方宽", .TextEdit1.Text, "")
                SetValue("次龙骨木方高", .TextEdit2.Text, "")
                SetValue("次龙骨方钢管宽", .TextEdit3.Text, "")
                SetValue("次龙骨方钢管宽1", .TextEdit4.Text, "")
                SetValue("次龙骨方钢管厚", .TextEdit5.Text, "")
                SetValue("次龙骨C钢管高", .TextEdit6.Text, "")
                SetValue("次龙骨C钢管宽", .TextEdit7.Text, "")
                SetValue("次龙骨C钢管卷高", .TextEdit8.Text, "")
                SetValue("次龙骨C钢管高竖直", .TextEdit9.Text, "")
                SetValue("次龙骨C钢管宽竖直", .TextEdit10.Text, "")
                SetValue("次龙骨C钢管卷高竖直", .TextEdit11.Text, "")
                SetValue("次龙骨C钢管壁厚", .TextEdit12.Text, "")
                SetValue("次龙骨C钢管壁厚竖直", .TextEdit13.Text, "")
                SetValue("次龙骨自定义名称", .TextEdit14.Text, "")
                SetValue("次龙骨I", .TextEdit15.Text, "")
                SetValue("次龙骨W", .TextEdit16.Text, "")
                SetValue("次龙骨E", .TextEdit17.Text, "")
                SetValue("次龙骨f", .TextEdit18.Text, "")
            Else
                ' Each key is read back independently. A missing entry affects only its own
                ' control, which gets its default, while the other controls still load their
                ' stored entries.
                lngItem = FindValue("次龙骨材料类型", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .RadioGroup1.SelectedIndex = val(GetData(lngItem))
                Else
                    .RadioGroup1.SelectedIndex = 3
                End If

                lngItem = FindValue("次龙骨木方宽", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit1.Text = GetData(lngItem)
                Else
                    ' Example of the difference from SetMatterSel: with no stored "次龙骨木方宽",
                    ' TextEdit1 shows "50" here but "100" on the top-material form.
                    .TextEdit1.Text = "50"
                End If

                lngItem = FindValue("次龙骨木方高", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit2.Text = GetData(lngItem)
                Else
                    .TextEdit2.Text = "100"
                End If

                lngItem = FindValue("次龙骨方钢管宽", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit3.Text = GetData(lngItem)
                Else
                    .TextEdit3.Text = "50"
                End If

                lngItem = FindValue("次龙骨方钢管宽1", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit4.Text = GetData(lngItem)
                Else
                    .TextEdit4.Text = "50"
                End If

                lngItem = FindValue("次龙骨方钢管厚", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit5.Text = GetData(lngItem)
                Else
                    .TextEdit5.Text = "3"
                End If

                lngItem = FindValue("次龙骨工字钢钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit5.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit5.SelectedIndex = 0
                End If

                lngItem = FindValue("次龙骨木工字梁型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit6.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit6.SelectedIndex = 0
                End If

                lngItem = FindValue("次龙骨水平槽钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit1.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit1.SelectedIndex = 0
                End If

                lngItem = FindValue("次龙骨竖直槽钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit2.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit2.SelectedIndex = 0
                End If

                lngItem = FindValue("次龙骨钢管型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit3.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit3.SelectedIndex = 0
                End If

                lngItem = FindValue("次龙骨单钢管型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit4.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit4.SelectedIndex = 0
                End If

                lngItem = FindValue("次龙骨C钢管高", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit6.Text = GetData(lngItem)
                Else
                    .TextEdit6.Text = "60"
                End If

                lngItem = FindValue("次龙骨C钢管宽", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit7.Text = GetData(lngItem)
                Else
                    .TextEdit7.Text = "40"
                End If

                lngItem = FindValue("次龙骨C钢管卷高", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit8.Text = GetData(lngItem)
                Else
                    .TextEdit8.Text = "20"
                End If

                lngItem = FindValue("次龙骨C钢管高竖直", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit9.Text = GetData(lngItem)
                Else
                    .TextEdit9.Text = "60"
                End If

                lngItem = FindValue("次龙骨C钢管宽竖直", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit10.Text = GetData(lngItem)
                Else
                    .TextEdit10.Text = "40"
                End If

                lngItem = FindValue("次龙骨C钢管卷高竖直", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit11.Text = GetData(lngItem)
                Else
                    .TextEdit11.Text = "20"
                End If

                lngItem = FindValue("次龙骨C钢管壁厚", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit12.Text = GetData(lngItem)
                Else
                    .TextEdit12.Text = "3"
                End If

                lngItem = FindValue("次龙骨C钢管壁厚竖直", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit13.Text = GetData(lngItem)
                Else
                    .TextEdit13.Text = "3"
                End If

                lngItem = FindValue("次龙骨自定义名称", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit14.Text = GetData(lngItem)
                Else
                    ' A form that was never saved shows "钢包木" as its custom name. A saved one
                    ' shows whatever text was stored, even if it is blank.
                    .TextEdit14.Text = "钢包木"
                End If

                lngItem = FindValue("次龙骨I", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit15.Text = GetData(lngItem)
                Else
                    .TextEdit15.Text = "52.08"
                End If

                lngItem = FindValue("次龙骨W", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit16.Text = GetData(lngItem)
                Else
                    .TextEdit16.Text = "20.83"
                End If

                lngItem = FindValue("次龙骨E", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit17.Text = GetData(lngItem)
                Else
                    .TextEdit17.Text = "43774"
                End If

                lngItem = FindValue("次龙骨f", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit18.Text = GetData(lngItem)
                Else
                    .TextEdit18.Text = "70"
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Saves or restores a frmSuportPoleJM form under keys starting with "悬挑式": a section-type
    ''' radio index, three combo indexes and three text fields.
    ''' </summary>
    Private Sub SetZhiGan(ByVal blnToData As Boolean, ByVal ZhiGanControl As frmSuportPoleJM)
        ' Declared Integer rather than Long, unlike the first two Subs. The -1 comparison behaves
        ' the same either way.
        Dim lngItem As Integer
        With ZhiGanControl
            If blnToData Then
                ' The combo keys do not follow control numbering: ComboBoxEdit2 is stored under
                ' "悬挑式角钢型号", ComboBoxEdit1 under "悬挑式槽钢型号" and ComboBoxEdit3 under "悬挑式支杆工字钢型号".
                ' The read branch mirrors this pairing.
                SetValue("悬挑式截面类型", .RadioGroup1.SelectedIndex, "")
                SetValue("悬挑式角钢型号", .ComboBoxEdit2.SelectedIndex, "")
                SetValue("悬挑式槽钢型号", .ComboBoxEdit1.SelectedIndex, "")
                ' TextEdit4 goes under "悬挑式钢管长" and TextEdit1 under "悬挑式钢管宽". The read branch must
                ' keep this same pairing, or the two values swap on reload.
                SetValue("悬挑式钢管长", .TextEdit4.Text, "")
                SetValue("悬挑式钢管宽", .TextEdit1.Text, "")
                SetValue("悬挑式圆钢直径", .TextEdit2.Text, "")
                SetValue("悬挑式支杆工字钢型号", .ComboBoxEdit3.SelectedIndex, "")
            Else
                lngItem = FindValue("悬挑式截面类型", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .RadioGroup1.SelectedIndex = val(GetData(lngItem))
                Else
                    ' The default section type is index 2 here, while the other Subs default their
                    ' radio groups to 3.
                    .RadioGroup1.SelectedIndex = 2
                End If

                lngItem = FindValue("悬挑式钢管长", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit4.Text = GetData(lngItem)
                Else
                    ' Text defaults are "48.3", "3.6" and "20.0". SetLaGan uses the same three
                    ' values for its own keys.
                    .TextEdit4.Text = "48.3"
                End If

                lngItem = FindValue("悬挑式钢管宽", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit1.Text = GetData(lngItem)
                Else
                    .TextEdit1.Text = "3.6"
                End If

                lngItem = FindValue("悬挑式圆钢直径", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit2.Text = GetData(lngItem)
                Else
                    .TextEdit2.Text = "20.0"
                End If

                lngItem = FindValue("悬挑式角钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit2.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit2.SelectedIndex = 0
                End If

                lngItem = FindValue("悬挑式槽钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit1.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit1.SelectedIndex = 0
                End If

                lngItem = FindValue("悬挑式支杆工字钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit3.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit3.SelectedIndex = 0
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Saves or restores a frmSuportPoleDraw form under "悬挑式拉杆…" and "悬挑式钢丝绳…" keys. It stores nine
    ''' values: a radio index, three combo indexes, four text fields and the text of a ButtonEdit.
    ''' </summary>
    Private Sub SetLaGan(ByVal blnToData As Boolean, ByVal LaganControl As frmSuportPoleDraw)
        Dim lngItem As Integer
        With LaganControl
            If blnToData Then
                SetValue("悬挑式拉杆截面类型", .RadioGroup1.SelectedIndex, "")
                SetValue("悬挑式拉杆角钢型号", .ComboBoxEdit2.SelectedIndex, "")
                SetValue("悬挑式拉杆槽钢型号", .ComboBoxEdit1.SelectedIndex, "")
                SetValue("悬挑式拉杆钢管长", .TextEdit4.Text, "")
                SetValue("悬挑式拉杆钢管宽", .TextEdit1.Text, "")
                SetValue("悬挑式拉杆圆钢直径", .TextEdit2.Text, "")
                ' The ButtonEdit is stored by its Text, like the text boxes, so whatever text it
                ' currently shows is what gets saved.
                SetValue("悬挑式钢丝绳系数", .ButtonEdit1.Text, "")
                SetValue("悬挑式钢丝绳规格型号", .ComboBoxEdit4.SelectedIndex, "")
                SetValue("悬挑式钢丝绳公称抗拉强度", .ComboBoxEdit3.SelectedIndex, "")
            Else
                lngItem = FindValue("悬挑式拉杆截面类型", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .RadioGroup1.SelectedIndex = val(GetData(lngItem))
                Else
                    ' Defaults to radio index 3. Its sibling SetZhiGan starts at index 2, so the
                    ' two forms open on different section types when nothing is stored.
                    .RadioGroup1.SelectedIndex = 3
                End If

                lngItem = FindValue("悬挑式拉杆钢管长", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit4.Text = GetData(lngItem)
                Else
                    .TextEdit4.Text = "48.3"
                End If

                lngItem = FindValue("悬挑式拉杆钢管宽", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit1.Text = GetData(lngItem)
                Else
                    .TextEdit1.Text = "3.6"
                End If

                lngItem = FindValue("悬挑式拉杆圆钢直径", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit2.Text = GetData(lngItem)
                Else
                    .TextEdit2.Text = "20.0"
                End If

                lngItem = FindValue("悬挑式钢丝绳系数", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ButtonEdit1.Text = GetData(lngItem)
                Else
                    ' "9.0" is the default text for the ButtonEdit when no entry is stored under
                    ' "悬挑式钢丝绳系数".
                    .ButtonEdit1.Text = "9.0"
                End If

                lngItem = FindValue("悬挑式拉杆角钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit2.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit2.SelectedIndex = 0
                End If

                lngItem = FindValue("悬挑式拉杆槽钢型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit1.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit1.SelectedIndex = 0
                End If

                ' ComboBoxEdit4 and ComboBoxEdit3 both default to their first item. Their stored
                ' indexes are restored through Val, as in the other Subs.
                lngItem = FindValue("悬挑式钢丝绳规格型号", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit4.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit4.SelectedIndex = 0
                End If

                lngItem = FindValue("悬挑式钢丝绳公称抗拉强度", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit3.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit3.SelectedIndex = 0
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Saves or restores a frmWindPower_TD form under keys starting with "塔吊". It mixes three
    ''' storage forms: a checkbox stored as 1 or 0, one combo stored by index, and the rest,
    ''' including one combo, stored as text.
    ''' </summary>
    Private Sub SetControl(ByVal blnToData As Boolean, ByVal WindControl As frmWindPower_TD)
        Dim lngItem As Integer
        With WindControl
            If blnToData Then
                ' IIf turns the checkbox into 1 when checked and 0 otherwise. The read branch only
                ' recognises 1, so any other stored value comes back unchecked.
                SetValue("塔吊风荷载是否自定义", IIf(.CheckEdit1.Checked, 1, 0), "")
                SetValue("塔吊规范基本风压", .PopupContainerEdit3.Text, "")
                ' This combo is stored by its Text rather than its index, so the saved value does
                ' not depend on where the item sits in the list. ComboBoxEdit6 on the next line is
                ' stored by index.
                SetValue("塔吊规范地面粗糙度类别", .ComboBoxEdit1.Text, "")
                SetValue("塔吊规范钢管类型", .ComboBoxEdit6.SelectedIndex, "")
                SetValue("塔吊规范塔吊体形系数", .TextEdit4.Text, "")
                SetValue("塔吊规范风振系数", .TextEdit11.Text, "")
                SetValue("塔吊前后片桁架平均充实率", .TextEdit1.Text, "")
                SetValue("塔吊规范高度变化系数", .TextEdit2.Text, "")
                SetValue("塔吊规范工作状态下风振系数", .TextEdit3.Text, "")

            Else
                lngItem = FindValue("塔吊风荷载是否自定义", "")

                If Not lngItem = -1 Then  ''是否已经设置过
                    ' Val of the stored entry must equal exactly 1 to check the box. For example,
                    ' "1" gives checked, while "0" or "2" give unchecked.
                    .CheckEdit1.Checked = IIf(val(GetData(lngItem)) = 1, True, False)
                Else
                    .CheckEdit1.Checked = False
                End If

                lngItem = FindValue("塔吊规范基本风压", "")

                If Not lngItem = -1 Then  ''是否已经设置过
                    .PopupContainerEdit3.Text = GetData(lngItem)
                Else
                    ' The default is the Double 0.3 rather than a string. Assigning it to Text
                    ' relies on the language's implicit number-to-text conversion.
                    .PopupContainerEdit3.Text = 0.3
                End If

                lngItem = FindValue("塔吊规范地面粗糙度类别", "")
                If Not lngItem = -1 Then  ''是否已经设置过
                    ' The stored text is written straight back into the combo's Text. Only when no
                    ' entry exists does the code select the first item by index instead.
                    .ComboBoxEdit1.Text = GetData(lngItem)
                Else
                    .ComboBoxEdit1.SelectedIndex = 0
                End If

                lngItem = FindValue("塔吊规范钢管类型", "")

                If Not lngItem = -1 Then  ''是否已经设置过
                    .ComboBoxEdit6.SelectedIndex = val(GetData(lngItem))
                Else
                    .ComboBoxEdit6.SelectedIndex = 0
                End If

                lngItem = FindValue("塔吊规范塔吊体形系数", "")

                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit4.Text = GetData(lngItem)
                Else
                    .TextEdit4.Text = "2.40"
                End If

                lngItem = FindValue("塔吊规范风振系数", "")

                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit11.Text = GetData(lngItem)
                Else
                    .TextEdit11.Text = "0.70"
                End If

                lngItem = FindValue("塔吊前后片桁架平均充实率", "")

                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit1.Text = GetData(lngItem)
                Else
                    .TextEdit1.Text = "0.40"
                End If

                ' Unlike every other field in these Subs, this key has no Else branch. When
                ' nothing is stored, TextEdit2 keeps whatever text it held before this call.
                lngItem = FindValue("塔吊规范高度变化系数", "")

                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit2.Text = GetData(lngItem)
                End If

                ' The default "0.70" matches the one used for "塔吊规范风振系数" above, but the two are
                ' stored under separate keys and can diverge once saved.
                lngItem = FindValue("塔吊规范工作状态下风振系数", "")

                If Not lngItem = -1 Then  ''是否已经设置过
                    .TextEdit3.Text = GetData(lngItem)
                Else
                    .TextEdit3.Text = "0.70"
                End If
            End If
        End With
    End Sub

#End Region

End Module
