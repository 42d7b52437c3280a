Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.LookAndFeel
Imports SGJSnet.X2
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows 窗体设计器所必需的

#Region "Windows 窗体设计器生成的代码 "
    ''' <summary>
    ''' Declares the controls of a DevExpress XtraForm partial class as fields, then holds two
    ''' private values, lType and lSN, after the designer region. Every Label field here is Public
    ''' WithEvents, so code outside the form can read or replace it, and handlers anywhere in the
    ''' class can bind to it with a Handles clause. Each field stays Nothing until something assigns
    ''' it, and using a member of one before that throws NullReferenceException. In Visual Basic a
    ''' WithEvents field is wrapped in a property, so assigning a new Label moves every
    ''' Handles-bound handler to that new instance, and assigning Nothing detaches those handlers.
    ''' </summary>
    Public WithEvents _LabValue1_173 As System.Windows.Forms.Label
    ''' <summary>
    ''' The _LabValue1 fields are declared in falling order, one line per suffix. A maintainer
    ''' adding a field can place it anywhere, because declaration order here has no effect on how
    ''' Visual Basic binds the fields.
    ''' </summary>
    Public WithEvents _LabValue1_172 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_171 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_170 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_169 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_168 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_167 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_166 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_165 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_164 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_163 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_162 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_161 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_160 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_159 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_158 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_157 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_156 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_155 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_154 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_153 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_152 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_151 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_150 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_149 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_148 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_147 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_146 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_145 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_144 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_143 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_142 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_141 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_140 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_139 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_138 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_137 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_136 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_135 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_134 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each _LabValue1 field is a separate named field, not an element of an array. Code that needs
    ''' to visit all of them must name each field in turn, and a loop over an index cannot reach
    ''' them.
    ''' </summary>
    Public WithEvents _LabValue1_133 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_132 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_131 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_130 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_129 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_128 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_127 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_126 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_125 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_124 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_123 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_122 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_121 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_120 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_119 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_118 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_117 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_116 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_115 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_114 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_113 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_112 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_111 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_110 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_109 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_108 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_107 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_106 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_105 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_104 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_103 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_102 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_101 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_100 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_99 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_98 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_97 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_96 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_95 As System.Windows.Forms.Label
    Public WithEvents _LabValue1_94 As System.Windows.Forms.Label
    ''' <summary>
    ''' The suffixes run without a gap from 173 down to 93, so this series has 81 fields. For
    ''' example, _LabValue1_100 sits seven lines above this one, and every suffix between 173 and 93
    ''' appears exactly once.
    ''' </summary>
    Public WithEvents _LabValue1_93 As System.Windows.Forms.Label
    ''' <summary>
    ''' _Line5_0 and _Line5_1 are typed as Label, not as a line or shape control. Code that works
    ''' with them gets only Label members, such as Text, Location and Size. Unlike the _LabValue1
    ''' series above, this pair is declared in rising order, _0 before _1.
    ''' </summary>
    Public WithEvents _Line5_0 As System.Windows.Forms.Label
    Public WithEvents _Line5_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The _Label1 fields fall from 2 to 0, in the same downward order as the _LabValue1 series.
    ''' Each of the three is a separate field, so renumbering one means changing every reference to
    ''' its name by hand.
    ''' </summary>
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' _l_0 is the lowest suffix of its series. Like the other fields in this region, it is a
    ''' Public WithEvents Label, so replacing it from outside the form also moves any Handles-bound
    ''' handlers to the new Label.
    ''' </summary>
    Public WithEvents _l_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' _l_18 is the only _l field past 6. It is declared after _l_0, so the highest suffix of the
    ''' series comes last in the list.
    ''' </summary>
    Public WithEvents _l_18 As System.Windows.Forms.Label
    ''' <summary>
    ''' refBook is a TX Text Control editor, so this file compiles only while the TXTextControl
    ''' assembly is referenced. Like Combo1, it is Friend rather than Public. Because it is
    ''' WithEvents, its events can be bound with a Handles clause.
    ''' </summary>
    Friend WithEvents refBook As TXTextControl.TextControl

#End Region

    ''' <summary>
    ''' Dim at class level makes lType Private to this class. It holds 0 until something assigns it,
    ''' so code that reads it first sees 0 rather than any unset marker.
    ''' </summary>
    Dim lType As Integer
    ''' <summary>
    ''' lSN is also Private and starts as Nothing. Calling a member on it, such as Length or Trim,
    ''' before it is assigned throws NullReferenceException.
    ''' </summary>
    Dim lSN As String
End Class
