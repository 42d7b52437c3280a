Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        '_LabValue1_172
        '
        Me._LabValue1_172.Tag = "1"
        Me._LabValue1_172.Text = "515.46"
        '
        '_LabValue1_171
        '
        Me._LabValue1_171.AutoSize = True
        Me._LabValue1_171.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_171.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_171.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_171.Location = New System.Drawing.Point(227, 576)
        Me._LabValue1_171.Name = "_LabValue1_171"
        Me._LabValue1_171.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_171.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_171.TabIndex = 226
        Me._LabValue1_171.Tag = "1"
        Me._LabValue1_171.Text = "487.1"
        '
        '_LabValue1_170
        '
        Me._LabValue1_170.AutoSize = True
        Me._LabValue1_170.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_170.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_170.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_170.Location = New System.Drawing.Point(309, 576)
        Me._LabValue1_170.Name = "_LabValue1_170"
        Me._LabValue1_170.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_170.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_170.TabIndex = 225
        Me._LabValue1_170.Tag = "1"
        Me._LabValue1_170.Text = "721.5"
        '
        '_LabValue1_169
        '
        Me._LabValue1_169.AutoSize = True
        Me._LabValue1_169.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_169.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_169.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_169.Location = New System.Drawing.Point(388, 551)
        Me._LabValue1_169.Name = "_LabValue1_169"
        Me._LabValue1_169.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_169.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_169.TabIndex = 224
        Me._LabValue1_169.Tag = "1"
        Me._LabValue1_169.Text = "515.1"
        '
        '_LabValue1_168
        '
        Me._LabValue1_168.AutoSize = True
        Me._LabValue1_168.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_168.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_168.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_168.Location = New System.Drawing.Point(463, 551)
        Me._LabValue1_168.Name = "_LabValue1_168"
        Me._LabValue1_168.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_168.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_168.TabIndex = 223
        Me._LabValue1_168.Tag = "1"
        Me._LabValue1_168.Text = "147.2"
        '
        '_LabValue1_167
        '
        Me._LabValue1_167.AutoSize = True
        Me._LabValue1_167.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_167.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_167.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_167.Location = New System.Drawing.Point(537, 551)
        Me._LabValue1_167.Name = "_LabValue1_167"
        Me._LabValue1_167.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_167.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_167.TabIndex = 222
        Me._LabValue1_167.Tag = "1"
        Me._LabValue1_167.Text = "103.0"
        '
        '_LabValue1_166
        '
        Me._LabValue1_166.AutoSize = True
        Me._LabValue1_166.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_166.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_166.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_166.Location = New System.Drawing.Point(611, 551)
        Me._LabValue1_166.Name = "_LabValue1_166"
        Me._LabValue1_166.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_166.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_166.TabIndex = 221
        Me._LabValue1_166.Tag = "1"
        Me._LabValue1_166.Text = "64.4"
        '
        '_LabValue1_165
        '
        Me._LabValue1_165.AutoSize = True
        Me._LabValue1_165.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_165.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_165.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_165.Location = New System.Drawing.Point(687, 551)
        Me._LabValue1_165.Name = "_LabValue1_165"
        Me._LabValue1_165.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_165.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_165.TabIndex = 220
        Me._LabValue1_165.Tag = "1"
        Me._LabValue1_165.Text = "51.5"
        '
        '_LabValue1_164
        '
        Me._LabValue1_164.AutoSize = True
        Me._LabValue1_164.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_164.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_164.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_164.Location = New System.Drawing.Point(26, 551)
        Me._LabValue1_164.Name = "_LabValue1_164"
        Me._LabValue1_164.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_164.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_164.TabIndex = 219
        Me._LabValue1_164.Tag = "1"
        Me._LabValue1_164.Text = "34.0"
        '
        '_LabValue1_163
        '
        Me._LabValue1_163.AutoSize = True
        Me._LabValue1_163.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_163.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_163.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_163.Location = New System.Drawing.Point(94, 551)
        Me._LabValue1_163.Name = "_LabValue1_163"
        Me._LabValue1_163.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_163.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_163.TabIndex = 218
        Me._LabValue1_163.Tag = "1"
        Me._LabValue1_163.Text = "2.2"
        '
        '_LabValue1_162
        '
        Me._LabValue1_162.AutoSize = True
        Me._LabValue1_162.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_162.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_162.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_162.Location = New System.Drawing.Point(159, 551)
        Me._LabValue1_162.Name = "_LabValue1_162"
        Me._LabValue1_162.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_162.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_162.TabIndex = 217
        Me._LabValue1_162.Tag = "1"
        Me._LabValue1_162.Text = "433.13"
        '
        '_LabValue1_161
        '
        Me._LabValue1_161.AutoSize = True
        Me._LabValue1_161.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_161.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_161.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_161.Location = New System.Drawing.Point(227, 551)
        Me._LabValue1_161.Name = "_LabValue1_161"
        Me._LabValue1_161.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_161.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_161.TabIndex = 216
        Me._LabValue1_161.Tag = "1"
        Me._LabValue1_161.Text = "409.3"
        '
        '_LabValue1_160
        '
        Me._LabValue1_160.AutoSize = True
        Me._LabValue1_160.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_160.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_160.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_160.Location = New System.Drawing.Point(309, 551)
        Me._LabValue1_160.Name = "_LabValue1_160"
        Me._LabValue1_160.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_160.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_160.TabIndex = 215
        Me._LabValue1_160.Tag = "1"
        Me._LabValue1_160.Text = "606.0"
        '
        '_LabValue1_159
        '
        Me._LabValue1_159.AutoSize = True
        Me._LabValue1_159.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_159.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_159.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_159.Location = New System.Drawing.Point(390, 527)
        Me._LabValue1_159.Name = "_LabValue1_159"
        Me._LabValue1_159.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_159.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_159.TabIndex = 214
        Me._LabValue1_159.Tag = "1"
        Me._LabValue1_159.Text = "425.9"
        '
        '_LabValue1_158
        '
        Me._LabValue1_158.AutoSize = True
        Me._LabValue1_158.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_158.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_158.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_158.Location = New System.Drawing.Point(463, 528)
        Me._LabValue1_158.Name = "_LabValue1_158"
        Me._LabValue1_158.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_158.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_158.TabIndex = 213
        Me._LabValue1_158.Tag = "1"
        Me._LabValue1_158.Text = "121.7"
        '
        '_LabValue1_157
        '
        Me._LabValue1_157.AutoSize = True
        Me._LabValue1_157.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_157.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_157.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_157.Location = New System.Drawing.Point(538, 527)
        Me._LabValue1_157.Name = "_LabValue1_157"
        Me._LabValue1_157.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_157.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_157.TabIndex = 212
        Me._LabValue1_157.Tag = "1"
        Me._LabValue1_157.Text = "85.2"
        '
        '_LabValue1_156
        '
        Me._LabValue1_156.AutoSize = True
        Me._LabValue1_156.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_156.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_156.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_156.Location = New System.Drawing.Point(612, 527)
        Me._LabValue1_156.Name = "_LabValue1_156"
        Me._LabValue1_156.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_156.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_156.TabIndex = 211
        Me._LabValue1_156.Tag = "1"
        Me._LabValue1_156.Text = "53.2"
        '
        '_LabValue1_155
        '
        Me._LabValue1_155.AutoSize = True
        Me._LabValue1_155.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_155.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_155.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_155.Location = New System.Drawing.Point(687, 527)
        Me._LabValue1_155.Name = "_LabValue1_155"
        Me._LabValue1_155.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_155.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_155.TabIndex = 210
        Me._LabValue1_155.Tag = "1"
        Me._LabValue1_155.Text = "42.6"
        '
        '_LabValue1_154
        '
        Me._LabValue1_154.AutoSize = True
        Me._LabValue1_154.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_154.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_154.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_154.Location = New System.Drawing.Point(27, 527)
        Me._LabValue1_154.Name = "_LabValue1_154"
        Me._LabValue1_154.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_154.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_154.TabIndex = 209
        Me._LabValue1_154.Tag = "1"
        Me._LabValue1_154.Text = "31.0"
        '
        '_LabValue1_153
        '
        Me._LabValue1_153.AutoSize = True
        Me._LabValue1_153.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_153.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_153.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_153.Location = New System.Drawing.Point(96, 527)
        Me._LabValue1_153.Name = "_LabValue1_153"
        Me._LabValue1_153.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_153.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_153.TabIndex = 208
        Me._LabValue1_153.Tag = "1"
        Me._LabValue1_153.Text = "2.0"
        '
        '_LabValue1_152
        '
        Me._LabValue1_152.AutoSize = True
        Me._LabValue1_152.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_152.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_152.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_152.Location = New System.Drawing.Point(160, 527)
        Me._LabValue1_152.Name = "_LabValue1_152"
        Me._LabValue1_152.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_152.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_152.TabIndex = 207
        Me._LabValue1_152.Tag = "1"
        Me._LabValue1_152.Text = "357.96"
        '
        '_LabValue1_151
        '
        Me._LabValue1_151.AutoSize = True
        Me._LabValue1_151.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_151.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_151.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_151.Location = New System.Drawing.Point(229, 527)
        Me._LabValue1_151.Name = "_LabValue1_151"
        Me._LabValue1_151.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_151.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_151.TabIndex = 206
        Me._LabValue1_151.Tag = "1"
        Me._LabValue1_151.Text = "338.3"
        '
        '_LabValue1_150
        '
        Me._LabValue1_150.AutoSize = True
        Me._LabValue1_150.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_150.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_150.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_150.Location = New System.Drawing.Point(310, 527)
        Me._LabValue1_150.Name = "_LabValue1_150"
        Me._LabValue1_150.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_150.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_150.TabIndex = 205
        Me._LabValue1_150.Tag = "1"
        Me._LabValue1_150.Text = "501.0"
        '
        '_LabValue1_149
        '
        Me._LabValue1_149.AutoSize = True
        Me._LabValue1_149.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_149.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_149.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_149.Location = New System.Drawing.Point(388, 502)
        Me._LabValue1_149.Name = "_LabValue1_149"
        Me._LabValue1_149.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_149.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_149.TabIndex = 204
        Me._LabValue1_149.Tag = "1"
        Me._LabValue1_149.Text = "344.7"
        '
        '_LabValue1_148
        '
        Me._LabValue1_148.AutoSize = True
        Me._LabValue1_148.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_148.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_148.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_148.Location = New System.Drawing.Point(463, 502)
        Me._LabValue1_148.Name = "_LabValue1_148"
        Me._LabValue1_148.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_148.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_148.TabIndex = 203
        Me._LabValue1_148.Tag = "1"
        Me._LabValue1_148.Text = "98.5"
        '
        '_LabValue1_147
        '
        Me._LabValue1_147.AutoSize = True
        Me._LabValue1_147.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_147.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_147.Location = New System.Drawing.Point(537, 502)
        Me._LabValue1_147.Name = "_LabValue1_147"
        Me._LabValue1_147.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_147.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_147.TabIndex = 202
        Me._LabValue1_147.Tag = "1"
        Me._LabValue1_147.Text = "68.9"
        '
        '_LabValue1_146
        '
        Me._LabValue1_146.AutoSize = True
        Me._LabValue1_146.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_146.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_146.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_146.Location = New System.Drawing.Point(611, 502)
        Me._LabValue1_146.Name = "_LabValue1_146"
        Me._LabValue1_146.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_146.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_146.TabIndex = 201
        Me._LabValue1_146.Tag = "1"
        Me._LabValue1_146.Text = "43.1"
        '
        '_LabValue1_145
        '
        Me._LabValue1_145.AutoSize = True
        Me._LabValue1_145.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_145.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_145.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_145.Location = New System.Drawing.Point(687, 502)
        Me._LabValue1_145.Name = "_LabValue1_145"
        Me._LabValue1_145.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_145.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_145.TabIndex = 200
        Me._LabValue1_145.Tag = "1"
        Me._LabValue1_145.Text = "34.5"
        '
        '_LabValue1_144
        '
        Me._LabValue1_144.AutoSize = True
        Me._LabValue1_144.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_144.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_144.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_144.Location = New System.Drawing.Point(26, 502)
        Me._LabValue1_144.Name = "_LabValue1_144"
        Me._LabValue1_144.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_144.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_144.TabIndex = 199
        Me._LabValue1_144.Tag = "1"
        Me._LabValue1_144.Text = "28.0"
        '
        '_LabValue1_143
        '
        Me._LabValue1_143.AutoSize = True
        Me._LabValue1_143.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_143.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_143.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_143.Location = New System.Drawing.Point(94, 502)
        Me._LabValue1_143.Name = "_LabValue1_143"
        Me._LabValue1_143.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_143.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_143.TabIndex = 198
        Me._LabValue1_143.Tag = "1"
        Me._LabValue1_143.Text = "1.8"
        '
        '_LabValue1_142
        '
        Me._LabValue1_142.AutoSize = True
        Me._LabValue1_142.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_142.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_142.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_142.Location = New System.Drawing.Point(159, 502)
        Me._LabValue1_142.Name = "_LabValue1_142"
        Me._LabValue1_142.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_142.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_142.TabIndex = 197
        Me._LabValue1_142.Tag = "1"
        Me._LabValue1_142.Text = "289.95"
        '
        '_LabValue1_141
        '
        Me._LabValue1_141.AutoSize = True
        Me._LabValue1_141.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_141.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_141.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_141.Location = New System.Drawing.Point(227, 502)
        Me._LabValue1_141.Name = "_LabValue1_141"
        Me._LabValue1_141.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_141.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_141.TabIndex = 196
        Me._LabValue1_141.Tag = "1"
        Me._LabValue1_141.Text = "274.0"
        '
        '_LabValue1_140
        '
        Me._LabValue1_140.AutoSize = True
        Me._LabValue1_140.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_140.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_140.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_140.Location = New System.Drawing.Point(309, 502)
        Me._LabValue1_140.Name = "_LabValue1_140"
        Me._LabValue1_140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_140.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_140.TabIndex = 195
        Me._LabValue1_140.Tag = "1"
        Me._LabValue1_140.Text = "405.5"
        '
        '_LabValue1_139
        '
        Me._LabValue1_139.AutoSize = True
        Me._LabValue1_139.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_139.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_139.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_139.Location = New System.Drawing.Point(390, 474)
        Me._LabValue1_139.Name = "_LabValue1_139"
        Me._LabValue1_139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_139.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_139.TabIndex = 194
        Me._LabValue1_139.Tag = "1"
        Me._LabValue1_139.Text = "307.7"
        '
        '_LabValue1_138
        '
        Me._LabValue1_138.AutoSize = True
        Me._LabValue1_138.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_138.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_138.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_138.Location = New System.Drawing.Point(463, 474)
        Me._LabValue1_138.Name = "_LabValue1_138"
        Me._LabValue1_138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_138.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_138.TabIndex = 193
        Me._LabValue1_138.Tag = "1"
        Me._LabValue1_138.Text = "87.8"
        '
        '_LabValue1_137
        '
        Me._LabValue1_137.AutoSize = True
        Me._LabValue1_137.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_137.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_137.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_137.Location = New System.Drawing.Point(537, 474)
        Me._LabValue1_137.Name = "_LabValue1_137"
        Me._LabValue1_137.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_137.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_137.TabIndex = 192
        Me._LabValue1_137.Tag = "1"
        Me._LabValue1_137.Text = "61.5"
        '
        '_LabValue1_136
        '
        Me._LabValue1_136.AutoSize = True
        Me._LabValue1_136.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_136.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_136.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_136.Location = New System.Drawing.Point(612, 474)
        Me._LabValue1_136.Name = "_LabValue1_136"
        Me._LabValue1_136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_136.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_136.TabIndex = 191
        Me._LabValue1_136.Tag = "1"
        Me._LabValue1_136.Text = "38.5"
        '
        '_LabValue1_135
        '
        Me._LabValue1_135.AutoSize = True
        Me._LabValue1_135.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_135.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_135.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_135.Location = New System.Drawing.Point(687, 474)
        Me._LabValue1_135.Name = "_LabValue1_135"
        Me._LabValue1_135.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_135.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_135.TabIndex = 190
        Me._LabValue1_135.Tag = "1"
        Me._LabValue1_135.Text = "30.8"
        '
        '_LabValue1_134
        '
        Me._LabValue1_134.AutoSize = True
        Me._LabValue1_134.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_134.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_134.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_134.Location = New System.Drawing.Point(26, 474)
        Me._LabValue1_134.Name = "_LabValue1_134"
        Me._LabValue1_134.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_134.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_134.TabIndex = 189
        Me._LabValue1_134.Tag = "1"
        Me._LabValue1_134.Text = "26.0"
        '
        '_LabValue1_133
        '
        Me._LabValue1_133.AutoSize = True
        Me._LabValue1_133.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_133.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_133.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_133.Location = New System.Drawing.Point(94, 474)
        Me._LabValue1_133.Name = "_LabValue1_133"
        Me._LabValue1_133.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_133.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_133.TabIndex = 188
        Me._LabValue1_133.Tag = "1"
        Me._LabValue1_133.Text = "1.7"
        '
        '_LabValue1_132
        '
        Me._LabValue1_132.AutoSize = True
        Me._LabValue1_132.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_132.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_132.Location = New System.Drawing.Point(159, 474)
        Me._LabValue1_132.Name = "_LabValue1_132"
        Me._LabValue1_132.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_132.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_132.TabIndex = 187
        Me._LabValue1_132.Tag = "1"
        Me._LabValue1_132.Text = "258.63"
        '
        '_LabValue1_131
        '
        Me._LabValue1_131.AutoSize = True
        Me._LabValue1_131.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_131.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_131.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_131.Location = New System.Drawing.Point(227, 474)
        Me._LabValue1_131.Name = "_LabValue1_131"
        Me._LabValue1_131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_131.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_131.TabIndex = 186
        Me._LabValue1_131.Tag = "1"
        Me._LabValue1_131.Text = "244.4"
        '
        '_LabValue1_130
        '
        Me._LabValue1_130.AutoSize = True
        Me._LabValue1_130.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_130.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_130.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_130.Location = New System.Drawing.Point(309, 474)
        Me._LabValue1_130.Name = "_LabValue1_130"
        Me._LabValue1_130.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_130.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_130.TabIndex = 185
        Me._LabValue1_130.Tag = "1"
        Me._LabValue1_130.Text = "362.0"
        '
        '_LabValue1_129
        '
        Me._LabValue1_129.AutoSize = True
        Me._LabValue1_129.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_129.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_129.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_129.Location = New System.Drawing.Point(390, 450)
        Me._LabValue1_129.Name = "_LabValue1_129"
        Me._LabValue1_129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_129.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_129.TabIndex = 184
        Me._LabValue1_129.Tag = "1"
        Me._LabValue1_129.Text = "272.4"
        '
        '_LabValue1_128
        '
        Me._LabValue1_128.AutoSize = True
        Me._LabValue1_128.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_128.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_128.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_128.Location = New System.Drawing.Point(463, 450)
        Me._LabValue1_128.Name = "_LabValue1_128"
        Me._LabValue1_128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_128.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_128.TabIndex = 183
        Me._LabValue1_128.Tag = "1"
        Me._LabValue1_128.Text = "77.8"
        '
        '_LabValue1_127
        '
        Me._LabValue1_127.AutoSize = True
        Me._LabValue1_127.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_127.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_127.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_127.Location = New System.Drawing.Point(538, 450)
        Me._LabValue1_127.Name = "_LabValue1_127"
        Me._LabValue1_127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_127.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_127.TabIndex = 182
        Me._LabValue1_127.Tag = "1"
        Me._LabValue1_127.Text = "54.5"
        '
        '_LabValue1_126
        '
        Me._LabValue1_126.AutoSize = True
        Me._LabValue1_126.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_126.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_126.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_126.Location = New System.Drawing.Point(612, 450)
        Me._LabValue1_126.Name = "_LabValue1_126"
        Me._LabValue1_126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_126.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_126.TabIndex = 181
        Me._LabValue1_126.Tag = "1"
        Me._LabValue1_126.Text = "34.1"
        '
        '_LabValue1_125
        '
        Me._LabValue1_125.AutoSize = True
        Me._LabValue1_125.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_125.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_125.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_125.Location = New System.Drawing.Point(687, 450)
        Me._LabValue1_125.Name = "_LabValue1_125"
        Me._LabValue1_125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_125.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_125.TabIndex = 180
        Me._LabValue1_125.Tag = "1"
        Me._LabValue1_125.Text = "27.2"
        '
        '_LabValue1_124
        '
        Me._LabValue1_124.AutoSize = True
        Me._LabValue1_124.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_124.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_124.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_124.Location = New System.Drawing.Point(27, 450)
        Me._LabValue1_124.Name = "_LabValue1_124"
        Me._LabValue1_124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_124.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_124.TabIndex = 179
        Me._LabValue1_124.Tag = "1"
        Me._LabValue1_124.Text = "24.5"
        '
        '_LabValue1_123
        '
        Me._LabValue1_123.AutoSize = True
        Me._LabValue1_123.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_123.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_123.Location = New System.Drawing.Point(96, 450)
        Me._LabValue1_123.Name = "_LabValue1_123"
        Me._LabValue1_123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_123.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_123.TabIndex = 178
        Me._LabValue1_123.Tag = "1"
        Me._LabValue1_123.Text = "1.6"
        '
        '_LabValue1_122
        '
        Me._LabValue1_122.AutoSize = True
        Me._LabValue1_122.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_122.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_122.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_122.Location = New System.Drawing.Point(160, 450)
        Me._LabValue1_122.Name = "_LabValue1_122"
        Me._LabValue1_122.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_122.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_122.TabIndex = 177
        Me._LabValue1_122.Tag = "1"
        Me._LabValue1_122.Text = "229.09"
        '
        '_LabValue1_121
        '
        Me._LabValue1_121.AutoSize = True
        Me._LabValue1_121.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_121.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_121.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_121.Location = New System.Drawing.Point(229, 450)
        Me._LabValue1_121.Name = "_LabValue1_121"
        Me._LabValue1_121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_121.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_121.TabIndex = 176
        Me._LabValue1_121.Tag = "1"
        Me._LabValue1_121.Text = "216.5"
        '
        '_LabValue1_120
        '
        Me._LabValue1_120.AutoSize = True
        Me._LabValue1_120.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_120.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_120.Location = New System.Drawing.Point(310, 450)
        Me._LabValue1_120.Name = "_LabValue1_120"
        Me._LabValue1_120.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_120.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_120.TabIndex = 175
        Me._LabValue1_120.Tag = "1"
        Me._LabValue1_120.Text = "320.5"
        '
        '_LabValue1_119
        '
        Me._LabValue1_119.AutoSize = True
        Me._LabValue1_119.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_119.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_119.Location = New System.Drawing.Point(390, 425)
        Me._LabValue1_119.Name = "_LabValue1_119"
        Me._LabValue1_119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_119.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_119.TabIndex = 174
        Me._LabValue1_119.Tag = "1"
        Me._LabValue1_119.Text = "239.3"
        '
        '_LabValue1_118
        '
        Me._LabValue1_118.AutoSize = True
        Me._LabValue1_118.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_118.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_118.Location = New System.Drawing.Point(464, 425)
        Me._LabValue1_118.Name = "_LabValue1_118"
        Me._LabValue1_118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_118.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_118.TabIndex = 173
        Me._LabValue1_118.Tag = "1"
        Me._LabValue1_118.Text = "68.4"
        '
        '_LabValue1_117
        '
        Me._LabValue1_117.AutoSize = True
        Me._LabValue1_117.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_117.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_117.Location = New System.Drawing.Point(538, 425)
        Me._LabValue1_117.Name = "_LabValue1_117"
        Me._LabValue1_117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_117.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_117.TabIndex = 172
        Me._LabValue1_117.Tag = "1"
        Me._LabValue1_117.Text = "47.9"
        '
        '_LabValue1_116
        '
        Me._LabValue1_116.AutoSize = True
        Me._LabValue1_116.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_116.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_116.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_116.Location = New System.Drawing.Point(612, 425)
        Me._LabValue1_116.Name = "_LabValue1_116"
        Me._LabValue1_116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_116.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_116.TabIndex = 171
        Me._LabValue1_116.Tag = "1"
        Me._LabValue1_116.Text = "29.9"
        '
        '_LabValue1_115
        '
        Me._LabValue1_115.AutoSize = True
        Me._LabValue1_115.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_115.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_115.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_115.Location = New System.Drawing.Point(688, 425)
        Me._LabValue1_115.Name = "_LabValue1_115"
        Me._LabValue1_115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_115.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_115.TabIndex = 170
        Me._LabValue1_115.Tag = "1"
        Me._LabValue1_115.Text = "23.9"
        '
        '_LabValue1_114
        '
        Me._LabValue1_114.AutoSize = True
        Me._LabValue1_114.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_114.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_114.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_114.Location = New System.Drawing.Point(27, 425)
        Me._LabValue1_114.Name = "_LabValue1_114"
        Me._LabValue1_114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_114.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_114.TabIndex = 169
        Me._LabValue1_114.Tag = "1"
        Me._LabValue1_114.Text = "23.0"
        '
        '_LabValue1_113
        '
        Me._LabValue1_113.AutoSize = True
        Me._LabValue1_113.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_113.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_113.Location = New System.Drawing.Point(96, 425)
        Me._LabValue1_113.Name = "_LabValue1_113"
        Me._LabValue1_113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_113.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_113.TabIndex = 168
        Me._LabValue1_113.Tag = "1"
        Me._LabValue1_113.Text = "1.5"
        '
        '_LabValue1_112
        '
        Me._LabValue1_112.AutoSize = True
        Me._LabValue1_112.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_112.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_112.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_112.Location = New System.Drawing.Point(160, 425)
        Me._LabValue1_112.Name = "_LabValue1_112"
        Me._LabValue1_112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_112.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_112.TabIndex = 167
        Me._LabValue1_112.Tag = "1"
        Me._LabValue1_112.Text = "201.35"
        '
        '_LabValue1_111
        '
        Me._LabValue1_111.AutoSize = True
        Me._LabValue1_111.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_111.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_111.Location = New System.Drawing.Point(229, 425)
        Me._LabValue1_111.Name = "_LabValue1_111"
        Me._LabValue1_111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_111.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_111.TabIndex = 166
        Me._LabValue1_111.Tag = "1"
        Me._LabValue1_111.Text = "190.3"
        '
        '_LabValue1_110
        '
        Me._LabValue1_110.AutoSize = True
        Me._LabValue1_110.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_110.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_110.Location = New System.Drawing.Point(310, 425)
        Me._LabValue1_110.Name = "_LabValue1_110"
        Me._LabValue1_110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_110.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_110.TabIndex = 165
        Me._LabValue1_110.Tag = "1"
        Me._LabValue1_110.Text = "281.5"
        '
        '_LabValue1_109
        '
        Me._LabValue1_109.AutoSize = True
        Me._LabValue1_109.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_109.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_109.Location = New System.Drawing.Point(391, 401)
        Me._LabValue1_109.Name = "_LabValue1_109"
        Me._LabValue1_109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_109.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_109.TabIndex = 164
        Me._LabValue1_109.Tag = "1"
        Me._LabValue1_109.Text = "208.6"
        '
        '_LabValue1_108
        '
        Me._LabValue1_108.AutoSize = True
        Me._LabValue1_108.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_108.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_108.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_108.Location = New System.Drawing.Point(464, 402)
        Me._LabValue1_108.Name = "_LabValue1_108"
        Me._LabValue1_108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_108.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_108.TabIndex = 163
        Me._LabValue1_108.Tag = "1"
        Me._LabValue1_108.Text = "59.6"
        '
        '_LabValue1_107
        '
        Me._LabValue1_107.AutoSize = True
        Me._LabValue1_107.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_107.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_107.Location = New System.Drawing.Point(539, 401)
        Me._LabValue1_107.Name = "_LabValue1_107"
        Me._LabValue1_107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_107.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_107.TabIndex = 162
        Me._LabValue1_107.Tag = "1"
        Me._LabValue1_107.Text = "41.7"
        '
        '_LabValue1_106
        '
        Me._LabValue1_106.AutoSize = True
        Me._LabValue1_106.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_106.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_106.Location = New System.Drawing.Point(614, 401)
        Me._LabValue1_106.Name = "_LabValue1_106"
        Me._LabValue1_106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_106.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_106.TabIndex = 161
        Me._LabValue1_106.Tag = "1"
        Me._LabValue1_106.Text = "26.1"
        '
        '_LabValue1_105
        '
        Me._LabValue1_105.AutoSize = True
        Me._LabValue1_105.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_105.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_105.Location = New System.Drawing.Point(688, 401)
        Me._LabValue1_105.Name = "_LabValue1_105"
        Me._LabValue1_105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_105.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_105.TabIndex = 160
        Me._LabValue1_105.Tag = "1"
        Me._LabValue1_105.Text = "20.9"
        '
        '_LabValue1_104
        '
        Me._LabValue1_104.AutoSize = True
        Me._LabValue1_104.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_104.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_104.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_104.Location = New System.Drawing.Point(28, 401)
        Me._LabValue1_104.Name = "_LabValue1_104"
        Me._LabValue1_104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_104.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_104.TabIndex = 159
        Me._LabValue1_104.Tag = "1"
        Me._LabValue1_104.Text = "21.5"
        '
        '_LabValue1_103
        '
        Me._LabValue1_103.AutoSize = True
        Me._LabValue1_103.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_103.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_103.Location = New System.Drawing.Point(97, 401)
        Me._LabValue1_103.Name = "_LabValue1_103"
        Me._LabValue1_103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_103.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_103.TabIndex = 158
        Me._LabValue1_103.Tag = "1"
        Me._LabValue1_103.Text = "1.4"
        '
        '_LabValue1_102
        '
        Me._LabValue1_102.AutoSize = True
        Me._LabValue1_102.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_102.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_102.Location = New System.Drawing.Point(161, 401)
        Me._LabValue1_102.Name = "_LabValue1_102"
        Me._LabValue1_102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_102.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_102.TabIndex = 157
        Me._LabValue1_102.Tag = "1"
        Me._LabValue1_102.Text = "175.40"
        '
        '_LabValue1_101
        '
        Me._LabValue1_101.AutoSize = True
        Me._LabValue1_101.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_101.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_101.Location = New System.Drawing.Point(230, 401)
        Me._LabValue1_101.Name = "_LabValue1_101"
        Me._LabValue1_101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_101.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_101.TabIndex = 156
        Me._LabValue1_101.Tag = "1"
        Me._LabValue1_101.Text = "165.8"
        '
        '_LabValue1_100
        '
        Me._LabValue1_100.AutoSize = True
        Me._LabValue1_100.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_100.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_100.Location = New System.Drawing.Point(311, 401)
        Me._LabValue1_100.Name = "_LabValue1_100"
        Me._LabValue1_100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_100.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_100.TabIndex = 155
        Me._LabValue1_100.Tag = "1"
        Me._LabValue1_100.Text = "245.5"
        '
        '_LabValue1_99
        '
        Me._LabValue1_99.AutoSize = True
        Me._LabValue1_99.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_99.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_99.Location = New System.Drawing.Point(390, 374)
        Me._LabValue1_99.Name = "_LabValue1_99"
        Me._LabValue1_99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_99.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_99.TabIndex = 154
        Me._LabValue1_99.Tag = "1"
        Me._LabValue1_99.Text = "179.8"
        '
        '_LabValue1_98
        '
        Me._LabValue1_98.AutoSize = True
        Me._LabValue1_98.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_98.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_98.Location = New System.Drawing.Point(464, 374)
        Me._LabValue1_98.Name = "_LabValue1_98"
        Me._LabValue1_98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_98.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_98.TabIndex = 153
        Me._LabValue1_98.Tag = "1"
        Me._LabValue1_98.Text = "51.4"
        '
        '_LabValue1_97
        '
        Me._LabValue1_97.AutoSize = True
        Me._LabValue1_97.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_97.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_97.Location = New System.Drawing.Point(538, 374)
        Me._LabValue1_97.Name = "_LabValue1_97"
        Me._LabValue1_97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_97.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_97.TabIndex = 152
        Me._LabValue1_97.Tag = "1"
        Me._LabValue1_97.Text = "36.0"
        '
        '_LabValue1_96
        '
        Me._LabValue1_96.AutoSize = True
        Me._LabValue1_96.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_96.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_96.Location = New System.Drawing.Point(612, 374)
        Me._LabValue1_96.Name = "_LabValue1_96"
        Me._LabValue1_96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_96.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_96.TabIndex = 151
        Me._LabValue1_96.Tag = "1"
        Me._LabValue1_96.Text = "22.5"
        '
        '_LabValue1_95
        '
        Me._LabValue1_95.AutoSize = True
        Me._LabValue1_95.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_95.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_95.Location = New System.Drawing.Point(688, 374)
        Me._LabValue1_95.Name = "_LabValue1_95"
        Me._LabValue1_95.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

End Class
