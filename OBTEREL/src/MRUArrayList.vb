''' <summary>
''' 最近打开的工程：文件名列表(最新的在前)，在程序菜单面板上显示为可点击的标签，
''' 标签前的图钉图像表示是否锁定。
''' </summary>
Public Class MRUArrayList
    Inherits ArrayList

    Public Shared MRUFileName As String = "OBTEREL.mru"
    Public Event LabelClicked(ByVal sender As Object, ByVal e As EventArgs)

    Private Const MaxCount As Integer = 9
    Private m_Panel As Control
    Private m_ImgUnchecked As Image
    Private m_ImgChecked As Image
    ''' <summary>
    ''' Keyed case-insensitively like InsertElement's duplicate check; flags are never deleted, so a
    ''' flag outlives its name's removal from the list.
    ''' </summary>
    Private m_Checked As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal panel As Control, ByVal imgUnchecked As Image, ByVal imgChecked As Image)
        m_Panel = panel
        m_ImgUnchecked = imgUnchecked
        m_ImgChecked = imgChecked
    End Sub

    '读文件(每行"文件名,是否锁定")，文件中后写的在前
    Public Sub Init(ByVal sFileName As String, ByVal sDefault As String)
        If Not System.IO.File.Exists(sFileName) Then Exit Sub
        For Each sLine As String In System.IO.File.ReadAllLines(sFileName)
            Dim a() As String = Split(sLine, ",")
            If Trim(a(0)) <> "" Then
                InsertElement(a(0))
                ' Only "true", in any case and spacing, pins the name; a line with no comma keeps
                ' any earlier flag.
                If a.Length > 1 Then m_Checked(a(0)) = (LCase(Trim(a(1))) = "true")
            End If
        Next
        ShowLabels()
    End Sub

    Public Sub InsertElement(ByVal sName As String)
        Dim i As Integer
        ' Walking backwards keeps indexes valid while removing, and drops every case-insensitive
        ' copy so the name ends up once, at the front.
        For i = Count - 1 To 0 Step -1
            If String.Compare(Me(i).ToString, sName, True) = 0 Then RemoveAt(i)
        Next
        Insert(0, sName)
        ' From index 9 on, only unpinned entries go, so pins can push the list past nine: ten
        ' entries with the last one pinned keep Count at 10.
        For i = Count - 1 To MaxCount Step -1
            If Not GetLabelChecked(Me(i).ToString) Then RemoveAt(i)
        Next
        ShowLabels()
    End Sub

    Public Function GetLabelChecked(ByVal sName As String) As Boolean
        Dim b As Boolean
        Return m_Checked.TryGetValue(sName, b) AndAlso b
    End Function

    Private Sub ShowLabels()
        If m_Panel Is Nothing Then Exit Sub
        m_Panel.Controls.Clear()
        Dim i As Integer
        ' Labels are added oldest first because a control added later docks above earlier
        ' Top-docked ones, which puts entry 0, numbered 1, at the top.
        For i = Count - 1 To 0 Step -1
            Dim sName As String = Me(i).ToString
            Dim lbl As New Label With {.Text = (i + 1) & " " & System.IO.Path.GetFileName(sName), .Tag = sName, .Dock = DockStyle.Top, .AutoSize = False, .Height = 22, .Cursor = Cursors.Hand}
            lbl.Image = If(GetLabelChecked(sName), m_ImgChecked, m_ImgUnchecked)
            lbl.ImageAlign = ContentAlignment.MiddleRight
            AddHandler lbl.Click, AddressOf OnLabelClick
            m_Panel.Controls.Add(lbl)
        Next
    End Sub

    Private Sub OnLabelClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The event's sender is the full path from Tag, not the Label.
        RaiseEvent LabelClicked(CType(sender, Label).Tag.ToString, e)
    End Sub

End Class
