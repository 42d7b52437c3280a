' Sets up the tension and compression member inputs on the form: LComboClick adapts the input
' controls to the chosen member type, and LmatCalculation works out the section area and radius of
' gyration. LComboClick turns every related control on, then turns off the ones the type selected
' in LComboBoxEdit6 does not use, and refills LComboBoxEdit7 with the section list for rolled
' shapes. LmatCalculation calls LGetData to copy control values into the form-level L_ fields,
' then computes or looks up L_fmat_ii and L_fmat_AA, then calls LSetData to write both back to the
' text boxes. The two methods communicate only through the controls, so LComboClick must have
' filled the section list before LmatCalculation reads the chosen name.
Partial Public Class frmPanKouJSJ2021
    Inherits BaseForm

    '拉压杆件 圆钢管


    '构件材料无下拉框，由内部控制

    Private Sub LComboClick()
        '对应控件显示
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


        ' Everything was switched on above, so each case only has to switch off what its type does
        ' not use. This keeps the method correct whichever type was chosen before: nothing stays
        ' disabled from an earlier selection.
        Select Case LComboBoxEdit6.SelectedIndex
            ' Type 0 works from the tube diameter and wall thickness in LComboBoxEdit10 and
            ' LComboBoxEdit8, so the section list is not needed.
            Case 0
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
                ' The list is emptied so it does not keep items from an earlier rolled-shape type.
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
                    ' The list is cleared before the items are added, so choosing the same type
                    ' twice does not duplicate them.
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
                    ' This selects the first item so LComboBoxEdit7.Text holds a valid section
                    ' name straight away. LmatCalculation looks up the section by that text.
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

                    ' This selects the first channel so the section name is never empty after a
                    ' switch.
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

                    ' Index 20 is the 21st item added, 角钢L56X3, not the first angle in the list.
                    LComboBoxEdit7.SelectedIndex = 20
                End With
            ' Type 4 keeps only LLabel20 and LTextEdit9 enabled, and the section properties are
            ' not edited. LmatCalculation has no case for 4 or 5, so any values already in the
            ' boxes pass through unchanged.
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
            ' Type 5 leaves LTextEdit16 to LTextEdit18 enabled, so area, radius of gyration and
            ' the third property are typed in by hand rather than derived.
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

    Private Sub LmatCalculation()

        ' The calculation reads only the L_ fields, never the controls, so this refresh has to
        ' come first. It also preloads L_fmat_AA and L_fmat_ii from the text boxes. That is what
        ' types 4 and 5 end up writing back, because no case below matches them.
        Call LGetData()
        Dim fradiu As Double, fin_rad As Double, x As Double

        Select Case L_nType
            Case 0
                L_strMatName = "钢管Φ" + LComboBoxEdit10.Text + "×" + LComboBoxEdit8.Text + "mm"
                fradiu = L_fTubeD
                fin_rad = L_fTubeT
                ' x is the inner diameter: the outer diameter minus two walls.
                x = fradiu - fin_rad * 2
                ' The guard is applied after x has been computed, so it changes only the outer
                ' diameter used in the two formulas below.
                If fradiu <= 0 Then fradiu = 0.0001
                ' This is the radius of gyration of a hollow circle, sqrt(D²+d²)/4. For example,
                ' D=48 and t=3.5 give d=41, so sqrt(2304+1681)/4 ≈ 15.78.
                L_fmat_ii = (fradiu ^ 2 + x ^ 2) ^ 0.5 / 4
                ' This is the ring area, π(D²−d²)/4. With the same tube, 3.1415925×(2304−1681)/4 ≈
                ' 489.3.
                L_fmat_AA = 3.1415925F * (fradiu * fradiu - x * x) / 4

            ' I-beams and channels are looked up in yTable by the exact text chosen in
            ' LComboBoxEdit7.
            Case 1, 2
                L_strMatName = L_strGang
                L_fmat_ii = yTable.GetModelSteelHuiZhuan(L_strMatName)
                L_fmat_AA = yTable.GetModelSteelA(L_strMatName)

            Case 3
                ' Angle names go through trans before the yTable lookup. The two lookups below use
                ' the converted name, and that converted name is also stored in L_strMatName.
                L_strMatName = trans(L_strGang)

                L_fmat_ii = yTable.GetModelSteelHuiZhuan(L_strMatName)
                L_fmat_AA = yTable.GetModelSteelA(L_strMatName)
        End Select

        ' Only the radius of gyration and the area are written back. L_fmat_ff and L_fPmax stay in
        ' their text boxes as the user entered them.
        Call LSetData()
    End Sub


    ''' <summary>
    ''' This reads every control into the L_ fields. Val turns empty or non-numeric text into 0, so
    ''' a blank diameter or thickness reaches the tube formulas as 0.
    ''' </summary>
    Private Sub LGetData()
        '拉压杆件 圆钢管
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

    ''' <summary>
    ''' Both results are formatted with two decimals, for example 15.7797 becomes "15.78". Values
    ''' below 1 keep a leading zero through the "0" before the point.
    ''' </summary>
    Private Sub LSetData()
        LTextEdit17.Text = Format(L_fmat_ii, "###0.00")
        LTextEdit16.Text = Format(L_fmat_AA, "###0.00")
    End Sub


End Class
