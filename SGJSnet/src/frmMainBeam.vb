' Declares part of a form derived from BaseForm: its DevExpress combo box, text edit, grid view,
' group, picture and tab page controls, two buttons and labels, plus a table, a ClsDrawer
' reference and a flag. Disposal releases the designer components container before the base form.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports BaseOp
Imports DevExpress.XtraTab
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils
Imports SGJ_Model

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainBeam
    Inherits BaseForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing if no designer components were created, and it is only
        ' released on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so BaseForm can release its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls' events.
    ''' </summary>
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Picture1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so code outside the form can read or replace this table.
    ''' </summary>
    Public dt1 As DataTable
    Dim m_clsDraw As ClsDrawer
    ''' <summary>
    ''' Starts as False until some code sets it.
    ''' </summary>
    Dim mblnShangHai As Boolean

End Class
