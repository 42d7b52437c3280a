' Lets the user pick the project to start with: a new project, a file chosen in a dialog, or one
' from a list of recent files. Load fills the recent list from the stored settings and picks a
' default radio choice. SimpleButton1_Click then acts on that choice. Any accepted path goes into
' mProName and MdiMain.mstrFileName before the form closes, and ShowMe returns mProName once the
' modal dialog ends. Double-clicking the list reuses the item recorded in MouseDown.
Imports System.IO
Partial Public Class frmProManiger


    Private mProName As String = ""

    Private LastFile As String

    ''' <summary>
    ''' Runs the form modally with MdiMain.frmM as owner. The result stays empty if the user closes
    ''' or cancels without choosing.
    ''' </summary>
    Public Function ShowMe() As String
        ShowDialog(MdiMain.frmM)
        ShowMe = mProName
    End Function
    Private Sub frmProManiger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mProName = ""
        LastFile = ""

        ' The values 99 and 103 each get their own picture, and any other value gets the default
        ' one.
        If gPublicType = 99 Then
            PictureBox1.Image = My.Resources.登陆筑业
        ElseIf gPublicType = 103 Then
            PictureBox1.Image = My.Resources.登陆轮扣
        Else
            PictureBox1.Image = My.Resources.登陆
        End If

        Dim i As Long

        lvLastFile.Items.Clear()
        Dim aa(,) As String
        ' Each row holds the setting key in column 0 and the stored path in column 1. The result
        ' is Nothing when no settings exist.
        aa = GetAllSettings(ThisApp, ThisKey)

        If Not aa Is Nothing Then

            If aa.Length > 1 Then
                Dim addfile As ListViewItem
                For i = 0 To UBound(aa)
                    ' Keys whose path is empty or gone, and later keys repeating a path already
                    ' listed, are deleted from the store. For example, if two keys hold the same
                    ' existing path, the first is listed and the second key is removed. The key is
                    ' kept in Tag.
                    If Not IO.File.Exists(aa(i, 1).ToString) Or aa(i, 1).ToString = "" Then
                        DeleteSetting(ThisApp, ThisKey, aa(i, 0).ToString)
                    ElseIf lvLastFile.FindItemWithText(aa(i, 1).ToString) Is Nothing Then
                        addfile = lvLastFile.Items.Add(aa(i, 1).ToString)
                        addfile.Tag = aa(i, 0).ToString
                        addfile.ToolTipText = aa(i, 1).ToString
                    Else
                        DeleteSetting(ThisApp, ThisKey, aa(i, 0).ToString)
                    End If
                Next
                ' The first surviving entry becomes LastFile and is preselected.
                If lvLastFile.Items.Count > 0 Then LastFile = lvLastFile.Items.Item(0).Text

                If lvLastFile.Items.Count > 0 Then
                    lvLastFile.Items.Item(0).Selected = True
                End If
            End If
        End If

        ' The recent-file option is enabled only when the first listed path still exists.
        If LastFile = "" Or Dir(LastFile) = "" Then
            RadioGroup1.Properties.Items.Item(2).Enabled = False
        Else
            RadioGroup1.Properties.Items.Item(2).Enabled = True
        End If

        If lvLastFile.Items.Count = 0 Then    '最近执行程序没一个，缺省为:新建工程
            ' Index 0 is a new project and index 2 is the recent file.
            RadioGroup1.SelectedIndex = 0
        Else
            RadioGroup1.SelectedIndex = 2
        End If
    End Sub
    ''' <summary>
    ''' Returns the chosen path, or "" on cancel, a blank name or a file that CheckFileType rejects.
    ''' The dialog starts in the getCFGPath folder when that is non-empty.
    ''' </summary>
    Public Function OpenFile() As String
        OpenFile = ""
        Dim mstrPath As String = getCFGPath()
        If mstrPath <> "" Then
            OpenFileDialog1.InitialDirectory = mstrPath
        End If

        OpenFileDialog1.Filter = "PKPM安全计算新版 (*.XAJS)|*.XAJS|PKPM安全计算旧版 (*.xml)|*.xml"

        OpenFileDialog1.FileName = ""

        Dim bResult As Windows.Forms.DialogResult = OpenFileDialog1.ShowDialog
        If bResult = System.Windows.Forms.DialogResult.Cancel Then Exit Function

        Dim strFile As String = OpenFileDialog1.FileName

        If Trim(strFile) = "" Then Exit Function

        'check if chinese or blank in the path    Added in 2013.10.14
        If Not CheckFileType(strFile) Then Exit Function

        OpenFile = strFile

    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Select Case RadioGroup1.SelectedIndex
            Case 0 '新建
                ' The form is hidden while the new-project form runs, and it reappears if that
                ' returns an empty name.
                Me.Visible = False
                mProName = frmNewPro.ShowMe("", True, True)
                If mProName <> "" Then
                    MdiMain.mstrFileName = mProName
                    Close()
                Else
                    Me.Visible = True
                End If

            Case 1 '打开已有工程文件
                mProName = OpenFile()
                ' A path is accepted only if Dir finds it, and otherwise this form stays open.
                If mProName <> "" And Dir(mProName) <> "" Then
                    MdiMain.mstrFileName = mProName
                    Close()
                End If

            Case Else  '默认:打开最近打开工程文件
                If lvLastFile.Items.Count = 0 Then '没上次工程,则选择打开已有工程
                    mProName = OpenFile()
                    If mProName <> "" And Dir(mProName) <> "" Then
                        MdiMain.mstrFileName = mProName
                        Close()
                    End If
                Else
                    ' Falls back to the first entry when nothing is selected.
                    If lvLastFile.SelectedItems.Count = 0 Then
                        lvLastFile.Items(0).Selected = True
                    End If
                    mProName = lvLastFile.SelectedItems(0).Text
                    MdiMain.mstrFileName = mProName
                    Close()
                End If
        End Select

    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    Private selItem As ListViewItem
    Private Sub lvLastFile_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvLastFile.DoubleClick
        If selItem Is Nothing Then Exit Sub
        ' Reselects the pressed item when the current selection is empty or has a different Tag,
        ' then forces the recent option and reuses the OK handler.
        If lvLastFile.SelectedItems.Count = 0 OrElse lvLastFile.SelectedItems(0).Tag <> selItem.Tag Then
            selItem.Selected = True
        End If
        If RadioGroup1.SelectedIndex <> 2 Then RadioGroup1.SelectedIndex = 2
        SimpleButton1_Click(Nothing, Nothing)
    End Sub

    Private Sub lvLastFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLastFile.MouseDown
        ' Clicks on empty space leave the previously recorded item in place.
        Dim info As ListViewHitTestInfo = Me.lvLastFile.HitTest(New Point(e.X, e.Y))
        If info.Item Is Nothing Then
        Else
            selItem = info.Item
        End If
    End Sub

End Class
