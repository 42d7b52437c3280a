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

    ' IsBold writes the text in the book's bold style and returns to the default style after it.
    Public Sub InsertString(ByVal strT As String, Optional ByVal blnSigle As Boolean = False, Optional ByVal IsBold As Boolean = False)
        If Not gblnSigleCalc Then
            If IsBold Then frmBk.SetBlackBold()
            frmBk.WriteS(strT, False)
            If IsBold Then frmBk.SetDefault()
        Else
            If blnSigle Then
                If IsBold Then MdiMain.frmM.BookFast.SetBlackBold()
                MdiMain.frmM.BookFast.WriteS(strT, False)
                If IsBold Then MdiMain.frmM.BookFast.SetDefault()
            End If
        End If

    End Sub

    Public Sub InsertLineString(Optional ByVal strT As String = "", Optional ByVal blnSigle As Boolean = False, Optional ByVal IsBold As Boolean = False)

        If Not gblnSigleCalc Then
            If IsBold Then frmBk.SetBlackBold()
            frmBk.WriteS(strT, True)
            If IsBold Then frmBk.SetDefault()
        Else
            If blnSigle Then
                If IsBold Then MdiMain.frmM.BookFast.SetBlackBold()
                MdiMain.frmM.BookFast.WriteS(strT, True)
                If IsBold Then MdiMain.frmM.BookFast.SetDefault()
            End If
        End If

    End Sub

End Class
