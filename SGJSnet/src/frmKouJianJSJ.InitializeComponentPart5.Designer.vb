Partial Class frmKouJianJSJ
    Inherits SGJSnet.BaseForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.LLabel27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel27.Location = New System.Drawing.Point(5, 52)
        Me.LLabel27.Name = "LLabel27"
        Me.LLabel27.Size = New System.Drawing.Size(89, 12)
        Me.LLabel27.TabIndex = 193
        Me.LLabel27.Text = "连墙件钢管类型"
        '
        'LComboBoxEdit7
        '
        Me.LComboBoxEdit7.EditValue = "10号工字钢"
        Me.LComboBoxEdit7.Location = New System.Drawing.Point(201, 25)
        Me.LComboBoxEdit7.Name = "LComboBoxEdit7"
        Me.LComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit7.Size = New System.Drawing.Size(112, 18)
        Me.LComboBoxEdit7.TabIndex = 161
        '
        'LComboBoxEdit6
        '
        Me.LComboBoxEdit6.EditValue = "钢管"
        Me.LComboBoxEdit6.Location = New System.Drawing.Point(40, 25)
        Me.LComboBoxEdit6.Name = "LComboBoxEdit6"
        Me.LComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit6.Properties.Items.AddRange(New Object() {"钢管", "工字钢", "槽钢", "角钢", "工具式连墙件", "自定义"})
        Me.LComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LComboBoxEdit6.Size = New System.Drawing.Size(108, 18)
        Me.LComboBoxEdit6.TabIndex = 160
        '
        'LLabel19
        '
        Me.LLabel19.AutoSize = True
        Me.LLabel19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel19.Location = New System.Drawing.Point(5, 100)
        Me.LLabel19.Name = "LLabel19"
        Me.LLabel19.Size = New System.Drawing.Size(137, 12)
        Me.LLabel19.TabIndex = 148
        Me.LLabel19.Text = "抗压强度设计值f(N/mm2)"
        '
        'LLabel18
        '
        Me.LLabel18.AutoSize = True
        Me.LLabel18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel18.Location = New System.Drawing.Point(173, 76)
        Me.LLabel18.Name = "LLabel18"
        Me.LLabel18.Size = New System.Drawing.Size(83, 12)
        Me.LLabel18.TabIndex = 147
        Me.LLabel18.Text = "回转半径i(mm)"
        '
        'LLabel17
        '
        Me.LLabel17.AutoSize = True
        Me.LLabel17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel17.Location = New System.Drawing.Point(5, 76)
        Me.LLabel17.Name = "LLabel17"
        Me.LLabel17.Size = New System.Drawing.Size(71, 12)
        Me.LLabel17.TabIndex = 146
        Me.LLabel17.Text = "截面积(mm2)"
        '
        'LLabel16
        '
        Me.LLabel16.AutoSize = True
        Me.LLabel16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel16.Location = New System.Drawing.Point(166, 28)
        Me.LLabel16.Name = "LLabel16"
        Me.LLabel16.Size = New System.Drawing.Size(29, 12)
        Me.LLabel16.TabIndex = 145
        Me.LLabel16.Text = "型号"
        '
        'LLabel15
        '
        Me.LLabel15.AutoSize = True
        Me.LLabel15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel15.Location = New System.Drawing.Point(5, 28)
        Me.LLabel15.Name = "LLabel15"
        Me.LLabel15.Size = New System.Drawing.Size(29, 12)
        Me.LLabel15.TabIndex = 144
        Me.LLabel15.Text = "类型"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(329, 526)
        Me.XtraTabPage2.Text = "荷载参数"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(390, 530)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(99, 26)
        Me.SimpleButton2.TabIndex = 118
        Me.SimpleButton2.Text = "危大工程判定"
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.ForeColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseForeColor = True
        '
        'frmKouJianJSJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1270, 608)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmKouJianJSJ"
        Me.Text = "落地式钢管脚手架计算"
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
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.Txt_Coff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_WallDist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spin_Num.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_SetType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_JSJ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_La.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_TubeType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_High.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_h.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_Lb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_WithWall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Combo_WithWallType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.g_dynamicCoeff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g_dynamicLoad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl2.ResumeLayout(False)
        Me.PopupContainerControl2.PerformLayout()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl4.ResumeLayout(False)
        Me.PopupContainerControl4.PerformLayout()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl3.ResumeLayout(False)
        Me.PopupContainerControl3.PerformLayout()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl5.ResumeLayout(False)
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage7.ResumeLayout(False)
        CType(Me.LPictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupBox1.ResumeLayout(False)
        Me.LGroupBox1.PerformLayout()
        CType(Me.LComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.LGroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl1.ResumeLayout(False)
        Me.LGroupControl1.PerformLayout()
        CType(Me.LComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl8.ResumeLayout(False)
        Me.LGroupControl8.PerformLayout()
        CType(Me.LTextEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl7.ResumeLayout(False)
        Me.LGroupControl7.PerformLayout()
        CType(Me.LTextEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl4.ResumeLayout(False)
        Me.LGroupControl4.PerformLayout()
        CType(Me.LComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl3.ResumeLayout(False)
        Me.LGroupControl3.PerformLayout()
        CType(Me.LComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl6.ResumeLayout(False)
        Me.LGroupControl6.PerformLayout()
        CType(Me.LTextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LGroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LGroupControl5.ResumeLayout(False)
        Me.LGroupControl5.PerformLayout()
        CType(Me.LTextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LTextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
