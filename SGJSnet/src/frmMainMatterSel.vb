' Lets the user pick a section type in matType plus either a listed section or typed dimensions,
' then computes the section properties and shows them in the mat_ result boxes. Load and every
' selection or dimension change run the same chain. InitialSetControl resets all inputs to hidden
' or disabled, and SetContorl reveals the inputs for the chosen type index; these two run only on
' load and on type changes. matCalculation then reads the controls through GetData, fills the
' fmat_ fields for that type and writes them back through SetData. The fields are a per-call
' snapshot shared by these methods, so GetData must run before any formula reads them.
Partial Public Class frmMainMatterSel
    ''' <summary>
    ''' Snapshot of the type combo's index and text, refreshed by GetData on each recalculation; the
    ''' index drives the Select Case in matCalculation.
    ''' </summary>
    Dim nType As Integer
    Dim strType As String
    Dim nGongZiGang, nCaoGang, nGangjin As Integer
    Dim strGongZiGang, strCaoGang, strGangjin As String
    Dim strSelfName As String

    ''' <summary>
    ''' Dimensions parsed with Val from the dimension boxes, so blank or non-numeric text becomes 0.
    ''' </summary>
    Dim fWoodB, fWoodH, fTubeD, fTubeT As Double
    Dim fSquareTubeB, fSquareTubeH, fSquareTubeT As Double
    Dim fCTubeB, fCTubeH, fCTubeC, fCTubeT As Double
    ''' <summary>
    ''' Result properties; GetData loads them from the result boxes, the matched case in
    ''' matCalculation overwrites them, and SetData formats them back.
    ''' </summary>
    Dim fmat_I, fmat_W, fmat_f, fmat_t, fmat_E, fmat_A, fmat_G As Double
    Dim strMatName As String

    Private Sub frmMainMatterSel_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded

    End Sub

    Private Sub frmMainMatterSel_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CursorChanged

    End Sub

    Private Sub frmMainMatterSel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters: controls are reset, then the chosen type's inputs are shown, and only
        ' then are values computed from them.
        InitialSetControl()
        SetContorl()
        matCalculation()
    End Sub

    ''' <summary>
    ''' Only enables or reveals inputs for the selected type index and never turns anything off, so
    ''' it relies on InitialSetControl having disabled and hidden everything first; indexes 1, 2, 6
    ''' and 9 swap the section combo for another combo placed at the same spot.
    ''' </summary>
    Private Sub SetContorl()
        Select Case Me.matType.SelectedIndex
            Case 0 '工字钢
                Me.matSection.Enabled = True
            Case 1, 2 '槽钢
                Me.matSection.Visible = False
                Me.matSectionC.Visible = True
            Case 3 '木方
                Me.matWoodB.Enabled = True
                Me.matWoodH.Enabled = True
                Me.GroupControl1.Visible = True
                Me.GroupControl1.Enabled = True
            Case 4 '钢管
                Me.matTubeD.Enabled = True
                Me.matTubeT.Enabled = True
                Me.GroupControl3.Visible = True
            Case 5 '方钢管
                Me.matSquareTubeB.Enabled = True
                Me.matSquareTubeH.Enabled = True
                Me.matSquareTubeT.Enabled = True
                Me.GroupControl4.Visible = True
            Case 6 '钢筋
                Me.matSection.Visible = False
                Me.matSectionSteel.Visible = True
            ' Indexes 7 and 8 share one dimension panel and differ only in their formulas in
            ' matCalculation.
            Case 7, 8
                Me.matCTubeB.Enabled = True
                Me.matCTubeH.Enabled = True
                Me.matCTubeC.Enabled = True
                Me.matCTubeT.Enabled = True
                Me.GroupControl5.Visible = True
            Case 9
                Me.matSection.Visible = False
                Me.matSectionSelf.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Resets to the base state: the section combo is visible but disabled, the other combos are
    ''' hidden and moved onto its location, every dimension box is disabled, and panels 3 to 5 are
    ''' hidden and moved onto GroupControl1's location so whichever one is shown occupies the same
    ''' place.
    ''' </summary>
    Private Sub InitialSetControl()
        Me.matSection.Visible = True
        Me.matSection.Enabled = False
        Me.matSectionC.Visible = False
        Me.matSectionSteel.Visible = False
        Me.matSectionSelf.Visible = False

        Me.matSectionC.Location = Me.matSection.Location
        Me.matSectionSteel.Location = Me.matSection.Location
        Me.matSectionSelf.Location = Me.matSection.Location

        Me.matWoodB.Enabled = False
        Me.matWoodH.Enabled = False
        Me.matTubeD.Enabled = False
        Me.matTubeT.Enabled = False
        Me.matSquareTubeB.Enabled = False
        Me.matSquareTubeH.Enabled = False
        Me.matSquareTubeT.Enabled = False
        Me.matCTubeB.Enabled = False
        Me.matCTubeH.Enabled = False
        Me.matCTubeC.Enabled = False
        Me.matCTubeT.Enabled = False
        Me.GroupControl1.Visible = True
        Me.GroupControl1.Enabled = False
        Me.GroupControl3.Visible = False
        Me.GroupControl4.Visible = False
        Me.GroupControl5.Visible = False

        Me.GroupControl3.Location = Me.GroupControl1.Location
        Me.GroupControl4.Location = Me.GroupControl1.Location
        Me.GroupControl5.Location = Me.GroupControl1.Location

    End Sub

    Private Sub matCalculation()
        Dim dD, db, dh, dt, dc, dDIn, dbIn, dhIn As Double

        GetData()
        Select Case nType
            Case 0 '工字钢
                strMatName = strGongZiGang
                ' I, W and A are looked up in yTable by the section text shown in the combo.
                fmat_I = yTable.GetModelSteelGuanXinJu(strMatName)
                fmat_W = yTable.GetModelSteelWx(strMatName)
                fmat_f = 215 : fmat_t = 125 : fmat_E = 206000
                fmat_A = yTable.GetModelSteelA(strMatName)
                ' G is area times 7.85 / 1,000,000 × 10; for A = 1000 this gives 0.0785.
                fmat_G = fmat_A * 7.85 / 1000 / 1000 * 10
            Case 1 '槽钢U口水平
                strMatName = strCaoGang & "U口水平"
                ' Lookups use the bare section text; the suffix only goes into the display name.
                fmat_I = yTable.GetModelSteelGuanXinJu(strCaoGang)
                fmat_W = yTable.GetModelSteelWx(strCaoGang)
                fmat_f = 215 : fmat_t = 125 : fmat_E = 206000
                fmat_A = yTable.GetModelSteelA(strCaoGang)
                fmat_G = fmat_A * 7.85 / 1000 / 1000 * 10
            Case 2 '槽钢U口竖直
                strMatName = strCaoGang & "U口竖向"
                fmat_I = yTable.GetModelSteelGuanXinJuY(strCaoGang)
                fmat_W = yTable.GetModelSteelWy(strCaoGang)
                fmat_f = 215 : fmat_t = 125 : fmat_E = 206000
                fmat_A = yTable.GetModelSteelA(strCaoGang)
                fmat_G = fmat_A * 7.85 / 1000 / 1000 * 10
            Case 3 '木方
                strMatName = Me.matWoodB.Text & "×" & Me.matWoodH.Text & "mm木方"
                db = fWoodB : dh = fWoodH
                ' Solid rectangle: I = b·h³/12 and W = b·h²/6. For 100 × 100 these are 8,333,333
                ' and 166,667, shown as 833.33 and 166.67 after the final scaling; G uses 0.8 in
                ' place of 7.85 and gives 0.08.
                fmat_I = db * dh * dh * dh / 12
                fmat_W = db * dh * dh / 6
                fmat_f = 17 : fmat_t = 1.7 : fmat_E = 9000
                fmat_A = db * dh
                fmat_G = fmat_A * 0.8 / 1000 / 1000 * 10
            Case 4 '钢管
                Me.strMatName = "钢管Φ" & Me.matTubeD.Text & "×" & Me.matTubeT.Text & "mm"
                dD = fTubeD : dt = fTubeT
                ' Inner diameter is taken before the clamp below, so it uses the unclamped outer
                ' value.
                dDIn = dD - dt * 2
                ' Stops the W formula from dividing by a zero diameter.
                If dD <= 0 Then dD = 0.0001
                ' Annulus formulas. For D = 48 and t = 3.5 the inner diameter is 41, I ≈ 121,867
                ' (shown 12.19), W ≈ 5,078 (shown 5.08), A ≈ 489.3 and G ≈ 0.0384.
                fmat_I = 3.141592502593994 * (dD ^ 4 - dDIn ^ 4) / 64
                fmat_W = 3.141592502593994 * (dD ^ 4 - dDIn ^ 4) / dD / 32
                fmat_f = 205 : fmat_t = 125 : fmat_E = 206000
                fmat_A = 3.141592502593994 * (dD * dD - dDIn * dDIn) / 4
                fmat_G = fmat_A * 7.85 / 1000 / 1000 * 10
            Case 5 '方钢管
                Me.strMatName = "方钢管" & Me.matSquareTubeB.Text & "×" & Me.matSquareTubeH.Text & "×" & Me.matSquareTubeT.Text & "mm"
                db = fSquareTubeB : dh = fSquareTubeH
                ' Inner sizes subtract the wall twice from the raw fields, so the clamp on dh
                ' below does not affect them.
                dbIn = fSquareTubeB - fSquareTubeT * 2
                dhIn = fSquareTubeH - fSquareTubeT * 2
                ' Stops the W formula from dividing by a zero height.
                If dh <= 0 Then dh = 0.0001
                ' Outer rectangle minus inner rectangle. For 100 × 100 × 5: I = (10⁸ − 90⁴)/12 ≈
                ' 2,865,833, W ≈ 57,317 and A = 1900.
                fmat_I = (db * dh * dh * dh - dbIn * dhIn * dhIn * dhIn) / 12
                fmat_W = (db * dh * dh * dh - dbIn * dhIn * dhIn * dhIn) / 6 / dh
                fmat_f = 205 : fmat_t = 125 : fmat_E = 206000
                fmat_A = db * dh - dbIn * dhIn
                fmat_G = fmat_A * 7.85 / 1000 / 1000 * 10
            Case 6 '钢筋
                strMatName = strGangjin
                ' Default diameter is 12. The If chain maps combo indexes 0–10 to diameters, and
                ' any other index, including -1 for no selection, keeps 12. Index 4 gives 20, so A
                ' = π·400/4 ≈ 314.16.
                dD = 12
                If nGangjin = 0 Then dD = 12
                If nGangjin = 1 Then dD = 14
                If nGangjin = 2 Then dD = 16
                If nGangjin = 3 Then dD = 18
                If nGangjin = 4 Then dD = 20
                If nGangjin = 5 Then dD = 22
                If nGangjin = 6 Then dD = 25
                If nGangjin = 7 Then dD = 28
                If nGangjin = 8 Then dD = 32
                If nGangjin = 9 Then dD = 36
                If nGangjin = 10 Then dD = 40
                ' Solid circle formulas using the mapped diameter.
                fmat_I = 3.141592502593994 * (dD ^ 4) / 64
                fmat_W = 3.141592502593994 * (dD ^ 3) / 32
                fmat_f = 215 : fmat_t = 125 : fmat_E = 206000
                fmat_A = 3.141592502593994 * (dD ^ 2) / 4
                fmat_G = fmat_A * 7.85 / 1000 / 1000 * 10
            Case 7 'C型钢U口水平
                Me.strMatName = "C型钢U口水平" & Me.matCTubeB.Text & "×" & Me.matCTubeH.Text & "×" & Me.matCTubeC.Text & "×" & Me.matCTubeT.Text & "mm"
                ' dc takes the matCTubeT value and dt the matCTubeC value, and the formulas below
                ' use them in that assignment.
                db = fCTubeB : dh = fCTubeH : dbIn = fCTubeB - fCTubeT * 2
                dhIn = fCTubeH - fCTubeT * 2 : dc = fCTubeT : dt = fCTubeC
                If dh <= 0 Then dh = 0.0001
                fmat_I = (db * dh * dh * dh - (db - dc * 2) * (dh - dc * 2) * (dh - dc * 2) * (dh - dc * 2)) / 12 - dc * (dh - dt * 2) * (dh - dt * 2) * (dh - dt * 2) / 12
                ' W = I / (h/2), taken about the height in this orientation.
                fmat_W = fmat_I / dh * 2
                fmat_f = 205 : fmat_t = 125 : fmat_E = 206000
                ' Area is the developed length dh + 2·db + 2·dt − 4·dc times the thickness dc.
                fmat_A = (dh + db * 2 + dt * 2 - dc * 4) * dc
                fmat_G = fmat_A * 7.85 / 1000 / 1000 * 10
            Case 8 'C型钢U口竖向
                Me.strMatName = "C型钢U口竖向" & Me.matCTubeB.Text & "×" & Me.matCTubeH.Text & "×" & Me.matCTubeC.Text & "×" & Me.matCTubeT.Text & "mm"
                db = fCTubeB : dh = fCTubeH : dbIn = fCTubeB - fCTubeT * 2
                dhIn = fCTubeH - fCTubeT * 2 : dc = fCTubeT : dt = fCTubeC
                If dh <= 0 Then dh = 0.0001
                ' Same shape about the other axis: b and h swap in the box terms, and the
                ' subtracted strip has its own term plus an offset term at distance (db − dc)/2.
                fmat_I = (dh * db * db * db - (dh - dc * 2) * (db - dc * 2) * (db - dc * 2) * (db - dc * 2)) / 12 - ((dh - dt * 2) * dc * dc * dc / 12 + (db / 2 - dc / 2) * (db / 2 - dc / 2) * (dh - dt * 2) * dc)
                fmat_W = fmat_I / db * 2
                fmat_f = 205 : fmat_t = 125 : fmat_E = 206000
                fmat_A = (dh + db * 2 + dt * 2 - dc * 4) * dc
                fmat_G = fmat_A * 7.85 / 1000 / 1000 * 10
            Case 9 '自定义类型
                strMatName = strSelfName
                ' Fixed values that no dimension input affects; only the name comes from the
                ' matSectionSelf text.
                fmat_I = 520800
                fmat_W = 20830
                fmat_f = 70 : fmat_t = 50 : fmat_E = 43774
                fmat_A = 3200
                fmat_G = 0.4
        End Select
        fmat_I = fmat_I / 10000
        fmat_W = fmat_W / 1000
        SetData()
    End Sub
    ''' <summary>
    ''' Copies every control's state into the fields; Val turns blank or non-numeric text into 0, so
    ''' empty dimension boxes give zero-size sections. The result boxes are read as well, though
    ''' each of cases 0–9 replaces all seven values.
    ''' </summary>
    Private Sub GetData()
        nType = Me.matType.SelectedIndex
        strType = Me.matType.Text
        nGongZiGang = Me.matSection.SelectedIndex
        strGongZiGang = Me.matSection.Text
        nCaoGang = Me.matSectionC.SelectedIndex
        strCaoGang = Me.matSectionC.Text
        nGangjin = Me.matSectionSteel.SelectedIndex
        strGangjin = Me.matSectionSteel.Text
        strSelfName = Me.matSectionSelf.Text
        fWoodB = Val(Me.matWoodB.Text) : fWoodH = Val(Me.matWoodH.Text)
        fTubeD = Val(Me.matTubeD.Text) : fTubeT = Val(Me.matTubeT.Text)
        fSquareTubeB = Val(Me.matSquareTubeB.Text)
        fSquareTubeH = Val(Me.matSquareTubeH.Text)
        fSquareTubeT = Val(Me.matSquareTubeT.Text)
        fCTubeB = Val(Me.matCTubeB.Text)
        fCTubeH = Val(Me.matCTubeH.Text)
        fCTubeC = Val(Me.matCTubeC.Text)
        fCTubeT = Val(Me.matCTubeT.Text)
        fmat_I = Val(Me.mat_II.Text) : fmat_W = Val(Me.mat_WW.Text)
        fmat_f = Val(Me.mat_ff.Text) : fmat_t = Val(Me.mat_tt.Text)
        fmat_E = Val(Me.mat_EE.Text) : fmat_A = Val(Me.mat_AA.Text)
        fmat_G = Val(Me.mat_GG.Text)
    End Sub
    ''' <summary>
    ''' Formats with fixed decimals: two for most values, none for E and three for G. The boxes
    ''' therefore hold rounded text, which GetData reads back on the next call.
    ''' </summary>
    Private Sub SetData()
        Me.mat_II.Text = Format(fmat_I, "0.00")
        Me.mat_WW.Text = Format(fmat_W, "0.00")
        Me.mat_ff.Text = Format(fmat_f, "0.00")
        Me.mat_tt.Text = Format(fmat_t, "0.00")
        Me.mat_EE.Text = Format(fmat_E, "0")
        Me.mat_AA.Text = Format(fmat_A, "0.00")
        Me.mat_GG.Text = Format(fmat_G, "0.000")
    End Sub

    ''' <summary>
    ''' A type change repeats the full load sequence, so the previous type's inputs are hidden
    ''' before the new type's are shown.
    ''' </summary>
    Private Sub matType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matType.SelectedIndexChanged
        InitialSetControl()
        SetContorl()
        matCalculation()
    End Sub

    ''' <summary>
    ''' Section and dimension changes only recompute, and the control layout stays as set for the
    ''' current type.
    ''' </summary>
    Private Sub matSectionC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matSectionC.SelectedIndexChanged
        matCalculation()
    End Sub

    Private Sub matSection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matSection.SelectedIndexChanged
        matCalculation()
    End Sub

    Private Sub matSectionSteel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matSectionSteel.SelectedIndexChanged
        matCalculation()
    End Sub

    Private Sub matWoodB_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matWoodB.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matWoodH_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matWoodH.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matTubeD_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matTubeD.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matTubeT_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matTubeT.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matSquareTubeB_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matSquareTubeB.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matSquareTubeH_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matSquareTubeH.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matSquareTubeT_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matSquareTubeT.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matCTubeB_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matCTubeB.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matCTubeH_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matCTubeH.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matCTubeC_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matCTubeC.EditValueChanged
        matCalculation()
    End Sub

    Private Sub matCTubeT_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matCTubeT.EditValueChanged
        matCalculation()
    End Sub

    ''' <summary>
    ''' Bound to Validated despite its name. A value outside 0.5–1.0, including non-numeric text
    ''' that Val reads as 0, shows a message and puts focus back on the box.
    ''' </summary>
    Private Sub Tuozuo_conf_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tuozuo_conf.Validated
        If Val(Tuozuo_conf.Text) > 1 Or Val(Tuozuo_conf.Text) < 0.5 Then
            MsgBox("该参数需填入0.5-1.0之间的数值！")
            Tuozuo_conf.Focus()
        End If
    End Sub
End Class
