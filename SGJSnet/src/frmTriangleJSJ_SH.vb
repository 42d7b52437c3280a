' Form that adapts its labels, panels and diagrams to the blnSH mode when it loads, then
' validates, stores and reports its input when Calc runs. Calc runs CheckData first, then hands
' the form to Data.UpdateData, then writes a report with code 606 unless IsTableJSS claims the
' calculation type. blnSH is shared state read by layout, pictures and validation, so it must be
' set before the form loads.
Imports GarlaVik

Partial Public Class frmTriangleJSJ_SH

    Private Sub frmTriangleJSJ_SH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        LoadControl()
        LoadPic()

    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim Success As Boolean

        Success = CheckData()
        If Not Success Then Exit Sub

        ' Validation comes first, so rejected input is never copied into Data.
        Data.UpdateData(True, Me)

        ' The report book is written only when IsTableJSS returns False for calType.
        If Not IsTableJSS(calType) Then gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 606, Me, "")
    End Sub
    ''' <summary>
    ''' Unless blnSH is 1 (total height hidden), rejects input unless total height (TextEdit13) is strictly greater than upper frame height
    ''' (TextEdit6). Val gives 0 for empty text, so an empty total fails.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim Passed As Boolean
        Passed = False
        ' Example: total 3 and upper 5 gives 3 <= 5, so the message shows and Exit Function
        ' returns the Boolean default, False.
        If blnSH <> 1 AndAlso Val(TextEdit13.Text) <= Val(TextEdit6.Text) Then
            MsgBox("上部架体高度与架体总高度数据不合理，请检查!")
            TextEdit13.Focus()
            Exit Function
        End If
        Passed = True
        Return Passed
    End Function

    Private Sub LoadPic()

        Dim strTemp As String = app.path()

        ' Ensure a trailing separator so the bitmap paths join correctly.
        If Strings.Right(strTemp, 1) <> "\" Then
            strTemp = strTemp & "/"
        Else
            strTemp = strTemp
        End If
        ' Any blnSH value other than 0 or 1 leaves both pictures as they were.
        If blnSH = 0 Then
            PictureEdit1.Image = Image.FromFile(strTemp & "bmp/16.01.SmallLargeJSJ-2.bmp")
            PictureEdit2.Image = Image.FromFile(strTemp & "bmp/16.01.SmallLargeJSJ-3.bmp")
        ElseIf blnSH = 1 Then
            PictureEdit1.Image = Image.FromFile(strTemp & "bmp/16.01.tiaodiao-1.bmp")
            PictureEdit2.Image = Image.FromFile(strTemp & "bmp/16.01.tiaodiao-2.bmp")
        End If

    End Sub
    Private Sub LoadControl()
        ' Mode 1 hides the wind and second groups, grows the first group to 421, and shows
        ' TextEdit14 with its toggle.
        If blnSH = 1 Then
            Label1.Text = "挑支架立杆纵距"
            Label2.Text = "挑支架立杆横距"
            Label3.Text = "挑支架立杆步距"
            Label4.Text = "斜支杆水平投影长"
            Label7.Text = "斜支杆竖向高度"
            Label5.Text = "挑架架体高度"
            Wind_JSJ1.Visible = False
            GroupControl2.Visible = False
            GroupControl1.Height = 421
            Label15.Visible = True
            TextEdit14.Visible = True
            CheckEdit1.Visible = True
        Else
            ' The wind option is forced on and its checkbox hidden, so the user cannot clear it.
            Wind_JSJ1.Visible = True
            Wind_JSJ1.CheckEdit1.Checked = True
            Wind_JSJ1.CheckEdit1.Visible = False
            GroupControl2.Visible = True
            Label15.Visible = False
            TextEdit14.Visible = False
            CheckEdit1.Visible = False
        End If
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' TextEdit14 can be edited only while CheckEdit1 is checked.
        If CheckEdit1.Checked Then
            TextEdit14.Enabled = True
        Else
            TextEdit14.Enabled = False
        End If
    End Sub
End Class
