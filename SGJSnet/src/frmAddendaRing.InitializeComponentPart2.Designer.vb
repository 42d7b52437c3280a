Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me._Frame1_3.Controls.Add(Me._LabValue1_530)
        Me._Frame1_3.Controls.Add(Me._LabValue1_529)
        Me._Frame1_3.Controls.Add(Me._LabValue1_528)
        Me._Frame1_3.Controls.Add(Me._LabValue1_527)
        Me._Frame1_3.Controls.Add(Me._LabValue1_526)
        Me._Frame1_3.Controls.Add(Me._LabValue1_525)
        Me._Frame1_3.Controls.Add(Me._LabValue1_524)
        Me._Frame1_3.Controls.Add(Me._LabValue1_523)
        Me._Frame1_3.Controls.Add(Me._LabValue1_522)
        Me._Frame1_3.Controls.Add(Me._LabValue1_521)
        Me._Frame1_3.Controls.Add(Me._LabValue1_520)
        Me._Frame1_3.Controls.Add(Me._LabValue1_519)
        Me._Frame1_3.Controls.Add(Me._LabValue1_518)
        Me._Frame1_3.Controls.Add(Me._LabValue1_517)
        Me._Frame1_3.Controls.Add(Me._LabValue1_516)
        Me._Frame1_3.Controls.Add(Me._LabValue1_515)
        Me._Frame1_3.Controls.Add(Me._LabValue1_514)
        Me._Frame1_3.Controls.Add(Me._LabValue1_513)
        Me._Frame1_3.Controls.Add(Me._LabValue1_512)
        Me._Frame1_3.Controls.Add(Me._LabValue1_511)
        Me._Frame1_3.Controls.Add(Me._LabValue1_510)
        Me._Frame1_3.Controls.Add(Me._LabValue1_509)
        Me._Frame1_3.Controls.Add(Me._LabValue1_508)
        Me._Frame1_3.Controls.Add(Me._LabValue1_507)
        Me._Frame1_3.Controls.Add(Me._LabValue1_506)
        Me._Frame1_3.Controls.Add(Me._LabValue1_505)
        Me._Frame1_3.Controls.Add(Me._LabValue1_504)
        Me._Frame1_3.Controls.Add(Me._LabValue1_503)
        Me._Frame1_3.Controls.Add(Me._LabValue1_502)
        Me._Frame1_3.Controls.Add(Me._LabValue1_501)
        Me._Frame1_3.Controls.Add(Me._LabValue1_500)
        Me._Frame1_3.Controls.Add(Me._LabValue1_499)
        Me._Frame1_3.Controls.Add(Me._LabValue1_498)
        Me._Frame1_3.Controls.Add(Me._LabValue1_497)
        Me._Frame1_3.Controls.Add(Me._LabValue1_496)
        Me._Frame1_3.Controls.Add(Me._LabValue1_495)
        Me._Frame1_3.Controls.Add(Me._LabValue1_494)
        Me._Frame1_3.Controls.Add(Me._LabValue1_493)
        Me._Frame1_3.Controls.Add(Me._LabValue1_492)
        Me._Frame1_3.Controls.Add(Me._LabValue1_491)
        Me._Frame1_3.Controls.Add(Me._LabValue1_490)
        Me._Frame1_3.Controls.Add(Me._LabValue1_489)
        Me._Frame1_3.Controls.Add(Me._LabValue1_488)
        Me._Frame1_3.Controls.Add(Me._LabValue1_487)
        Me._Frame1_3.Controls.Add(Me._LabValue1_486)
        Me._Frame1_3.Controls.Add(Me._LabValue1_485)
        Me._Frame1_3.Controls.Add(Me._LabValue1_484)
        Me._Frame1_3.Controls.Add(Me._LabValue1_483)
        Me._Frame1_3.Controls.Add(Me._LabValue1_482)
        Me._Frame1_3.Controls.Add(Me._LabValue1_481)
        Me._Frame1_3.Controls.Add(Me._LabValue1_480)
        Me._Frame1_3.Controls.Add(Me._LabValue1_479)
        Me._Frame1_3.Controls.Add(Me._LabValue1_478)
        Me._Frame1_3.Controls.Add(Me._LabValue1_477)
        Me._Frame1_3.Controls.Add(Me._LabValue1_476)
        Me._Frame1_3.Controls.Add(Me._LabValue1_475)
        Me._Frame1_3.Controls.Add(Me._LabValue1_474)
        Me._Frame1_3.Controls.Add(Me._LabValue1_473)
        Me._Frame1_3.Controls.Add(Me._LabValue1_472)
        Me._Frame1_3.Controls.Add(Me._LabValue1_471)
        Me._Frame1_3.Controls.Add(Me._LabValue1_470)
        Me._Frame1_3.Controls.Add(Me._LabValue1_469)
        Me._Frame1_3.Controls.Add(Me._LabValue1_468)
        Me._Frame1_3.Controls.Add(Me._LabValue1_467)
        Me._Frame1_3.Controls.Add(Me._LabValue1_466)
        Me._Frame1_3.Controls.Add(Me._LabValue1_465)
        Me._Frame1_3.Controls.Add(Me._LabValue1_464)
        Me._Frame1_3.Controls.Add(Me._LabValue1_463)
        Me._Frame1_3.Controls.Add(Me._LabValue1_462)
        Me._Frame1_3.Controls.Add(Me._LabValue1_461)
        Me._Frame1_3.Controls.Add(Me._LabValue1_460)
        Me._Frame1_3.Controls.Add(Me._LabValue1_459)
        Me._Frame1_3.Controls.Add(Me._LabValue1_458)
        Me._Frame1_3.Controls.Add(Me._LabValue1_457)
        Me._Frame1_3.Controls.Add(Me._LabValue1_456)
        Me._Frame1_3.Controls.Add(Me._LabValue1_455)
        Me._Frame1_3.Controls.Add(Me._LabValue1_454)
        Me._Frame1_3.Controls.Add(Me._LabValue1_453)
        Me._Frame1_3.Controls.Add(Me._LabValue1_452)
        Me._Frame1_3.Controls.Add(Me._LabValue1_451)
        Me._Frame1_3.Controls.Add(Me._LabValue1_450)
        Me._Frame1_3.Controls.Add(Me._LabValue1_449)
        Me._Frame1_3.Controls.Add(Me._LabValue1_448)
        Me._Frame1_3.Controls.Add(Me._LabValue1_447)
        Me._Frame1_3.Controls.Add(Me._LabValue1_446)
        Me._Frame1_3.Controls.Add(Me._LabValue1_445)
        Me._Frame1_3.Controls.Add(Me._LabValue1_444)
        Me._Frame1_3.Controls.Add(Me._LabValue1_443)
        Me._Frame1_3.Controls.Add(Me._LabValue1_442)
        Me._Frame1_3.Controls.Add(Me._LabValue1_441)
        Me._Frame1_3.Controls.Add(Me._LabValue1_440)
        Me._Frame1_3.Controls.Add(Me._LabValue1_439)
        Me._Frame1_3.Controls.Add(Me._LabValue1_438)
        Me._Frame1_3.Controls.Add(Me._LabValue1_437)
        Me._Frame1_3.Controls.Add(Me._LabValue1_436)
        Me._Frame1_3.Controls.Add(Me._LabValue1_435)
        Me._Frame1_3.Controls.Add(Me._LabValue1_434)
        Me._Frame1_3.Controls.Add(Me._LabValue1_433)
        Me._Frame1_3.Controls.Add(Me._LabValue1_432)
        Me._Frame1_3.Controls.Add(Me._LabValue1_431)
        Me._Frame1_3.Controls.Add(Me._LabValue1_430)
        Me._Frame1_3.Controls.Add(Me._LabValue1_429)
        Me._Frame1_3.Controls.Add(Me._LabValue1_428)
        Me._Frame1_3.Controls.Add(Me._LabValue1_427)
        Me._Frame1_3.Controls.Add(Me._LabValue1_426)
        Me._Frame1_3.Controls.Add(Me._LabValue1_425)
        Me._Frame1_3.Controls.Add(Me._LabValue1_424)
        Me._Frame1_3.Controls.Add(Me._LabValue1_423)
        Me._Frame1_3.Controls.Add(Me._LabValue1_422)
        Me._Frame1_3.Controls.Add(Me._LabValue1_421)
        Me._Frame1_3.Controls.Add(Me._LabValue1_420)
        Me._Frame1_3.Controls.Add(Me._lblTitle_64)
        Me._Frame1_3.Controls.Add(Me._lblTitle_63)
        Me._Frame1_3.Controls.Add(Me._Line6_26)
        Me._Frame1_3.Controls.Add(Me._lblTitle_62)
        Me._Frame1_3.Controls.Add(Me._Line6_25)
        Me._Frame1_3.Controls.Add(Me._lblTitle_61)
        Me._Frame1_3.Controls.Add(Me._Line6_24)
        Me._Frame1_3.Controls.Add(Me._lblTitle_60)
        Me._Frame1_3.Controls.Add(Me._Line6_23)
        Me._Frame1_3.Controls.Add(Me._lblTitle_59)
        Me._Frame1_3.Controls.Add(Me._lblTitle_58)
        Me._Frame1_3.Controls.Add(Me._lblTitle_57)
        Me._Frame1_3.Controls.Add(Me._lblTitle_56)
        Me._Frame1_3.Controls.Add(Me._Line6_22)
        Me._Frame1_3.Controls.Add(Me._lblTitle_55)
        Me._Frame1_3.Controls.Add(Me._lblTitle_54)
        Me._Frame1_3.Controls.Add(Me._lblTitle_53)
        Me._Frame1_3.Controls.Add(Me._lblTitle_52)
        Me._Frame1_3.Controls.Add(Me._lblTitle_51)
        Me._Frame1_3.Controls.Add(Me._lblTitle_50)
        Me._Frame1_3.Controls.Add(Me._lblTitle_49)
        Me._Frame1_3.Controls.Add(Me._lblTitle_48)
        Me._Frame1_3.Controls.Add(Me._lblTitle_47)
        Me._Frame1_3.Controls.Add(Me._lblTitle_46)
        Me._Frame1_3.Controls.Add(Me._lblTitle_45)
        Me._Frame1_3.Controls.Add(Me._lblTitle_44)
        Me._Frame1_3.Controls.Add(Me._Line5_25)
        Me._Frame1_3.Controls.Add(Me._Line6_21)
        Me._Frame1_3.Controls.Add(Me._Line6_20)
        Me._Frame1_3.Controls.Add(Me._Line6_19)
        Me._Frame1_3.Controls.Add(Me._Line5_24)
        Me._Frame1_3.Controls.Add(Me._Line5_23)
        Me._Frame1_3.Controls.Add(Me._Line6_18)
        Me._Frame1_3.Controls.Add(Me._Line5_22)
        Me._Frame1_3.Controls.Add(Me._l_5)
        Me._Frame1_3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_3.Location = New System.Drawing.Point(810, 24)
        Me._Frame1_3.Name = "_Frame1_3"
        Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_3.Size = New System.Drawing.Size(789, 748)
        Me._Frame1_3.TabIndex = 752
        Me._Frame1_3.TabStop = False
        Me._Frame1_3.Text = "钢丝绳的允许拉力　　　(　6×61+1　钢丝绳容许拉力)"
        Me._lblTitle_75.AutoSize = True
        Me._lblTitle_75.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_75.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_75.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_75.Location = New System.Drawing.Point(603, 675)
        Me._lblTitle_75.Name = "_lblTitle_75"
        Me._lblTitle_75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_75.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_75.TabIndex = 747
        Me._lblTitle_75.Text = "1.429"
        Me._lblTitle_74.AutoSize = True
        Me._lblTitle_74.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_74.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_74.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_74.Location = New System.Drawing.Point(472, 674)
        Me._lblTitle_74.Name = "_lblTitle_74"
        Me._lblTitle_74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_74.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_74.TabIndex = 746
        Me._lblTitle_74.Text = "1.321"
        Me._lblTitle_73.AutoSize = True
        Me._lblTitle_73.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_73.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_73.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_73.Location = New System.Drawing.Point(335, 674)
        Me._lblTitle_73.Name = "_lblTitle_73"
        Me._lblTitle_73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_73.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_73.TabIndex = 745
        Me._lblTitle_73.Text = "1.215"
        Me._lblTitle_72.AutoSize = True
        Me._lblTitle_72.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_72.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_72.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_72.Location = New System.Drawing.Point(203, 673)
        Me._lblTitle_72.Name = "_lblTitle_72"
        Me._lblTitle_72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_72.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_72.TabIndex = 744
        Me._lblTitle_72.Text = "1.107"
        Me._lblTitle_71.AutoSize = True
        Me._lblTitle_71.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_71.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_71.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_71.Location = New System.Drawing.Point(586, 656)
        Me._lblTitle_71.Name = "_lblTitle_71"
        Me._lblTitle_71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_71.Size = New System.Drawing.Size(83, 12)
        Me._lblTitle_71.TabIndex = 743
        Me._lblTitle_71.Text = "1400→2000MPa"
        Me._lblTitle_70.AutoSize = True
        Me._lblTitle_70.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_70.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_70.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_70.Location = New System.Drawing.Point(455, 654)
        Me._lblTitle_70.Name = "_lblTitle_70"
        Me._lblTitle_70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_70.Size = New System.Drawing.Size(83, 12)
        Me._lblTitle_70.TabIndex = 742
        Me._lblTitle_70.Text = "1400→1850MPa"
        Me._lblTitle_69.AutoSize = True
        Me._lblTitle_69.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_69.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_69.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_69.Location = New System.Drawing.Point(316, 652)
        Me._lblTitle_69.Name = "_lblTitle_69"
        Me._lblTitle_69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_69.Size = New System.Drawing.Size(83, 12)
        Me._lblTitle_69.TabIndex = 741
        Me._lblTitle_69.Text = "1400→1700MPa"
        Me._lblTitle_68.AutoSize = True
        Me._lblTitle_68.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_68.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_68.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_68.Location = New System.Drawing.Point(188, 651)
        Me._lblTitle_68.Name = "_lblTitle_68"
        Me._lblTitle_68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_68.Size = New System.Drawing.Size(83, 12)
        Me._lblTitle_68.TabIndex = 740
        Me._lblTitle_68.Text = "1400→1500MPa"
        Me._lblTitle_67.AutoSize = True
        Me._lblTitle_67.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_67.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_67.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_67.Location = New System.Drawing.Point(105, 656)
        Me._lblTitle_67.Name = "_lblTitle_67"
        Me._lblTitle_67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_67.Size = New System.Drawing.Size(41, 12)
        Me._lblTitle_67.TabIndex = 739
        Me._lblTitle_67.Text = "强度换"
        Me._lblTitle_66.AutoSize = True
        Me._lblTitle_66.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_66.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_66.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_66.Location = New System.Drawing.Point(104, 678)
        Me._lblTitle_66.Name = "_lblTitle_66"
        Me._lblTitle_66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_66.Size = New System.Drawing.Size(41, 12)
        Me._lblTitle_66.TabIndex = 738
        Me._lblTitle_66.Text = "算系数"
        Me._Line6_30.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_30.Location = New System.Drawing.Point(568, 649)
        Me._Line6_30.Name = "_Line6_30"
        Me._Line6_30.Size = New System.Drawing.Size(1, 45)
        Me._Line6_30.TabIndex = 748
        Me._Line6_29.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_29.Location = New System.Drawing.Point(423, 649)
        Me._Line6_29.Name = "_Line6_29"
        Me._Line6_29.Size = New System.Drawing.Size(1, 45)
        Me._Line6_29.TabIndex = 749
        Me._Line6_28.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_28.Location = New System.Drawing.Point(294, 649)
        Me._Line6_28.Name = "_Line6_28"
        Me._Line6_28.Size = New System.Drawing.Size(1, 45)
        Me._Line6_28.TabIndex = 750
        Me._Line6_27.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_27.Location = New System.Drawing.Point(168, 649)
        Me._Line6_27.Name = "_Line6_27"
        Me._Line6_27.Size = New System.Drawing.Size(1, 45)
        Me._Line6_27.TabIndex = 751
        Me._Line5_31.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_31.Location = New System.Drawing.Point(168, 672)
        Me._Line5_31.Name = "_Line5_31"
        Me._Line5_31.Size = New System.Drawing.Size(535, 1)
        Me._Line5_31.TabIndex = 752
        Me._Line5_30.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_30.Location = New System.Drawing.Point(76, 694)
        Me._Line5_30.Name = "_Line5_30"
        Me._Line5_30.Size = New System.Drawing.Size(628, 1)
        Me._Line5_30.TabIndex = 753
        Me._Line5_29.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_29.Location = New System.Drawing.Point(77, 649)
        Me._Line5_29.Name = "_Line5_29"
        Me._Line5_29.Size = New System.Drawing.Size(626, 1)
        Me._Line5_29.TabIndex = 754
        Me._lblTitle_65.AutoSize = True
        Me._lblTitle_65.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_65.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_65.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_65.Location = New System.Drawing.Point(272, 721)
        Me._lblTitle_65.Name = "_lblTitle_65"
        Me._lblTitle_65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_65.Size = New System.Drawing.Size(113, 12)
        Me._lblTitle_65.TabIndex = 737
        Me._lblTitle_65.Text = "19.7×1.429=28.2kN"
        Me._Label1_21.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_21.Location = New System.Drawing.Point(14, 700)
        Me._Label1_21.Name = "_Label1_21"
        Me._Label1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_21.Size = New System.Drawing.Size(748, 28)
        Me._Label1_21.TabIndex = 736
        Me._Label1_21.Text = "[例]钢绳直径为19.5mm公称抗拉强度为1400MPa，K＝8时的容许拉力值为19.7中kN，但其采用的公称抗拉强度为2000MPa的钢丝绳，求容许拉力值？"
        Me._Label1_20.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_20.Location = New System.Drawing.Point(26, 629)
        Me._Label1_20.Name = "_Label1_20"
        Me._Label1_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_20.Size = New System.Drawing.Size(724, 16)
        Me._Label1_20.TabIndex = 735
        Me._Label1_20.Text = "对钢丝绳在不同公称强度时的容许拉力的换算中，也可以利用本表查得的数据直接乘以'强度换算系数'简便求得："
        Me._l_6.BackColor = System.Drawing.SystemColors.WindowText
        Me._l_6.Location = New System.Drawing.Point(20, 617)
        Me._l_6.Name = "_l_6"
        Me._l_6.Size = New System.Drawing.Size(730, 1)
        Me._l_6.TabIndex = 755
        Me._Line5_28.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_28.Location = New System.Drawing.Point(19, 475)
        Me._Line5_28.Name = "_Line5_28"
        Me._Line5_28.Size = New System.Drawing.Size(735, 1)
        Me._Line5_28.TabIndex = 756
        Me._Line5_27.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_27.Location = New System.Drawing.Point(16, 362)
        Me._Line5_27.Name = "_Line5_27"
        Me._Line5_27.Size = New System.Drawing.Size(735, 1)
        Me._Line5_27.TabIndex = 757
        Me._Line5_26.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_26.Location = New System.Drawing.Point(15, 239)
        Me._Line5_26.Name = "_Line5_26"
        Me._Line5_26.Size = New System.Drawing.Size(735, 1)
        Me._Line5_26.TabIndex = 758
        Me._LabValue1_629.AutoSize = True
        Me._LabValue1_629.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_629.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_629.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_629.Location = New System.Drawing.Point(387, 602)
        Me._LabValue1_629.Name = "_LabValue1_629"
        Me._LabValue1_629.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_629.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_629.TabIndex = 734
        Me._LabValue1_629.Tag = "1"
        Me._LabValue1_629.Text = "2896.0"
        Me._LabValue1_628.AutoSize = True
        Me._LabValue1_628.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_628.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_628.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_628.Location = New System.Drawing.Point(461, 602)
        Me._LabValue1_628.Name = "_LabValue1_628"
        Me._LabValue1_628.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_628.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_628.TabIndex = 733
        Me._LabValue1_628.Tag = "1"
        Me._LabValue1_628.Text = "827.4"
        Me._LabValue1_627.AutoSize = True
        Me._LabValue1_627.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_627.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_627.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_627.Location = New System.Drawing.Point(534, 602)
        Me._LabValue1_627.Name = "_LabValue1_627"
        Me._LabValue1_627.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_627.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_627.TabIndex = 732
        Me._LabValue1_627.Tag = "1"
        Me._LabValue1_627.Text = "579.2"
        Me._LabValue1_626.AutoSize = True
        Me._LabValue1_626.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_626.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_626.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_626.Location = New System.Drawing.Point(610, 602)
        Me._LabValue1_626.Name = "_LabValue1_626"
        Me._LabValue1_626.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_626.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_626.TabIndex = 731
        Me._LabValue1_626.Tag = "1"
        Me._LabValue1_626.Text = "362.0"
        Me._LabValue1_625.AutoSize = True
        Me._LabValue1_625.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_625.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_625.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_625.Location = New System.Drawing.Point(686, 602)
        Me._LabValue1_625.Name = "_LabValue1_625"
        Me._LabValue1_625.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_625.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_625.TabIndex = 730
        Me._LabValue1_625.Tag = "1"
        Me._LabValue1_625.Text = "289.6"
        Me._LabValue1_624.AutoSize = True
        Me._LabValue1_624.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_624.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_624.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_624.Location = New System.Drawing.Point(23, 602)
        Me._LabValue1_624.Name = "_LabValue1_624"
        Me._LabValue1_624.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_624.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_624.TabIndex = 729
        Me._LabValue1_624.Tag = "1"
        Me._LabValue1_624.Text = "83.0"
        Me._LabValue1_623.AutoSize = True
        Me._LabValue1_623.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_623.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_623.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_623.Location = New System.Drawing.Point(92, 602)
        Me._LabValue1_623.Name = "_LabValue1_623"
        Me._LabValue1_623.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_623.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_623.TabIndex = 728
        Me._LabValue1_623.Tag = "1"
        Me._LabValue1_623.Text = "3.0"
        Me._LabValue1_622.AutoSize = True
        Me._LabValue1_622.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_622.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_622.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_622.Location = New System.Drawing.Point(156, 602)
        Me._LabValue1_622.Name = "_LabValue1_622"
        Me._LabValue1_622.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_622.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_622.TabIndex = 727
        Me._LabValue1_622.Tag = "1"
        Me._LabValue1_622.Text = "2535.79"
        Me._LabValue1_621.AutoSize = True
        Me._LabValue1_621.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_621.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_621.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_621.Location = New System.Drawing.Point(225, 602)
        Me._LabValue1_621.Name = "_LabValue1_621"
        Me._LabValue1_621.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_621.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_621.TabIndex = 726
        Me._LabValue1_621.Tag = "1"
        Me._LabValue1_621.Text = "2430.6"
        Me._LabValue1_620.AutoSize = True
        Me._LabValue1_620.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_620.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_620.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_620.Location = New System.Drawing.Point(307, 602)
        Me._LabValue1_620.Name = "_LabValue1_620"
        Me._LabValue1_620.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_620.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_620.TabIndex = 725
        Me._LabValue1_620.Tag = "1"
        Me._LabValue1_620.Text = "3620.0"
        Me._LabValue1_619.AutoSize = True
        Me._LabValue1_619.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_619.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_619.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_619.Location = New System.Drawing.Point(387, 579)
        Me._LabValue1_619.Name = "_LabValue1_619"
        Me._LabValue1_619.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_619.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_619.TabIndex = 724
        Me._LabValue1_619.Tag = "1"
        Me._LabValue1_619.Text = "2520.0"
        Me._LabValue1_618.AutoSize = True
        Me._LabValue1_618.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_618.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_618.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_618.Location = New System.Drawing.Point(461, 579)
        Me._LabValue1_618.Name = "_LabValue1_618"
        Me._LabValue1_618.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_618.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_618.TabIndex = 723
        Me._LabValue1_618.Tag = "1"
        Me._LabValue1_618.Text = "720.0"
        Me._LabValue1_617.AutoSize = True
        Me._LabValue1_617.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_617.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_617.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_617.Location = New System.Drawing.Point(535, 579)
        Me._LabValue1_617.Name = "_LabValue1_617"
        Me._LabValue1_617.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_617.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_617.TabIndex = 722
        Me._LabValue1_617.Tag = "1"
        Me._LabValue1_617.Text = "504.0"
        Me._LabValue1_616.AutoSize = True
        Me._LabValue1_616.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_616.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_616.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_616.Location = New System.Drawing.Point(610, 579)
        Me._LabValue1_616.Name = "_LabValue1_616"
        Me._LabValue1_616.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_616.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_616.TabIndex = 721
        Me._LabValue1_616.Tag = "1"
        Me._LabValue1_616.Text = "315.0"
        Me._LabValue1_615.AutoSize = True
        Me._LabValue1_615.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_615.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_615.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_615.Location = New System.Drawing.Point(685, 579)
        Me._LabValue1_615.Name = "_LabValue1_615"
        Me._LabValue1_615.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_615.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_615.TabIndex = 720
        Me._LabValue1_615.Tag = "1"
        Me._LabValue1_615.Text = "252.0"
        Me._LabValue1_614.AutoSize = True
        Me._LabValue1_614.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_614.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_614.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_614.Location = New System.Drawing.Point(24, 579)
        Me._LabValue1_614.Name = "_LabValue1_614"
        Me._LabValue1_614.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_614.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_614.TabIndex = 719
        Me._LabValue1_614.Tag = "1"
        Me._LabValue1_614.Text = "77.5"
        Me._LabValue1_613.AutoSize = True
        Me._LabValue1_613.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_613.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_613.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_613.Location = New System.Drawing.Point(93, 579)
        Me._LabValue1_613.Name = "_LabValue1_613"
        Me._LabValue1_613.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_613.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_613.TabIndex = 718
        Me._LabValue1_613.Tag = "1"
        Me._LabValue1_613.Text = "2.8"
        Me._LabValue1_612.AutoSize = True
        Me._LabValue1_612.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_612.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_612.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_612.Location = New System.Drawing.Point(159, 579)
        Me._LabValue1_612.Name = "_LabValue1_612"
        Me._LabValue1_612.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_612.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_612.TabIndex = 717
        Me._LabValue1_612.Tag = "1"
        Me._LabValue1_612.Text = "2252.51"
        Me._LabValue1_611.AutoSize = True
        Me._LabValue1_611.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_611.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_611.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_611.Location = New System.Drawing.Point(226, 579)
        Me._LabValue1_611.Name = "_LabValue1_611"
        Me._LabValue1_611.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_611.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_611.TabIndex = 716
        Me._LabValue1_611.Tag = "1"
        Me._LabValue1_611.Text = "2117.4"
        Me._LabValue1_610.AutoSize = True
        Me._LabValue1_610.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_610.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_610.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_610.Location = New System.Drawing.Point(308, 579)
        Me._LabValue1_610.Name = "_LabValue1_610"
        Me._LabValue1_610.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_610.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_610.TabIndex = 715
        Me._LabValue1_610.Tag = "1"
        Me._LabValue1_610.Text = "3150.0"
        Me._LabValue1_609.AutoSize = True
        Me._LabValue1_609.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_609.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_609.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_609.Location = New System.Drawing.Point(388, 553)
        Me._LabValue1_609.Name = "_LabValue1_609"
        Me._LabValue1_609.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_609.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_609.TabIndex = 714
        Me._LabValue1_609.Tag = "1"
        Me._LabValue1_609.Text = "2172.0"
        Me._LabValue1_608.AutoSize = True
        Me._LabValue1_608.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_608.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_608.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_608.Location = New System.Drawing.Point(462, 553)
        Me._LabValue1_608.Name = "_LabValue1_608"
        Me._LabValue1_608.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_608.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_608.TabIndex = 713
        Me._LabValue1_608.Tag = "1"
        Me._LabValue1_608.Text = "620.6"
        Me._LabValue1_607.AutoSize = True
        Me._LabValue1_607.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_607.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_607.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_607.Location = New System.Drawing.Point(535, 553)
        Me._LabValue1_607.Name = "_LabValue1_607"
        Me._LabValue1_607.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_607.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_607.TabIndex = 712
        Me._LabValue1_607.Tag = "1"
        Me._LabValue1_607.Text = "434.4"
        Me._LabValue1_606.AutoSize = True
        Me._LabValue1_606.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_606.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_606.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_606.Location = New System.Drawing.Point(611, 553)
        Me._LabValue1_606.Name = "_LabValue1_606"
        Me._LabValue1_606.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_606.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_606.TabIndex = 711
        Me._LabValue1_606.Tag = "1"
        Me._LabValue1_606.Text = "271.5"
        Me._LabValue1_605.AutoSize = True
        Me._LabValue1_605.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_605.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_605.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_605.Location = New System.Drawing.Point(686, 553)
        Me._LabValue1_605.Name = "_LabValue1_605"
        Me._LabValue1_605.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_605.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_605.TabIndex = 710
        Me._LabValue1_605.Tag = "1"
        Me._LabValue1_605.Text = "217.2"
        Me._LabValue1_604.AutoSize = True
        Me._LabValue1_604.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_604.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_604.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_604.Location = New System.Drawing.Point(24, 553)
        Me._LabValue1_604.Name = "_LabValue1_604"
        Me._LabValue1_604.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_604.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_604.TabIndex = 709
        Me._LabValue1_604.Tag = "1"
        Me._LabValue1_604.Text = "72.0"
        Me._LabValue1_603.AutoSize = True
        Me._LabValue1_603.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_603.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_603.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_603.Location = New System.Drawing.Point(93, 553)
        Me._LabValue1_603.Name = "_LabValue1_603"
        Me._LabValue1_603.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_603.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_603.TabIndex = 708
        Me._LabValue1_603.Tag = "1"
        Me._LabValue1_603.Text = "2.6"
        Me._LabValue1_602.AutoSize = True
        Me._LabValue1_602.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_602.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_602.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_602.Location = New System.Drawing.Point(157, 553)
        Me._LabValue1_602.Name = "_LabValue1_602"
        Me._LabValue1_602.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_602.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_602.TabIndex = 707
        Me._LabValue1_602.Tag = "1"
        Me._LabValue1_602.Text = "1942.22"
        Me._LabValue1_601.AutoSize = True
        Me._LabValue1_601.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_601.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_601.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_601.Location = New System.Drawing.Point(226, 553)
        Me._LabValue1_601.Name = "_LabValue1_601"
        Me._LabValue1_601.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_601.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_601.TabIndex = 706
        Me._LabValue1_601.Tag = "1"
        Me._LabValue1_601.Text = "1825.7"
        Me._LabValue1_600.AutoSize = True
        Me._LabValue1_600.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_600.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_600.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_600.Location = New System.Drawing.Point(308, 553)
        Me._LabValue1_600.Name = "_LabValue1_600"
        Me._LabValue1_600.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_600.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_600.TabIndex = 705
        Me._LabValue1_600.Tag = "1"
        Me._LabValue1_600.Text = "2715.0"
        Me._LabValue1_599.AutoSize = True
        Me._LabValue1_599.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_599.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_599.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_599.Location = New System.Drawing.Point(388, 530)
        Me._LabValue1_599.Name = "_LabValue1_599"
        Me._LabValue1_599.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_599.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_599.TabIndex = 704
        Me._LabValue1_599.Tag = "1"
        Me._LabValue1_599.Text = "1852.0"
        Me._LabValue1_598.AutoSize = True
        Me._LabValue1_598.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_598.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_598.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_598.Location = New System.Drawing.Point(462, 530)
        Me._LabValue1_598.Name = "_LabValue1_598"
        Me._LabValue1_598.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_598.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_598.TabIndex = 703
        Me._LabValue1_598.Tag = "1"
        Me._LabValue1_598.Text = "529.1"
        Me._LabValue1_597.AutoSize = True
        Me._LabValue1_597.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_597.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_597.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_597.Location = New System.Drawing.Point(537, 530)
        Me._LabValue1_597.Name = "_LabValue1_597"
        Me._LabValue1_597.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_597.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_597.TabIndex = 702
        Me._LabValue1_597.Tag = "1"
        Me._LabValue1_597.Text = "370.4"
        Me._LabValue1_596.AutoSize = True
        Me._LabValue1_596.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_596.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_596.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_596.Location = New System.Drawing.Point(611, 530)
        Me._LabValue1_596.Name = "_LabValue1_596"
        Me._LabValue1_596.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_596.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_596.TabIndex = 701
        Me._LabValue1_596.Tag = "1"
        Me._LabValue1_596.Text = "231.5"
        Me._LabValue1_595.AutoSize = True
        Me._LabValue1_595.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_595.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_595.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_595.Location = New System.Drawing.Point(685, 530)
        Me._LabValue1_595.Name = "_LabValue1_595"
        Me._LabValue1_595.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_595.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_595.TabIndex = 700
        Me._LabValue1_595.Tag = "1"
        Me._LabValue1_595.Text = "185.2"
        Me._LabValue1_594.AutoSize = True
        Me._LabValue1_594.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_594.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_594.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_594.Location = New System.Drawing.Point(26, 530)
        Me._LabValue1_594.Name = "_LabValue1_594"
        Me._LabValue1_594.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_594.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_594.TabIndex = 699
        Me._LabValue1_594.Tag = "1"
        Me._LabValue1_594.Text = "66.5"
        Me._LabValue1_593.AutoSize = True
        Me._LabValue1_593.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_593.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_593.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_593.Location = New System.Drawing.Point(94, 530)
        Me._LabValue1_593.Name = "_LabValue1_593"
        Me._LabValue1_593.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_593.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_593.TabIndex = 698
        Me._LabValue1_593.Tag = "1"
        Me._LabValue1_593.Text = "2.4"
        Me._LabValue1_592.AutoSize = True
        Me._LabValue1_592.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_592.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_592.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_592.Location = New System.Drawing.Point(159, 530)
        Me._LabValue1_592.Name = "_LabValue1_592"
        Me._LabValue1_592.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_592.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_592.TabIndex = 697
        Me._LabValue1_592.Tag = "1"
        Me._LabValue1_592.Text = "1654.91"
        Me._LabValue1_591.AutoSize = True
        Me._LabValue1_591.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_591.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_591.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_591.Location = New System.Drawing.Point(227, 530)
        Me._LabValue1_591.Name = "_LabValue1_591"
        Me._LabValue1_591.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_591.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_591.TabIndex = 696
        Me._LabValue1_591.Tag = "1"
        Me._LabValue1_591.Text = "1555.6"
        Me._LabValue1_590.AutoSize = True
        Me._LabValue1_590.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_590.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_590.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_590.Location = New System.Drawing.Point(310, 530)
        Me._LabValue1_590.Name = "_LabValue1_590"
        Me._LabValue1_590.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_590.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_590.TabIndex = 695
        Me._LabValue1_590.Tag = "1"
        Me._LabValue1_590.Text = "2315.0"
        Me._LabValue1_589.AutoSize = True
        Me._LabValue1_589.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_589.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_589.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_589.Location = New System.Drawing.Point(388, 504)
        Me._LabValue1_589.Name = "_LabValue1_589"
        Me._LabValue1_589.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_589.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_589.TabIndex = 694
        Me._LabValue1_589.Tag = "1"
        Me._LabValue1_589.Text = "1556.0"
        Me._LabValue1_588.AutoSize = True
        Me._LabValue1_588.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_588.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_588.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_588.Location = New System.Drawing.Point(463, 504)
        Me._LabValue1_588.Name = "_LabValue1_588"
        Me._LabValue1_588.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_588.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_588.TabIndex = 693
        Me._LabValue1_588.Tag = "1"
        Me._LabValue1_588.Text = "444.6"
        Me._LabValue1_587.AutoSize = True

    End Sub

#End Region
End Class
