' Calc syncs data with this form first, then writes output through gclsOutPut unless IsTableJSS
' returns True for calType.
Option Strict On '强制要求变量的数据类型转换为小类型数据时采用显式调用命令
Option Explicit On '强制要求所有的变量必须在使用前定义
Partial Public Class frmA
    Private Sub frmA_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Overrides Sub Calc(calType As Integer)
        Data.UpdateData(True, Me)
        '计算
        '输出计算书内容
        If IsTableJSS(calType) <> True Then gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 5, Me, "")
    End Sub
End Class
