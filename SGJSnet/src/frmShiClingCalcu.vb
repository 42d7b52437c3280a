' Drives a tower crane attachment calculation form. On load it sets glngSign to 20, moves and
' relabels the shared TowerParam1 controls, fills the attachment grid, loads the diagrams and runs
' Combo2_Click. Calc first runs UpdateData(True, Me), then CheckData, and writes the report
' through gclsOutPut only when IsTableJSS returns False. CheckData stops at the first rule that
' fails, shows a message and puts focus on the control at fault. loadpic picks the layout diagram
' from ComboBoxEdit4's index and disposes the images it replaces.
Imports DevExpress.Utils

Partial Public Class frmShiClingCalcu
    Inherits SGJSnet.BaseForm

    Public WithEvents Tx2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Ty1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Tx1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents PoleLamd As DevExpress.XtraEditors.TextEdit
    Public WithEvents TYA As DevExpress.XtraEditors.TextEdit
    Public WithEvents TXA As DevExpress.XtraEditors.TextEdit
    Public WithEvents TYD As DevExpress.XtraEditors.TextEdit
    Public WithEvents TXD As DevExpress.XtraEditors.TextEdit
    Public WithEvents TYC As DevExpress.XtraEditors.TextEdit
    Public WithEvents TXC As DevExpress.XtraEditors.TextEdit
    Public WithEvents TYB As DevExpress.XtraEditors.TextEdit
    Public WithEvents TXB As DevExpress.XtraEditors.TextEdit
    Public WithEvents SteelStrength As DevExpress.XtraEditors.TextEdit

    Private Sub frmClingCalcu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngSign = 20
        SetConTrol()

        ClingGrid1.InitData()

        ' GroupControl3 is placed at the same position as GroupControl2.
        TowerParam1.GroupControl3.Left = TowerParam1.GroupControl2.Left
        TowerParam1.GroupControl3.Top = TowerParam1.GroupControl2.Top

        TowerParam1.TextEdit5.ToolTip = "工作状态下倾覆力矩，附着计算时的倾覆力矩不包含风荷载产生的力矩"
        TowerParam1.TextEdit6.ToolTip = "工作状态下倾覆力矩，附着计算时的倾覆力矩不包含风荷载产生的力矩"
        TowerParam1.Label5.Text = "塔吊高度(m)"
        TowerParam1.TextEdit3.ToolTip = "塔吊总高度"

        loadpic()
        Combo2_Click()
    End Sub

    ''' <summary>
    ''' Combo2_Click runs again when the dropdown closes, as it does at the end of Load.
    ''' </summary>
    Private Sub ComboBoxEdit1_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles ComboBoxEdit1.Closed
        Combo2_Click()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        UpdateData(True, Me)

        If Not CheckData() Then Exit Sub
        If Not IsTableJSS(calType) Then
            gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 5, Me, "")
        End If
    End Sub

    Private Sub loadpic()
        ' If a file is missing, the failed assignment is skipped and the control keeps its
        ' previous image, and setContolEnabled still runs.
        On Error Resume Next
        Dim ll As String = app.path()

        ' A trailing backslash gets "bmp\" appended, otherwise "/bmp/". For example, "C:\App\"
        ' becomes "C:\App\bmp\", and "C:\App" becomes "C:\App/bmp/".
        If Strings.Right(ll, 1) = "\" Then
            ll = ll & "bmp\"
        Else
            ll = ll & "/bmp/"
        End If

        ' The current images are kept so they can be disposed after replacement, because
        ' Image.FromFile keeps each source file locked until its image is disposed.
        Dim oldPic2 As Image = PictureEdit2.Image
        Dim oldPic1 As Image = PictureEdit1.Image
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41.bmp")
            Case 1
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41B.bmp")
            Case 2
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41C.bmp")
            Case 3
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41D.jpg")
            Case 4
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41E.jpg")
            Case 5
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41F.jpg")
            Case 6
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41G.jpg")
            Case 7
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41H.jpg")
            ' This covers index -1 (nothing selected) and any index above 7, and loads the .bmp
            ' variant rather than the .jpg used for index 3.
            Case Else
                PictureEdit2.Image = System.Drawing.Image.FromFile(ll & "FuZhao41D.bmp")
        End Select

        PictureEdit1.Image = System.Drawing.Image.FromFile(ll & "2.6.1.bmp")
        ' An image is disposed only if it was actually replaced. After a failed load the control
        ' still shows the old object, and disposing it would break the displayed picture.
        If oldPic2 IsNot Nothing AndAlso PictureEdit2.Image IsNot oldPic2 Then oldPic2.Dispose()
        If oldPic1 IsNot Nothing AndAlso PictureEdit1.Image IsNot oldPic1 Then oldPic1.Dispose()
        setContolEnabled()
    End Sub

    Private Function CheckData() As Boolean
        ' Every early Exit Function therefore returns False, and only reaching the end returns
        ' True.
        CheckData = False

        If Not ClingGrid1.CheckAllData() Then Exit Function

        ' A point at exactly the crane height is also rejected. The crane height is read with
        ' c2dbl, as the other fields are.
        If ClingGrid1.GetMaxHeight >= c2dbl(TowerParam1.TextEdit3.Text) Then
            MsgBox("附着点高度超过了塔吊高度!")
            ClingGrid1.Focus()
            Exit Function
        End If

        ' Equal widths pass. Only a frame narrower than the tower body is rejected, so 1.6 against
        ' 1.6 is accepted.
        If c2dbl(TowerParam1.TextEdit4.Text) > c2dbl(TextEdit1.Text) Then
            MsgBox("附着框宽度必须大于塔身宽度!")
            TextEdit1.Focus()
            Exit Function
        End If

        If ComboBoxEdit4.SelectedIndex = 3 Then 'T型附着杆
            ' A point is rejected only when both |x| and |y| fall below half the frame width. With
            ' a width of 2.0, the point (0.5, 1.5) passes because |y| ≥ 1. A point on the edge,
            ' such as (1.0, 0), also passes.
            If (Abs(c2dbl(Tx1.Text)) < c2dbl(TextEdit1.Text) / 2) And Abs(c2dbl(Ty1.Text)) < c2dbl(TextEdit1.Text) / 2 Then
                MsgBox("附着点必须在附着框外!")
                Tx1.Focus()
                Exit Function
            End If
            If (Abs(c2dbl(Tx2.Text)) < c2dbl(TextEdit1.Text) / 2) And Abs(c2dbl(Ty2.Text)) < c2dbl(TextEdit1.Text) / 2 Then
                MsgBox("附着点必须在附着框外!")
                Tx2.Focus()
                Exit Function
            End If
            If (Abs(c2dbl(Tx3.Text)) < c2dbl(TextEdit1.Text) / 2) And Abs(c2dbl(Ty3.Text)) < c2dbl(TextEdit1.Text) / 2 Then
                MsgBox("附着点必须在附着框外!")
                Tx3.Focus()
                Exit Function
            End If
            If (Abs(c2dbl(Tx4.Text)) < c2dbl(TextEdit1.Text) / 2) And Abs(c2dbl(Ty4.Text)) < c2dbl(TextEdit1.Text) / 2 Then
                MsgBox("附着点必须在附着框外!")
                Tx4.Focus()
                Exit Function
            End If
        End If

        CheckData = True
    End Function
End Class
