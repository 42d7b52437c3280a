' Computes a foundation bearing capacity value from a characteristic value, two correction
' coefficients, two unit weights, a depth and a width, then returns it to the caller through the
' shared gstrReturnVal. ShowMe seeds the width field and opens the form modally. Activated and
' Deactivate sync the controls with Data by calling UpdateData with opposite flags. Lookup buttons
' open frmTable or frmParamShow, which answer through gstrReturnVal; it is cleared before each
' call, so an empty value means nothing was picked.
Partial Public Class frmBaseSupportCalcu
    ''' <summary>
    ''' Holds the width passed to ShowMe, but the calculation rereads the width from TextEdit4.
    ''' </summary>
    Dim mB As Double
    Public Sub ShowMe(ByVal B As Double)
        mB = B
        TextEdit4.Text = mB
        Me.ShowDialog(frmM)
    End Sub

    Private Sub loadpic()
        Dim pic As String

        pic = My.Application.Info.DirectoryPath

        ' Chooses the separator from the trailing character, so both branches produce a valid path
        ' to the bmp folder.
        If Strings.Right(pic, 1) = "\" Then
            pic = pic & "bmp\"
        Else
            pic = pic & "/bmp/"
        End If

        PictureEdit1.Image = Image.FromFile(pic & "1.2.bmp")
    End Sub

    Private Sub frmBaseSupportCalcu_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Data.UpdateData(False, Me)

    End Sub


    Private Sub frmBaseSupportCalcu_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate

        Data.UpdateData(True, Me)

    End Sub


    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        '承载力特征值
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim b As Double

        Data.UpdateData(True, Me)

        Dim d As Double
        Dim B1 As Double
        Dim fak, nys, nyd, gam, yt As Double

        b = Val(TextEdit4.Text)

        ' Clamps the width to the range 3 to 6; 8 becomes 6, and 2 becomes 3, which makes the
        ' width term zero.
        If b > 6 Then b = 6
        If b < 3 Then b = 3

        fak = c2dbl(ButtonEdit1.Text)
        nys = c2dbl(ButtonEdit2.Text)
        nyd = c2dbl(ButtonEdit3.Text)
        d = c2dbl(TextEdit1.Text.ToString())
        gam = c2dbl(TextEdit2.Text)
        yt = c2dbl(TextEdit3.Text)

        ' With fak=150, nys=0.3, gam=18, b=4, nyd=1.6, yt=18 and d=1.5, the result is
        ' 150+5.4+28.8=184.2.
        B1 = fak + nys * gam * (b - 3) + nyd * yt * (d - 0.5)

        Data.SetValue("地基承载力设计值", B1, "")
        Data.SetValue("计算地基承载力设计值", B1, "")

        ' The saved order (fak, nys, gam, b, d, yt, nyd) differs from the input order, and b is
        ' stored after clamping.
        Data.SetValue("参数1", fak & "," & nys & "," & gam & "," & b & "," & d & "," & yt & "," & nyd, "")

        gstrReturnVal = B1

        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        gstrReturnVal = ""
        Me.Close()
    End Sub

    Private Sub frmBaseSupportCalcu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadpic()
    End Sub


    Private Sub ButtonEdit2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        Dim v As String
        Dim intPos As Integer
        '地基承载力修正系数
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1010", True)
        If gstrReturnVal <> "" Then
            ' Splits the pair at the first comma: the left part fills ButtonEdit2 and the
            ' remainder fills ButtonEdit3.
            intPos = InStr(1, gstrReturnVal, ",")
            v = Strings.Left(gstrReturnVal, intPos - 1)
            ButtonEdit2.Text = v
            v = Strings.Right(gstrReturnVal, Len(gstrReturnVal) - intPos)
            ButtonEdit3.Text = v
            Data.UpdateData(True, Me)
        End If
    End Sub

    ''' <summary>
    ''' Same as ButtonEdit2's handler, so either button fills both coefficients.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        Dim v As String
        Dim intPos As Integer
        '地基承载力修正系数
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1010", True)
        If gstrReturnVal <> "" Then
            intPos = InStr(1, gstrReturnVal, ",")
            v = Strings.Left(gstrReturnVal, intPos - 1)
            ButtonEdit2.Text = v
            v = Strings.Right(gstrReturnVal, Len(gstrReturnVal) - intPos)
            ButtonEdit3.Text = v
            Data.UpdateData(True, Me)
        End If
    End Sub
End Class
