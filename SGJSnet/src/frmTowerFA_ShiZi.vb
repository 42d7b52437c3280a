' This form is an MDI child that checks the parameters for several drawings, draws each drawing
' and previews it. Each drawing has a name made of a fixed prefix and the shared gCurFileName.
' Each drawing has a menu item that shows its .wmf preview and two buttons: one always makes a new
' drawing, the other makes a new one only when no .T file of that name exists in the work folder
' and otherwise reopens the old one. Each button calls Data.UpdateData(True, Me), then CheckData
' for its group of fields, then DealTu, which writes the profile, runs the drawing program and
' reloads the preview.
Imports System.IO

Partial Public Class frmTowerFA_ShiZi
    Inherits BaseForm

    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl7 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl8 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl6 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl5 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' The first preview is loaded before the form is attached to MdiMain.frmM and shown, so the
    ''' form opens with that picture or with a cleared image box.
    ''' </summary>
    Public Sub ShowMe()
        Call LoadOnePic("FuZhou1_ShiZi" & gCurFileName)
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Sub


    ''' <summary>
    ''' The grid is set up on load because CheckData group 2 reads its rows through ClingGrid1.dt.
    ''' </summary>
    Private Sub frmTowerFA_ShiZi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClingGrid1.InitData()
    End Sub

    ''' <summary>
    ''' Picks the picture for PictureEdit1 from ComboBoxEdit1.SelectedIndex 0 to 3, and any other
    ''' index, such as -1, leaves the current picture in place. The bmp folder is added with the
    ''' separator that matches app.path, so "C:\App\" gives "C:\App\bmp\" and "C:\App" gives
    ''' "C:\App/bmp/".
    ''' </summary>
    Private Sub loadpic()
        Dim winif1 As New WINIF
        Dim grns_path As String = mdlPublic.getCFGPath
        winif1.Fname = grns_path + "/TowFA_Size.ini"
        winif1.Lpname = "W1H"
        Dim strPath As String = app.path
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If
        ' The old images are kept here so that they can be disposed once the new files have
        ' loaded.
        Dim oldPic1 As Image = PictureEdit1.Image
        Dim oldPic2 As Image = PictureEdit2.Image
        Dim oldPic3 As Image = PictureEdit3.Image
        If Me.ComboBoxEdit1.SelectedIndex = 0 Then
            PictureEdit1.Image = Image.FromFile(strPath + "Z2.0.2.bmp")
        ElseIf Me.ComboBoxEdit1.SelectedIndex = 1 Then
            PictureEdit1.Image = Image.FromFile(strPath + "Z2.0.1.bmp")
        ElseIf Me.ComboBoxEdit1.SelectedIndex = 2 Then
            PictureEdit1.Image = Image.FromFile(strPath + "Z2.0.5.bmp")
        ElseIf Me.ComboBoxEdit1.SelectedIndex = 3 Then
            PictureEdit1.Image = Image.FromFile(strPath + "Z2.1.5.bmp")
        End If

        PictureEdit2.Image = Image.FromFile(strPath + "Z2.0.3.bmp")
        PictureEdit3.Image = Image.FromFile(strPath + "Z2.0.11.bmp")
        ' The IsNot test stops an image that is still on screen from being disposed, which is what
        ' happens to PictureEdit1 when the index is outside 0 to 3.
        If oldPic1 IsNot Nothing AndAlso PictureEdit1.Image IsNot oldPic1 Then oldPic1.Dispose()
        If oldPic2 IsNot Nothing AndAlso PictureEdit2.Image IsNot oldPic2 Then oldPic2.Dispose()
        If oldPic3 IsNot Nothing AndAlso PictureEdit3.Image IsNot oldPic3 Then oldPic3.Dispose()
    End Sub


    Private Sub BarSubItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem1.ItemClick
        Call LoadOnePic("FuZhou1_ShiZi" & gCurFileName)
    End Sub

    ''' <summary>
    ''' This always starts a new drawing of type 1, even if one already exists in the work folder.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Call Data.UpdateData(True, Me)
        If CheckData(1) = False Then
            Exit Sub
        End If
        Call DealTu(1, True, "FuZhou1_ShiZi" & gCurFileName)
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim strWork As String
        strWork = getWorkPath()
        Call Data.UpdateData(True, Me)
        If CheckData(1) = False Then
            Exit Sub
        End If
        ' The .T file in the work folder decides between a new drawing and reopening: with
        ' gCurFileName "A" it checks for "FuZhou1_ShiZiA.T".
        If File.Exists(strWork & "\" & "FuZhou1_ShiZi" & gCurFileName & ".T") = False Then
            Call DealTu(1, True, "FuZhou1_ShiZi" & gCurFileName)
        Else
            Call DealTu(1, False, "FuZhou1_ShiZi" & gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem2.ItemClick
        Call LoadOnePic("FuZhou_li_ShiZi" & gCurFileName)
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Call Data.UpdateData(True, Me)
        ' Both buttons for this drawing check the grid of heights (group 2) and pass type 2 to
        ' DealTu.
        If CheckData(2) = False Then
            Exit Sub
        End If
        Call DealTu(2, True, "FuZhou_li_ShiZi" & gCurFileName)
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Dim strWork As String
        strWork = getWorkPath()
        Call Data.UpdateData(True, Me)
        If CheckData(2) = False Then
            Exit Sub
        End If
        If File.Exists(strWork & "\" & "FuZhou_li_ShiZi" & gCurFileName & ".T") = False Then
            Call DealTu(2, True, "FuZhou_li_ShiZi" & gCurFileName)
        Else
            Call DealTu(2, False, "FuZhou_li_ShiZi" & gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem3.ItemClick
        Call LoadOnePic("ShiZiJiChu_ShiZi" & gCurFileName)
    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Call Data.UpdateData(True, Me)
        If CheckData(3) = False Then
            Exit Sub
        End If
        ' Both ShiZiJiChu drawings are checked with group 3 but pass their own types, 5 here and 6
        ' for the PM drawing.
        Call DealTu(5, True, "ShiZiJiChu_ShiZi" & gCurFileName)
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim strWork As String
        strWork = getWorkPath()
        Call Data.UpdateData(True, Me)
        If CheckData(3) = False Then
            Exit Sub
        End If
        If File.Exists(strWork & "\" & "ShiZiJiChu_ShiZi" & gCurFileName & ".T") = False Then
            Call DealTu(5, True, "ShiZiJiChu_ShiZi" & gCurFileName)
        Else
            Call DealTu(5, False, "ShiZiJiChu_ShiZi" & gCurFileName)
        End If
    End Sub

    Private Sub BarSubItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarSubItem4.ItemClick
        Call LoadOnePic("ShiZiJiChu_PM_ShiZi" & gCurFileName)
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Call Data.UpdateData(True, Me)
        If CheckData(3) = False Then
            Exit Sub
        End If
        ' The drawing goes ahead only if gstrReturnVal1 is not empty once frmBaseGJ_ShiZi.ShowMe
        ' returns, so an empty value stops the drawing without a message.
        frmBaseGJ_ShiZi.ShowMe()
        If gstrReturnVal1 <> "" Then
            Call DealTu(6, True, "ShiZiJiChu_PM_ShiZi" & gCurFileName)
        End If
    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Dim strWork As String
        strWork = getWorkPath()
        Call Data.UpdateData(True, Me)
        If CheckData(3) = False Then
            Exit Sub
        End If
        ' Only a new PM drawing goes through frmBaseGJ_ShiZi first, while an existing one is
        ' reopened with type 6 straight away.
        If File.Exists(strWork & "\" & "ShiZiJiChu_PM_ShiZi" & gCurFileName & ".T") = False Then
            frmBaseGJ_ShiZi.ShowMe()
            If gstrReturnVal1 <> "" Then
                Call DealTu(6, True, "ShiZiJiChu_PM_ShiZi" & gCurFileName)
            End If
        Else
            Call DealTu(6, False, "ShiZiJiChu_PM_ShiZi" & gCurFileName)
        End If
    End Sub

    '处理图纸方案
    Private Sub DealTu(ByVal lngSign As Integer, ByVal blnNew As Boolean, ByVal strName As String)
        ' Nothing runs unless WriteProFile, given the same type, new flag and name, returns True.
        ' With gblnDrawWithAcad, a new drawing passes an empty command and a reopened one passes
        ' the path of its .dwg file. Without it, FangAnTu.exe is started with the argument 20
        ' whether the drawing is new or not.
        Dim strExe As String, strWork As String
        strWork = getWorkPath()
        Call Data.UpdateData(True, Me)
        If WriteProFile(lngSign, blnNew, strName) = True Then
            If gblnDrawWithAcad Then
                If blnNew = True Then '主流程
                    strExe = ""
                Else
                    strExe = strWork & "\" & strName & ".dwg"
                End If
            Else
                strExe = app.path & "\FangAnTu.exe 20"
            End If
            ' The program runs in the work folder with a normal window and high priority. A
            ' failure shows "画图出错!!" and keeps the old preview, and success reloads the preview of
            ' the same name.
            If SuperShell(strExe, strWork & "\", -1, enSW.SW_NORMAL, enPriority_Class.HIGH_PRIORITY_CLASS) = False Then  '高优先
                MsgBox("画图出错!!")
            Else
                Call LoadOnePic(strName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' If no .wmf preview exists, the viewer is cleared, so the picture of an earlier drawing does
    ''' not stay on screen.
    ''' </summary>
    Private Sub LoadOnePic(ByVal FileName As String)
        Dim strWork As String
        strWork = getWorkPath()
        If File.Exists(strWork & "\" & FileName & ".wmf") = True Then
            AxImageShow1.ShowImage(strWork & "\" & FileName & ".wmf")
        Else
            AxImageShow1.ClearPic()
        End If
    End Sub

    ''' <summary>
    ''' The result stays False until a whole group passes. The first failed check shows a message,
    ''' moves focus to a field in groups 1 and 3, and leaves the function. Any lngT other than 1, 2
    ''' or 3 returns True with no checks.
    ''' </summary>
    Private Function CheckData(Optional ByVal lngT As Long = 1) As Boolean
        Dim ia As Integer, lngOld As Double
        CheckData = False
        Select Case lngT
            Case 1
                ' The checks run in this order: b ≥ b4, b4 ≥ b5, b ≥ b3, b1 ≥ b3, b2 ≥ b4. Each
                ' uses <, so equal values pass even though the messages say "greater": b = 10 with
                ' b4 = 10 passes, while b4 = 8 with b5 = 9 stops at the second check.
                If c2dbl(TextEdit8.Text) < c2dbl(TextEdit10.Text) Then
                    MsgBox("b必须大于b4!")
                    TextEdit10.Focus()
                    Exit Function
                ElseIf c2dbl(TextEdit10.Text) < c2dbl(TextEdit6.Text) Then
                    MsgBox("b4必须大于b5!")
                    TextEdit6.Focus()
                    Exit Function
                ElseIf c2dbl(TextEdit8.Text) < c2dbl(TextEdit5.Text) Then
                    MsgBox("b必须大于b3!")
                    TextEdit5.Focus()
                    Exit Function
                ElseIf c2dbl(TextEdit4.Text) < c2dbl(TextEdit5.Text) Then
                    MsgBox("b1必须大于b3!")
                    TextEdit5.Focus()
                    Exit Function
                ElseIf c2dbl(TextEdit9.Text) < c2dbl(TextEdit10.Text) Then
                    MsgBox("b2必须大于b4!")
                    TextEdit10.Focus()
                    Exit Function
                End If
            Case 2
                '检查数据的合法性
                If ClingGrid1.CheckAllData = False Then
                    Exit Function
                End If
                '构件依次向下校核附着高度
                For ia = 0 To ClingGrid1.dt.Rows.Count - 1
                    If ia = 0 Then
                        ' The cell value is compared as a decimal number, so 20.2 followed by
                        ' 20.4 passes.
                        lngOld = c2dbl(ClingGrid1.dt.Rows(ia).Item(1).ToString())
                    Else
                        ' Equal heights also fail: with 20, 25, 25 the third row fails. The
                        ' message gives the names from column 0 and the row indexes as the h
                        ' numbers, here h2 against h1.
                        If c2dbl(ClingGrid1.dt.Rows(ia).Item(1).ToString()) <= lngOld Then
                            MsgBox(ClingGrid1.dt.Rows(ia).Item(0).ToString() + "的附着高度h" & ia & "必须大于" & ClingGrid1.dt.Rows(ia - 1).Item(0) & "的附着高度h" & ia - 1 & "!")
                            Exit Function
                        End If
                        lngOld = c2dbl(ClingGrid1.dt.Rows(ia).Item(1).ToString())
                    End If
                    If ia = ClingGrid1.dt.Rows.Count - 1 Then
                        ' Only the last row is checked against the total height in TextEdit1, and
                        ' its cell goes through CInt, which rounds. A last height of 29.6 becomes
                        ' 30, so it fails against a total of 30.
                        If CInt(ClingGrid1.dt.Rows(ia).Item(1).ToString()) >= c2dbl(TextEdit1.Text) Then
                            MsgBox(ClingGrid1.dt.Rows(ia).Item(0).ToString() + "的附着高度h" & ia & "必须小于塔吊总高度h!")
                            Exit Function
                        End If
                    End If
                Next ia
            Case 3
                ' d may equal D, because the test fails only when D < d.
                If c2dbl(TextEdit15.Text) < c2dbl(TextEdit21.Text) Then
                    MsgBox("D必须大于d!")
                    TextEdit21.Focus()
                    Exit Function
                End If
        End Select
        ' Only a group whose checks all passed reaches this line.
        CheckData = True
    End Function
End Class
