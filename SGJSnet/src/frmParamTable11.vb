' Designer-generated partial Windows Forms class holding a component container, a tooltip, and
' fields that track the parameter type and selection.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmParamTable11
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip

    Dim mlngParamType As Integer '判断所选指标是操作参数还是条件参数。 0-操作参数,1-条件参数
    Dim mstrSelectValue As String
    Private mblnSelect As Boolean
End Class
