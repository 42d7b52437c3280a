' Routes a book-writing request to one of four writer routines, chosen by the calling form's name,
' after storing the bitmap and work folders in fields.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.Math

Partial Public Class Jss_Base
    Inherits ClsBK

    Dim PowerBmp As New InsertBmp

    Dim strDataPath As String
    Dim strBmpPath As String

    Dim DJSGtem As Short
    Dim strFileName As String
    Dim intFileNum As Short
    Dim strPara As String
    Dim mclsForm As System.Windows.Forms.Form


    Public Sub WriteBook(ByRef strCFG_Path As String, ByRef strWork_Path As String, ByRef clsForm As System.Windows.Forms.Form)
        ' No separator is added, so strCFG_Path must end with one: "C:\cfg\" gives "C:\cfg\bmp\".
        strBmpPath = strCFG_Path & "bmp\"

        strDataPath = strWork_Path

        ' Uppercasing makes the match case-insensitive; an unlisted form name writes nothing.
        Select Case UCase$(clsForm.Name)
            Case "FRMBASESEDIMENTATION"
                WriteBaseSeMentation(1)
            Case "FRMPEGSEDIMENTATION"
                WritePegSeMentation()
            Case "FRMCHANGELAYERMETHOD"
                WriteChangeLayer()
            Case "FRMBEFOREHANDPRESS"
                WriteBeforehandPress()
        End Select


    End Sub

End Class
