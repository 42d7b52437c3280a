' Declares the designer-held fields of the form frmBeamA: labels, a DevExpress text box and combo
' box for the Tuozuo_CaoGang values, and plain fields holding an integer type code, a parameter
' string and its description.
Imports DevExpress.XtraEditors.Repository
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBeamA
    Inherits SGJSnet.BaseForm

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because this field is declared WithEvents, other parts of the class can handle its events
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents Tuozuo_CaoGangDist As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Tuozuo_CaoGangType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label

    Dim nGuiFanType As Integer
    Public mstrParam As String '主要参数
    Public mstrDis As String '主要参数描述
    Dim m_glngSign As Integer

End Class
