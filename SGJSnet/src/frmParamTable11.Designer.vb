Partial Class frmParamTable11
    Inherits System.Windows.Forms.Form

    Private m(10) As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
     Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents _lblTitle_220 As System.Windows.Forms.Label
    Public WithEvents _LabValue_113 As System.Windows.Forms.Label
    Public WithEvents _LabValue_112 As System.Windows.Forms.Label
    Public WithEvents _LabValue_111 As System.Windows.Forms.Label
    Public WithEvents _LabValue_110 As System.Windows.Forms.Label
    Public WithEvents _LabValue_109 As System.Windows.Forms.Label
    Public WithEvents _LabValue_108 As System.Windows.Forms.Label
    Public WithEvents _LabValue_107 As System.Windows.Forms.Label
    Public WithEvents _LabValue_106 As System.Windows.Forms.Label
    Public WithEvents _LabValue_105 As System.Windows.Forms.Label
    Public WithEvents _LabValue_104 As System.Windows.Forms.Label
    Public WithEvents _LabValue_103 As System.Windows.Forms.Label
    Public WithEvents _LabValue_102 As System.Windows.Forms.Label
    Public WithEvents _LabValue_101 As System.Windows.Forms.Label
    Public WithEvents _LabValue_100 As System.Windows.Forms.Label
    Public WithEvents _LabValue_99 As System.Windows.Forms.Label
    Public WithEvents _LabValue_96 As System.Windows.Forms.Label
    Public WithEvents _LabValue_98 As System.Windows.Forms.Label
    Public WithEvents _LabValue_97 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_219 As System.Windows.Forms.Label
    Public WithEvents _l_35 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_217 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_216 As System.Windows.Forms.Label
    Public WithEvents _Line2_43 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_215 As System.Windows.Forms.Label
    Public WithEvents _Line2_42 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_214 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_209 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_208 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_204 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_199 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_198 As System.Windows.Forms.Label
    Public WithEvents _Line2_41 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_197 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_196 As System.Windows.Forms.Label
    Public WithEvents _Line2_40 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Line2_39 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Line2_38 As System.Windows.Forms.Label
    Public WithEvents _Line2_37 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_183 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_182 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_181 As System.Windows.Forms.Label
    Public WithEvents _Line2_36 As System.Windows.Forms.Label
    Public WithEvents _LabValue_95 As System.Windows.Forms.Label
    Public WithEvents _LabValue_91 As System.Windows.Forms.Label
    Public WithEvents _Line2_35 As System.Windows.Forms.Label
    Public WithEvents _Line7_39 As System.Windows.Forms.Label
    Public WithEvents _Line7_38 As System.Windows.Forms.Label
    Public WithEvents _Line7_37 As System.Windows.Forms.Label
    Public WithEvents _Line7_36 As System.Windows.Forms.Label
    Public WithEvents _LabValue_83 As System.Windows.Forms.Label
    Public WithEvents _LabValue_82 As System.Windows.Forms.Label
    Public WithEvents _LabValue_81 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_191 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_190 As System.Windows.Forms.Label
    Public WithEvents _Line2_34 As System.Windows.Forms.Label
    Public WithEvents _l_34 As System.Windows.Forms.Label
    Public WithEvents _l_33 As System.Windows.Forms.Label
    Public WithEvents _l_32 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_189 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_188 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_187 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_186 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_185 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_184 As System.Windows.Forms.Label
    Public WithEvents _Frame1_9 As System.Windows.Forms.GroupBox
    Public WithEvents _lblTitle_180 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_179 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_171 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_169 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_170 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_178 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_177 As System.Windows.Forms.Label
End Class
