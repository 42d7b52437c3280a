' Designer-side partial of a BaseForm-derived form: the constructor builds its controls through
' InitializeComponent, and Dispose frees the designer component container before the base class
' disposes. It declares labels, a DevExpress tab page and group box, and fields for a member type
' code, steel grade, tube diameter and wall thickness, section properties, design strength and
' axial capacity.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLianQN
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal, not from a finalizer, and is
        ' skipped when it is Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal always runs last, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LLabel20 As System.Windows.Forms.Label
    Friend WithEvents LLabel4 As System.Windows.Forms.Label
    Friend WithEvents LLabel5 As System.Windows.Forms.Label
    Friend WithEvents LLabel27 As System.Windows.Forms.Label
    Friend WithEvents LLabel19 As System.Windows.Forms.Label
    Friend WithEvents LLabel18 As System.Windows.Forms.Label
    Friend WithEvents LLabel17 As System.Windows.Forms.Label
    Friend WithEvents LLabel16 As System.Windows.Forms.Label
    Friend WithEvents LLabel15 As System.Windows.Forms.Label
    Friend WithEvents LXtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LGroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel37 As System.Windows.Forms.Label
    Friend WithEvents LLabel28 As System.Windows.Forms.Label
    Friend WithEvents LLabel13 As System.Windows.Forms.Label

    Dim nType As Integer '1:普通钢柱 2：普通钢梁 3.冷弯H型钢梁
    Dim strType As String

    Dim nGang As Integer '2.钢材牌号
    Dim strGang As String
    Dim fTubeD As Double '管径
    Dim fTubeT As Double '壁厚
    Dim fmat_ii As Double '截面惯性半径（cm）
    Dim fmat_AA As Double '截面积（cm2）
    Dim fmat_ff As Double '抗压\弯强度设计值（MPa）
    Dim fPmax As Double '轴向承载力设计值Pmax(kN)

    Dim strMatName As String
End Class
