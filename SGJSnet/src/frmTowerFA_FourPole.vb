' Shows and regenerates four kinds of drawing for the current file, each named by its own prefix
' followed by gCurFileName and kept in the work path. The BarSubItem handlers only reload a
' drawing's .wmf preview. The BarButtonItem handlers copy the control values with UpdateData,
' validate them with CheckData, and then call DealTu. DealTu writes the data with WriteProFile,
' runs the drawing program through SuperShell, and reloads the preview with LoadOnePic. Each
' drawing kind is identified by its lngSign number (1, 2, 7 or 8), and the same prefix must be
' used for the .T check, DealTu and LoadOnePic.
Imports System.IO

Partial Public Class frmTowerFA_FourPole
    Inherits BaseForm

    ''' <summary>
    ''' Loads the preview of the first drawing kind before the form is attached to frmM as an MDI
    ''' child and shown.
    ''' </summary>
    Public Sub ShowMe()

        Me.LoadOnePic("FuZhou1_FP" & gCurFileName)

        Me.MdiParent = frmM
        Me.Show()

    End Sub

    Private Sub frmTowerFA_FourPole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the grid that CheckData(2) later reads through ClingGrid1.dt.
        ClingGrid1.InitData()
    End Sub

    ''' <summary>
    ''' Uses "bmp\" when app.Path already ends in a backslash and "/bmp/" otherwise. Combo indexes 0
    ''' to 3 choose the first picture, and any other index leaves PictureEdit1 unchanged.
    ''' </summary>
    Private Sub loadpic()
        Dim strPicPath As String
        strPicPath = app.Path
        If Strings.Right(strPicPath, 1) = "\" Then
            strPicPath = strPicPath & "bmp\"
        Else
            strPicPath = strPicPath & "/bmp/"
        End If

        Dim oldPic1 As Image = PictureEdit1.Image
        Dim oldPic2 As Image = PictureEdit2.Image
        Dim oldPic3 As Image = PictureEdit3.Image
        If ComboBoxEdit1.SelectedIndex = 0 Then
            PictureEdit1.Image = Image.FromFile(strPicPath & "Z2.0.2.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
            PictureEdit1.Image = Image.FromFile(strPicPath & "Z2.0.1.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
            PictureEdit1.Image = Image.FromFile(strPicPath & "Z2.0.5.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 3 Then
            PictureEdit1.Image = Image.FromFile(strPicPath & "Z2.1.5.bmp")
        End If
        PictureEdit2.Image = Image.FromFile(strPicPath & "Z2.0.3.bmp")

        PictureEdit3.Image = Image.FromFile(strPicPath & "Z2.0.16.bmp")
        ' Old images are disposed only after the new ones are assigned. The IsNot check keeps
        ' PictureEdit1's image alive when no combo branch replaced it.
        If oldPic1 IsNot Nothing AndAlso PictureEdit1.Image IsNot oldPic1 Then oldPic1.Dispose()
        If oldPic2 IsNot Nothing AndAlso PictureEdit2.Image IsNot oldPic2 Then oldPic2.Dispose()
        If oldPic3 IsNot Nothing AndAlso PictureEdit3.Image IsNot oldPic3 Then oldPic3.Dispose()
    End Sub

    Private Sub BarSubItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        Me.LoadOnePic("FuZhou1_FP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' This button always starts a new drawing of kind 1.
        Call UpdateData(True, Me)
        If Not Me.CheckData() Then Exit Sub
        Me.DealTu(1, True, "FuZhou1_FP" & gCurFileName)

    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim strFindPath As String
        strFindPath = getWorkPath()
        Call UpdateData(True, Me)
        If Not Me.CheckData() Then Exit Sub
        ' A missing .T file means no earlier drawing exists, so True is passed. Otherwise False
        ' lets DealTu reopen the existing .dwg when drawing with Acad.
        If Not File.Exists(strFindPath & "\FuZhou1_FP" & gCurFileName & ".T") Then
            Me.DealTu(1, True, "FuZhou1_FP" & gCurFileName)
        Else
            Me.DealTu(1, False, "FuZhou1_FP" & gCurFileName)
        End If

    End Sub

    Private Sub BarSubItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        Me.LoadOnePic("FuZhou_li_FP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        ' Same flow as kind 1, but it checks the grid with CheckData(2) and passes sign 2.
        Call UpdateData(True, Me)
        If Not Me.CheckData(2) Then Exit Sub
        Me.DealTu(2, True, "FuZhou_li_FP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Dim strFindPath As String
        strFindPath = getWorkPath()
        Call UpdateData(True, Me)
        If Not Me.CheckData(2) Then Exit Sub
        If Not File.Exists(strFindPath & "\FuZhou_li_FP" & gCurFileName & ".T") Then
            Me.DealTu(2, True, "FuZhou_li_FP" & gCurFileName)
        Else
            Me.DealTu(2, False, "FuZhou_li_FP" & gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        Me.LoadOnePic("FourPoleJiChu_FP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        ' Kind 7 uses the CheckData(3) rule set.
        Call UpdateData(True, Me)
        If Not Me.CheckData(3) Then Exit Sub
        Me.DealTu(7, True, "FourPoleJiChu_FP" & gCurFileName)

    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim strFindPath As String
        strFindPath = getWorkPath()
        Call UpdateData(True, Me)
        If Not Me.CheckData(3) Then Exit Sub
        If Not File.Exists(strFindPath & "\FourPoleJiChu_FP" & gCurFileName & ".T") Then
            Me.DealTu(7, True, "FourPoleJiChu_FP" & gCurFileName)
        Else
            Me.DealTu(7, False, "FourPoleJiChu_FP" & gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem4.ItemClick
        Me.LoadOnePic("FourPoleJiChu_PM_FP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Call UpdateData(True, Me)
        If Not Me.CheckData(3) Then Exit Sub
        ' The next step goes ahead only if frmBaseGJ_FourPole.ShowMe(0) leaves gstrReturnVal1
        ' non-empty.
        frmBaseGJ_FourPole.ShowMe(0)
        If gstrReturnVal1 = "" Then Exit Sub
        Me.DealTu(8, True, "FourPoleJiChu_PM_FP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Dim strFindPath As String
        strFindPath = getWorkPath()
        Call UpdateData(True, Me)
        If Not Me.CheckData(3) Then Exit Sub
        ' The frmBaseGJ_FourPole step runs only for a new drawing. An existing .T file skips
        ' straight to DealTu with False.
        If Not File.Exists(strFindPath & "\FourPoleJiChu_PM_FP" & gCurFileName & ".T") Then
            frmBaseGJ_FourPole.ShowMe(0)
            If gstrReturnVal1 = "" Then Exit Sub
            Me.DealTu(8, True, "FourPoleJiChu_PM_FP" & gCurFileName)
        Else
            Me.DealTu(8, False, "FourPoleJiChu_PM_FP" & gCurFileName)
        End If
    End Sub

    ''' <summary>
    ''' lngSign selects the drawing kind, blnNew tells whether to create or reopen, and strName is
    ''' the base file name in the work path.
    ''' </summary>
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)
        Dim strCmdLine As String
        Dim strFindPath As String
        strFindPath = getWorkPath()
        ' Copies the controls again so the data that WriteProFile writes matches what is currently
        ' shown.
        Call UpdateData(True, Me)
        ' When WriteProFile returns False, nothing is launched and the preview stays as it was.
        If WriteProFile(lngSign, blnNew, strName) = False Then Exit Sub
        ' With gblnDrawWithAcad, a new drawing gets an empty command line and an existing one gets
        ' its .dwg path. For example, work path "C:\w" and strName "FuZhou1_FPa" give
        ' "C:\w\FuZhou1_FPa.dwg". Otherwise FangAnTu.exe is always run with argument 20, whatever
        ' lngSign and blnNew are.
        If gblnDrawWithAcad = True Then
            If blnNew = True Then
                strCmdLine = ""
            Else
                strCmdLine = strFindPath & "\" & strName & ".dwg"
            End If
        Else

            strCmdLine = app.Path & "\FangAnTu.exe " & 20
        End If

        ' The working directory is passed with a trailing backslash. On failure an error message
        ' is shown and the preview is not reloaded.
        If SuperShell(strCmdLine, strFindPath & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) = False Then
            MsgBox("画图出错!!")
            Exit Sub

        End If
        Me.LoadOnePic(strName)

    End Sub

    ''' <summary>
    ''' Clears the viewer when the .wmf file is missing, so the preview of another drawing does not
    ''' stay on screen.
    ''' </summary>
    Private Sub LoadOnePic(ByVal FileName As String)

        Dim strFindPath As String
        strFindPath = getWorkPath()
        If File.Exists(strFindPath & "\" & FileName & ".wmf") = True Then
            AxImageShow1.ShowImage(strFindPath & "\" & FileName & ".wmf")
        Else
            AxImageShow1.ClearPic()
        End If

    End Sub

    ''' <summary>
    ''' Starts out False, shows a message on the first failed rule, sometimes focuses the field, and
    ''' exits. lngT 1 checks the form fields for kind 1, 2 checks the grid, 3 checks the fields for
    ''' kinds 7 and 8, and any other value passes.
    ''' </summary>
    Private Function CheckData(Optional ByVal lngT As Long = 1) As Boolean
        Dim i As Integer, dblDH As Double
        CheckData = False
        Select Case lngT
            Case 1
                ' Each rule uses a strict less-than test, so equal values pass. With TextEdit8 and
                ' TextEdit10 both 10, this first rule succeeds.
                If c2dbl(Me.TextEdit8.Text) < c2dbl(Me.TextEdit10.Text) Then
                    MsgBox("b必须大于b4!")
                    Me.TextEdit10.Focus()
                    Exit Function
                End If
                If c2dbl(Me.TextEdit10.Text) < c2dbl(Me.TextEdit6.Text) Then
                    MsgBox("b4必须大于b5!")
                    Me.TextEdit6.Focus()
                    Exit Function
                End If

                If c2dbl(Me.TextEdit8.Text) < c2dbl(Me.TextEdit5.Text) Then
                    MsgBox("b必须大于b3!")
                    Me.TextEdit5.Focus()
                    Exit Function
                End If

                If c2dbl(Me.TextEdit4.Text) < c2dbl(Me.TextEdit5.Text) Then
                    MsgBox("b1必须大于b3!")
                    Me.TextEdit5.Focus()
                    Exit Function
                End If

                If c2dbl(Me.TextEdit9.Text) < c2dbl(Me.TextEdit10.Text) Then
                    MsgBox("b2必须大于b4!")
                    Me.TextEdit10.Focus()
                    Exit Function
                End If
            Case 2
                ' dblDH holds the previous row's column-1 value, and each row must be strictly
                ' higher. For heights 10, 20, 20, row 2 fails and the message names h2 and h1.
                If Not ClingGrid1.CheckAllData() Then Exit Function
                For i = 0 To ClingGrid1.dt.Rows.Count - 1
                    If i = 0 Then
                        dblDH = c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString)
                    Else
                        If c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString) <= dblDH Then
                            MsgBox(ClingGrid1.dt.Rows(i).Item(0).ToString + "的附着高度h" & i & "必须大于" & ClingGrid1.dt.Rows(i - 1).Item(0) & "的附着高度h" & i - 1 & "!")
                            Exit Function
                        End If
                        dblDH = c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString)
                    End If
                    ' The last row's value goes through CInt before it is compared, so it is
                    ' rounded. For example, 29.6 becomes 30 and fails when TextEdit1 is 30. An
                    ' empty grid skips the loop and passes.
                    If i = ClingGrid1.dt.Rows.Count - 1 Then
                        If CInt(ClingGrid1.dt.Rows(i).Item(1).ToString) >= c2dbl(Me.TextEdit1.Text) Then
                            MsgBox(ClingGrid1.dt.Rows(i).Item(0).ToString + "的附着高度h" & i & "必须小于塔吊总高度h!")
                            Exit Function
                        End If

                    End If
                Next
            Case 3
                ' Only TextEdit14 against TextEdit20 is checked here, and equal values pass.
                If c2dbl(Me.TextEdit14.Text) < c2dbl(Me.TextEdit20.Text) Then
                    MsgBox("D必须大于d!")
                    Me.TextEdit14.Focus()
                    Exit Function

                End If

            Case Else

        End Select
        ' Reached only when no rule in the selected case failed.
        CheckData = True
    End Function


End Class
