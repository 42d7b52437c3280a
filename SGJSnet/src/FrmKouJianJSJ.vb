' Partial designer-generated form deriving from BaseForm that declares labels, DevExpress group,
' tab-page and picture controls, plus private fields for a steel tube member's type, steel grade,
' section size, section properties and allowable loads. The constructor builds the controls
' through InitializeComponent. The fields get no initializers here, so the numbers start at 0 and
' the strings at Nothing until other code of the class sets them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmKouJianJSJ
    Inherits BaseForm

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers whenever these fields are assigned;
    ''' they stay Nothing until InitializeComponent runs.
    ''' </summary>
    Friend WithEvents LLabel11 As System.Windows.Forms.Label
    Friend WithEvents LLabel10 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel20 As System.Windows.Forms.Label
    Friend WithEvents LLabel4 As System.Windows.Forms.Label
    Friend WithEvents LLabel5 As System.Windows.Forms.Label
    Friend WithEvents LLabel27 As System.Windows.Forms.Label
    Friend WithEvents LLabel19 As System.Windows.Forms.Label
    Friend WithEvents LLabel18 As System.Windows.Forms.Label
    Friend WithEvents LLabel17 As System.Windows.Forms.Label
    Friend WithEvents LLabel16 As System.Windows.Forms.Label
    Friend WithEvents LLabel15 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel41 As System.Windows.Forms.Label
    Friend WithEvents LLabel39 As System.Windows.Forms.Label
    Friend WithEvents LLabel40 As System.Windows.Forms.Label
    Friend WithEvents LLabel43 As System.Windows.Forms.Label
    Friend WithEvents LLabel42 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel38 As System.Windows.Forms.Label
    Friend WithEvents LLabel22 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel36 As System.Windows.Forms.Label
    Friend WithEvents LLabel32 As System.Windows.Forms.Label
    Friend WithEvents LLabel33 As System.Windows.Forms.Label
    Friend WithEvents LLabel31 As System.Windows.Forms.Label
    Friend WithEvents LLabel21 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel12 As System.Windows.Forms.Label
    Friend WithEvents LGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LLabel45 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LPictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LLabel13 As System.Windows.Forms.Label

    Dim L_nType As Integer  '口钢管钢构件类型  1：空心钢管圆管 2：方管
    Dim L_strType As String
    ''' <summary>
    ''' Codes are read the same way as L_nType: integers 1 or 2, not enum members.
    ''' </summary>
    Dim L_nGang As Integer  '口钢管钢构件钢种  1：碳素结构钢Q235B  2：低合金结构钢Q345B
    Dim L_strGang As String
    Private L_fTubeD As Double  'm,钢管外径 D
    Private L_fTubeT As Double
    ''' <summary>
    ''' The area and radius use SI base units (m^2, m) so they combine directly with the diameter in
    ''' metres.
    ''' </summary>
    Private L_fmat_ii As Double  '4.77e-2;  //m,回转半径   b1 
    Private L_fmat_AA As Double  '1.368e-3;  //m^2,截面面积
    Private L_fmat_ff As Double '货架钢构件容许承载力 (N)
    ''' <summary>
    ''' The units differ from L_fmat_ff (N), so compare them with a factor of 1000: for example,
    ''' 12.5 kN is 12500 N.
    ''' </summary>
    Private L_fPmax As Double   'KN，规范公式求得之容许荷载
    Private L_strMatName As String  '型钢名称

    ''' <summary>
    ''' InitializeComponent must run first, before any code touches the controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
