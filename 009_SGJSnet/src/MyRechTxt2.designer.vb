Option Strict Off
Public Class MyRechTxt2
    Public MyRechTxt1 As MyRechTxt2
    Public SelFontSize As Double
    Public SelColor As System.Drawing.Color
    Private mSelStart As Integer
    Public Property SelStart As String
        Get
            SelStart = mSelStart
        End Get
        Set(ByVal Value As String)
            mSelStart = CInt(Val(Value))
        End Set
    End Property
    Public SelBold As Boolean

    Public Sub InsertString(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If Not gblnSigleCalc Then
            frmBk.WriteS(strT, False)
        Else
            If blnSigle Then
                MdiMain.frmM.BookFast.WriteS(strT, False)
            End If
        End If

    End Sub

    Public Sub InsertLineString(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)

        If Not gblnSigleCalc Then
            frmBk.WriteS(strT, True)
        Else
            If blnSigle Then
                MdiMain.frmM.BookFast.WriteS(strT, True)
            End If
        End If

    End Sub

End Class
