' Logs the web user out after idle time and offers a re-login, keeps the recent calculation-book
' list without duplicates, opens external tools and links from ribbon items, and finds an ancestor
' tree node by its tag. Timer1_Tick shares lastPoint and lastMoveTime with the rest of the form,
' and it turns Timer1 off while the logout dialog is open. The nested MRUArrayList keeps file
' paths in an ArrayList and a matching label, tagged with the same path, in a panel. InsertElement
' drops any duplicate, evicts an entry when the list is full, adds the new one and renumbers the
' captions.
Imports DevExpress.XtraTreeList.Nodes
Imports System.ComponentModel
Imports DevExpress.XtraBars

Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim UserPoint As Point = New Point
        ' Only mode 100 runs the idle check; modes 126 and 255 do nothing on a tick.
        Select Case MdiMain.cfgDestInterrupt
            Case 126 '第一届自定义站立时间
                '不考虑站立离开地点
            Case 255
                '不考虑站立离开地点

            Case 100

                GetCursorPos(UserPoint)  '获取鼠标的坐标 
                ' Movement is only recorded while the form is not minimized and BlnPointActive is
                ' set. Otherwise lastMoveTime stays put and idle time keeps counting.
                If Me.WindowState <> FormWindowState.Minimized And MdiMain.BlnPointActive Then

                    If UserPoint.X = lastPoint.X And UserPoint.Y = lastPoint.Y Then
                    Else
                        lastMoveTime = Now
                        lastPoint = UserPoint
                    End If
                End If

                ' For example, with idleMinute 30 and the last move at 10:00, a tick at 10:30 or
                ' later logs the user out.
                If DateDiff(DateInterval.Minute, lastMoveTime, Now()) >= MdiMain.idleMinute Then
                    ' The timer is stopped first so that ticks during the modal dialog cannot
                    ' start a second logout.
                    Timer1.Enabled = False
                    FileUpDown.Logout()

                    Dim curResult As DialogResult = MessageBox.Show(strYun, "提示", MessageBoxButtons.OKCancel)

                    If curResult = DialogResult.OK Then
                        ' If re-login fails, the form closes and End ends the whole process.
                        If FileUpDown.LoginWebUser() = False Then
                            Me.Close()
                            End
                        Else
                            Timer1.Enabled = True
                            ' The idle clock is reset so that the next tick does not time out
                            ' again at once.
                            lastMoveTime = Now()
                        End If

                    ElseIf curResult = DialogResult.Cancel Then
                        Me.Close()
                        End
                    End If
                End If

        End Select
    End Sub


    Public Sub AddCalcuBook(strCaption As String, strPath As String)
        ' If a key is shorter than 61 characters, Substring throws and execution resumes at the
        ' comparison with tmpPath still holding the whole key.
        On Error Resume Next
        Dim i As Integer
        ' The loop runs backwards so RemoveAt does not shift items that have not been checked yet.
        For i = lstCulcuNote.Items.Count - 1 To 0 Step -1 '检查是否已经添加
            Dim tmpPath As String = lstCulcuNote.Items(i).Name
            ' Keys are the path, 100 spaces, then the current project and module type, so the path
            ' is the text before the padding. Other keys fall back to the trimmed characters 1 to
            ' 60.
            If tmpPath.IndexOf(Space(100)) >= 0 Then
                tmpPath = tmpPath.Substring(0, tmpPath.IndexOf(Space(100)))
            Else
                tmpPath = Trim(tmpPath.Substring(1, 60))
            End If
            If tmpPath = strPath Then
                lstCulcuNote.Items.RemoveAt(i)
            End If
        Next
        ' Any older entry for the same path was removed above, so the book appears once, as the
        ' newest item, before the list is saved to XML.
        Dim lstItme As ListViewItem = lstCulcuNote.Items.Add(strPath & Space(100) & gstrCurPro & gstrModType, strCaption, "h")
        gclsOutPut.SaveBookToXML()
    End Sub

    Private Sub lvNews_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lvNews.MouseDoubleClick
        Dim lvhtiInfo As ListViewHitTestInfo = lvNews.HitTest(e.X, e.Y)
        If Not lvhtiInfo.Item Is Nothing Then
            ' Sub-item 5 holds the target that Process.Start opens.
            System.Diagnostics.Process.Start(lvhtiInfo.Item.SubItems(5).Text)
        End If
    End Sub

    Private Sub lvNews_SizeChanged(sender As Object, e As EventArgs) Handles lvNews.SizeChanged
        ' The single column is kept as wide as the list.
        lvNews.Columns(0).Width = lvNews.Width
    End Sub

    Private Sub iElec_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iElec.ItemClick
        '招投标平台
        If Dir(Application.StartupPath & "\OBTEREL.exe") <> "" Then
            Shell(System.IO.Path.Combine(Application.StartupPath, "OBTEREL.exe") & " /PKPM_WEBCMIS", AppWinStyle.MinimizedFocus)
        Else
            Shell(System.IO.Path.Combine(Application.StartupPath, "OBTEREL", "OBTEREL.exe") & " /PKPM_WEBCMIS", AppWinStyle.MinimizedFocus)
        End If
    End Sub

    Private Sub iJSJ_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iJSJ.ItemClick
        Dim str As String
        str = Application.StartupPath & "\JSJ\SGJSJS.exe -MJ"
        Shell(str, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub iShop_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iShop.ItemClick
        System.Diagnostics.Process.Start("https://mall.example/index-shop.html")
    End Sub

#Region "获取父级目录节点"
    ''' <summary>
    ''' The search starts at the parent, never nd itself. It climbs until the tag's first comma
    ''' field is "D" and the tag does not start with "D,F". When the root is passed, ParentNode is
    ''' Nothing and reading its Tag throws, so the Catch returns Nothing; the same happens if nd is
    ''' Nothing.
    ''' </summary>
    Private Function GetFunNode(ByVal nd As TreeListNode) As TreeListNode
        Dim ndTmp As TreeListNode = Nothing
        Try
            ndTmp = nd.ParentNode
            Do
                If GetSubStr(ndTmp.Tag, 1, ",") = "D" And Not ndTmp.Tag.ToString().StartsWith("D,F") Then Exit Do
                ndTmp = ndTmp.ParentNode
            Loop
            If GetSubStr(ndTmp.Tag, 1, ",") = "D" Then
                Return ndTmp
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

    Private Sub hyperLinkPKPM_ItemClick(sender As Object, e As ItemClickEventArgs) Handles hyperLinkFENBEVO.ItemClick

    End Sub

    Private Sub BarEditItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarEditItem1.ItemClick

    End Sub




    Private Sub iCheckTab_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iCheckTab.ItemClick

    End Sub

    Public Class MRUArrayList
        Inherits System.Collections.ArrayList

        Private container As DevExpress.XtraEditors.PanelControl
        ''' <summary>
        ''' Holds at most 9 entries before one must be evicted.
        ''' </summary>
        Private maxRecentFiles As Integer = 9
        Private imgChecked As System.Drawing.Image
        Private imgUncheked As System.Drawing.Image

        Public Sub New(ByVal cont As DevExpress.XtraEditors.PanelControl, ByVal iChecked As Image, ByVal iUnchecked As Image)
            imgChecked = iChecked
            imgUncheked = iUnchecked
            container = cont
        End Sub

        ''' <summary>
        ''' value is "path" or "path,true"; anything after the comma other than "true" (any case)
        ''' leaves the entry unchecked.
        ''' </summary>
        Public Sub InsertElement(ByVal value As Object)
            Dim val As String = value.ToString()
            Dim arr() As String = val.Split(",")
            Dim filename As String = arr(0)
            Dim btnChecked As Boolean = False
            If arr.Length > 1 Then
                btnChecked = arr(1).ToLower().Equals("true")
            End If
            Dim e As System.Collections.IEnumerator = container.Controls.GetEnumerator
            Dim label As DevExpress.XtraBars.Ribbon.AppMenuFileLabel
            While e.MoveNext
                ' Every control in the container is cast to AppMenuFileLabel. If a label for this
                ' path already exists, its Checked state overrides the passed flag before the
                ' label is removed and disposed.
                label = e.Current   '判断是否包含，并且找到该位置
                If label.Tag.Equals(filename) Then
                    btnChecked = label.Checked
                    MyBase.Remove(filename)
                    RemoveHandler label.LabelClick, AddressOf OnLabelClick
                    label.Dispose()
                    Exit While
                End If
            End While
            Dim ok As Boolean = True    '判断是否已超出最大文件个数
            ' When the list is full, an unchecked entry is evicted. If every entry is checked, the
            ' new path is not added at all.
            If MyBase.Count >= maxRecentFiles Then ok = RemoveLastElement()

            If ok Then
                MyBase.Insert(0, filename) 'myBase即arraylist()
                Dim newLabel As New DevExpress.XtraBars.Ribbon.AppMenuFileLabel()
                container.Controls.Add(newLabel)
                newLabel.Tag = filename
                newLabel.Text = GetFileName(filename)
                newLabel.Checked = btnChecked
                newLabel.AutoHeight = True
                newLabel.Dock = DockStyle.Top
                newLabel.Image = imgUncheked
                newLabel.SelectedImage = imgChecked
                AddHandler newLabel.LabelClick, AddressOf OnLabelClick
                ' Captions are renumbered after each insert.
                SetElementsRange()
            End If

        End Sub

        Private Sub OnLabelClick(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Subscribers receive the label's path as sender, not the label.
            RaiseEvent LabelClicked(CType(sender, DevExpress.XtraBars.Ribbon.AppMenuFileLabel).Tag.ToString(), e)
        End Sub

        Public Event LabelClicked As EventHandler

        ''' <summary>
        ''' Scans in collection order, so the first unchecked label, the earliest added still
        ''' present, is evicted. Checked labels are never evicted; False means none could be
        ''' removed.
        ''' </summary>
        Public Function RemoveLastElement() As Boolean
            Dim i As Integer = 0
            While i < container.Controls.Count
                Dim l As DevExpress.XtraBars.Ribbon.AppMenuFileLabel
                l = TryCast(container.Controls(i), DevExpress.XtraBars.Ribbon.AppMenuFileLabel)
                If l.Checked = False Then
                    ' ArrayList.Remove deletes only the first matching path.
                    MyBase.Remove(l.Tag)
                    RemoveHandler l.LabelClick, AddressOf OnLabelClick
                    l.Dispose()
                    Return True
                End If
                i = i + 1
            End While
            Return False
        End Function

        Private Function GetFileName(ByVal obj As Object) As String
            ' FileInfo.Name is the last path segment, for example "b.dat" from "C:\a\b.dat".
            Dim fi As New System.IO.FileInfo(obj.ToString())
            Return fi.Name
        End Function

        Private Sub SetElementsRange()
            Dim label As DevExpress.XtraBars.Ribbon.AppMenuFileLabel
            Dim i As Integer = 0
            Dim e As System.Collections.IEnumerator = container.Controls.GetEnumerator()
            While e.MoveNext()
                label = e.Current
                ' Numbers count down over the collection. With three labels the captions are &3,
                ' &2 and &1, so the last-added label gets &1.
                label.Caption = String.Format("&{0}", container.Controls.Count - i)
                i = i + 1
            End While
        End Sub
        ''' <summary>
        ''' Returns False when no label carries this path.
        ''' </summary>
        Public Function GetLabelChecked(ByVal name As String) As Boolean
            Dim e As System.Collections.IEnumerator = container.Controls.GetEnumerator()
            Dim label As DevExpress.XtraBars.Ribbon.AppMenuFileLabel
            While e.MoveNext()
                label = e.Current
                If label.Tag.Equals(name) Then
                    Return label.Checked
                End If
            End While
            Return False
        End Function

    End Class

End Class
