' Declares the designer-managed controls of a BaseForm-derived form (labels, a group control and a
' popup container) and three public string fields, builds them through InitializeComponent when
' constructed, and releases the component container on disposal.
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDbPanKouBeamGZ2021
    Inherits BaseForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any handler with a Handles clause on these controls follow them when the
    ''' field is reassigned.
    ''' </summary>
    Friend WithEvents LBeamKua As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label

    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents LxMat As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label58 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public and unset here, so callers may assign these strings after construction.
    ''' </summary>
    Public mstrParam As String
    Public mstrDis As String
    Public mstrDisSave As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization,
        ' and only when the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case so BaseForm can clean up too.
        MyBase.Dispose(disposing)
    End Sub

End Class
