' ShowMe picks a mode (1 or any other value), prefills the text box from Data under that mode's
' key, loads the matching diagram and shows the dialog modally; the buttons then report through
' gstrReturnVal and gstrReturnVal1 and dispose the form.
Partial Public Class frmHengXiangTip
    Private mblnS As Integer
    Private lngTemp As Long

    Public Sub ShowMe(Optional ByVal lngS As Long = 1)
        mblnS = lngS

        If mblnS = 1 Then
            lngTemp = Data.FindValue("扣件式楼层参数", "")
        Else
            lngTemp = Data.FindValue("悬挑式楼层参数", "")
        End If

        ' A result of -1 from FindValue leaves the text box at its designer value.
        If Not lngTemp = -1 Then
            TextEdit1.Text = Data.getdata(lngTemp)
        End If


        Call loadpic()
        ShowDialog(MdiMain.frmM)
    End Sub

    Private Sub loadpic()
        Dim strTemp As String

        strTemp = app.path
        ' Both "C:\x" and "C:\x\" become "C:\x\bmp\".
        If Strings.Right(strTemp, 1) = "\" Then
            strTemp = strTemp + "bmp\"
        Else
            strTemp = strTemp + "\bmp\"
        End If

        If mblnS = 1 Then
            PictureEdit1.Image = Image.FromFile(strTemp + "Z3.0.1.bmp")

        Else
            ' Outside mode 1, the global glngSign chooses between two diagrams.
            If glngSign = 19 Then
                PictureEdit1.Image = Image.FromFile(strTemp + "Z3.0.4.bmp")
            Else
                PictureEdit1.Image = Image.FromFile(strTemp + "Z3.0.3.bmp")
            End If
        End If
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If mblnS = 1 Then
            gstrReturnVal = TextEdit1.Text
        Else
            gstrReturnVal = TextEdit1.Text
        End If

        ' Callers read "1" as confirmed; Cancel's empty value leaves gstrReturnVal unchanged.
        gstrReturnVal1 = "1"
        Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Dispose()
    End Sub


End Class
