' Holds the per-form state of a form derived from BaseForm: a ClsDrawer reference, a flag, and
' paired numeric and string type and material values, with no logic of its own.
Imports DevExpress.XtraEditors
Imports ZalvaNo.Core
Imports ZalvaNo.Platform
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmXuanTiaoJSJ
    Inherits BaseForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Dim m_clsDraw As ClsDrawer
    Dim mblnShangHai As Boolean
    ''' <summary>
    ''' Declared Friend, so other code in the same assembly can read or set it; the Dim fields here
    ''' are private to the class.
    ''' </summary>
    Friend m_glngSign As Integer
    Dim L_nType As Integer
    Dim L_strType As String
    Dim L_nGang As Integer
    Dim L_strGang As String
    Dim L_fTubeD As Double
    Dim L_fTubeT As Double
    Dim L_fmat_ii As Double
    Dim L_fmat_AA As Double
    Dim L_fmat_ff As Double
    Dim L_fPmax As Double
    Dim L_strMatName As String

End Class
