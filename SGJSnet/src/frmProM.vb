''' <summary>
''' 文件 → 导入 (iImport): projects of another project file are added to the open one. The file
''' is read into Data's "D" lists (LoadataD); each chosen project brings its folders, its items and
''' the items' values. A project whose key is already open is left out. The caller rebuilds the
''' project tree afterwards (LoadPro).
''' </summary>
Partial Public Class frmProM

    Public Sub ShowMe()
        gstrReturnVal1 = ""
        ShowDialog(frmM)
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        Dim dlg As New System.Windows.Forms.OpenFileDialog
        dlg.Filter = "工程文件(*.XAJS;*.xml)|*.XAJS;*.xml|所有文件(*.*)|*.*"
        If dlg.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Call LoadFile(dlg.FileName)
    End Sub

    ''' <summary>
    ''' Reads strFile and lists its projects (the name after "〗"; an empty name is the temporary
    ''' project).
    ''' </summary>
    Public Sub LoadFile(ByVal strFile As String)
        Dim i As Integer
        CheckedListBox1.Items.Clear()
        TextEdit1.Text = strFile
        Try
            Data.LoadataD(strFile)
        Catch ex As Exception
            MsgBox("文件无法读取：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End Try
        For i = 1 To UBound(Data.mProDataD)
            CheckedListBox1.Items.Add(ProjectText(Data.mProDataD(i).strName), True)
        Next
    End Sub

    Private Shared Function ProjectText(ByVal strName As String) As String
        Dim s As String = GetSubStr(strName, 2, "〗")
        If s = "" Then s = strName
        Return s
    End Function

    ''' <summary>
    ''' Adds project number i of the D lists (1-based) to the open data. Returns False when a
    ''' project with that key is open already.
    ''' </summary>
    Public Shared Function ImportProject(ByVal i As Integer) As Boolean
        Dim j As Integer, k As Integer
        Dim pKey As String = Data.mProDataD(i).strName
        Dim strItem As String
        If Data.mProData Is Nothing Then ReDim Data.mProData(0)
        If Data.mSubProData Is Nothing Then ReDim Data.mSubProData(0)
        If Data.mProItemData Is Nothing Then ReDim Data.mProItemData(0)
        If Data.mstrdata Is Nothing Then ReDim Data.mstrdata(0)
        If Data.mDirData Is Nothing Then ReDim Data.mDirData(0)
        For j = 1 To UBound(Data.mProData)
            If Data.mProData(j).strName = pKey Then Return False
        Next
        AddEntry(Data.mProData, Data.mProDataD(i))
        ' Folder entries are shared by the projects of a file; only missing ones are added.
        For j = 1 To UBound(Data.mDirDataD)
            If Not HasName(Data.mDirData, Data.mDirDataD(j).strName) Then AddEntry(Data.mDirData, Data.mDirDataD(j))
        Next
        For j = 1 To UBound(Data.mSubProDataD)
            If Data.mSubProDataD(j).strName.EndsWith(pKey) AndAlso Not HasName(Data.mSubProData, Data.mSubProDataD(j).strName) Then
                AddEntry(Data.mSubProData, Data.mSubProDataD(j))
            End If
        Next
        ' An item is listed under its project's key; its values carry the item key after "^".
        For j = 1 To UBound(Data.mProItemDataD)
            If Data.mProItemDataD(j).strName = pKey Then
                AddEntry(Data.mProItemData, Data.mProItemDataD(j))
                strItem = GetSubStr(Data.mProItemDataD(j).strValue, 1, "〗")
                For k = 1 To UBound(Data.mstrdataD)
                    If GetSubStr(Data.mstrdataD(k).strValue, 2, "^") = strItem Then AddEntry(Data.mstrdata, Data.mstrdataD(k))
                Next
            End If
        Next
        Return True
    End Function

    Private Shared Function HasName(ByVal a() As Data.c, ByVal strName As String) As Boolean
        Dim i As Integer
        For i = 1 To UBound(a)
            If a(i).strName = strName Then Return True
        Next
        Return False
    End Function

    Private Shared Sub AddEntry(ByRef a() As Data.c, ByVal entry As Data.c)
        ReDim Preserve a(UBound(a) + 1)
        a(UBound(a)).strName = entry.strName
        a(UBound(a)).strValue = entry.strValue
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Dim i As Integer
        Dim strSkip As String = ""
        If CheckedListBox1.CheckedIndices.Count = 0 Then
            MsgBox("请选择要导入的工程!", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        For Each i In CheckedListBox1.CheckedIndices
            If Not ImportProject(i + 1) Then strSkip = strSkip & vbCrLf & CheckedListBox1.Items(i).ToString
        Next
        If strSkip <> "" Then MsgBox("以下工程已存在，未导入：" & strSkip, MsgBoxStyle.Information, "导入工程")
        gstrReturnVal1 = "1"
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
