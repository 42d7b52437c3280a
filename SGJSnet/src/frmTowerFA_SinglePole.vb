' Hosts an MDI child form that checks single-pole tower parameters and starts an external drawing
' step for four drawing kinds, each keyed by a name prefix joined to gCurFileName. Each kind has a
' sub-item that only refreshes the preview, a button that always draws anew, and a button that
' draws anew only when the work path lacks that name's .T file and otherwise calls DealTu with
' blnNew False. Both buttons first pull form values through UpdateData and stop if CheckData
' rejects them. DealTu then writes the profile, runs the drawing command and reloads the .wmf
' preview that LoadOnePic shows.
Option Strict Off
Option Explicit On

Partial Public Class frmTowerFA_SinglePole
    Inherits BaseForm

    ''' <summary>
    ''' Menu items come in pairs per kind: odd-numbered buttons always draw a new drawing and
    ''' even-numbered buttons reuse an existing one when its .T file is present. The handlers below
    ''' tie each button to its name prefix.
    ''' </summary>
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Shows the first kind's stored preview for the current file before the form is attached to
    ''' the main MDI window and displayed.
    ''' </summary>
    Public Sub ShowMe()

        LoadOnePic("FuZhou1_SP" & gCurFileName)
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Sub

    Private Sub frmTowerFA_SinglePole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 初始化数据表格
        ClingGrid1.InitData()
    End Sub

    Private Sub loadpic()
        ' 读入桔子法基床的示意图片
        Dim strPatch As String
        ' A path that already ends in "\" just gets "bmp\" appended, and any other path gets
        ' "/bmp/".
        strPatch = app.path()
        If Microsoft.VisualBasic.Right(strPatch, 1) = "\" Then
            strPatch = strPatch & "bmp\"
        Else
            strPatch = strPatch & "/bmp/"

        End If
        ' The old images are captured so they can be disposed after replacement. If the combo
        ' index is outside 0 to 3, PictureEdit1 keeps its image, and the identity check then stops
        ' that image from being disposed.
        Dim oldPic1 As Image = PictureEdit1.Image
        Dim oldPic2 As Image = PictureEdit2.Image
        Dim oldPic3 As Image = PictureEdit3.Image
        If (ComboBoxEdit1.SelectedIndex = 0) Then
            PictureEdit1.Image = System.Drawing.Image.FromFile(strPatch & "Z2.0.2.bmp")
        ElseIf (ComboBoxEdit1.SelectedIndex = 1) Then
            PictureEdit1.Image = System.Drawing.Image.FromFile(strPatch & "Z2.0.1.bmp")
        ElseIf (ComboBoxEdit1.SelectedIndex = 2) Then
            PictureEdit1.Image = System.Drawing.Image.FromFile(strPatch & "Z2.0.5.bmp")
        ElseIf (ComboBoxEdit1.SelectedIndex = 3) Then
            PictureEdit1.Image = System.Drawing.Image.FromFile(strPatch & "Z2.1.5.bmp")
        End If
        PictureEdit2.Image = System.Drawing.Image.FromFile(strPatch & "Z2.0.3.bmp")
        PictureEdit3.Image = System.Drawing.Image.FromFile(strPatch & "Z2.0.18.bmp")

        If oldPic1 IsNot Nothing AndAlso PictureEdit1.Image IsNot oldPic1 Then oldPic1.Dispose()
        If oldPic2 IsNot Nothing AndAlso PictureEdit2.Image IsNot oldPic2 Then oldPic2.Dispose()
        If oldPic3 IsNot Nothing AndAlso PictureEdit3.Image IsNot oldPic3 Then oldPic3.Dispose()
    End Sub

    ''' <summary>
    ''' The first kind uses prefix FuZhou1_SP, CheckData case 1 and sign 1 for DealTu.
    ''' </summary>
    Private Sub BarSubItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        LoadOnePic("FuZhou1_SP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        UpdateData(True, Me)
        If CheckData(1) = False Then Exit Sub
        DealTu(1, True, "FuZhou1_SP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim strWorkPath As String
        strWorkPath = getWorkPath()

        UpdateData(True, Me)
        If CheckData(1) = False Then Exit Sub
        ' The .T file in the work path marks an existing drawing. Without it a new drawing is
        ' made; otherwise DealTu is told to reuse the existing one.
        If Not System.IO.File.Exists(strWorkPath & "\FuZhou1_SP" & gCurFileName & ".T") Then

            DealTu(1, True, "FuZhou1_SP" & gCurFileName)
        Else
            DealTu(1, False, "FuZhou1_SP" & gCurFileName)
        End If
    End Sub

    ''' <summary>
    ''' The second kind pairs prefix FuZhou_li_SP with CheckData case 2 and sign 2.
    ''' </summary>
    Private Sub BarSubItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        LoadOnePic("FuZhou_li_SP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        UpdateData(True, Me)
        If CheckData(2) = False Then Exit Sub
        DealTu(2, True, "FuZhou_li_SP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Dim strWorkPath As String
        strWorkPath = getWorkPath()

        UpdateData(True, Me)
        If CheckData(2) = False Then Exit Sub
        If Not System.IO.File.Exists(strWorkPath & "\FuZhou_li_SP" & gCurFileName & ".T") Then

            DealTu(2, True, "FuZhou_li_SP" & gCurFileName)
        Else
            DealTu(2, False, "FuZhou_li_SP" & gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        LoadOnePic("SavageJiChu_SP" & gCurFileName)
    End Sub

    ''' <summary>
    ''' The third kind is checked with CheckData case 3 but drawn with sign 4.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        UpdateData(True, Me)
        If CheckData(3) = False Then Exit Sub
        DealTu(4, True, "SavageJiChu_SP" & gCurFileName)
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim strWorkPath As String
        strWorkPath = getWorkPath()

        UpdateData(True, Me)
        If CheckData(3) = False Then Exit Sub
        If Not System.IO.File.Exists(strWorkPath & "\SavageJiChu_SP" & gCurFileName & ".T") Then
            DealTu(4, True, "SavageJiChu_SP" & gCurFileName)

        Else
            DealTu(4, False, "SavageJiChu_SP" & gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem4.ItemClick
        LoadOnePic("SinglePole_PM_SP" & gCurFileName)
    End Sub

    ''' <summary>
    ''' The fourth kind also uses CheckData case 3 and draws with sign 10. It first opens
    ''' frmBaseGJ_FourPole with 1 and draws only if gstrReturnVal1 is non-empty afterwards.
    ''' </summary>
    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Dim strWorkPath As String
        strWorkPath = getWorkPath()

        UpdateData(True, Me)
        If CheckData(3) = False Then Exit Sub
        frmBaseGJ_FourPole.ShowMe(1)
        If gstrReturnVal1 <> "" Then
            DealTu(10, True, "SinglePole_PM_SP" & gCurFileName)
        End If
    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Dim strWorkPath As String
        strWorkPath = getWorkPath()

        UpdateData(True, Me)
        If CheckData(3) = False Then Exit Sub
        ' Only a new drawing goes through frmBaseGJ_FourPole; when the .T file exists, the dialog
        ' is skipped and the drawing is reused.
        If Not System.IO.File.Exists(strWorkPath & "\SinglePole_PM_SP" & gCurFileName & ".T") Then

            frmBaseGJ_FourPole.ShowMe(1)
            If gstrReturnVal1 <> "" Then
                DealTu(10, True, "SinglePole_PM_SP" & gCurFileName)
            End If
        Else
            DealTu(10, False, "SinglePole_PM_SP" & gCurFileName)
        End If
    End Sub
    '=================================================
    '处理图样
    '=================================================
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)
        ' Turns a drawing request into a profile and an external run; strName is the base file
        ' name without extension. lngSign and blnNew go to WriteProFile, and a False result stops
        ' everything before any command runs.
        Dim strExeName As String
        Dim strWorkPath As String
        strWorkPath = getWorkPath()

        UpdateData(True, Me)
        If WriteProFile(lngSign, blnNew, strName) = False Then Exit Sub
        ' With gblnDrawWithAcad set, the command is empty for a new drawing and the existing .dwg
        ' path otherwise. Without it, the command is FangAnTu.exe with argument 20, the same for
        ' new and reused drawings.
        If gblnDrawWithAcad = True Then
            If blnNew Then
                strExeName = ""
            Else
                strExeName = strWorkPath & "\" & strName & ".dwg"
            End If
        Else
            strExeName = app.path() & "\FangAnTu.exe 20"
        End If
        ' SuperShell runs the command in the work path with a normal window and high priority
        ' class. On a False result the error box is shown and the preview is left unchanged.
        If SuperShell(strExeName, strWorkPath & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) = False Then
            MsgBox("画图出错!!")
            Exit Sub
        End If

        ' Reloading afterwards picks up the .wmf written by the drawing step, or clears the viewer
        ' if none exists.
        Call LoadOnePic(strName)

    End Sub
    ''' <summary>
    ''' Shows workPath\FileName.wmf when that file exists and clears the viewer otherwise, so a
    ''' preview from another kind is not left on screen.
    ''' </summary>
    Private Sub LoadOnePic(ByVal FileName As String)
        Dim strWorkPath As String
        strWorkPath = getWorkPath()

        If System.IO.File.Exists(strWorkPath & "\" & FileName & ".wmf") Then
            AxImageShow1.ShowImage(strWorkPath & "\" & FileName & ".wmf")

        Else
            AxImageShow1.ClearPic()
        End If

    End Sub
    ''' <summary>
    ''' Checks the fields for one drawing kind and stops at the first failure with a message,
    ''' focusing the field where one is named. It returns True only when every check of the chosen
    ''' case passes, and any lngT other than 1 to 3 passes unchecked.
    ''' </summary>
    Private Function CheckData(Optional ByVal lngT As Long = 1) As Boolean
        Dim i As Integer, dblTemp As Double
        CheckData = False
        Select Case lngT
            Case 1
                ' Case 1 enforces b ≥ b4 ≥ b5, b ≥ b3, b1 ≥ b3 and b2 ≥ b4. Only a strict
                ' less-than fails, so equal values pass; for example, b = 3 with b4 = 3 is
                ' accepted.
                If c2dbl(TextEdit8.Text) < c2dbl(TextEdit10.Text) Then
                    MsgBox("b必须大于b4!")
                    TextEdit10.Focus()
                    Exit Function
                End If
                If c2dbl(TextEdit10.Text) < c2dbl(TextEdit6.Text) Then
                    MsgBox("b4必须大于b5!")
                    TextEdit6.Focus()
                    Exit Function
                End If
                If c2dbl(TextEdit8.Text) < c2dbl(TextEdit5.Text) Then
                    MsgBox("b必须大于b3!")
                    TextEdit5.Focus()
                    Exit Function
                End If
                If c2dbl(TextEdit4.Text) < c2dbl(TextEdit5.Text) Then
                    MsgBox("b1必须大于b3!")
                    TextEdit5.Focus()
                    Exit Function
                End If
                If c2dbl(TextEdit9.Text) < c2dbl(TextEdit10.Text) Then
                    MsgBox("b2必须大于b4!")
                    TextEdit10.Focus()
                    Exit Function
                End If
            Case 2
                ' Case 2 lets the grid run its own checks first, then walks the rows in order.
                ' Column 1 must strictly rise, so heights 10, 20, 20 stop at the third row. Column
                ' 0 gives the row name used in the message.
                If ClingGrid1.CheckAllData = False Then Exit Function

                For i = 0 To ClingGrid1.dt.Rows.Count - 1

                    If i = 0 Then
                        dblTemp = c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString)
                    Else
                        If c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString) <= dblTemp Then
                            MsgBox((ClingGrid1.dt.Rows(i).Item(0).ToString & "的附着高度h" & i & "必须大于" & ClingGrid1.dt.Rows(i - 1).Item(0) & "的附着高度h" & (i - 1) & "!"))
                            Exit Function
                        End If
                        dblTemp = c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString)
                    End If
                    ' Only the last row is compared with TextEdit1, since the rising order makes
                    ' it the highest. A value equal to TextEdit1 also fails.
                    If i = ClingGrid1.dt.Rows.Count - 1 Then
                        If CInt(ClingGrid1.dt.Rows(i).Item(1).ToString) >= c2dbl(TextEdit1.Text) Then
                            MsgBox(((ClingGrid1.dt.Rows(i).Item(0).ToString & "的附着高度h" & i & "必须小于塔吊总高度h!")))
                            Exit Function
                        End If

                    End If
                Next
            Case 3
                ' Case 3 requires D ≥ d; equal values pass.
                If c2dbl(TextEdit14.Text) < c2dbl(TextEdit20.Text) Then

                    MsgBox("D必须大于d!")
                    TextEdit14.Focus()
                    Exit Function
                End If
        End Select
        CheckData = True
    End Function


End Class
