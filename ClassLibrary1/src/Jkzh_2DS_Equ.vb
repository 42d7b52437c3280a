' Writes the level-one heading (cement-soil wall code formulas) and restores default formatting;
' Write_Jing_Book then only releases the image helper and writes nothing.
Imports TXTextControl

Public Class Jkzh_2DS_Equ
    Inherits ReportWriterBase

    Private PowerBmp As New InsertBmp

    Public Sub New()

    End Sub

    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)

        JSS_Title()
        Write_Jing_Book(strPath, strWork)

    End Sub

    Public Sub Write_Jing_Book(ByRef strPath As String, ByRef strWork As String)

        PowerBmp = Nothing

    End Sub

    Private Sub JSS_Title()
        WriteT1("水泥土墙规范计算公式")
        SetDefault()
    End Sub
End Class
