' Writes images and Greek-letter symbols into a document through the shared frmBk object, whose
' selection, WriteS and InesertImage members do the actual insertion. InsertBmp maps integer codes
' either to characters written with WriteS or to bitmap files under a bmp folder, which go through
' Pow_InsertBmpFile. That method changes the selection's paragraph line spacing around each image
' and restores it afterwards. MyRechTxt2 keeps selection values for callers and forwards strings
' to WriteS with a True or False second argument.
Imports TXTextControl
Imports ClassLibrary1.BookOut
Public Class InsertBmp
    Sub Pow_InsertBmpFile(ByVal strPath As String, Optional ByVal ScaleX As Double = 100, Optional ByVal ScaleY As Double = 100, Optional ByVal blnLine As Boolean = True, Optional ByVal blnSigle As Boolean = False)
        Dim buffer As Object = New Object()
        Dim oldLineHeight As Double

        ' Dir returns an empty string when no file matches, so a missing image shows a message and
        ' leaves the document untouched.
        If Dir(strPath) <> "" Then
            '插入图片
            oldLineHeight = frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing
            frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing = 100
            frmBk.InesertImage(strPath, ScaleX, ScaleY)
            If blnLine = True Then
                frmBk.WriteS("")
            End If
            frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing = oldLineHeight
        Else
            MsgBox("要插入的图片文件:" & strPath & "不存在!")
        End If
    End Sub

    '插入类似Unicode编码的符号
    Sub InsertLaDing(ByVal strPath As String, ByVal nMark As Integer, Optional ByVal blnSigle As Boolean = False)
        Dim vOut1 As Object
        ' vOut1 is typed Object, so the WriteS calls below bind late at run time.
        vOut1 = frmBk
        '插入拉丁符号
        If nMark = 1 Then
            vOut1.WriteS("α")
        ElseIf nMark = 2 Then
            vOut1.WriteS("β")
        ElseIf nMark = 3 Then
            vOut1.WriteS("γ")
        ElseIf nMark = 4 Then
            vOut1.WriteS("θ")
        ElseIf nMark = 5 Then
            vOut1.WriteS("φ")
        ElseIf nMark = 6 Then
            vOut1.WriteS("σ")
        ElseIf nMark = 7 Then
            vOut1.WriteS("λ")
        ElseIf nMark = 8 Then
            vOut1.WriteS("ξ")

        ElseIf nMark = 9 Then
            vOut1.WriteS("∑")
        ElseIf nMark = 10 Then
            vOut1.WriteS("η")
        ElseIf nMark = 11 Then
            vOut1.WriteS("τ")
        ElseIf nMark = 13 Then
            vOut1.WriteS("ρ")

        ElseIf nMark = 19 Then
            vOut1.WriteS("π")
        ElseIf nMark = 20 Then
            vOut1.WriteS("Ψ")
        ElseIf nMark = 21 Then
            vOut1.WriteS("φ")
        ElseIf nMark = 22 Then
            vOut1.WriteS("μ")
        ElseIf nMark = 23 Then
            vOut1.WriteS("σ")
        ElseIf nMark = 24 Then
            vOut1.WriteS("δ")

        End If
    End Sub

    '插入一些特殊符号
    Sub InsertTeSu(ByVal strPath As String, ByVal nMark As Integer, Optional ByVal blnSigle As Boolean = False)
        Dim vOut1 As Object
        vOut1 = frmBk
        ' strPath must end with a separator: strPath "d\" with nMark 1 gives "d\bmp\TESU_EPA.BMP",
        ' inserted at 100 by 100 scale; codes outside 1 to 9 do nothing.
        Select Case nMark
            Case 1
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_EPA.BMP"))
            Case 2
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_AHE.BMP"))
            Case 3
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_EPiao.BMP"))
            Case 4
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_UtPa.bmp"))
            Case 5
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_HeDrP.bmp"))

            Case 6
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_UrPa.bmp"))
            Case 7
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_DRTA2.bmp"))
            Case 8
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_FaiCU.bmp"))
            Case 9
                Pow_InsertBmpFile((strPath & "bmp\" & "TESU_TaoAT.bmp"))

        End Select
    End Sub
End Class
Public Class MyRechTxt2
    '窗体中用到的RechTxt控件,专用于一些接口
    Public MyRechTxt1 As MyRechTxt2
    Public SelFontSize As Double
    Public SelColor As Drawing.Color
    Private mSelStart As Integer
    Public SelBold As Boolean
    ''' <summary>
    ''' The getter turns mSelStart into text; the setter keeps the old value when parsing fails, so
    ''' "12" sets 12 while "abc" changes nothing.
    ''' </summary>
    Public Property SelStart() As String
        Get
            Return mSelStart
        End Get
        Set(ByVal value As String)
            Dim nStart As Integer
            If Integer.TryParse(value, nStart) Then
                mSelStart = nStart
            End If
        End Set
    End Property
    Public Sub New()
    End Sub
    ''' <summary>
    ''' InsertString and InsertLineString differ only in the second WriteS argument: False here,
    ''' True below.
    ''' </summary>
    Public Sub InsertString(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        frmBk.WriteS(strT, False)
    End Sub

    Public Sub InsertLineString(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        frmBk.WriteS(strT, True)
    End Sub
End Class
