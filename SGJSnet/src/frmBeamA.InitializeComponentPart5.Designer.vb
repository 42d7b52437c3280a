Imports DevExpress.XtraEditors
Partial Class frmBeamA
    Inherits SGJSnet.BaseForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'GroupControl5
        '
        Me.GroupControl5.Text = "支撑楼板强度计算参数"
        '
        'CheckFloor
        '
        Me.CheckFloor.Location = New System.Drawing.Point(10, 29)
        Me.CheckFloor.Name = "CheckFloor"
        Me.CheckFloor.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckFloor.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.CheckFloor.Properties.Appearance.Options.UseFont = True
        Me.CheckFloor.Properties.Appearance.Options.UseForeColor = True
        Me.CheckFloor.Properties.Caption = "是否验算楼板强度"
        Me.CheckFloor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckFloor.Size = New System.Drawing.Size(134, 19)
        Me.CheckFloor.TabIndex = 109
        '
        'FLLength
        '
        Me.FLLength.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLLength.EnterMoveNextControl = True
        Me.FLLength.Location = New System.Drawing.Point(251, 197)
        Me.FLLength.Name = "FLLength"
        Me.FLLength.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLLength.Properties.Appearance.Options.UseFont = True
        Me.FLLength.Properties.Mask.EditMask = "f"
        Me.FLLength.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLLength.Size = New System.Drawing.Size(79, 18)
        Me.FLLength.TabIndex = 107
        '
        'FLThickness
        '
        Me.FLThickness.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLThickness.EnterMoveNextControl = True
        Me.FLThickness.Location = New System.Drawing.Point(251, 170)
        Me.FLThickness.Name = "FLThickness"
        Me.FLThickness.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLThickness.Properties.Appearance.Options.UseFont = True
        Me.FLThickness.Properties.Mask.EditMask = "f"
        Me.FLThickness.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLThickness.Size = New System.Drawing.Size(79, 18)
        Me.FLThickness.TabIndex = 106
        Me.FLThickness.ToolTip = "计算楼板的厚度"
        '
        'FLWidthRatio
        '
        Me.FLWidthRatio.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLWidthRatio.EnterMoveNextControl = True
        Me.FLWidthRatio.Location = New System.Drawing.Point(251, 221)
        Me.FLWidthRatio.Name = "FLWidthRatio"
        Me.FLWidthRatio.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLWidthRatio.Properties.Appearance.Options.UseFont = True
        Me.FLWidthRatio.Properties.Mask.EditMask = "f"
        Me.FLWidthRatio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLWidthRatio.Size = New System.Drawing.Size(79, 18)
        Me.FLWidthRatio.TabIndex = 105
        '
        'FLSteelRatio
        '
        Me.FLSteelRatio.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLSteelRatio.EnterMoveNextControl = True
        Me.FLSteelRatio.Location = New System.Drawing.Point(251, 146)
        Me.FLSteelRatio.Name = "FLSteelRatio"
        Me.FLSteelRatio.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLSteelRatio.Properties.Appearance.Options.UseFont = True
        Me.FLSteelRatio.Properties.Mask.EditMask = "f"
        Me.FLSteelRatio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLSteelRatio.Size = New System.Drawing.Size(79, 18)
        Me.FLSteelRatio.TabIndex = 104
        '
        'FLDays
        '
        Me.FLDays.EditValue = My.Resources.Resource1.pkpmcn
        Me.FLDays.EnterMoveNextControl = True
        Me.FLDays.Location = New System.Drawing.Point(251, 119)
        Me.FLDays.Name = "FLDays"
        Me.FLDays.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLDays.Properties.Appearance.Options.UseFont = True
        Me.FLDays.Properties.Mask.EditMask = "f"
        Me.FLDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FLDays.Size = New System.Drawing.Size(79, 18)
        Me.FLDays.TabIndex = 103
        Me.FLDays.ToolTip = "每标准层施工天数"
        '
        'FLConLevel
        '
        Me.FLConLevel.Location = New System.Drawing.Point(251, 92)
        Me.FLConLevel.Name = "FLConLevel"
        Me.FLConLevel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLConLevel.Properties.Appearance.Options.UseFont = True
        Me.FLConLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FLConLevel.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60"})
        Me.FLConLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.FLConLevel.Size = New System.Drawing.Size(79, 18)
        Me.FLConLevel.TabIndex = 78
        Me.FLConLevel.ToolTip = "楼板的混凝土强度等级"
        '
        'FLSteelLevel
        '
        Me.FLSteelLevel.Location = New System.Drawing.Point(251, 65)
        Me.FLSteelLevel.Name = "FLSteelLevel"
        Me.FLSteelLevel.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FLSteelLevel.Properties.Appearance.Options.UseFont = True
        Me.FLSteelLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FLSteelLevel.Properties.Items.AddRange(New Object() {"Ⅰ级钢筋", "Ⅱ级钢筋", "Ⅲ级钢筋"})
        Me.FLSteelLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.FLSteelLevel.Size = New System.Drawing.Size(79, 18)
        Me.FLSteelLevel.TabIndex = 77
        Me.FLSteelLevel.ToolTip = "钢筋级别"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(10, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 12)
        Me.Label15.TabIndex = 76
        Me.Label15.Text = "计算楼板的长边长度(m)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(10, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 12)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "计算楼板的厚度(m)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(10, 224)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(131, 12)
        Me.Label17.TabIndex = 74
        Me.Label17.Text = "计算楼板的短边长度(m)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(10, 149)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(107, 12)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "楼板截面配筋率(%)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(10, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 12)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "每标准层施工天数"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(10, 95)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(125, 12)
        Me.Label36.TabIndex = 71
        Me.Label36.Text = "楼板的混凝土强度等级"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(10, 68)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 12)
        Me.Label37.TabIndex = 70
        Me.Label37.Text = "钢筋级别"
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "碎石土，砂土，回填土"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(5, 6)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"碎石土，砂土，回填土", "粘土", "岩石，混凝土"})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(150, 20)
        Me.ComboBoxEdit5.TabIndex = 85
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.ForeColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.Appearance.Options.UseForeColor = True
        '
        'frmBeamA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1284, 783)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmBeamA"
        Me.Text = "梁模板支架计算"
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fProp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl3.ResumeLayout(False)
        Me.XtraTabPage_TuoZuo.ResumeLayout(False)
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        Me.GroupControl14.PerformLayout()
        CType(Me.Tuozuo_FF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tuozuo_JointStr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tuozuo_CaoGangDist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tuozuo_Gangdu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tuozuo_CaoGangType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_Mian.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.Mian_tt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mian_Type.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mian_Strength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mian_EE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mian_Stress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_SecondBeam.ResumeLayout(False)
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.XtraTabPage_MainBeam.ResumeLayout(False)
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        Me.XtraTabPage_MidBeam.ResumeLayout(False)
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        Me.XtraTabPage_HengPole.ResumeLayout(False)
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl15.ResumeLayout(False)
        Me.GroupControl15.PerformLayout()
        CType(Me.Xmat_II.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xmat_GG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xmat_WW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xmat_AA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xmat_ff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xmat_EE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xmat_tt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xTubeT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xTubeD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xMat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_Pole.ResumeLayout(False)
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.GroupControl16.PerformLayout()
        CType(Me.Ymat_i.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ymat_II.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ymat_GG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ymat_WW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ymat_AA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ymat_ff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ymat_EE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ymat_tt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.yTubeT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.yTubeD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.yMat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_Frame.ResumeLayout(False)
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.GroupControl17.PerformLayout()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NKuaHX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NKuaZX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IfSheer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl9.ResumeLayout(False)
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.AxImageShow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BeamKua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TextEdit35.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit33.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit34.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.GroupControl9.PerformLayout()
        CType(Me.Combo_Load.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDeadLoad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLiveLoad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tuozuo_conf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.ButtonEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.CheckFloor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLThickness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLWidthRatio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLSteelRatio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLConLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FLSteelLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
