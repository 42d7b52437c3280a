''' <summary>
''' Holds one MyRechTxt2 instance, created in the constructor and exposed as MyRechTxt1.
''' </summary>
Public Class frmTestMyControl1
    Public MyRechTxt1 As MyRechTxt2
    Sub New()
        MyRechTxt1 = New MyRechTxt2
    End Sub
End Class
