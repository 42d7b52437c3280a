' Designer-generated half of a form class. The constructor builds the form's controls, and Dispose
' releases the designer's component container before handing off to the base form. The class also
' holds the controls as event-bound fields, and three fields for state.
Imports DevExpress.XtraEditors
Imports SGJSnet.structBeamData
Imports SGJSnet.structTableGrpID
Imports SGJSnet.structColumnData
Imports SGJSnet.structCrossBracing
Imports GarlaVik
Imports GarlaVik.clsCevent
Imports GarlaVik.clsCVariant

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBJLunKouXT
    Inherits BaseForm

    ''' <summary>
    ''' InitializeComponent must run first so that every control field below is non-null before the
    ''' form is shown.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, so managed components are
        ' left alone. The null check covers forms whose designer created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach directly to these controls' events.
    ''' </summary>
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label23 As Label
    Friend WithEvents BtnStructCoff As Button
    Friend WithEvents Label51 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label59 As Label

    ''' <summary>
    ''' Dim at class level makes these Private; mblnShangHai starts False until assigned.
    ''' </summary>
    Dim m_clsDraw As ClsDrawer
    Dim mblnShangHai As Boolean
    ''' <summary>
    ''' It starts as 0; ShowMe sets 19 or 20, and Data's handler reads it to pick the beam frame.
    ''' </summary>
    Friend m_glngSign As Integer
End Class
