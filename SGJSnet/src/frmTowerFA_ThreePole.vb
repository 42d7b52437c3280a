' Lets the user edit, check and draw the parameters of a three-pole tower crane, then preview the
' result on the form. Every drawing menu item follows the same chain. It copies control values
' into Data, runs one CheckData group, and calls DealTu with a drawing number and a base file name
' that ends in gCurFileName. DealTu writes the profile, starts the drawing program in
' getWorkPath(), and calls LoadOnePic to show the .wmf file produced there. The four-pole base
' drawing also depends on gstrReturnVal1, which frmBaseGJ_FourPole.ShowMe sets.
Imports System.IO

Partial Public Class frmTowerFA_ThreePole
    Inherits BaseForm

    ''' <summary>
    ''' The bar items work in pairs under each sub-menu: odd-numbered buttons always start a new
    ''' drawing, and even-numbered ones reuse the drawing when its .T file already exists.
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
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label

    '显示附着节数据
    Public Sub ShowMe()
        LoadOnePic("FuZhou1_TP" + gCurFileName)

        MdiParent = MdiMain.frmM
        Me.Show()
    End Sub

    ''' <summary>
    ''' Initialises ClingGrid1 when the form loads; CheckData(2) later reads its dt rows.
    ''' </summary>
    Private Sub frmTowerFA_ThreePole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClingGrid1.InitData()
    End Sub

    ''' <summary>
    ''' Builds the bmp folder path from app.path: a path ending in "\" gets "bmp\" appended, any
    ''' other path gets "/bmp/".
    ''' </summary>
    Private Sub loadpic()
        Dim sPath As String
        sPath = app.path

        If Strings.Right(sPath, 1) = "\" Then
            sPath = sPath & "bmp\"
        Else
            sPath = sPath & "/bmp/"
        End If

        ' Keeps the old images so they can be disposed after replacement. The IsNot test stops the
        ' disposal of an image that is still shown, for example PictureEdit1 when SelectedIndex is
        ' not 0 to 3.
        Dim oldPic1 As Image = PictureEdit1.Image
        Dim oldPic2 As Image = PictureEdit2.Image
        Dim oldPic3 As Image = PictureEdit3.Image
        If ComboBoxEdit1.SelectedIndex = 0 Then
            PictureEdit1.Image = Image.FromFile(sPath + "Z2.0.2.bmp")

        ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
            PictureEdit1.Image = Image.FromFile(sPath + "Z2.0.1.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
            PictureEdit1.Image = Image.FromFile(sPath + "Z2.0.5.bmp")
        ElseIf ComboBoxEdit1.SelectedIndex = 3 Then
            PictureEdit1.Image = Image.FromFile(sPath + "Z2.1.5.bmp")
        End If

        PictureEdit2.Image = Image.FromFile(sPath + "Z2.0.3.bmp")
        PictureEdit3.Image = Image.FromFile(sPath + "Z2.0.17.bmp")
        If oldPic1 IsNot Nothing AndAlso PictureEdit1.Image IsNot oldPic1 Then oldPic1.Dispose()
        If oldPic2 IsNot Nothing AndAlso PictureEdit2.Image IsNot oldPic2 Then oldPic2.Dispose()
        If oldPic3 IsNot Nothing AndAlso PictureEdit3.Image IsNot oldPic3 Then oldPic3.Dispose()
    End Sub

    ''' <summary>
    ''' Opening the sub-menu refreshes the preview with the attachment drawing for the current file.
    ''' </summary>
    Private Sub BarSubItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        LoadOnePic("FuZhou1_TP" + gCurFileName)
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' Control values must be copied into Data before CheckData and DealTu read them.
        Data.UpdateData(True, Me)
        If (CheckData(1) = False) Then
            Exit Sub
        End If
        DealTu(1, True, "FuZhou1_TP" + gCurFileName)
    End Sub

    ''' <summary>
    ''' Opens the existing drawing when the .T file is present and otherwise creates it. With
    ''' gCurFileName "A", it checks for FuZhou1_TPA.T in the work folder.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim strWorkPath As String

        strWorkPath = getWorkPath()

        Data.UpdateData(True, Me)
        If (CheckData(1) = False) Then
            Exit Sub
        End If

        If Not File.Exists(strWorkPath & "\FuZhou1_TP" + gCurFileName + ".T") Then
            DealTu(1, True, "FuZhou1_TP" + gCurFileName)
        Else
            DealTu(1, False, "FuZhou1_TP" + gCurFileName)
        End If

    End Sub

    Private Sub BarSubItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        LoadOnePic("FuZhou_li_TP" + gCurFileName)
    End Sub

    ''' <summary>
    ''' Uses validation group 2, which checks the attachment heights in ClingGrid1, and drawing
    ''' number 2.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Data.UpdateData(True, Me)
        If (CheckData(2) = False) Then
            Exit Sub
        End If
        DealTu(2, True, "FuZhou_li_TP" + gCurFileName)
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Dim strWorkPath As String

        strWorkPath = getWorkPath()

        Data.UpdateData(True, Me)
        If (CheckData(2) = False) Then
            Exit Sub
        End If
        If Not File.Exists(strWorkPath & "\FuZhou_li_TP" + gCurFileName + ".T") Then
            DealTu(2, True, "FuZhou_li_TP" + gCurFileName)
        Else
            DealTu(2, False, "FuZhou_li_TP" + gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        LoadOnePic("ThreePoleJiChu_TP" + gCurFileName)
    End Sub

    ''' <summary>
    ''' The three-pole base drawing uses drawing number 9 and validation group 3, the D/d check.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Data.UpdateData(True, Me)
        If (CheckData(3) = False) Then
            Exit Sub
        End If
        DealTu(9, True, "ThreePoleJiChu_TP" + gCurFileName)
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim strWorkPath As String

        strWorkPath = getWorkPath()

        Data.UpdateData(True, Me)
        If (CheckData(3) = False) Then
            Exit Sub
        End If

        If Not File.Exists(strWorkPath & "\ThreePoleJiChu_TP" + gCurFileName + ".T") Then
            DealTu(9, True, "ThreePoleJiChu_TP" + gCurFileName)
        Else
            DealTu(9, False, "ThreePoleJiChu_TP" + gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem4.ItemClick
        LoadOnePic("FourPoleJiChu_PM_TP" + gCurFileName)
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Data.UpdateData(True, Me)

        If (CheckData(3) = False) Then
            Exit Sub
        End If

        ' The four-pole dialog must set gstrReturnVal1. If it is left empty, no drawing is made.
        frmBaseGJ_FourPole.ShowMe(0)

        If gstrReturnVal1 <> "" Then
            DealTu(8, True, "FourPoleJiChu_PM_TP" + gCurFileName)
        End If
    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Dim strWorkPath As String

        strWorkPath = getWorkPath()

        Data.UpdateData(True, Me)

        If (CheckData(3) = False) Then
            Exit Sub
        End If

        ' The dialog is shown only when no .T file exists yet; an existing drawing is reopened
        ' without asking again.
        If Not File.Exists(strWorkPath & "\FourPoleJiChu_PM_TP" + gCurFileName + ".T") Then
            frmBaseGJ_FourPole.ShowMe(0)

            If (gstrReturnVal1 <> "") Then
                DealTu(8, True, "FourPoleJiChu_PM_TP" + gCurFileName)
            End If
        Else
            DealTu(8, False, "FourPoleJiChu_PM_TP" + gCurFileName)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing further when WriteProFile returns False. With gblnDrawWithAcad set, a new
    ''' drawing passes an empty name and an existing one passes its .dwg path. Otherwise the command
    ''' is FangAnTu.exe with argument 20, whatever the value of blnNew. SuperShell runs in the work
    ''' folder. If it fails, a message is shown and the preview is not refreshed.
    ''' </summary>
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)
        Dim strDwgName As String
        Dim strWorkPath As String

        strWorkPath = getWorkPath()

        Data.UpdateData(True, Me)
        If (WriteProFile(lngSign, blnNew, strName)) Then
            If gblnDrawWithAcad Then
                If blnNew Then
                    strDwgName = ""
                Else
                    strDwgName = strWorkPath & "\" & strName & ".dwg"
                End If
            Else
                strDwgName = app.path & "\FangAnTu.exe 20"
            End If

            If Not SuperShell(strDwgName, strWorkPath & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) Then
                MsgBox("画图出错!!")
                Exit Sub
            End If
            LoadOnePic(strName)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Clears the viewer when the .wmf file is missing, so a picture from another drawing is not
    ''' left on screen.
    ''' </summary>
    Private Sub LoadOnePic(ByVal FileName As String)
        Dim strWorkPath As String

        strWorkPath = getWorkPath()

        If File.Exists(strWorkPath + "\" + FileName & ".wmf") Then
            AxImageShow1.ShowImage(strWorkPath & "\" & FileName & ".wmf")
        Else
            AxImageShow1.ClearPic()
        End If

    End Sub

    ''' <summary>
    ''' Shows a message and returns False at the first failed rule, focusing the box involved in
    ''' most cases. It returns True only when the chosen group passes, and any lngT other than 1, 2
    ''' or 3 passes. The comparisons use a strict &lt;, so equal values pass.
    ''' </summary>
    Private Function CheckData(Optional ByVal lngT As Long = 1) As Boolean
        Dim i As Integer
        Dim dblBeiKongH As Double

        CheckData = False

        Select Case lngT
            Case 1

                '1、几何参数
                '3、几何尺寸参数b、b4的合理性检查
                If (c2dbl(TextEdit8.Text) < c2dbl(TextEdit10.Text)) Then
                    MsgBox("b必须大于b4!")
                    TextEdit10.Focus()
                    Exit Function
                End If

                '4、几何尺寸参数b4、b5的合理性检查
                If (c2dbl(TextEdit10.Text) < c2dbl(TextEdit6.Text)) Then
                    MsgBox("b4必须大于b5!")
                    TextEdit6.Focus()
                    Exit Function
                End If

                '7、b、b3的合理性检查
                If (c2dbl(TextEdit8.Text) < c2dbl(TextEdit5.Text)) Then
                    MsgBox("b必须大于b3!")
                    TextEdit5.Focus()
                    Exit Function
                End If
                '8、几何尺寸参数b1、b3的合理性检查
                If (c2dbl(TextEdit4.Text) < c2dbl(TextEdit5.Text)) Then
                    MsgBox("b1必须大于b3!")
                    TextEdit5.Focus()
                    Exit Function
                End If

                '5、几何尺寸参数b2、b4的合理性检查
                If (c2dbl(TextEdit9.Text) < c2dbl(TextEdit10.Text)) Then
                    MsgBox("b2必须大于b4!")
                    TextEdit10.Focus()
                    Exit Function
                End If

            Case 2
                '2.1附着节点附着高度及详图合理性检查
                If Not ClingGrid1.CheckAllData Then Exit Function

                ' Attachment heights in column 1 must rise strictly from row to row. For the
                ' heights 20, 35, 35, the third row fails because 35 <= 35. The message numbers
                ' the heights by row index, h0, h1 and so on.
                For i = 0 To ClingGrid1.dt.Rows.Count - 1
                    If (i = 0) Then
                        dblBeiKongH = c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString)
                    ElseIf (c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString) <= dblBeiKongH) Then
                        MsgBox(ClingGrid1.dt.Rows(i).Item(0).ToString & "的附着高度h" & CStr(i) & "必须大于" & ClingGrid1.dt.Rows(i - 1).Item(0) & "的附着高度h" & (i - 1) & "!")
                        Exit Function
                    End If
                    ' Keeps the current row's height as the bound for the next row.
                    dblBeiKongH = c2dbl(ClingGrid1.dt.Rows(i).Item(1).ToString)

                    ' Only the last, highest row is compared with the total crane height in
                    ' TextEdit1. The heights 20 and 35 with a total of 35 fail, because 35 >= 35.
                    If (i = ClingGrid1.dt.Rows.Count - 1) Then
                        If (CInt(ClingGrid1.dt.Rows(i).Item(1).ToString) >= c2dbl(TextEdit1.Text)) Then
                            MsgBox(ClingGrid1.dt.Rows(i).Item(0).ToString & "的附着高度h" & CStr(i) & "必须小于塔吊总高度h!")
                            Exit Function
                        End If
                    End If
                Next
            Case 3
                '2.2几何尺寸参数d、D的合理性检查
                If (c2dbl(TextEdit14.Text) < c2dbl(TextEdit20.Text)) Then
                    MsgBox("D必须大于d!")
                    TextEdit14.Focus()
                    Exit Function
                End If
        End Select

        ' Reached only when no check in the chosen group has exited early.
        CheckData = True
    End Function
End Class
