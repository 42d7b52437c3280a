Partial Class frmParamTable11
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me._Frame1_9 = New System.Windows.Forms.GroupBox
        Me._lblTitle_220 = New System.Windows.Forms.Label
        Me._LabValue_113 = New System.Windows.Forms.Label
        Me._LabValue_112 = New System.Windows.Forms.Label
        Me._LabValue_111 = New System.Windows.Forms.Label
        Me._LabValue_110 = New System.Windows.Forms.Label
        Me._LabValue_109 = New System.Windows.Forms.Label
        Me._LabValue_108 = New System.Windows.Forms.Label
        Me._LabValue_107 = New System.Windows.Forms.Label
        Me._LabValue_106 = New System.Windows.Forms.Label
        Me._LabValue_105 = New System.Windows.Forms.Label
        Me._LabValue_104 = New System.Windows.Forms.Label
        Me._LabValue_103 = New System.Windows.Forms.Label
        Me._LabValue_102 = New System.Windows.Forms.Label
        Me._LabValue_101 = New System.Windows.Forms.Label
        Me._LabValue_100 = New System.Windows.Forms.Label
        Me._LabValue_99 = New System.Windows.Forms.Label
        Me._LabValue_96 = New System.Windows.Forms.Label
        Me._LabValue_98 = New System.Windows.Forms.Label
        Me._LabValue_97 = New System.Windows.Forms.Label
        Me._lblTitle_219 = New System.Windows.Forms.Label
        Me._l_35 = New System.Windows.Forms.Label
        Me._lblTitle_217 = New System.Windows.Forms.Label
        Me._lblTitle_216 = New System.Windows.Forms.Label
        Me._Line2_43 = New System.Windows.Forms.Label
        Me._lblTitle_215 = New System.Windows.Forms.Label
        Me._Line2_42 = New System.Windows.Forms.Label
        Me._lblTitle_214 = New System.Windows.Forms.Label
        Me._lblTitle_209 = New System.Windows.Forms.Label
        Me._lblTitle_208 = New System.Windows.Forms.Label
        Me._lblTitle_204 = New System.Windows.Forms.Label
        Me._lblTitle_199 = New System.Windows.Forms.Label
        Me._lblTitle_198 = New System.Windows.Forms.Label
        Me._Line2_41 = New System.Windows.Forms.Label
        Me._lblTitle_197 = New System.Windows.Forms.Label
        Me._lblTitle_196 = New System.Windows.Forms.Label
        Me._Line2_40 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Line2_39 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Line2_38 = New System.Windows.Forms.Label
        Me._Line2_37 = New System.Windows.Forms.Label
        Me._lblTitle_183 = New System.Windows.Forms.Label
        Me._lblTitle_182 = New System.Windows.Forms.Label
        Me._lblTitle_181 = New System.Windows.Forms.Label
        Me._Line2_36 = New System.Windows.Forms.Label
        Me._LabValue_95 = New System.Windows.Forms.Label
        Me._LabValue_91 = New System.Windows.Forms.Label
        Me._Line2_35 = New System.Windows.Forms.Label
        Me._Line7_39 = New System.Windows.Forms.Label
        Me._Line7_38 = New System.Windows.Forms.Label
        Me._Line7_37 = New System.Windows.Forms.Label
        Me._Line7_36 = New System.Windows.Forms.Label
        Me._LabValue_83 = New System.Windows.Forms.Label
        Me._LabValue_82 = New System.Windows.Forms.Label
        Me._LabValue_81 = New System.Windows.Forms.Label
        Me._lblTitle_191 = New System.Windows.Forms.Label
        Me._lblTitle_190 = New System.Windows.Forms.Label
        Me._Line2_34 = New System.Windows.Forms.Label
        Me._l_34 = New System.Windows.Forms.Label
        Me._l_33 = New System.Windows.Forms.Label
        Me._l_32 = New System.Windows.Forms.Label
        Me._lblTitle_189 = New System.Windows.Forms.Label
        Me._lblTitle_188 = New System.Windows.Forms.Label
        Me._lblTitle_187 = New System.Windows.Forms.Label
        Me._lblTitle_186 = New System.Windows.Forms.Label
        Me._lblTitle_185 = New System.Windows.Forms.Label
        Me._lblTitle_184 = New System.Windows.Forms.Label
        Me._Frame1_8 = New System.Windows.Forms.GroupBox
        Me._lblTitle_180 = New System.Windows.Forms.Label
        Me._lblTitle_179 = New System.Windows.Forms.Label
        Me._lblTitle_171 = New System.Windows.Forms.Label
        Me._lblTitle_169 = New System.Windows.Forms.Label
        Me._lblTitle_170 = New System.Windows.Forms.Label
        Me._lblTitle_178 = New System.Windows.Forms.Label
        Me._lblTitle_177 = New System.Windows.Forms.Label
        Me._lblTitle_176 = New System.Windows.Forms.Label
        Me._lblTitle_175 = New System.Windows.Forms.Label
        Me._l_31 = New System.Windows.Forms.Label
        Me._l_30 = New System.Windows.Forms.Label
        Me._l_29 = New System.Windows.Forms.Label
        Me._Line2_31 = New System.Windows.Forms.Label
        Me._lblTitle_174 = New System.Windows.Forms.Label
        Me._lblTitle_173 = New System.Windows.Forms.Label
        Me._LabValue_94 = New System.Windows.Forms.Label
        Me._LabValue_93 = New System.Windows.Forms.Label
        Me._LabValue_92 = New System.Windows.Forms.Label
        Me._Line7_32 = New System.Windows.Forms.Label
        Me._Line7_33 = New System.Windows.Forms.Label
        Me._Line7_34 = New System.Windows.Forms.Label
        Me._Line7_35 = New System.Windows.Forms.Label
        Me._Line2_28 = New System.Windows.Forms.Label
        Me._LabValue_86 = New System.Windows.Forms.Label
        Me._LabValue_85 = New System.Windows.Forms.Label
        Me._LabValue_84 = New System.Windows.Forms.Label
        Me._Frame1_7 = New System.Windows.Forms.GroupBox
        Me._LabValue_80 = New System.Windows.Forms.Label
        Me._LabValue_79 = New System.Windows.Forms.Label
        Me._LabValue_78 = New System.Windows.Forms.Label
        Me._LabValue_77 = New System.Windows.Forms.Label
        Me._lblTitle_168 = New System.Windows.Forms.Label
        Me._lblTitle_167 = New System.Windows.Forms.Label
        Me._lblTitle_166 = New System.Windows.Forms.Label
        Me._lblTitle_165 = New System.Windows.Forms.Label
        Me._lblTitle_164 = New System.Windows.Forms.Label
        Me._lblTitle_163 = New System.Windows.Forms.Label
        Me._lblTitle_162 = New System.Windows.Forms.Label
        Me._Line2_27 = New System.Windows.Forms.Label
        Me._Line2_25 = New System.Windows.Forms.Label
        Me._lblTitle_161 = New System.Windows.Forms.Label
        Me._lblTitle_160 = New System.Windows.Forms.Label
        Me._lblTitle_159 = New System.Windows.Forms.Label
        Me._lblTitle_158 = New System.Windows.Forms.Label
        Me._lblTitle_157 = New System.Windows.Forms.Label
        Me._lblTitle_156 = New System.Windows.Forms.Label
        Me._lblTitle_155 = New System.Windows.Forms.Label
        Me._lblTitle_154 = New System.Windows.Forms.Label
        Me._LabValue_90 = New System.Windows.Forms.Label
        Me._Line2_33 = New System.Windows.Forms.Label
        Me._Line7_31 = New System.Windows.Forms.Label
        Me._Line7_30 = New System.Windows.Forms.Label
        Me._Line7_29 = New System.Windows.Forms.Label
        Me._Line7_28 = New System.Windows.Forms.Label
        Me._LabValue_89 = New System.Windows.Forms.Label
        Me._LabValue_88 = New System.Windows.Forms.Label
        Me._LabValue_87 = New System.Windows.Forms.Label
        Me._Line2_32 = New System.Windows.Forms.Label
        Me._l_28 = New System.Windows.Forms.Label
        Me._l_27 = New System.Windows.Forms.Label
        Me._l_26 = New System.Windows.Forms.Label
        Me._lblTitle_218 = New System.Windows.Forms.Label
        Me._lblTitle_213 = New System.Windows.Forms.Label
        Me._lblTitle_212 = New System.Windows.Forms.Label
        Me._lblTitle_211 = New System.Windows.Forms.Label
        Me._lblTitle_210 = New System.Windows.Forms.Label
        Me._lblTitle_207 = New System.Windows.Forms.Label
        Me._lblTitle_206 = New System.Windows.Forms.Label
        Me._lblTitle_205 = New System.Windows.Forms.Label
        Me._Line2_30 = New System.Windows.Forms.Label
        Me._Line2_29 = New System.Windows.Forms.Label
        Me._lblTitle_203 = New System.Windows.Forms.Label
        Me._lblTitle_202 = New System.Windows.Forms.Label
        Me._lblTitle_201 = New System.Windows.Forms.Label
        Me._lblTitle_200 = New System.Windows.Forms.Label
        Me._lblTitle_195 = New System.Windows.Forms.Label
        Me._lblTitle_194 = New System.Windows.Forms.Label
        Me._lblTitle_193 = New System.Windows.Forms.Label
        Me._lblTitle_192 = New System.Windows.Forms.Label
        Me._Frame1_6 = New System.Windows.Forms.GroupBox
        Me._LabValue_76 = New System.Windows.Forms.Label
        Me._LabValue_75 = New System.Windows.Forms.Label
        Me._LabValue_74 = New System.Windows.Forms.Label
        Me._lblTitle_153 = New System.Windows.Forms.Label
        Me._lblTitle_152 = New System.Windows.Forms.Label
        Me._l_25 = New System.Windows.Forms.Label
        Me._lblTitle_151 = New System.Windows.Forms.Label
        Me._lblTitle_144 = New System.Windows.Forms.Label
        Me._lblTitle_143 = New System.Windows.Forms.Label
        Me._lblTitle_150 = New System.Windows.Forms.Label
        Me._l_24 = New System.Windows.Forms.Label
        Me._l_23 = New System.Windows.Forms.Label
        Me._l_22 = New System.Windows.Forms.Label
        Me._Line2_26 = New System.Windows.Forms.Label
        Me._lblTitle_149 = New System.Windows.Forms.Label
        Me._lblTitle_148 = New System.Windows.Forms.Label
        Me._lblTitle_147 = New System.Windows.Forms.Label
        Me._lblTitle_146 = New System.Windows.Forms.Label
        Me._lblTitle_145 = New System.Windows.Forms.Label
        Me._LabValue_73 = New System.Windows.Forms.Label
        Me._LabValue_72 = New System.Windows.Forms.Label
        Me._LabValue_71 = New System.Windows.Forms.Label
        Me._Line7_24 = New System.Windows.Forms.Label
        Me._Line7_25 = New System.Windows.Forms.Label
        Me._Line7_26 = New System.Windows.Forms.Label
        Me._Line7_27 = New System.Windows.Forms.Label
        Me._l_21 = New System.Windows.Forms.Label
        Me._l_20 = New System.Windows.Forms.Label
        Me._LabValue_70 = New System.Windows.Forms.Label
        Me._LabValue_69 = New System.Windows.Forms.Label
        Me._Frame1_5 = New System.Windows.Forms.GroupBox
        Me._LabValue_68 = New System.Windows.Forms.Label
        Me._LabValue_67 = New System.Windows.Forms.Label
        Me._l_18 = New System.Windows.Forms.Label
        Me._l_17 = New System.Windows.Forms.Label
        Me._lblTitle_142 = New System.Windows.Forms.Label
        Me._Line7_23 = New System.Windows.Forms.Label
        Me._Line7_22 = New System.Windows.Forms.Label
        Me._Line7_21 = New System.Windows.Forms.Label
        Me._Line7_20 = New System.Windows.Forms.Label
        Me._LabValue_66 = New System.Windows.Forms.Label
        Me._LabValue_65 = New System.Windows.Forms.Label
        Me._LabValue_64 = New System.Windows.Forms.Label
        Me._lblTitle_141 = New System.Windows.Forms.Label
        Me._lblTitle_140 = New System.Windows.Forms.Label
        Me._lblTitle_139 = New System.Windows.Forms.Label
        Me._lblTitle_138 = New System.Windows.Forms.Label
        Me._lblTitle_137 = New System.Windows.Forms.Label
        Me._lblTitle_136 = New System.Windows.Forms.Label
        Me._Line2_24 = New System.Windows.Forms.Label
        Me._Line2_23 = New System.Windows.Forms.Label
        Me._l_14 = New System.Windows.Forms.Label
        Me._l_13 = New System.Windows.Forms.Label
        Me._l_12 = New System.Windows.Forms.Label
        Me._lblTitle_135 = New System.Windows.Forms.Label
        Me._lblTitle_134 = New System.Windows.Forms.Label
        Me._lblTitle_133 = New System.Windows.Forms.Label
        Me._lblTitle_132 = New System.Windows.Forms.Label
        Me._Frame1_4 = New System.Windows.Forms.GroupBox
        Me._LabValue_63 = New System.Windows.Forms.Label
        Me._LabValue_62 = New System.Windows.Forms.Label
        Me._lblTitle_131 = New System.Windows.Forms.Label
        Me._lblTitle_130 = New System.Windows.Forms.Label
        Me._lblTitle_129 = New System.Windows.Forms.Label
        Me._lblTitle_128 = New System.Windows.Forms.Label
        Me._lblTitle_127 = New System.Windows.Forms.Label
        Me._lblTitle_126 = New System.Windows.Forms.Label
        Me._lblTitle_125 = New System.Windows.Forms.Label
        Me._lblTitle_124 = New System.Windows.Forms.Label
        Me._lblTitle_123 = New System.Windows.Forms.Label
        Me._lblTitle_122 = New System.Windows.Forms.Label
        Me._lblTitle_121 = New System.Windows.Forms.Label
        Me._lblTitle_120 = New System.Windows.Forms.Label
        Me._lblTitle_119 = New System.Windows.Forms.Label
        Me._lblTitle_118 = New System.Windows.Forms.Label
        Me._lblTitle_117 = New System.Windows.Forms.Label
        Me._lblTitle_116 = New System.Windows.Forms.Label
        Me._Line2_22 = New System.Windows.Forms.Label
        Me._Line2_21 = New System.Windows.Forms.Label
        Me._lblTitle_115 = New System.Windows.Forms.Label
        Me._lblTitle_114 = New System.Windows.Forms.Label
        Me._lblTitle_113 = New System.Windows.Forms.Label
        Me._lblTitle_112 = New System.Windows.Forms.Label
        Me._lblTitle_111 = New System.Windows.Forms.Label
        Me._lblTitle_110 = New System.Windows.Forms.Label
        Me._lblTitle_109 = New System.Windows.Forms.Label
        Me._lblTitle_108 = New System.Windows.Forms.Label
        Me._lblTitle_107 = New System.Windows.Forms.Label
        Me._lblTitle_106 = New System.Windows.Forms.Label
        Me._lblTitle_105 = New System.Windows.Forms.Label
        Me._lblTitle_104 = New System.Windows.Forms.Label
        Me._lblTitle_103 = New System.Windows.Forms.Label
        Me._lblTitle_102 = New System.Windows.Forms.Label
        Me._Line2_15 = New System.Windows.Forms.Label
        Me._lblTitle_101 = New System.Windows.Forms.Label
        Me._lblTitle_100 = New System.Windows.Forms.Label
        Me._lblTitle_99 = New System.Windows.Forms.Label
        Me._LabValue_61 = New System.Windows.Forms.Label
        Me._LabValue_60 = New System.Windows.Forms.Label
        Me._LabValue_59 = New System.Windows.Forms.Label
        Me._LabValue_58 = New System.Windows.Forms.Label
        Me._LabValue_57 = New System.Windows.Forms.Label
        Me._LabValue_56 = New System.Windows.Forms.Label
        Me._LabValue_55 = New System.Windows.Forms.Label
        Me._LabValue_54 = New System.Windows.Forms.Label
        Me._lblTitle_98 = New System.Windows.Forms.Label
        Me._lblTitle_97 = New System.Windows.Forms.Label
        Me._lblTitle_96 = New System.Windows.Forms.Label
        Me._lblTitle_95 = New System.Windows.Forms.Label
        Me._lblTitle_94 = New System.Windows.Forms.Label
        Me._lblTitle_93 = New System.Windows.Forms.Label
        Me._lblTitle_92 = New System.Windows.Forms.Label
        Me._lblTitle_91 = New System.Windows.Forms.Label
        Me._lblTitle_90 = New System.Windows.Forms.Label
        Me._lblTitle_89 = New System.Windows.Forms.Label
        Me._lblTitle_88 = New System.Windows.Forms.Label
        Me._lblTitle_87 = New System.Windows.Forms.Label
        Me._lblTitle_86 = New System.Windows.Forms.Label
        Me._lblTitle_85 = New System.Windows.Forms.Label
        Me._lblTitle_84 = New System.Windows.Forms.Label
        Me._lblTitle_83 = New System.Windows.Forms.Label
        Me._Line2_20 = New System.Windows.Forms.Label
        Me._Line2_19 = New System.Windows.Forms.Label
        Me._lblTitle_71 = New System.Windows.Forms.Label
        Me._lblTitle_67 = New System.Windows.Forms.Label
        Me._lblTitle_66 = New System.Windows.Forms.Label
        Me._lblTitle_63 = New System.Windows.Forms.Label
        Me._lblTitle_82 = New System.Windows.Forms.Label
        Me._lblTitle_81 = New System.Windows.Forms.Label
        Me._lblTitle_80 = New System.Windows.Forms.Label
        Me._lblTitle_79 = New System.Windows.Forms.Label
        Me._lblTitle_78 = New System.Windows.Forms.Label
        Me._lblTitle_77 = New System.Windows.Forms.Label
        Me._lblTitle_76 = New System.Windows.Forms.Label
        Me._lblTitle_75 = New System.Windows.Forms.Label
        Me._lblTitle_74 = New System.Windows.Forms.Label
        Me._lblTitle_73 = New System.Windows.Forms.Label
        Me._lblTitle_72 = New System.Windows.Forms.Label
        Me._l_11 = New System.Windows.Forms.Label
        Me._l_10 = New System.Windows.Forms.Label
        Me._l_9 = New System.Windows.Forms.Label
        Me._Line2_18 = New System.Windows.Forms.Label
        Me._Line2_17 = New System.Windows.Forms.Label
        Me._lblTitle_70 = New System.Windows.Forms.Label
        Me._lblTitle_69 = New System.Windows.Forms.Label
        Me._lblTitle_68 = New System.Windows.Forms.Label
        Me._LabValue_53 = New System.Windows.Forms.Label
        Me._LabValue_52 = New System.Windows.Forms.Label
        Me._LabValue_51 = New System.Windows.Forms.Label
        Me._Line7_16 = New System.Windows.Forms.Label
        Me._Line7_17 = New System.Windows.Forms.Label
        Me._Line7_18 = New System.Windows.Forms.Label
        Me._Line7_19 = New System.Windows.Forms.Label
        Me._Line2_16 = New System.Windows.Forms.Label
        Me._LabValue_50 = New System.Windows.Forms.Label
        Me._LabValue_49 = New System.Windows.Forms.Label
        Me._LabValue_48 = New System.Windows.Forms.Label
        Me._Frame1_3 = New System.Windows.Forms.GroupBox
        Me._LabValue_47 = New System.Windows.Forms.Label
        Me._LabValue_46 = New System.Windows.Forms.Label
        Me._lblTitle_62 = New System.Windows.Forms.Label
        Me._LabValue_45 = New System.Windows.Forms.Label
        Me._LabValue_44 = New System.Windows.Forms.Label
        Me._LabValue_43 = New System.Windows.Forms.Label
        Me._LabValue_42 = New System.Windows.Forms.Label
        Me._LabValue_41 = New System.Windows.Forms.Label
        Me._lblTitle_61 = New System.Windows.Forms.Label
        Me._lblTitle_60 = New System.Windows.Forms.Label
        Me._Line2_13 = New System.Windows.Forms.Label
        Me._Line7_15 = New System.Windows.Forms.Label
        Me._Line7_14 = New System.Windows.Forms.Label
        Me._Line7_13 = New System.Windows.Forms.Label
        Me._Line7_12 = New System.Windows.Forms.Label
        Me._LabValue_40 = New System.Windows.Forms.Label
        Me._LabValue_39 = New System.Windows.Forms.Label
        Me._LabValue_35 = New System.Windows.Forms.Label
        Me._lblTitle_65 = New System.Windows.Forms.Label
        Me._lblTitle_64 = New System.Windows.Forms.Label
        Me._Line2_14 = New System.Windows.Forms.Label
        Me._l_8 = New System.Windows.Forms.Label
        Me._l_7 = New System.Windows.Forms.Label
        Me._l_6 = New System.Windows.Forms.Label
        Me._lblTitle_59 = New System.Windows.Forms.Label
        Me._lblTitle_58 = New System.Windows.Forms.Label
        Me._lblTitle_57 = New System.Windows.Forms.Label
        Me._lblTitle_56 = New System.Windows.Forms.Label
        Me._Frame1_2 = New System.Windows.Forms.GroupBox
        Me._lblTitle_55 = New System.Windows.Forms.Label
        Me._LabValue_38 = New System.Windows.Forms.Label
        Me._LabValue_37 = New System.Windows.Forms.Label
        Me._LabValue_36 = New System.Windows.Forms.Label
        Me._LabValue_34 = New System.Windows.Forms.Label
        Me._LabValue_33 = New System.Windows.Forms.Label
        Me._LabValue_32 = New System.Windows.Forms.Label
        Me._LabValue_31 = New System.Windows.Forms.Label
        Me._LabValue_16 = New System.Windows.Forms.Label
        Me._LabValue_15 = New System.Windows.Forms.Label
        Me._LabValue_30 = New System.Windows.Forms.Label
        Me._LabValue_29 = New System.Windows.Forms.Label
        Me._LabValue_28 = New System.Windows.Forms.Label
        Me._LabValue_27 = New System.Windows.Forms.Label
        Me._LabValue_26 = New System.Windows.Forms.Label
        Me._LabValue_25 = New System.Windows.Forms.Label
        Me._LabValue_24 = New System.Windows.Forms.Label
        Me._LabValue_23 = New System.Windows.Forms.Label
        Me._LabValue_22 = New System.Windows.Forms.Label
        Me._LabValue_21 = New System.Windows.Forms.Label
        Me._lblTitle_14 = New System.Windows.Forms.Label
        Me._LabValue_20 = New System.Windows.Forms.Label
        Me._LabValue_19 = New System.Windows.Forms.Label
        Me._LabValue_18 = New System.Windows.Forms.Label
        Me._LabValue_17 = New System.Windows.Forms.Label
        Me._LabValue_14 = New System.Windows.Forms.Label
        Me._LabValue_13 = New System.Windows.Forms.Label
        Me._LabValue_12 = New System.Windows.Forms.Label
        Me._LabValue_11 = New System.Windows.Forms.Label
        Me._LabValue_10 = New System.Windows.Forms.Label
        Me._LabValue_9 = New System.Windows.Forms.Label
        Me._lblTitle_16 = New System.Windows.Forms.Label
        Me._Line2_12 = New System.Windows.Forms.Label
        Me._lblTitle_54 = New System.Windows.Forms.Label
        Me._lblTitle_53 = New System.Windows.Forms.Label
        Me._lblTitle_52 = New System.Windows.Forms.Label
        Me._lblTitle_51 = New System.Windows.Forms.Label
        Me._lblTitle_50 = New System.Windows.Forms.Label
        Me._lblTitle_49 = New System.Windows.Forms.Label
        Me._lblTitle_48 = New System.Windows.Forms.Label
        Me._lblTitle_47 = New System.Windows.Forms.Label
        Me._lblTitle_46 = New System.Windows.Forms.Label
        Me._lblTitle_45 = New System.Windows.Forms.Label
        Me._Line2_11 = New System.Windows.Forms.Label
        Me._Line2_10 = New System.Windows.Forms.Label
        Me._lblTitle_44 = New System.Windows.Forms.Label
        Me._lblTitle_43 = New System.Windows.Forms.Label
        Me._lblTitle_42 = New System.Windows.Forms.Label
        Me._lblTitle_41 = New System.Windows.Forms.Label
        Me._lblTitle_40 = New System.Windows.Forms.Label
        Me._lblTitle_39 = New System.Windows.Forms.Label
        Me._lblTitle_38 = New System.Windows.Forms.Label
        Me._lblTitle_29 = New System.Windows.Forms.Label
        Me._lblTitle_28 = New System.Windows.Forms.Label
        Me._lblTitle_27 = New System.Windows.Forms.Label
        Me._lblTitle_15 = New System.Windows.Forms.Label
        Me._lblTitle_37 = New System.Windows.Forms.Label
        Me._lblTitle_36 = New System.Windows.Forms.Label
        Me._lblTitle_35 = New System.Windows.Forms.Label
        Me._lblTitle_34 = New System.Windows.Forms.Label
        Me._lblTitle_33 = New System.Windows.Forms.Label
        Me._lblTitle_32 = New System.Windows.Forms.Label
        Me._lblTitle_31 = New System.Windows.Forms.Label
        Me._lblTitle_26 = New System.Windows.Forms.Label
        Me._l_5 = New System.Windows.Forms.Label
        Me._l_4 = New System.Windows.Forms.Label
        Me._l_3 = New System.Windows.Forms.Label
        Me._Line2_9 = New System.Windows.Forms.Label
        Me._Line2_8 = New System.Windows.Forms.Label
        Me._lblTitle_25 = New System.Windows.Forms.Label
        Me._lblTitle_24 = New System.Windows.Forms.Label
        Me._lblTitle_18 = New System.Windows.Forms.Label
        Me._lblTitle_17 = New System.Windows.Forms.Label
        Me._Line7_11 = New System.Windows.Forms.Label
        Me._Line7_10 = New System.Windows.Forms.Label
        Me._Line7_9 = New System.Windows.Forms.Label
        Me._Line7_8 = New System.Windows.Forms.Label
        Me._Line2_7 = New System.Windows.Forms.Label
        Me._Line2_6 = New System.Windows.Forms.Label
        Me._Frame1_1 = New System.Windows.Forms.GroupBox
        Me._lblTitle_13 = New System.Windows.Forms.Label
        Me._Line2_5 = New System.Windows.Forms.Label
        Me._LabValue_8 = New System.Windows.Forms.Label
        Me._LabValue_7 = New System.Windows.Forms.Label
        Me._LabValue_6 = New System.Windows.Forms.Label
        Me._Line2_3 = New System.Windows.Forms.Label
        Me._lblTitle_12 = New System.Windows.Forms.Label
        Me._Line7_3 = New System.Windows.Forms.Label
        Me._Line7_2 = New System.Windows.Forms.Label
        Me._Line7_1 = New System.Windows.Forms.Label
        Me._Line7_0 = New System.Windows.Forms.Label
        Me._LabValue_5 = New System.Windows.Forms.Label
        Me._LabValue_4 = New System.Windows.Forms.Label
        Me._LabValue_3 = New System.Windows.Forms.Label
        Me._lblTitle_11 = New System.Windows.Forms.Label
        Me._lblTitle_10 = New System.Windows.Forms.Label
        Me._lblTitle_9 = New System.Windows.Forms.Label
        Me._lblTitle_8 = New System.Windows.Forms.Label
        Me._lblTitle_7 = New System.Windows.Forms.Label
        Me._Line2_1 = New System.Windows.Forms.Label
        Me._Line2_0 = New System.Windows.Forms.Label
        Me._l_2 = New System.Windows.Forms.Label
        Me._l_1 = New System.Windows.Forms.Label
        Me._l_0 = New System.Windows.Forms.Label
        Me._lblTitle_6 = New System.Windows.Forms.Label
        Me._lblTitle_5 = New System.Windows.Forms.Label
        Me._lblTitle_4 = New System.Windows.Forms.Label
        Me._lblTitle_3 = New System.Windows.Forms.Label
        Me._Frame1_0 = New System.Windows.Forms.GroupBox
        Me._lblTitle_2 = New System.Windows.Forms.Label
        Me._lblTitle_1 = New System.Windows.Forms.Label
        Me._lblTitle_0 = New System.Windows.Forms.Label
        Me._lblTitle_19 = New System.Windows.Forms.Label
        Me._l_15 = New System.Windows.Forms.Label
        Me._l_16 = New System.Windows.Forms.Label
        Me._l_19 = New System.Windows.Forms.Label
        Me._Line2_2 = New System.Windows.Forms.Label
        Me._Line2_4 = New System.Windows.Forms.Label
        Me._lblTitle_20 = New System.Windows.Forms.Label
        Me._lblTitle_21 = New System.Windows.Forms.Label
        Me._lblTitle_22 = New System.Windows.Forms.Label
        Me._lblTitle_23 = New System.Windows.Forms.Label
        Me._lblTitle_30 = New System.Windows.Forms.Label
        Me._lblTitle_172 = New System.Windows.Forms.Label
        Me._LabValue_0 = New System.Windows.Forms.Label
        Me._LabValue_1 = New System.Windows.Forms.Label
        Me._LabValue_2 = New System.Windows.Forms.Label
        Me._Line7_4 = New System.Windows.Forms.Label
        Me._Line7_5 = New System.Windows.Forms.Label
        Me._Line7_6 = New System.Windows.Forms.Label
        Me._Line7_7 = New System.Windows.Forms.Label
        Me.Frame1 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.LabValue = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Line2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Line7 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.l = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me._Frame1_9.SuspendLayout()
        Me._Frame1_8.SuspendLayout()
        Me._Frame1_7.SuspendLayout()
        Me._Frame1_6.SuspendLayout()
        Me._Frame1_5.SuspendLayout()
        Me._Frame1_4.SuspendLayout()
        Me._Frame1_3.SuspendLayout()
        Me._Frame1_2.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Frame1_9
        '
        Me._Frame1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_9.Controls.Add(Me._lblTitle_220)
        Me._Frame1_9.Controls.Add(Me._LabValue_113)
        Me._Frame1_9.Controls.Add(Me._LabValue_112)
        Me._Frame1_9.Controls.Add(Me._LabValue_111)
        Me._Frame1_9.Controls.Add(Me._LabValue_110)
        Me._Frame1_9.Controls.Add(Me._LabValue_109)
        Me._Frame1_9.Controls.Add(Me._LabValue_108)
        Me._Frame1_9.Controls.Add(Me._LabValue_107)
        Me._Frame1_9.Controls.Add(Me._LabValue_106)
        Me._Frame1_9.Controls.Add(Me._LabValue_105)
        Me._Frame1_9.Controls.Add(Me._LabValue_104)
        Me._Frame1_9.Controls.Add(Me._LabValue_103)
        Me._Frame1_9.Controls.Add(Me._LabValue_102)
        Me._Frame1_9.Controls.Add(Me._LabValue_101)
        Me._Frame1_9.Controls.Add(Me._LabValue_100)
        Me._Frame1_9.Controls.Add(Me._LabValue_99)
        Me._Frame1_9.Controls.Add(Me._LabValue_96)
        Me._Frame1_9.Controls.Add(Me._LabValue_98)
        Me._Frame1_9.Controls.Add(Me._LabValue_97)
        Me._Frame1_9.Controls.Add(Me._lblTitle_219)
        Me._Frame1_9.Controls.Add(Me._l_35)
        Me._Frame1_9.Controls.Add(Me._lblTitle_217)
        Me._Frame1_9.Controls.Add(Me._lblTitle_216)
        Me._Frame1_9.Controls.Add(Me._Line2_43)
        Me._Frame1_9.Controls.Add(Me._lblTitle_215)
        Me._Frame1_9.Controls.Add(Me._Line2_42)
        Me._Frame1_9.Controls.Add(Me._lblTitle_214)
        Me._Frame1_9.Controls.Add(Me._lblTitle_209)
        Me._Frame1_9.Controls.Add(Me._lblTitle_208)
        Me._Frame1_9.Controls.Add(Me._lblTitle_204)
        Me._Frame1_9.Controls.Add(Me._lblTitle_199)
        Me._Frame1_9.Controls.Add(Me._lblTitle_198)
        Me._Frame1_9.Controls.Add(Me._Line2_41)
        Me._Frame1_9.Controls.Add(Me._lblTitle_197)
        Me._Frame1_9.Controls.Add(Me._lblTitle_196)
        Me._Frame1_9.Controls.Add(Me._Line2_40)
        Me._Frame1_9.Controls.Add(Me._Label1_4)
        Me._Frame1_9.Controls.Add(Me._Label1_3)
        Me._Frame1_9.Controls.Add(Me._Line2_39)
        Me._Frame1_9.Controls.Add(Me._Label1_2)
        Me._Frame1_9.Controls.Add(Me._Label1_1)
        Me._Frame1_9.Controls.Add(Me._Label1_0)
        Me._Frame1_9.Controls.Add(Me._Line2_38)
        Me._Frame1_9.Controls.Add(Me._Line2_37)
        Me._Frame1_9.Controls.Add(Me._lblTitle_183)
        Me._Frame1_9.Controls.Add(Me._lblTitle_182)
        Me._Frame1_9.Controls.Add(Me._lblTitle_181)
        Me._Frame1_9.Controls.Add(Me._Line2_36)
        Me._Frame1_9.Controls.Add(Me._LabValue_95)
        Me._Frame1_9.Controls.Add(Me._LabValue_91)
        Me._Frame1_9.Controls.Add(Me._Line2_35)
        Me._Frame1_9.Controls.Add(Me._Line7_39)
        Me._Frame1_9.Controls.Add(Me._Line7_38)
        Me._Frame1_9.Controls.Add(Me._Line7_37)
        Me._Frame1_9.Controls.Add(Me._Line7_36)
        Me._Frame1_9.Controls.Add(Me._LabValue_83)
        Me._Frame1_9.Controls.Add(Me._LabValue_82)
        Me._Frame1_9.Controls.Add(Me._LabValue_81)
        Me._Frame1_9.Controls.Add(Me._lblTitle_191)
        Me._Frame1_9.Controls.Add(Me._lblTitle_190)
        Me._Frame1_9.Controls.Add(Me._Line2_34)
        Me._Frame1_9.Controls.Add(Me._l_34)
        Me._Frame1_9.Controls.Add(Me._l_33)
        Me._Frame1_9.Controls.Add(Me._l_32)
        Me._Frame1_9.Controls.Add(Me._lblTitle_189)
        Me._Frame1_9.Controls.Add(Me._lblTitle_188)
        Me._Frame1_9.Controls.Add(Me._lblTitle_187)
        Me._Frame1_9.Controls.Add(Me._lblTitle_186)
        Me._Frame1_9.Controls.Add(Me._lblTitle_185)
        Me._Frame1_9.Controls.Add(Me._lblTitle_184)
        Me._Frame1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_9, CType(9, Short))
        Me._Frame1_9.Location = New System.Drawing.Point(16, 12)
        Me._Frame1_9.Name = "_Frame1_9"
        Me._Frame1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_9.Size = New System.Drawing.Size(646, 381)
        Me._Frame1_9.TabIndex = 297
        Me._Frame1_9.TabStop = False
        Me._Frame1_9.Visible = False
        '
        '_lblTitle_220
        '
        Me._lblTitle_220.AutoSize = True
        Me._lblTitle_220.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_220.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_220.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_220.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_220, CType(220, Short))
        Me._lblTitle_220.Location = New System.Drawing.Point(54, 352)
        Me._lblTitle_220.Name = "_lblTitle_220"
        Me._lblTitle_220.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_220.Size = New System.Drawing.Size(167, 12)
        Me._lblTitle_220.TabIndex = 349
        Me._lblTitle_220.Text = "2. 括号内数字为预应力混凝土"
        '
        '_LabValue_113
        '
        Me._LabValue_113.AutoSize = True
        Me._LabValue_113.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_113.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_113.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_113, CType(113, Short))
        Me._LabValue_113.Location = New System.Drawing.Point(581, 292)
        Me._LabValue_113.Name = "_LabValue_113"
        Me._LabValue_113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_113.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_113.TabIndex = 348
        Me._LabValue_113.Text = "(300)"
        '
        '_LabValue_112
        '
        Me._LabValue_112.AutoSize = True
        Me._LabValue_112.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_112.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_112.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_112.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_112, CType(112, Short))
        Me._LabValue_112.Location = New System.Drawing.Point(580, 237)
        Me._LabValue_112.Name = "_LabValue_112"
        Me._LabValue_112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_112.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_112.TabIndex = 347
        Me._LabValue_112.Text = "(300)"
        '
        '_LabValue_111
        '
        Me._LabValue_111.AutoSize = True
        Me._LabValue_111.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_111.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_111.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_111, CType(111, Short))
        Me._LabValue_111.Location = New System.Drawing.Point(580, 179)
        Me._LabValue_111.Name = "_LabValue_111"
        Me._LabValue_111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_111.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_111.TabIndex = 346
        Me._LabValue_111.Text = "(300)"
        '
        '_LabValue_110
        '
        Me._LabValue_110.AutoSize = True
        Me._LabValue_110.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_110.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_110.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_110, CType(110, Short))
        Me._LabValue_110.Location = New System.Drawing.Point(580, 124)
        Me._LabValue_110.Name = "_LabValue_110"
        Me._LabValue_110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_110.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_110.TabIndex = 345
        Me._LabValue_110.Text = "(300)"
        '
        '_LabValue_109
        '
        Me._LabValue_109.AutoSize = True
        Me._LabValue_109.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_109.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_109.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_109, CType(109, Short))
        Me._LabValue_109.Location = New System.Drawing.Point(586, 280)
        Me._LabValue_109.Name = "_LabValue_109"
        Me._LabValue_109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_109.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_109.TabIndex = 344
        Me._LabValue_109.Text = "300"
        '
        '_LabValue_108
        '
        Me._LabValue_108.AutoSize = True
        Me._LabValue_108.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_108.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_108.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_108.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_108, CType(108, Short))
        Me._LabValue_108.Location = New System.Drawing.Point(586, 225)
        Me._LabValue_108.Name = "_LabValue_108"
        Me._LabValue_108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_108.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_108.TabIndex = 343
        Me._LabValue_108.Text = "280"
        '
        '_LabValue_107
        '
        Me._LabValue_107.AutoSize = True
        Me._LabValue_107.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_107.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_107.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_107, CType(107, Short))
        Me._LabValue_107.Location = New System.Drawing.Point(586, 167)
        Me._LabValue_107.Name = "_LabValue_107"
        Me._LabValue_107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_107.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_107.TabIndex = 342
        Me._LabValue_107.Text = "280"
        '
        '_LabValue_106
        '
        Me._LabValue_106.AutoSize = True
        Me._LabValue_106.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_106.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_106.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_106, CType(106, Short))
        Me._LabValue_106.Location = New System.Drawing.Point(586, 112)
        Me._LabValue_106.Name = "_LabValue_106"
        Me._LabValue_106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_106.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_106.TabIndex = 341
        Me._LabValue_106.Text = "260"
        '
        '_LabValue_105
        '
        Me._LabValue_105.AutoSize = True
        Me._LabValue_105.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_105.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_105.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_105, CType(105, Short))
        Me._LabValue_105.Location = New System.Drawing.Point(512, 284)
        Me._LabValue_105.Name = "_LabValue_105"
        Me._LabValue_105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_105.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_105.TabIndex = 340
        Me._LabValue_105.Text = "300"
        '
        '_LabValue_104
        '
        Me._LabValue_104.AutoSize = True
        Me._LabValue_104.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_104.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_104.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_104.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_104, CType(104, Short))
        Me._LabValue_104.Location = New System.Drawing.Point(512, 229)
        Me._LabValue_104.Name = "_LabValue_104"
        Me._LabValue_104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_104.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_104.TabIndex = 339
        Me._LabValue_104.Text = "250"
        '
        '_LabValue_103
        '
        Me._LabValue_103.AutoSize = True
        Me._LabValue_103.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_103.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_103.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_103, CType(103, Short))
        Me._LabValue_103.Location = New System.Drawing.Point(512, 171)
        Me._LabValue_103.Name = "_LabValue_103"
        Me._LabValue_103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_103.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_103.TabIndex = 338
        Me._LabValue_103.Text = "225"
        '
        '_LabValue_102
        '
        Me._LabValue_102.AutoSize = True
        Me._LabValue_102.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_102.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_102.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_102, CType(102, Short))
        Me._LabValue_102.Location = New System.Drawing.Point(512, 119)
        Me._LabValue_102.Name = "_LabValue_102"
        Me._LabValue_102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_102.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_102.TabIndex = 337
        Me._LabValue_102.Text = "200"
        '
        '_LabValue_101
        '
        Me._LabValue_101.AutoSize = True
        Me._LabValue_101.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_101.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_101.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_101, CType(101, Short))
        Me._LabValue_101.Location = New System.Drawing.Point(441, 295)
        Me._LabValue_101.Name = "_LabValue_101"
        Me._LabValue_101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_101.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_101.TabIndex = 336
        Me._LabValue_101.Text = "(0.50)"
        '
        '_LabValue_100
        '
        Me._LabValue_100.AutoSize = True
        Me._LabValue_100.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_100.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_100.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_100, CType(100, Short))
        Me._LabValue_100.Location = New System.Drawing.Point(445, 281)
        Me._LabValue_100.Name = "_LabValue_100"
        Me._LabValue_100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_100.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_100.TabIndex = 335
        Me._LabValue_100.Text = "0.50"
        '
        '_LabValue_99
        '
        Me._LabValue_99.AutoSize = True
        Me._LabValue_99.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_99.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_99.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_99, CType(99, Short))
        Me._LabValue_99.Location = New System.Drawing.Point(440, 240)
        Me._LabValue_99.Name = "_LabValue_99"
        Me._LabValue_99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_99.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_99.TabIndex = 334
        Me._LabValue_99.Text = "(0.55)"
        '
        '_LabValue_96
        '
        Me._LabValue_96.AutoSize = True
        Me._LabValue_96.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_96.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_96.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_96, CType(96, Short))
        Me._LabValue_96.Location = New System.Drawing.Point(445, 226)
        Me._LabValue_96.Name = "_LabValue_96"
        Me._LabValue_96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_96.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_96.TabIndex = 333
        Me._LabValue_96.Text = "0.55"
        '
        '_LabValue_98
        '
        Me._LabValue_98.AutoSize = True
        Me._LabValue_98.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_98.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_98.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_98, CType(98, Short))
        Me._LabValue_98.Location = New System.Drawing.Point(440, 180)
        Me._LabValue_98.Name = "_LabValue_98"
        Me._LabValue_98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_98.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_98.TabIndex = 332
        Me._LabValue_98.Text = "(0.60)"
        '
        '_LabValue_97
        '
        Me._LabValue_97.AutoSize = True
        Me._LabValue_97.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_97.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_97.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_97, CType(97, Short))
        Me._LabValue_97.Location = New System.Drawing.Point(440, 126)
        Me._LabValue_97.Name = "_LabValue_97"
        Me._LabValue_97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_97.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_97.TabIndex = 331
        Me._LabValue_97.Text = "(0.60)"
        '
        '_lblTitle_219
        '
        Me._lblTitle_219.AutoSize = True
        Me._lblTitle_219.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_219.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_219.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_219.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_219, CType(219, Short))
        Me._lblTitle_219.Location = New System.Drawing.Point(369, 119)
        Me._lblTitle_219.Name = "_lblTitle_219"
        Me._lblTitle_219.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_219.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_219.TabIndex = 330
        Me._lblTitle_219.Text = "不作规定"
        '
        '_l_35
        '
        Me._l_35.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_35, CType(35, Short))
        Me._l_35.Location = New System.Drawing.Point(364, 75)
        Me._l_35.Name = "_l_35"
        Me._l_35.Size = New System.Drawing.Size(259, 1)
        Me._l_35.TabIndex = 350
        '
        '_lblTitle_217
        '
        Me._lblTitle_217.AutoSize = True
        Me._lblTitle_217.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_217.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_217.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_217.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_217, CType(217, Short))
        Me._lblTitle_217.Location = New System.Drawing.Point(566, 83)
        Me._lblTitle_217.Name = "_lblTitle_217"
        Me._lblTitle_217.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_217.Size = New System.Drawing.Size(65, 12)
        Me._lblTitle_217.TabIndex = 329
        Me._lblTitle_217.Text = "钢筋混凝土"
        '
        '_lblTitle_216
        '
        Me._lblTitle_216.AutoSize = True
        Me._lblTitle_216.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_216.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_216.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_216.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_216, CType(216, Short))
        Me._lblTitle_216.Location = New System.Drawing.Point(496, 83)
        Me._lblTitle_216.Name = "_lblTitle_216"
        Me._lblTitle_216.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_216.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_216.TabIndex = 328
        Me._lblTitle_216.Text = "素混凝土"
        '
        '_Line2_43
        '
        Me._Line2_43.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_43, CType(43, Short))
        Me._Line2_43.Location = New System.Drawing.Point(554, 75)
        Me._Line2_43.Name = "_Line2_43"
        Me._Line2_43.Size = New System.Drawing.Size(1, 241)
        Me._Line2_43.TabIndex = 351
        '
        '_lblTitle_215
        '
        Me._lblTitle_215.AutoSize = True
        Me._lblTitle_215.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_215.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_215.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_215.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_215, CType(215, Short))
        Me._lblTitle_215.Location = New System.Drawing.Point(501, 52)
        Me._lblTitle_215.Name = "_lblTitle_215"
        Me._lblTitle_215.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_215.Size = New System.Drawing.Size(101, 12)
        Me._lblTitle_215.TabIndex = 327
        Me._lblTitle_215.Text = "最小水泥用量(kg)"
        '
        '_Line2_42
        '
        Me._Line2_42.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_42, CType(42, Short))
        Me._Line2_42.Location = New System.Drawing.Point(137, 205)
        Me._Line2_42.Name = "_Line2_42"
        Me._Line2_42.Size = New System.Drawing.Size(484, 1)
        Me._Line2_42.TabIndex = 352
        '
        '_lblTitle_214
        '
        Me._lblTitle_214.AutoSize = True
        Me._lblTitle_214.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_214.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_214.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_214.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_214, CType(214, Short))
        Me._lblTitle_214.Location = New System.Drawing.Point(144, 251)
        Me._lblTitle_214.Name = "_lblTitle_214"
        Me._lblTitle_214.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_214.Size = New System.Drawing.Size(173, 12)
        Me._lblTitle_214.TabIndex = 326
        Me._lblTitle_214.Text = "高湿度且经受冻害中的室内部件"
        '
        '_lblTitle_209
        '
        Me._lblTitle_209.AutoSize = True
        Me._lblTitle_209.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_209.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_209.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_209.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_209, CType(209, Short))
        Me._lblTitle_209.Location = New System.Drawing.Point(142, 232)
        Me._lblTitle_209.Name = "_lblTitle_209"
        Me._lblTitle_209.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_209.Size = New System.Drawing.Size(221, 12)
        Me._lblTitle_209.TabIndex = 325
        Me._lblTitle_209.Text = "在非侵蚀土和(或)水中且经受冻害的部件"
        '
        '_lblTitle_208
        '
        Me._lblTitle_208.AutoSize = True
        Me._lblTitle_208.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_208.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_208.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_208.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
#End Region

End Class
