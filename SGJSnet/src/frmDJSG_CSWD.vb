' Partial designer form derived from BaseForm: the constructor builds its controls, Dispose frees
' the designer container before the base form, and the class holds a few labels, a button and a
' large set of private numeric, text and table fields that any method of this class can share.
Imports SGJSnet.clsGCL
Imports SGJSnet.DingEDataProcess
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.Math
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDJSG_CSWD
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form dispose even if freeing the components throws.
        Try
            ' When disposing is False, managed components are left untouched; components stays
            ' Nothing if no designer components were added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents m_c As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmdNext_add As DevExpress.XtraEditors.SimpleButton

#Region "不用改动的代码"
    ''' <summary>
    ''' Each name takes the type of the next As clause, so sg is Integer and every other name here
    ''' is Single.
    ''' </summary>
    Dim t0, gMix, tMix, gW, gc, gs, gg, tw, tc, ts, tg, ps, pg, xb, db, xb1, db1, T1, td, T2, alf, t, tt, n, Cc, cg, cw,
       ct2, clamd, ct, cdin, cdout As Single, sg As Integer, detTy, detTb, K_Ty, K_Tb, T3, gn, gm, cn, cm, Tm, T4, cs, cps, tsc, K, m, F, v, lmdd As Single
    ''' <summary>
    ''' These arrays stay Nothing until they are given a size with ReDim.
    ''' </summary>
    Dim dlt() As Single, lmd() As Single

    Dim strTmpTxtNm As String, intFileNum As Integer, strResiType As String
    Dim strExpName As String

    Dim dt As DataTable

#End Region
    ''' <summary>
    ''' Defaults to False.
    ''' </summary>
    Dim blnLoad As Boolean
End Class
