''' <summary>
''' Reference drawing form; its picture and note are set in the designer.
''' </summary>
Partial Public Class frmXuanTiaoMap1

End Class
