' Dialog that creates or edits a project entry in the shared Data arrays, and can also create a
' new project file on disk. A caller invokes ShowMe, which stores the mode flags and key before
' the modal display so that the Load handler can set up the form and prefill seven detail fields
' from Data.GetProValue. The confirm handler validates the name and path, rejects a name another
' entry already uses, then rewrites the matching entry or appends a new one. In new-file mode it
' then saves through Data.SaveData and adds the file to frmM's recent list.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmNewPro
    Private mParma As String
    Private strReturnVal As String
    Private mblnNew As Boolean
    Private mblnNewFile As Boolean

    ''' <summary>
    ''' Returns the key of the created or renamed entry, the new file's path in new-file mode, or
    ''' strT unchanged on cancel; if the dialog is closed another way, whatever strReturnVal already
    ''' held is returned.
    ''' </summary>
    Public Function ShowMe(ByVal strT As String, Optional ByVal blnNew As Boolean = True, _
                           Optional ByVal blnNewFile As Boolean = False) As String
        mblnNew = blnNew
        mblnNewFile = blnNewFile
        mParma = strT
        ' The fields must be set before this call, because the Load handler reads them while the
        ' dialog opens.
        Me.ShowDialog()
        ShowMe = strReturnVal
    End Function

    Private Sub frmNewPro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If mblnNewFile Then   '新建工程文件
            Me.Text = "新建工程文件"
            ' The taller height leaves room for the path row shown only in this mode; 250 in the
            ' other branch hides it.
            Me.Height = 281
            Label9.Visible = True
            txtPath.Visible = True
            txtPath.Text = PKPMWORKPATH
            Me.SimpleButton1.Text = "创建"
        Else
            Me.Text = IIf(Me.mblnNew, "新建工程", "修改工程")
            Me.Height = 250
            Label9.Visible = False
            txtPath.Visible = False
            ' Filled even though hidden, so the path box never holds a stale value in edit mode.
            txtPath.Text = IO.Path.GetDirectoryName(mstrFileName)
            Me.SimpleButton1.Text = "确定"
        End If
        TextEdit1.Text = GetSubStr(mParma, 2, "〗")
        Dim strV As String
        ' The stored value has the form "@@@,a&b&c&d&e&f&g"; the part after the comma is split on
        ' "&" into the seven boxes below.
        strV = GetSubStr(Data.GetProValue(mParma), 2, ",")
        TextEdit2.Text = GetSubStr(strV, 1, "&")
        TextEdit3.Text = GetSubStr(strV, 2, "&")
        TextEdit4.Text = GetSubStr(strV, 3, "&")
        TextEdit5.Text = GetSubStr(strV, 4, "&")
        TextEdit6.Text = GetSubStr(strV, 5, "&")
        TextEdit7.Text = GetSubStr(strV, 6, "&")
        TextEdit8.Text = GetSubStr(strV, 7, "&")

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If Trim(TextEdit1.Text) = "" Then
            MsgBox("工程名称不能为空!")
            TextEdit1.Focus()
        Else
            If Me.mblnNewFile Then
                If txtPath.Text.Length = 0 Then
                    MsgBox("工程路径不能为空!")
                    txtPath.Focus()
                    Exit Sub
                ElseIf Not IO.Directory.Exists(txtPath.Text) Then
                    MsgBox("工程路径不存在，请重新选择!")
                    txtPath.Focus()
                    Exit Sub
                End If
            End If

            ' CheckData reports nothing itself, so failing it just leaves the dialog open.
            If Not CheckData() Then
                Exit Sub
            End If
            Dim i As Integer, strProjectName As String
            Dim strSaveString As String
            If mblnNewFile Then
                strProjectName = IO.Path.Combine(txtPath.Text, TextEdit1.Text & ".XAJS")
                If IO.File.Exists(strProjectName) Then
                    TextEdit1.Focus()
                    MsgBox("该工程文件已经存在！")
                    Exit Sub
                End If
                ' Empties all five arrays so the new file holds only the entry added below.
                ReDim Data.mDirData(0), Data.mProData(0), Data.mSubProData(0), Data.mProItemData(0), Data.mstrdata(0)
            End If
            '-----------------工程数据保存------------ 

            strSaveString = TextEdit2.Text & "&" & TextEdit3.Text & "&" & TextEdit4.Text & "&" & _
                            TextEdit5.Text & "&" & TextEdit6.Text & "&" & TextEdit7.Text & "&" & TextEdit8.Text
            ' A clash is an entry with the rebuilt key that is not the entry being edited, so
            ' keeping the same name in edit mode passes.
            For i = 1 To UBound(Data.mProData)
                If Data.mProData(i).strName = GetSubStr(mParma, 1, "〗") & "〗" & Trim(TextEdit1.Text) And _
                        Trim(Data.mProData(i).strName) <> Trim(mParma) Then
                    MsgBox("同一目录下的工程不能同名，请重新命名!")
                    TextEdit1.Focus()
                    Exit Sub
                End If
            Next i
            ' An edit with no entry matching mParma changes nothing and leaves strReturnVal unset.
            If Not Me.mblnNew Then    '保存原来的工程数据
                For i = 1 To UBound(Data.mProData)
                    If Trim(Data.mProData(i).strName) = Trim(mParma) Then
                        Data.mProData(i).strName = GetSubStr(mParma, 1, "〗") & "〗" & Trim(TextEdit1.Text)
                        Me.strReturnVal = Data.mProData(i).strName
                        Data.mProData(i).strValue = "@@@," & strSaveString
                        Exit For
                    End If
                Next i
            Else              '保存新建工程数据
                ReDim Preserve Data.mProData(UBound(Data.mProData) + 1)
                strReturnVal = GetSubStr(mParma, 1, "〗") & "〗" & Trim(TextEdit1.Text)
                Data.mProData(UBound(Data.mProData)).strName = GetSubStr(mParma, 1, "〗") & "〗" & Trim(TextEdit1.Text)
                Data.mProData(i).strValue = "@@@," & strSaveString
            End If
            If mblnNewFile Then
                ' For example, "D:\Work" with the name "Tower" gives "D:\Work\Tower.XAJS"; joined with the
                ' system's separator, so that under Mono the recent-file list holds the file's real path.
                strProjectName = IO.Path.Combine(txtPath.Text, TextEdit1.Text & ".XAJS")
                If IO.File.Exists(strProjectName) Then
                    TextEdit1.Focus()
                    MsgBox("该工程文件已经存在！")
                    Exit Sub
                End If
                Dim blntemp As Boolean
                ' A save that fails also clears the arrays, so an unsaved project entry does not
                ' stay in memory.
                blntemp = Data.SaveData(strProjectName)
                If blntemp Then
                    mstrFileName = strProjectName
                    frmM.AddToMostRecentFiles(strProjectName, frmM.arMRUList)
                    strReturnVal = strProjectName
                Else
                    ReDim Data.mDirData(0), Data.mProData(0), Data.mSubProData(0), Data.mProItemData(0), Data.mstrdata(0)
                    MsgBox("新建工程文件保存失败！")
                End If
            End If
            Me.Close()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Cancel hands back the original key so the caller sees no change.
        Me.strReturnVal = mParma
        Me.Close()
    End Sub


    Private Function CheckData() As Boolean
        ' The function returns its default False when the count exceeds 1, and True otherwise.
        Dim intTemp As Long = 0
        Dim checkResult As Boolean = True
        intTemp = getNumStr(TextEdit1.Text, ",")
        If intTemp > 1 Then
            checkResult = False
            TextEdit1.Focus()
            Exit Function
        Else
            CheckData = checkResult
        End If
    End Function

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' The name box accepts only letters, digits, control keys and the characters # , 【 】 &;
        ' any other key is dropped.
        If Not Char.IsLetterOrDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) And Not e.KeyChar = "#" And Not e.KeyChar = "," And Not e.KeyChar = "【" And Not e.KeyChar = "】" And Not e.KeyChar = "&" Then
            MsgBox("特殊字符限制输入，请输入常规字符或文字！")
            e.Handled = True
            TextEdit1.Focus()
            Exit Sub
        End If
    End Sub


    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        ' "&" is blocked here because it separates the fields saved from these boxes.
        If e.KeyChar = "&" Or e.KeyChar = "【" Or e.KeyChar = "】" Then
            MsgBox("特殊字符限制输入，请输入常规字符或文字！")
            e.Handled = True
            TextEdit2.Focus()
            Exit Sub
        End If
    End Sub


    Private Sub TextEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit3.KeyPress
        If e.KeyChar = "&" Or e.KeyChar = "【" Or e.KeyChar = "】" Then
            MsgBox("特殊字符限制输入，请输入常规字符或文字！")
            e.Handled = True
            TextEdit3.Focus()
            Exit Sub
        End If
    End Sub


    Private Sub txtPath_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPath.ButtonClick
        f.SelectedPath = txtPath.Text
        ' The keys are queued before the modal call, so they are processed once the dialog has
        ' opened.
        System.Windows.Forms.SendKeys.Send("{TAB}{TAB}{RIGHT}")

        f.ShowDialog()
        Dim strPath As String = f.SelectedPath
        ' An empty or blank choice leaves the path unchanged.
        If Trim(strPath).Length = 0 Then
        Else
            txtPath.Text = Trim(strPath)
        End If

    End Sub

End Class
