' Designer half of a form derived from BaseForm: it declares the DevExpress bar and group
' controls, the WinForms labels and the form's state fields, and disposes the designer component
' container along with the form.
Imports Cons = SGJSnet.Constant
Imports System
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmXuanTiaoJSJ_FA
    Inherits SGJSnet.BaseForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block still lets the base form dispose even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label

    Public blnShowDlg As Boolean
    Public mstrFileName As String
    Public mLouChen, mbii, mhii As String
    Public mBlnJiaoCuo As Integer
    Private mstrPicRect As String
    ''' <summary>
    ''' This is truncated to seven decimals, so it is about 0.00000005 smaller than Math.PI.
    ''' </summary>
    Const PI As Double = 3.1415926          ' 圆周率定数
    Private m_clsDraw As ClsDrawer
    Dim strPath As String
    Dim m_PK_WK As Integer = 0
    Dim m_JSJ_Type As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any control field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
