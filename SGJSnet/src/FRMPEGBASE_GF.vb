' Partial form code that gathers input for a calculation, keeps its pictures and dependent
' controls in step with the user's choices, and runs the calculation on request. Load sets
' glngSign, initialises TuGrid1 from ComboBoxEdit9, aligns the tower group boxes, then calls
' loadpic and SetConTrol; the change handlers call these two again whenever an option they read
' changes. Calc runs the grid check and CheckData, stops if either fails, then calls UpdateData
' and, unless IsTableJSS reports True, writes output through gclsOutPut. The two grade combos fill
' strength fields from the selected index.
Option Strict Off
Option Explicit On

Imports SGJSnet.mdlPublic
Partial Public Class FRMPEGBASE_GF

    Private Sub FRMPEGBASE_GF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        glngSign = 16
        '表格出初始化
        TuGrid1.InitData(Me.ComboBoxEdit9.SelectedIndex)
       

        '初始化
        Me.TowerParam1.GroupControl3.Left = Me.TowerParam1.GroupControl2.Left
        Me.TowerParam1.GroupControl3.Top = Me.TowerParam1.GroupControl2.Top

        loadpic()

        ' Runs at load so the button state and label match the initial check box and combo values
        ' before any change event fires.
        SetConTrol()


    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged

        Me.TuGrid1.SetControl(Me.ComboBoxEdit9.SelectedIndex)

    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        ' A failed grid check leaves the form data un-updated and writes no output.
        If Me.TuGrid1.CheckAllData(c2dbl(Me.TextEdit20.Text)) = False Then Exit Sub

        ' CheckData shows its own messages, so nothing more is reported here.
        If CheckData() = False Then Exit Sub

        '更新数据 
        UpdateData(True, Me)
        ' The picture folder is app.path plus "\bmp\", which assumes app.path has no trailing
        ' separator.
        If IsTableJSS(calType) = False Then gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 5, Me, "")
    End Sub

    ''' <summary>
    ''' 检查数据
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CheckData() As Boolean
        ' Both checks always run, so both messages can appear, and the result is False if either
        ' fails. Val turns empty text into 0, so two empty boxes give 0 >= 0 and fail, and equal
        ' values such as "2.5" and "2.5" fail too.
        CheckData = True
        If Val(Me.TextEdit17.Text) >= Val(Me.TextEdit5.Text) Then
            MsgBox("桩间距应小于承台宽度，请检查！")
            CheckData = False
        End If
        ' A hollow diameter of "0" with a pile diameter of "0.8" passes; both empty fails.
        If Val(Me.PopupContainerEdit1.Text) >= Val(Me.TextEdit16.Text) Then
            MsgBox("桩空心直径应小于桩直径，请检查！")
            CheckData = False
        End If

    End Function

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        frmGeGou.ShowDialog()
    End Sub

    Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        SetConTrol()
    End Sub

    Private Sub SetConTrol()


        If Me.CheckEdit3.Checked Then

            Me.SimpleButton7.Enabled = True

        Else

            Me.SimpleButton7.Enabled = False

        End If

        ' Index 0 shows the diameter label; any other index, including -1 with nothing selected,
        ' shows the side-length label.
        If Me.ComboBoxEdit8.SelectedIndex = 0 Then

            Me.Label28.Text = "桩直径d(m)"

        Else

            Me.Label28.Text = "桩边长(m)"

        End If

    End Sub

    Public Overrides Sub SetWind(ByVal dlbT As Double)
        ' Rounds to two decimals, e.g. 0.456 becomes "0.46", before closing the popup.
        Me.PopupContainerEdit4.Text = Format(dlbT, "0.00")
        Me.PopupContainerEdit4.ClosePopup()
    End Sub

    Private Sub PopupContainerEdit4_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit4.Popup
        ' Val turns empty or non-numeric tower text into 0, like the Val calls elsewhere.
        Me.FrmWindPower_TD1.Init(Me.Name, Val(Me.TowerParam1.TextEdit3.Text))
    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ' Val makes empty or non-numeric spin text 0, which is passed on as the row count.
        TuGrid1.SetGridRows(Val(Me.SpinEdit1.Text))
    End Sub
    Private Sub loadpic()
        ' The current images are kept so they can be released once replaced.
        Dim oldImg1 As System.Drawing.Image = PictureEdit1.Image
        Dim oldImg2 As System.Drawing.Image = PictureEdit2.Image
        Dim strPath As String = app.path()
        ' With a trailing backslash the folder is appended with backslashes; otherwise forward
        ' slashes are used.
        If Strings.Right(strPath, 1) = "\" Then
            strPath += "bmp\"
        Else
            strPath += "/bmp/"
        End If
        ' PictureEdit1 always gets 3.0.1c. PictureEdit2's letter comes from ComboBoxEdit8 and
        ' CheckEdit1, and ComboBoxEdit1 adds a suffix: index 0 none, 1 "5", 2 "9". For example,
        ' ComboBoxEdit8 at 1, CheckEdit1 unchecked and ComboBoxEdit1 at 2 give 3.0.1d9.BMP.
        If ComboBoxEdit8.SelectedIndex = 0 Then
            PictureEdit1.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1c.BMP")
            If CheckEdit1.Checked Then
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1a.BMP")
                ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1a5.BMP")
                ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1a9.BMP")
                End If
            Else
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1e.BMP")
                ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1e5.BMP")
                ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1e9.BMP")
                End If
            End If
        Else
            PictureEdit1.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1c.BMP")
            ' The first bitmap loaded in this branch is released right after the second load
            ' replaces it, so only the second stays on the control.
            Dim firstImg As System.Drawing.Image = PictureEdit1.Image
            PictureEdit1.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1c.BMP")
            firstImg.Dispose()
            If CheckEdit1.Checked Then
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1b.BMP")
                ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1b5.BMP")
                ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1b9.BMP")
                End If
            Else
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1d.BMP")
                ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1d5.BMP")
                ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
                    PictureEdit2.Image = System.Drawing.Bitmap.FromFile(strPath & "3.0.1d9.BMP")
                End If
            End If

        End If

        ' An image loaded with Bitmap.FromFile keeps its file locked until disposed. The identity
        ' check keeps an image that is still displayed, as happens when ComboBoxEdit1 has no index
        ' from 0 to 2 and PictureEdit2 is not reassigned.
        If oldImg1 IsNot Nothing AndAlso oldImg1 IsNot PictureEdit1.Image Then oldImg1.Dispose()
        If oldImg2 IsNot Nothing AndAlso oldImg2 IsNot PictureEdit2.Image Then oldImg2.Dispose()

    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        loadpic()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        loadpic()

    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        loadpic()
        SetConTrol()
    End Sub
    ''' <summary>
    ''' Maps a grade name to a strength by exact, case-sensitive match, e.g. "HRB400" gives 360; any
    ''' other name, including empty, gives 270.
    ''' </summary>
    Private Function Getfy(ByVal strGJ As String) As Double
        If strGJ = "HPB235" Then Return 210
        If strGJ = "HPB300" Then Return 270
        If strGJ = "HRB335" Then Return 300
        If strGJ = "HRBF335" Then Return 300
        If strGJ = "HRB400" Then Return 360
        If strGJ = "HRBF400" Then Return 360
        If strGJ = "RRB400" Then Return 360
        If strGJ = "HRB500" Then Return 435
        If strGJ = "HRBF500" Then Return 435
        If strGJ = "PCB1420" Then Return 994
        Return 270
    End Function


    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        ' Index 0 gives 210, 1 gives 270, 2–3 give 300, 4–6 give 360, 7–8 give 435 and 9 gives
        ' 994. Any other index, including -1, falls back to 210, not the 270 that Getfy uses.
        Select Case Me.ComboBoxEdit6.SelectedIndex
            Case 0
                Me.TextEdit1.Text = "210"
            Case 1
                Me.TextEdit1.Text = "270"
            Case 2, 3
                Me.TextEdit1.Text = "300"
            Case 4, 5, 6
                Me.TextEdit1.Text = "360"
            Case 7, 8
                Me.TextEdit1.Text = "435"
            Case 9
                Me.TextEdit1.Text = "994"
            Case Else
                Me.TextEdit1.Text = "210"
        End Select

    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' Same index-to-strength mapping as ComboBoxEdit6, written to TextEdit2 instead of
        ' TextEdit1.
        Select Case Me.ComboBoxEdit3.SelectedIndex
            Case 0
                Me.TextEdit2.Text = "210"
            Case 1
                Me.TextEdit2.Text = "270"
            Case 2, 3
                Me.TextEdit2.Text = "300"
            Case 4, 5, 6
                Me.TextEdit2.Text = "360"
            Case 7, 8
                Me.TextEdit2.Text = "435"
            Case 9
                Me.TextEdit2.Text = "994"
            Case Else
                Me.TextEdit2.Text = "210"
        End Select

    End Sub

End Class
