' Declares the designer-side part of a form built on BaseForm. Its labels and group boxes are
' declared WithEvents, so handlers elsewhere in the class can bind to their events. It also holds
' a drawing helper, two flags, and the parameters of one soil-nail element, where numeric codes
' sit beside matching name strings.
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.IO.File
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraTab
Imports System.Math
Imports Xceed.Words.NET
Imports Xceed.Document.NET
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPanKouXT2021
    Inherits BaseForm

    'Windows 窗体设计器所必需的

    Friend WithEvents LLabel32 As System.Windows.Forms.Label
    Friend WithEvents LLabel33 As System.Windows.Forms.Label
    Friend WithEvents LLabel31 As System.Windows.Forms.Label
    Friend WithEvents LLabel21 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel12 As System.Windows.Forms.Label
    Friend WithEvents LGroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLabel6 As System.Windows.Forms.Label
    Friend WithEvents LLabel23 As System.Windows.Forms.Label
    Friend WithEvents LLabel24 As System.Windows.Forms.Label
    Friend WithEvents LLabel25 As System.Windows.Forms.Label
    Friend WithEvents LLabel26 As System.Windows.Forms.Label
    Friend WithEvents LLabel29 As System.Windows.Forms.Label
    Friend WithEvents LLabel9 As System.Windows.Forms.Label
    Friend WithEvents LLabel14 As System.Windows.Forms.Label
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
    Friend WithEvents LLabel13 As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim is Private in Visual Basic, and nothing here assigns it, so it is Nothing
    ''' until other code creates it.
    ''' </summary>
    Dim m_clsDraw As ClsDrawer
    ''' <summary>
    ''' This is Private and starts as False until some code sets it.
    ''' </summary>
    Dim mblnShangHai As Boolean

    ''' <summary>
    ''' Friend makes this readable and writable from anywhere in the assembly, and it starts at 0.
    ''' </summary>
    Friend m_glngSign As Integer

#Region "土钉变量"
    ''' <summary>
    ''' The default value 0 matches neither listed code, so this must be assigned before it can
    ''' identify a type.
    ''' </summary>
    Private L_nType As Integer 'RG=1  TG=5
    Private L_strType As String '"土钉RG"  "土钉TG"
    ''' <summary>
    ''' An unassigned value of 0 already means rebar under the listed convention.
    ''' </summary>
    Private L_nGang As Integer  '1-钢绞线 0-钢筋
    Private L_strGang As String
    Private L_fTubeD As Double        '钢筋直径(mm)
    Private L_fTubeT As Double        '管壁厚度(mm)
    ''' <summary>
    ''' The bar count is stored as a Double, so it can feed directly into area and strength
    ''' arithmetic.
    ''' </summary>
    Private L_fmat_ii As Double       '钢筋根数
    Private L_fmat_AA As Double       '钢筋截面面积？ 
    Private L_fmat_ff As Double       '钢筋抗拉设计强度值
    Private L_fPmax As Double         '极限承载力 
    Private L_strMatName As String
#End Region
End Class
