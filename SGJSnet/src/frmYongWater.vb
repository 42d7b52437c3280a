' A DevExpress form where the user picks one of five calculation cases in ComboBoxEdit1; each case
' enables its own set of input fields and loads a matching pair of diagram images. Load and every
' selection change run the same path, Combo1Click, which first sets which fields are enabled and
' then swaps the pictures. The two button editors open the frmCalcuRo and frmCalcuR forms, with
' UpdateData(True) called before and UpdateData(False) after each one. Calc checks the inputs for
' the selected case, then calls UpdateData(True) and, unless IsTableJSS rejects the call type,
' writes output through gclsOutPut.
Imports DevExpress.XtraEditors.Controls


Partial Public Class frmYongWater

    ''' <summary>
    ''' Sets the shared glngSign to 11 before anything else runs, then applies the initial combo
    ''' selection so the fields and images match it from the start.
    ''' </summary>
    Private Sub frmYongWater_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        glngSign = 11
        Combo1Click()
    End Sub
    ''' <summary>
    ''' SetEnbled must run before LoadLabelPicture, because Case 4 of SetEnbled changes Label6's
    ''' caption as well as the enabled fields.
    ''' </summary>
    Private Sub Combo1Click()
        SetEnbled()
        LoadLabelPicture()
    End Sub
    ''' <summary>
    ''' Disables every case-dependent label and editor, then re-enables only those the selected case
    ''' needs; if the index is outside 0–4 (e.g. -1), all of them stay disabled.
    ''' </summary>
    Private Sub SetEnbled()
        Me.Label3.Enabled = False
        Me.Label4.Enabled = False
        Me.Label5.Enabled = False
        Me.Label6.Enabled = False
        Me.Label9.Enabled = False
        Me.Label10.Enabled = False
        Me.Label11.Enabled = False

        Me.TextEdit1.Enabled = False
        Me.TextEdit2.Enabled = False
        Me.TextEdit3.Enabled = False
        Me.TextEdit6.Enabled = False
        Me.TextEdit7.Enabled = False

        Me.ButtonEdit1.Enabled = False
        Me.ButtonEdit2.Enabled = False

        ' Label6 is reset to the phreatic aquifer thickness caption on every call, so leaving Case
        ' 4 undoes its confined-aquifer caption.
        Me.Label6.Text = "潜水含水层厚度H(m)"
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0
                Me.Label11.Enabled = True
                Me.TextEdit7.Enabled = True

                Me.Label6.Enabled = True
                Me.TextEdit6.Enabled = True

                Me.Label10.Enabled = True
                Me.ButtonEdit1.Enabled = True

                Me.Label9.Enabled = True
                Me.ButtonEdit2.Enabled = True
            Case 1
                Me.Label10.Enabled = True
                Me.ButtonEdit1.Enabled = True

                Me.Label6.Enabled = True
                Me.TextEdit6.Enabled = True

                Me.Label4.Enabled = True
                Me.TextEdit1.Enabled = True

                Me.Label9.Enabled = True
                Me.ButtonEdit2.Enabled = True

                Me.Label3.Enabled = True
                Me.TextEdit2.Enabled = True
            Case 2
                Me.Label11.Enabled = True
                Me.TextEdit7.Enabled = True

                Me.Label9.Enabled = True
                Me.ButtonEdit2.Enabled = True

                Me.Label5.Enabled = True
                Me.TextEdit3.Enabled = True

                Me.Label10.Enabled = True
                Me.ButtonEdit1.Enabled = True
            Case 3
                Me.Label11.Enabled = True
                Me.TextEdit7.Enabled = True

                Me.Label9.Enabled = True
                Me.ButtonEdit2.Enabled = True

                Me.Label5.Enabled = True
                Me.TextEdit3.Enabled = True

                Me.Label10.Enabled = True
                Me.ButtonEdit1.Enabled = True

                Me.Label3.Enabled = True
                Me.TextEdit2.Enabled = True
            ' Case 4 is the only case that enables TextEdit6, TextEdit1 and TextEdit3 together,
            ' which matches the two checks in the Else branch of Calc.
            Case 4
                Me.Label6.Enabled = True
                Me.TextEdit6.Enabled = True

                Me.Label4.Enabled = True
                Me.TextEdit1.Enabled = True

                Me.Label5.Enabled = True
                Me.TextEdit3.Enabled = True

                Me.Label10.Enabled = True
                Me.ButtonEdit1.Enabled = True

                Me.Label9.Enabled = True
                Me.ButtonEdit2.Enabled = True

                ' In this case TextEdit6 holds the confined aquifer's initial head H0, not the
                ' thickness H.
                Me.Label6.Text = "承压水含水层初始水头H0(m)"
        End Select
    End Sub
    Private Sub LoadLabelPicture()
        ' If an image file is missing, FromFile throws and the assignment is skipped, so that
        ' PictureEdit keeps its old image and the dispose checks below leave it alone.
        On Error Resume Next
        Dim ImgPath As String = app.path
        ' The folder separator follows app.path's trailing character: "C:\app\" becomes
        ' "C:\app\bmp\", while a path without a trailing backslash gets "/bmp/".
        If Strings.Right(ImgPath, 1) = "\" Then
            ImgPath &= "bmp\"
        Else
            ImgPath &= "/bmp/"
        End If

        ' The old images are kept so they can be disposed only after the new ones are in place;
        ' disposing them earlier would leave the controls holding disposed images.
        Dim oldImg1 As Image = Me.PictureEdit1.Image
        Dim oldImg2 As Image = Me.PictureEdit2.Image
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0
                Me.PictureEdit1.Image = Image.FromFile(ImgPath & "9.0.1.bmp")
                Me.PictureEdit2.Image = Image.FromFile(ImgPath & "a9.0.1.bmp")
            Case 1
                Me.PictureEdit1.Image = Image.FromFile(ImgPath & "9.1.1.bmp")
                Me.PictureEdit2.Image = Image.FromFile(ImgPath & "a9.1.1.bmp")
            Case 2
                Me.PictureEdit1.Image = Image.FromFile(ImgPath & "9.2.1.bmp")
                Me.PictureEdit2.Image = Image.FromFile(ImgPath & "a9.2.1.bmp")
            Case 3
                Me.PictureEdit1.Image = Image.FromFile(ImgPath & "9.3.1.bmp")
                Me.PictureEdit2.Image = Image.FromFile(ImgPath & "a9.3.1.bmp")
            Case 4
                Me.PictureEdit1.Image = Image.FromFile(ImgPath & "9.4.1.bmp")
                Me.PictureEdit2.Image = Image.FromFile(ImgPath & "a9.4.1.bmp")
        End Select
        ' An old image is disposed only when a new one actually replaced it, which also covers an
        ' unchanged image when the index matches no case.
        If oldImg1 IsNot Nothing AndAlso oldImg1 IsNot Me.PictureEdit1.Image Then oldImg1.Dispose()
        If oldImg2 IsNot Nothing AndAlso oldImg2 IsNot Me.PictureEdit2.Image Then oldImg2.Dispose()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Combo1Click()
    End Sub

    ''' <summary>
    ''' UpdateData(True) before and UpdateData(False) after the dialog frame the frmCalcuRo.ShowMe
    ''' call; the same pattern applies with frmCalcuR below.
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        Call UpdateData(True, Me)
        frmCalcuRo.ShowMe()
        Call UpdateData(False, Me)
    End Sub

    Private Sub ButtonEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit2.EditValueChanged

    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        Call UpdateData(True, Me)
        frmCalcuR.ShowMe()
        Call UpdateData(False, Me)
    End Sub

    ''' <summary>
    ''' Validation stops at the first failed check, shows a message, focuses the offending field and
    ''' skips any output. Equal values pass, because only "greater than" fails; for example, H = 10
    ''' with Sd = 12 fails, while Sd = 10 passes.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        If ComboBoxEdit1.SelectedIndex = 0 Then
            If (c2dbl(Me.TextEdit7.Text) > c2dbl(Me.TextEdit6.Text)) Then
                MsgBox("基坑地下水位设计降深Sd不应大于潜水含水层厚度H !", MsgBoxStyle.OkOnly, "提示")
                Me.TextEdit7.Focus()
                Exit Sub
            End If
        ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
            If (c2dbl(Me.TextEdit1.Text) > c2dbl(Me.TextEdit6.Text)) Then
                MsgBox("降水后基坑内水位至底部不透水层距离h不应大于潜水含水层厚度H !", MsgBoxStyle.OkOnly, "提示")
                Me.TextEdit1.Focus()
                Exit Sub
            End If
        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then

        ElseIf ComboBoxEdit1.SelectedIndex = 3 Then
            If (c2dbl(Me.TextEdit2.Text) > c2dbl(Me.TextEdit3.Text)) Then
                MsgBox("过滤器进入承压水部分长度l不应大于承压水含水层厚度M!", MsgBoxStyle.OkOnly, "提示")
                Me.TextEdit2.Focus()
                Exit Sub
            End If
        Else
            If (c2dbl(Me.TextEdit3.Text) > c2dbl(Me.TextEdit6.Text)) Then
                MsgBox("承压水含水层厚度M不应大于承压水含水层的初始水头高度H0!", MsgBoxStyle.OkOnly, "提示")
                Me.TextEdit3.Focus()
                Exit Sub
            End If
            If (c2dbl(Me.TextEdit1.Text) > c2dbl(Me.TextEdit3.Text)) Then
                MsgBox("降水后基坑内水位至底部不透水层距离h不应大于承压水含水层厚度M !", MsgBoxStyle.OkOnly, "提示")
                Me.TextEdit1.Focus()
                Exit Sub
            End If
        End If

        ' Output is written to fixed subfolders of app.path, and only when IsTableJSS returns
        ' False for calType.
        Call UpdateData(True, Me)
        If Not IsTableJSS(calType) Then gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 7, Me, "")
    End Sub

End Class
