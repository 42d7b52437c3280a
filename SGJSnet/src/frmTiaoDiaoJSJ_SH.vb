' Loads a diagram image and shows the wind sub-control with its check box ticked and hidden. Calc
' calls UpdateData on this form, then calls WriteBook with 603 unless IsTableJSS is True for the
' given type.
Partial Public Class frmTiaoDiaoJSJ_SH
    Private Sub frmTiaoDiaoJSJ_SH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        glngModSign = 1
        Call LoadControl()
        Call LoadPic()
    End Sub
    Public Overrides Sub Calc(ByVal calType As Integer)
        Call UpdateData(True, Me)

        If Not IsTableJSS(calType) Then
            Call gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 603, Me, "")
        End If
    End Sub
    Private Sub LoadPic()
        Dim s1 As String
        s1 = app.path
        ' A separator is added only when the path lacks one, so the image path gets exactly one.
        If Strings.Right(s1, 1) <> "\" Then
            s1 = s1 & "/"
        Else
            s1 = s1
        End If
        PictureEdit1.Image = System.Drawing.Image.FromFile(s1 & "bmp/16.05.diao-1.bmp")

    End Sub
    Private Sub LoadControl()
        Wind_JSJ1.Visible = True
        Wind_JSJ1.CheckEdit1.Checked = True
        Wind_JSJ1.CheckEdit1.Visible = False
    End Sub

End Class
