Partial Class frmBeamA
    Inherits SGJSnet.BaseForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        '
        'Mian_EE
        '
        Me.Mian_EE.EnterMoveNextControl = True
        Me.Mian_EE.Location = New System.Drawing.Point(210, 122)
        Me.Mian_EE.Name = "Mian_EE"
        Me.Mian_EE.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Mian_EE.Properties.Appearance.Options.UseFont = True
        Me.Mian_EE.Properties.Mask.EditMask = "f2"
        Me.Mian_EE.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Mian_EE.Size = New System.Drawing.Size(105, 18)
        Me.Mian_EE.TabIndex = 211
        '
        'Mian_Stress
        '
        Me.Mian_Stress.EditValue = "1.7"
        Me.Mian_Stress.EnterMoveNextControl = True
        Me.Mian_Stress.Location = New System.Drawing.Point(210, 102)
        Me.Mian_Stress.Name = "Mian_Stress"
        Me.Mian_Stress.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Mian_Stress.Properties.Appearance.Options.UseFont = True
        Me.Mian_Stress.Properties.Mask.EditMask = "f2"
        Me.Mian_Stress.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Mian_Stress.Size = New System.Drawing.Size(105, 18)
        Me.Mian_Stress.TabIndex = 208
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(5, 85)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(101, 12)
        Me.Label60.TabIndex = 209
        Me.Label60.Text = "抗弯强度f(N/mm2)"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(5, 105)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(107, 12)
        Me.Label65.TabIndex = 210
        Me.Label65.Text = "抗剪强度τ(N/mm2)"
        '
        'XtraTabPage_SecondBeam
        '
        Me.XtraTabPage_SecondBeam.Controls.Add(Me.GroupControl11)
        Me.XtraTabPage_SecondBeam.Name = "XtraTabPage_SecondBeam"
        Me.XtraTabPage_SecondBeam.Size = New System.Drawing.Size(467, 197)
        Me.XtraTabPage_SecondBeam.Text = "次龙骨"
        '
        'GroupControl11
        '
        Me.GroupControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupControl11.Controls.Add(Me.FrmSecMatter)
        Me.GroupControl11.Location = New System.Drawing.Point(1, 1)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(463, 195)
        Me.GroupControl11.TabIndex = 7
        Me.GroupControl11.Text = "次龙骨材料"
        '
        'FrmSecMatter
        '
        Me.FrmSecMatter.BackColor = System.Drawing.Color.Transparent
        Me.FrmSecMatter.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmSecMatter.Location = New System.Drawing.Point(5, 22)
        Me.FrmSecMatter.Name = "FrmSecMatter"
        Me.FrmSecMatter.Size = New System.Drawing.Size(344, 170)
        Me.FrmSecMatter.TabIndex = 0
        '
        'XtraTabPage_MainBeam
        '
        Me.XtraTabPage_MainBeam.Controls.Add(Me.GroupControl12)
        Me.XtraTabPage_MainBeam.Name = "XtraTabPage_MainBeam"
        Me.XtraTabPage_MainBeam.Size = New System.Drawing.Size(467, 197)
        Me.XtraTabPage_MainBeam.Text = "主龙骨"
        '
        'GroupControl12
        '
        Me.GroupControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupControl12.Controls.Add(Me.FrmMainMatter)
        Me.GroupControl12.Location = New System.Drawing.Point(1, 1)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(466, 196)
        Me.GroupControl12.TabIndex = 8
        Me.GroupControl12.Text = "主龙骨材料"
        '
        'FrmMainMatter
        '
        Me.FrmMainMatter.BackColor = System.Drawing.Color.Transparent
        Me.FrmMainMatter.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmMainMatter.Location = New System.Drawing.Point(5, 22)
        Me.FrmMainMatter.Name = "FrmMainMatter"
        Me.FrmMainMatter.Size = New System.Drawing.Size(344, 170)
        Me.FrmMainMatter.TabIndex = 0
        '
        'XtraTabPage_MidBeam
        '
        Me.XtraTabPage_MidBeam.Controls.Add(Me.GroupControl13)
        Me.XtraTabPage_MidBeam.Name = "XtraTabPage_MidBeam"
        Me.XtraTabPage_MidBeam.Size = New System.Drawing.Size(467, 197)
        Me.XtraTabPage_MidBeam.Text = "中层龙骨"
        '
        'GroupControl13
        '
        Me.GroupControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupControl13.Controls.Add(Me.FrmMidMatter)
        Me.GroupControl13.Location = New System.Drawing.Point(1, 1)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(463, 195)
        Me.GroupControl13.TabIndex = 8
        Me.GroupControl13.Text = "中间层龙骨材料"
        '
        'FrmMidMatter
        '
        Me.FrmMidMatter.BackColor = System.Drawing.Color.Transparent
        Me.FrmMidMatter.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmMidMatter.Location = New System.Drawing.Point(5, 22)
        Me.FrmMidMatter.Name = "FrmMidMatter"
        Me.FrmMidMatter.Size = New System.Drawing.Size(344, 170)
        Me.FrmMidMatter.TabIndex = 0
        '
        'XtraTabPage_HengPole
        '
        Me.XtraTabPage_HengPole.Controls.Add(Me.GroupControl15)
        Me.XtraTabPage_HengPole.Name = "XtraTabPage_HengPole"
        Me.XtraTabPage_HengPole.PageVisible = False
        Me.XtraTabPage_HengPole.Size = New System.Drawing.Size(467, 197)
        Me.XtraTabPage_HengPole.Text = "水平杆"
        '
        'GroupControl15
        '
        Me.GroupControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupControl15.Controls.Add(Me.Xmat_II)
        Me.GroupControl15.Controls.Add(Me.LXmat_II)
        Me.GroupControl15.Controls.Add(Me.Xmat_GG)
        Me.GroupControl15.Controls.Add(Me.Xmat_WW)
        Me.GroupControl15.Controls.Add(Me.LXmat_GG)
        Me.GroupControl15.Controls.Add(Me.LXmat_WW)
        Me.GroupControl15.Controls.Add(Me.Xmat_AA)
        Me.GroupControl15.Controls.Add(Me.Xmat_ff)
        Me.GroupControl15.Controls.Add(Me.LXmat_AA)
        Me.GroupControl15.Controls.Add(Me.LXmat_EE)
        Me.GroupControl15.Controls.Add(Me.Xmat_EE)
        Me.GroupControl15.Controls.Add(Me.Xmat_tt)
        Me.GroupControl15.Controls.Add(Me.LXmat_ff)
        Me.GroupControl15.Controls.Add(Me.LXmat_tt)
        Me.GroupControl15.Controls.Add(Me.xTubeT)
        Me.GroupControl15.Controls.Add(Me.xTubeD)
        Me.GroupControl15.Controls.Add(Me.LxTubeD)
        Me.GroupControl15.Controls.Add(Me.Label35)
        Me.GroupControl15.Controls.Add(Me.Label34)
        Me.GroupControl15.Controls.Add(Me.xMat)
        Me.GroupControl15.Controls.Add(Me.LxMat)
        Me.GroupControl15.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(461, 195)
        Me.GroupControl15.TabIndex = 5
        Me.GroupControl15.Text = "水平杆材料"
        '
        'Xmat_II
        '
        Me.Xmat_II.EditValue = My.Resources.Resource1.pkpmcn
        Me.Xmat_II.EnterMoveNextControl = True
        Me.Xmat_II.Location = New System.Drawing.Point(109, 82)
        Me.Xmat_II.Name = "Xmat_II"
        Me.Xmat_II.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Xmat_II.Properties.Appearance.Options.UseFont = True
        Me.Xmat_II.Properties.Mask.EditMask = "f3"
        Me.Xmat_II.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Xmat_II.Size = New System.Drawing.Size(56, 18)
        Me.Xmat_II.TabIndex = 200
        '
        'LXmat_II
        '
        Me.LXmat_II.AutoSize = True
        Me.LXmat_II.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LXmat_II.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LXmat_II.Location = New System.Drawing.Point(5, 85)
        Me.LXmat_II.Name = "LXmat_II"
        Me.LXmat_II.Size = New System.Drawing.Size(101, 12)
        Me.LXmat_II.TabIndex = 201
        Me.LXmat_II.Text = "截面惯性矩I(cm4)"
        '
        'Xmat_GG
        '
        Me.Xmat_GG.EditValue = "0.112"
        Me.Xmat_GG.EnterMoveNextControl = True
        Me.Xmat_GG.Location = New System.Drawing.Point(109, 142)
        Me.Xmat_GG.Name = "Xmat_GG"
        Me.Xmat_GG.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Xmat_GG.Properties.Appearance.Options.UseFont = True
        Me.Xmat_GG.Properties.Mask.EditMask = "f4"
        Me.Xmat_GG.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Xmat_GG.Size = New System.Drawing.Size(56, 18)
        Me.Xmat_GG.TabIndex = 213
        '
        'Xmat_WW
        '
        Me.Xmat_WW.EditValue = My.Resources.Resource1.pkpmcn
        Me.Xmat_WW.EnterMoveNextControl = True
        Me.Xmat_WW.Location = New System.Drawing.Point(109, 102)
        Me.Xmat_WW.Name = "Xmat_WW"
        Me.Xmat_WW.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Xmat_WW.Properties.Appearance.Options.UseFont = True
        Me.Xmat_WW.Properties.Mask.EditMask = "f3"
        Me.Xmat_WW.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Xmat_WW.Size = New System.Drawing.Size(56, 18)
        Me.Xmat_WW.TabIndex = 202
        '
        'LXmat_GG
        '
        Me.LXmat_GG.AutoSize = True
        Me.LXmat_GG.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LXmat_GG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LXmat_GG.Location = New System.Drawing.Point(5, 145)
        Me.LXmat_GG.Name = "LXmat_GG"
        Me.LXmat_GG.Size = New System.Drawing.Size(71, 12)
        Me.LXmat_GG.TabIndex = 212
        Me.LXmat_GG.Text = "自重G(kN/m)"
        '
        'LXmat_WW
        '
        Me.LXmat_WW.AutoSize = True
        Me.LXmat_WW.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LXmat_WW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LXmat_WW.Location = New System.Drawing.Point(5, 105)
        Me.LXmat_WW.Name = "LXmat_WW"
        Me.LXmat_WW.Size = New System.Drawing.Size(101, 12)
        Me.LXmat_WW.TabIndex = 203
        Me.LXmat_WW.Text = "截面抵抗矩W(cm3)"
        '
        'Xmat_AA
        '
        Me.Xmat_AA.EditValue = My.Resources.Resource1.pkpmcn
        Me.Xmat_AA.EnterMoveNextControl = True
        Me.Xmat_AA.Location = New System.Drawing.Point(109, 122)
        Me.Xmat_AA.Name = "Xmat_AA"
        Me.Xmat_AA.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Xmat_AA.Properties.Appearance.Options.UseFont = True
        Me.Xmat_AA.Properties.Mask.EditMask = "f2"
        Me.Xmat_AA.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Xmat_AA.Size = New System.Drawing.Size(56, 18)
        Me.Xmat_AA.TabIndex = 211
        '
        'Xmat_ff
        '
        Me.Xmat_ff.EditValue = My.Resources.Resource1.pkpmcn
        Me.Xmat_ff.EnterMoveNextControl = True
        Me.Xmat_ff.Location = New System.Drawing.Point(280, 82)
        Me.Xmat_ff.Name = "Xmat_ff"
        Me.Xmat_ff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Xmat_ff.Properties.Appearance.Options.UseFont = True
        Me.Xmat_ff.Properties.Mask.EditMask = "f2"
        Me.Xmat_ff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Xmat_ff.Size = New System.Drawing.Size(56, 18)
        Me.Xmat_ff.TabIndex = 204
        '
        'LXmat_AA
        '
        Me.LXmat_AA.AutoSize = True
        Me.LXmat_AA.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LXmat_AA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LXmat_AA.Location = New System.Drawing.Point(5, 125)
        Me.LXmat_AA.Name = "LXmat_AA"
        Me.LXmat_AA.Size = New System.Drawing.Size(89, 12)
        Me.LXmat_AA.TabIndex = 210
        Me.LXmat_AA.Text = "截面面积A(mm2)"
        '
        'LXmat_EE
        '
        Me.LXmat_EE.AutoSize = True
        Me.LXmat_EE.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LXmat_EE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LXmat_EE.Location = New System.Drawing.Point(169, 125)
        Me.LXmat_EE.Name = "LXmat_EE"
        Me.LXmat_EE.Size = New System.Drawing.Size(101, 12)
        Me.LXmat_EE.TabIndex = 205
        Me.LXmat_EE.Text = "弹性模量E(N/mm2)"
        '
        'Xmat_EE
        '
        Me.Xmat_EE.EditValue = "206000"
        Me.Xmat_EE.EnterMoveNextControl = True
        Me.Xmat_EE.Location = New System.Drawing.Point(280, 122)
        Me.Xmat_EE.Name = "Xmat_EE"
        Me.Xmat_EE.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Xmat_EE.Properties.Appearance.Options.UseFont = True
        Me.Xmat_EE.Properties.Mask.EditMask = "d"
        Me.Xmat_EE.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Xmat_EE.Size = New System.Drawing.Size(56, 18)
        Me.Xmat_EE.TabIndex = 209
        '
        'Xmat_tt
        '
        Me.Xmat_tt.EditValue = My.Resources.Resource1.pkpmcn
        Me.Xmat_tt.EnterMoveNextControl = True
        Me.Xmat_tt.Location = New System.Drawing.Point(280, 102)
        Me.Xmat_tt.Name = "Xmat_tt"
        Me.Xmat_tt.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Xmat_tt.Properties.Appearance.Options.UseFont = True
        Me.Xmat_tt.Properties.Mask.EditMask = "f2"
        Me.Xmat_tt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Xmat_tt.Size = New System.Drawing.Size(56, 18)
        Me.Xmat_tt.TabIndex = 206
        '
        'LXmat_ff
        '
        Me.LXmat_ff.AutoSize = True
        Me.LXmat_ff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LXmat_ff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LXmat_ff.Location = New System.Drawing.Point(169, 85)
        Me.LXmat_ff.Name = "LXmat_ff"
        Me.LXmat_ff.Size = New System.Drawing.Size(101, 12)
        Me.LXmat_ff.TabIndex = 207
        Me.LXmat_ff.Text = "抗弯强度f(N/mm2)"
        '
        'LXmat_tt
        '
        Me.LXmat_tt.AutoSize = True
        Me.LXmat_tt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LXmat_tt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LXmat_tt.Location = New System.Drawing.Point(169, 105)
        Me.LXmat_tt.Name = "LXmat_tt"
        Me.LXmat_tt.Size = New System.Drawing.Size(107, 12)
        Me.LXmat_tt.TabIndex = 208
        Me.LXmat_tt.Text = "抗剪强度τ(N/mm2)"
        '
        'xTubeT
        '
        Me.xTubeT.EditValue = "3.0"
        Me.xTubeT.Location = New System.Drawing.Point(180, 26)
        Me.xTubeT.Name = "xTubeT"
        Me.xTubeT.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.xTubeT.Properties.Appearance.Options.UseFont = True
        Me.xTubeT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.xTubeT.Properties.DropDownRows = 5
        Me.xTubeT.Properties.Items.AddRange(New Object() {"2.5", "2.6", "2.7", "2.8", "2.9", "3.0", "3.1", "3.2", "3.3", "3.4", "3.5", "3.6"})
        Me.xTubeT.Size = New System.Drawing.Size(44, 18)
        Me.xTubeT.TabIndex = 192
        '
        'xTubeD
        '
        Me.xTubeD.EditValue = "48.3"
        Me.xTubeD.Location = New System.Drawing.Point(116, 26)
        Me.xTubeD.Name = "xTubeD"
        Me.xTubeD.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.xTubeD.Properties.Appearance.Options.UseFont = True
        Me.xTubeD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.xTubeD.Properties.DropDownRows = 5
        Me.xTubeD.Properties.Items.AddRange(New Object() {"42", "48", "48.3", "51"})
        Me.xTubeD.Size = New System.Drawing.Size(49, 18)
        Me.xTubeD.TabIndex = 191
        '
        'LxTubeD
        '
        Me.LxTubeD.AutoSize = True
        Me.LxTubeD.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LxTubeD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LxTubeD.Location = New System.Drawing.Point(4, 29)
        Me.LxTubeD.Name = "LxTubeD"
        Me.LxTubeD.Size = New System.Drawing.Size(89, 12)
        Me.LxTubeD.TabIndex = 181
        Me.LxTubeD.Text = "水平杆钢管类型"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(102, 29)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 12)
        Me.Label35.TabIndex = 189
        Me.Label35.Text = "Φ"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(165, 29)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(17, 12)
        Me.Label34.TabIndex = 190
        Me.Label34.Text = "×"
        '
        'xMat
        '
        Me.xMat.EditValue = "Q235"
        Me.xMat.Location = New System.Drawing.Point(108, 46)
        Me.xMat.Name = "xMat"
        Me.xMat.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.xMat.Properties.Appearance.Options.UseFont = True
        Me.xMat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.xMat.Properties.Items.AddRange(New Object() {"Q235", "Q355"})
        Me.xMat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.xMat.Size = New System.Drawing.Size(57, 18)
        Me.xMat.TabIndex = 176
        '
        'LxMat
        '
        Me.LxMat.AutoSize = True
        Me.LxMat.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LxMat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LxMat.Location = New System.Drawing.Point(5, 51)
        Me.LxMat.Name = "LxMat"
        Me.LxMat.Size = New System.Drawing.Size(89, 12)
        Me.LxMat.TabIndex = 175
        Me.LxMat.Text = "水平杆钢管材质"
        '
        'XtraTabPage_Pole
        '
        Me.XtraTabPage_Pole.Controls.Add(Me.GroupControl16)
        Me.XtraTabPage_Pole.Name = "XtraTabPage_Pole"
        Me.XtraTabPage_Pole.Size = New System.Drawing.Size(467, 197)
        Me.XtraTabPage_Pole.Text = "立杆"
        '
        'GroupControl16
        '
        Me.GroupControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupControl16.Controls.Add(Me.Ymat_i)
        Me.GroupControl16.Controls.Add(Me.LYmat_i)
        Me.GroupControl16.Controls.Add(Me.Ymat_II)
        Me.GroupControl16.Controls.Add(Me.LYmat_II)
        Me.GroupControl16.Controls.Add(Me.Ymat_GG)
        Me.GroupControl16.Controls.Add(Me.Ymat_WW)
        Me.GroupControl16.Controls.Add(Me.LYmat_GG)
        Me.GroupControl16.Controls.Add(Me.LYmat_WW)
        Me.GroupControl16.Controls.Add(Me.Ymat_AA)
        Me.GroupControl16.Controls.Add(Me.Ymat_ff)
        Me.GroupControl16.Controls.Add(Me.LYmat_AA)
        Me.GroupControl16.Controls.Add(Me.LYmat_EE)
        Me.GroupControl16.Controls.Add(Me.Ymat_EE)
        Me.GroupControl16.Controls.Add(Me.Ymat_tt)
        Me.GroupControl16.Controls.Add(Me.LYmat_ff)
        Me.GroupControl16.Controls.Add(Me.LYmat_tt)
        Me.GroupControl16.Controls.Add(Me.yTubeT)
        Me.GroupControl16.Controls.Add(Me.yTubeD)
        Me.GroupControl16.Controls.Add(Me.LyTubeD)
        Me.GroupControl16.Controls.Add(Me.Label38)
        Me.GroupControl16.Controls.Add(Me.Label40)
        Me.GroupControl16.Controls.Add(Me.yMat)
        Me.GroupControl16.Controls.Add(Me.LyMat)
        Me.GroupControl16.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(461, 195)
        Me.GroupControl16.TabIndex = 8
        Me.GroupControl16.Text = "立杆材料"
        '
        'Ymat_i
        '
        Me.Ymat_i.EditValue = "1.59"
        Me.Ymat_i.EnterMoveNextControl = True
        Me.Ymat_i.Location = New System.Drawing.Point(110, 142)
        Me.Ymat_i.Name = "Ymat_i"
        Me.Ymat_i.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Ymat_i.Properties.Appearance.Options.UseFont = True
        Me.Ymat_i.Properties.Mask.EditMask = "f2"
        Me.Ymat_i.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Ymat_i.Size = New System.Drawing.Size(56, 18)
        Me.Ymat_i.TabIndex = 236
        '
        'LYmat_i
        '
        Me.LYmat_i.AutoSize = True
        Me.LYmat_i.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LYmat_i.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LYmat_i.Location = New System.Drawing.Point(6, 145)
        Me.LYmat_i.Name = "LYmat_i"
        Me.LYmat_i.Size = New System.Drawing.Size(83, 12)
        Me.LYmat_i.TabIndex = 235
        Me.LYmat_i.Text = "回转半径i(cm)"
        '
        'Ymat_II
        '
        Me.Ymat_II.EditValue = "12.71"
        Me.Ymat_II.EnterMoveNextControl = True
        Me.Ymat_II.Location = New System.Drawing.Point(110, 81)
        Me.Ymat_II.Name = "Ymat_II"
        Me.Ymat_II.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Ymat_II.Properties.Appearance.Options.UseFont = True
        Me.Ymat_II.Properties.Mask.EditMask = "f3"
        Me.Ymat_II.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Ymat_II.Size = New System.Drawing.Size(56, 18)
        Me.Ymat_II.TabIndex = 221
        '
        'LYmat_II
        '
        Me.LYmat_II.AutoSize = True
        Me.LYmat_II.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LYmat_II.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LYmat_II.Location = New System.Drawing.Point(6, 84)
        Me.LYmat_II.Name = "LYmat_II"
        Me.LYmat_II.Size = New System.Drawing.Size(101, 12)
        Me.LYmat_II.TabIndex = 222
        Me.LYmat_II.Text = "截面惯性矩I(cm4)"
        '
        'Ymat_GG
        '
        Me.Ymat_GG.EditValue = "0.112"
        Me.Ymat_GG.EnterMoveNextControl = True
        Me.Ymat_GG.Location = New System.Drawing.Point(281, 142)
        Me.Ymat_GG.Name = "Ymat_GG"
        Me.Ymat_GG.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Ymat_GG.Properties.Appearance.Options.UseFont = True
        Me.Ymat_GG.Properties.Mask.EditMask = "f4"
        Me.Ymat_GG.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Ymat_GG.Size = New System.Drawing.Size(56, 18)
        Me.Ymat_GG.TabIndex = 234
        '
        'Ymat_WW
        '
        Me.Ymat_WW.EditValue = "5.26"
        Me.Ymat_WW.EnterMoveNextControl = True
        Me.Ymat_WW.Location = New System.Drawing.Point(110, 101)
        Me.Ymat_WW.Name = "Ymat_WW"
        Me.Ymat_WW.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Ymat_WW.Properties.Appearance.Options.UseFont = True
        Me.Ymat_WW.Properties.Mask.EditMask = "f3"
        Me.Ymat_WW.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Ymat_WW.Size = New System.Drawing.Size(56, 18)
        Me.Ymat_WW.TabIndex = 223
        '
        'LYmat_GG
        '
        Me.LYmat_GG.AutoSize = True
        Me.LYmat_GG.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LYmat_GG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LYmat_GG.Location = New System.Drawing.Point(170, 145)
        Me.LYmat_GG.Name = "LYmat_GG"
        Me.LYmat_GG.Size = New System.Drawing.Size(71, 12)
        Me.LYmat_GG.TabIndex = 233
        Me.LYmat_GG.Text = "自重G(kN/m)"
        '
        'LYmat_WW
        '
        Me.LYmat_WW.AutoSize = True
        Me.LYmat_WW.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LYmat_WW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LYmat_WW.Location = New System.Drawing.Point(6, 104)
        Me.LYmat_WW.Name = "LYmat_WW"
        Me.LYmat_WW.Size = New System.Drawing.Size(101, 12)
        Me.LYmat_WW.TabIndex = 224
        Me.LYmat_WW.Text = "截面抵抗矩W(cm3)"
        '
        'Ymat_AA
        '
        Me.Ymat_AA.EditValue = "5.06"
        Me.Ymat_AA.EnterMoveNextControl = True
        Me.Ymat_AA.Location = New System.Drawing.Point(110, 121)
        Me.Ymat_AA.Name = "Ymat_AA"
        Me.Ymat_AA.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Ymat_AA.Properties.Appearance.Options.UseFont = True
        Me.Ymat_AA.Properties.Mask.EditMask = "f2"
        Me.Ymat_AA.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Ymat_AA.Size = New System.Drawing.Size(56, 18)
        Me.Ymat_AA.TabIndex = 232
        '
        'Ymat_ff
        '
        Me.Ymat_ff.EditValue = "300"
        Me.Ymat_ff.EnterMoveNextControl = True
        Me.Ymat_ff.Location = New System.Drawing.Point(281, 81)
        Me.Ymat_ff.Name = "Ymat_ff"
        Me.Ymat_ff.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Ymat_ff.Properties.Appearance.Options.UseFont = True
        Me.Ymat_ff.Properties.Mask.EditMask = "f2"
        Me.Ymat_ff.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Ymat_ff.Size = New System.Drawing.Size(56, 18)
        Me.Ymat_ff.TabIndex = 225
        '
        'LYmat_AA
        '
        Me.LYmat_AA.AutoSize = True
        Me.LYmat_AA.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LYmat_AA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LYmat_AA.Location = New System.Drawing.Point(6, 124)
        Me.LYmat_AA.Name = "LYmat_AA"
        Me.LYmat_AA.Size = New System.Drawing.Size(89, 12)
        Me.LYmat_AA.TabIndex = 231
        Me.LYmat_AA.Text = "截面面积A(cm2)"
        '
        'LYmat_EE
        '
        Me.LYmat_EE.AutoSize = True
        Me.LYmat_EE.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LYmat_EE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LYmat_EE.Location = New System.Drawing.Point(170, 124)
        Me.LYmat_EE.Name = "LYmat_EE"
        Me.LYmat_EE.Size = New System.Drawing.Size(101, 12)
        Me.LYmat_EE.TabIndex = 226
        Me.LYmat_EE.Text = "弹性模量E(N/mm2)"
        '
        'Ymat_EE
        '
        Me.Ymat_EE.EditValue = "206000"
        Me.Ymat_EE.EnterMoveNextControl = True
        Me.Ymat_EE.Location = New System.Drawing.Point(281, 121)
        Me.Ymat_EE.Name = "Ymat_EE"
        Me.Ymat_EE.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Ymat_EE.Properties.Appearance.Options.UseFont = True
        Me.Ymat_EE.Properties.Mask.EditMask = "d"
        Me.Ymat_EE.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Ymat_EE.Size = New System.Drawing.Size(56, 18)
        Me.Ymat_EE.TabIndex = 230
        '
        'Ymat_tt
        '
        Me.Ymat_tt.EditValue = "125"
        Me.Ymat_tt.EnterMoveNextControl = True
        Me.Ymat_tt.Location = New System.Drawing.Point(281, 101)
        Me.Ymat_tt.Name = "Ymat_tt"
        Me.Ymat_tt.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Ymat_tt.Properties.Appearance.Options.UseFont = True
        Me.Ymat_tt.Properties.Mask.EditMask = "f2"
        Me.Ymat_tt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Ymat_tt.Size = New System.Drawing.Size(56, 18)
        Me.Ymat_tt.TabIndex = 227
        '
        'LYmat_ff
        '
        Me.LYmat_ff.AutoSize = True
        Me.LYmat_ff.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LYmat_ff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LYmat_ff.Location = New System.Drawing.Point(170, 84)
        Me.LYmat_ff.Name = "LYmat_ff"
        Me.LYmat_ff.Size = New System.Drawing.Size(101, 12)
        Me.LYmat_ff.TabIndex = 228
        Me.LYmat_ff.Text = "抗弯强度f(N/mm2)"
        '
        'LYmat_tt
        '
        Me.LYmat_tt.AutoSize = True
        Me.LYmat_tt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LYmat_tt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LYmat_tt.Location = New System.Drawing.Point(170, 104)
        Me.LYmat_tt.Name = "LYmat_tt"
        Me.LYmat_tt.Size = New System.Drawing.Size(107, 12)
        Me.LYmat_tt.TabIndex = 229
        Me.LYmat_tt.Text = "抗剪强度τ(N/mm2)"
        '
        'yTubeT
        '
        Me.yTubeT.EditValue = "3.6"
        Me.yTubeT.Location = New System.Drawing.Point(182, 25)
        Me.yTubeT.Name = "yTubeT"
        Me.yTubeT.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.yTubeT.Properties.Appearance.Options.UseFont = True
        Me.yTubeT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.yTubeT.Properties.DropDownRows = 5
        Me.yTubeT.Properties.Items.AddRange(New Object() {"2.5", "2.6", "2.7", "2.8", "2.9", "3.0", "3.1", "3.2", "3.3", "3.4", "3.5", "3.6"})
        Me.yTubeT.Size = New System.Drawing.Size(44, 18)
        Me.yTubeT.TabIndex = 220
        '
        'yTubeD
        '
        Me.yTubeD.EditValue = "48.3"
        Me.yTubeD.Location = New System.Drawing.Point(118, 25)
        Me.yTubeD.Name = "yTubeD"
        Me.yTubeD.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.yTubeD.Properties.Appearance.Options.UseFont = True
        Me.yTubeD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.yTubeD.Properties.DropDownRows = 5
        Me.yTubeD.Properties.Items.AddRange(New Object() {"42", "48", "48.3", "51"})
        Me.yTubeD.Size = New System.Drawing.Size(49, 18)
        Me.yTubeD.TabIndex = 219
        '
        'LyTubeD
        '
        Me.LyTubeD.AutoSize = True
        Me.LyTubeD.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LyTubeD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LyTubeD.Location = New System.Drawing.Point(5, 28)
        Me.LyTubeD.Name = "LyTubeD"
        Me.LyTubeD.Size = New System.Drawing.Size(77, 12)
        Me.LyTubeD.TabIndex = 216
        Me.LyTubeD.Text = "立杆钢管类型"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(104, 28)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(17, 12)
        Me.Label38.TabIndex = 217
        Me.Label38.Text = "Φ"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(167, 28)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(17, 12)
        Me.Label40.TabIndex = 218
        Me.Label40.Text = "×"
        '
        'yMat
        '
        Me.yMat.EditValue = "Q355"
        Me.yMat.Location = New System.Drawing.Point(109, 45)
        Me.yMat.Name = "yMat"
        Me.yMat.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.yMat.Properties.Appearance.Options.UseFont = True
        Me.yMat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.yMat.Properties.Items.AddRange(New Object() {"Q235", "Q355"})
        Me.yMat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.yMat.Size = New System.Drawing.Size(57, 18)
        Me.yMat.TabIndex = 215
        '
        'LyMat
        '
        Me.LyMat.AutoSize = True
        Me.LyMat.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LyMat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LyMat.Location = New System.Drawing.Point(6, 50)
        Me.LyMat.Name = "LyMat"
        Me.LyMat.Size = New System.Drawing.Size(77, 12)
        Me.LyMat.TabIndex = 214
        Me.LyMat.Text = "立杆钢管材质"
        '
        'XtraTabPage_Frame
        '
        Me.XtraTabPage_Frame.Controls.Add(Me.GroupControl17)
        Me.XtraTabPage_Frame.Name = "XtraTabPage_Frame"
        Me.XtraTabPage_Frame.Size = New System.Drawing.Size(467, 197)
        Me.XtraTabPage_Frame.Text = "架体构造"
        '
        'GroupControl17
        '
        Me.GroupControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupControl17.Controls.Add(Me.ComboBoxEdit10)
        Me.GroupControl17.Controls.Add(Me.Label13)
        Me.GroupControl17.Controls.Add(Me.NKuaHX)
        Me.GroupControl17.Controls.Add(Me.Label20)
        Me.GroupControl17.Controls.Add(Me.ComboBoxEdit11)
        Me.GroupControl17.Controls.Add(Me.NKuaZX)
        Me.GroupControl17.Controls.Add(Me.Label23)
        Me.GroupControl17.Controls.Add(Me.Label6)
        Me.GroupControl17.Controls.Add(Me.IfSheer)
        Me.GroupControl17.Controls.Add(Me.Label9)
        Me.GroupControl17.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(461, 195)
        Me.GroupControl17.TabIndex = 9
        Me.GroupControl17.Text = "架体构造"
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.EditValue = "标准型"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(221, 104)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit10.Properties.Appearance.Options.UseFont = True
    End Sub

End Class
