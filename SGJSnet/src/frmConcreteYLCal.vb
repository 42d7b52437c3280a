' Computes the standard lateral pressure of freshly placed concrete on formwork and stores it as a
' named value. The click handler reads density, initial set time, placing temperature, pour rate,
' slump factor and a height through FindValue and getdata. It picks the height name and the result
' name by glngSign, then writes the result with SetValue and closes. UpdateData runs with False on
' activation and with True on deactivation and before the inputs are read.
Partial Public Class frmConcreteYLCal
    Dim mVal As Integer
    Dim mPic As System.Drawing.Image

    Private Sub loadpic()
        Dim mypath As String

        mypath = My.Application.Info.DirectoryPath
        If Strings.Right(mypath, 1) = "\" Then
            mypath = mypath & "bmp\"
        Else
            mypath = mypath & "/bmp/"
        End If
        ' The old image is disposed only after the picture control points at the new one. Copying
        ' into a new Bitmap lets the image read from the file be disposed at the end of Using,
        ' which releases the file.
        Dim oldPic As System.Drawing.Image = mPic
        Using img As System.Drawing.Image = System.Drawing.Image.FromFile(mypath & "WLOAD.bmp")
            mPic = New System.Drawing.Bitmap(img)
        End Using
        PictureEdit1.Image = mPic
        If oldPic IsNot Nothing Then oldPic.Dispose()

    End Sub

    Public Function ShowMe() As Boolean
        Me.ShowDialog()

    End Function

    Private Sub frmConcreteYLCal_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        UpdateData(False, Me)
    End Sub

    Private Sub frmConcreteYLCal_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        UpdateData(True, Me)
    End Sub

    Private Sub frmConcreteYLCal_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        loadpic()
    End Sub

    Private Sub frmConcreteYLCal_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        If mPic IsNot Nothing Then
            mPic.Dispose()
            mPic = Nothing
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton1.Click
        Dim YLval, YLval1, Beta, refval As Double
        Dim temp1, temp2, temp3, temp4, temp5 As Double

        UpdateData(True, Me)
        temp1 = getdata(FindValue("混凝土的重力密度", ""))
        temp2 = getdata(FindValue("混凝土的初凝时间", ""))
        temp3 = getdata(FindValue("混凝土的入模温度", ""))
        temp4 = getdata(FindValue("混凝土的浇筑速度", ""))

        ' Only codes 8, 9, 10, 31, 32 and 18 set temp5. Any other code leaves it at 0, so refval
        ' is 0 and no SetValue branch runs.
        If glngSign = 8 Then
            temp5 = getdata(FindValue("侧压力计算位置到顶面的高度", ""))
        ElseIf glngSign = 9 Then
            temp5 = getdata(FindValue("梁侧压力计算位置到顶面的高度", ""))
        ElseIf glngSign = 10 Then
            temp5 = getdata(FindValue("墙侧压力计算位置到顶面的高度", ""))
        ElseIf glngSign = 31 Then
            temp5 = getdata(FindValue("大梁侧压力计算位置至新浇砼顶面总高", ""))
        ElseIf glngSign = 32 Then
            temp5 = getdata(FindValue("墙梁侧压力计算位置至新浇砼顶面总高", ""))
        ElseIf glngSign = 18 Then
            temp5 = getdata(FindValue("柱模板砼侧压力计算位置至新浇砼顶面总高", ""))
        End If

        Beta = getdata(FindValue("混凝土坍落度影响修正系数", ""))

        ' A set time of 0 means none was entered, so it is derived from temperature: 25 gives
        ' 200/(25+15) = 5.
        If temp2 = 0 Then
            temp2 = 200 / (temp3 + 15)
        End If

        ' Formula 1 uses the square root of the pour rate, and formula 2 is density times height;
        ' the smaller is kept. With 24, 5, 1, 4 and height 3, formula 1 gives 0.28*24*5*1*2 = 67.2
        ' against 72, so 67.2 is stored.
        YLval = 0.28 * temp1 * temp2 * Beta * temp4 ^ 0.5
        refval = temp1 * temp5
        If YLval > refval Then YLval = refval

        ' When checked, formula 2 is used even where it is larger, which is 72 in the example
        ' above.
        If CheckBox1.Checked Then YLval = refval
        '===========================
        If glngSign = 8 Then
            SetValue("新浇混凝土", Format(YLval, "##,##0.00"), "")
        ElseIf glngSign = 9 Then
            SetValue("梁新浇混凝土", Format(YLval, "##,##0.00"), "")
        ElseIf glngSign = 10 Then
            SetValue("墙新浇混凝土侧压力", Format(YLval, "##,##0.00"), "")
        ElseIf glngSign = 31 Then
            SetValue("大梁侧模大梁侧模新浇混凝土侧压力", Format(YLval, "##,##0.00"), "")
        ElseIf glngSign = 32 Then
            SetValue("墙梁侧模大梁侧模新浇混凝土侧压力", Format(YLval, "##,##0.00"), "")
        ElseIf glngSign = 18 Then
            SetValue("柱模板新浇混凝土", Format(YLval, "##,##0.00"), "")
        End If

        Me.Close()
    End Sub


    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
        ' When checked, the inputs used only by formula 1 are disabled. When unchecked, they are
        ' enabled again and the label asks for the smaller of the two formulas.
        If Not CheckBox1.Checked Then
            Label12.Text = "新浇混凝土侧压力标准值取下列两式中的较小值"

            Label1.Enabled = True
            Label2.Enabled = True
            Label4.Enabled = True
            Label7.Enabled = True
            TextEdit2.Enabled = True
            TextEdit3.Enabled = True
            TextEdit4.Enabled = True
            TextEdit7.Enabled = True
        Else
            Label12.Text = "依据规范，新浇混凝土侧压力标准值按公式2计算取值"

            Label1.Enabled = False
            Label2.Enabled = False
            Label4.Enabled = False
            Label7.Enabled = False
            TextEdit2.Enabled = False
            TextEdit3.Enabled = False
            TextEdit4.Enabled = False
            TextEdit7.Enabled = False

        End If
    End Sub


    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Exactly one of the set-time and temperature boxes is left editable.
        TextEdit2.Enabled = False
        TextEdit3.Enabled = False
        If CheckBox2.Checked Then
            TextEdit2.Enabled = True
        Else
            TextEdit3.Enabled = True
            ' t0 is derived from T while the box is unchecked, and follows later edits to T.
            TextEdit2.Text = Format(200 / (Val(TextEdit3.Text) + 15), "##0.00")
        End If

    End Sub

    Private Sub TextEdit3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit3.TextChanged
        ' Val returns 0 for text that is not numeric, so a blank temperature gives 200/15, shown
        ' as 13.33.
        If Not CheckBox2.Checked Then TextEdit2.Text = Format(200 / (Val(TextEdit3.Text) + 15), "##0.00")
    End Sub
End Class
