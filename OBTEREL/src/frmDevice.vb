''' <summary>
''' 电器件参数：导线、电缆、自动开关、漏电保护器、刀开关、熔断器、变压器各一页表格，确定后写回参数表。
''' </summary>
Public Class frmDevice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tabs are added in a fixed order. m_Grids holds the matching grids at indexes 0 to 6 (wire,
    ''' cable, switch, leakage protector, knife switch, fuse, transformer), which the OK handler
    ''' relies on.
    ''' </summary>
    Friend tabPara As TabControl
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
    Private m_Grids As New List(Of DataGridView)

    Public Sub New()
        tabPara = New TabControl With {.Dock = DockStyle.Fill}
        Dim pnlButtons As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        cmdOK = New Button With {.Text = "确定", .Location = New Point(600, 8)}
        cmdCancel = New Button With {.Text = "取消", .Location = New Point(688, 8), .DialogResult = DialogResult.Cancel}
        pnlButtons.Controls.AddRange(New Control() {cmdOK, cmdCancel})
        Controls.Add(tabPara)
        Controls.Add(pnlButtons)
        CancelButton = cmdCancel
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(776, 436)
        Text = "电器件参数"
    End Sub

    Private Sub frmDevice_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Load runs at each ShowDialog of the form, as on Windows: the pages are made anew from the
        ' lists, so an edit cancelled before is gone.
        tabPara.TabPages.Clear() : m_Grids.Clear()
        ' Each list item becomes one object array whose values follow the column captions in
        ' order.
        AddPage("导线", {"型号", "线芯材料", "绝缘体", "空气中明敷安全载流量(A)", "穿钢管安全载流量(A)", "穿塑料管安全载流量(A)"}, Wire.ConvertAll(Function(w) New Object() {w.Name, w.WireType, w.InsuType, w.Ia, w.Is_Renamed, w.Ip}))
        AddPage("电缆", {"型号", "线芯材料", "绝缘体", "截面", "明敷安全载流量(A)", "埋地安全载流量(A)"}, Cable.ConvertAll(Function(c) New Object() {c.Name, c.WireType, c.InsuType, c.Section, c.Ia, c.Id}))
        AddPage("自动开关", {"型号", "额定电流(A)", "脱扣器整定电流(A)"}, Switch.ConvertAll(Function(s) New Object() {s.Name, s.I, s.Iz}))
        AddPage("漏电保护器", {"型号", "额定电流(A)"}, CrePrt.ConvertAll(Function(s) New Object() {s.Name, s.i}))
        AddPage("刀型开关", {"型号", "额定电流(A)"}, DaoSwi.ConvertAll(Function(s) New Object() {s.Name, s.i}))
        AddPage("熔断器", {"型号", "额定电流(A)"}, Fuse.ConvertAll(Function(s) New Object() {s.Name, s.Ird}))
        AddPage("变压器", {"型号", "高压侧额定电压(kV)", "容量(kVA)"}, Transformer.ConvertAll(Function(s) New Object() {s.Name, s.Vh, s.Sjs}))
    End Sub

    Private Sub AddPage(ByVal sName As String, ByVal cols() As String, ByVal rows As List(Of Object()))
        ' With adding allowed, the grid keeps a blank new-row line at the bottom. Cells skips that
        ' line.
        Dim g As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = True, .AllowUserToDeleteRows = True}
        For Each c As String In cols
            ' Each caption serves as both the column name and the header text.
            g.Columns.Add(c, c)
        Next
        For Each r As Object() In rows
            g.Rows.Add(r)
        Next
        Dim p As New TabPage(sName)
        p.Controls.Add(g)
        tabPara.TabPages.Add(p)
        m_Grids.Add(g)
    End Sub

    ''' <summary>
    ''' Each kept row becomes a string array with one entry per column, so fixed indexes such as
    ''' a(5) always exist. Rows with a blank first cell, the model name, are dropped, and empty
    ''' cells become "".
    ''' </summary>
    Private Function Cells(ByVal iGrid As Integer) As List(Of String())
        Dim l As New List(Of String())
        For Each r As DataGridViewRow In m_Grids(iGrid).Rows
            If Not r.IsNewRow AndAlso r.Cells(0).Value IsNot Nothing AndAlso Trim(r.Cells(0).Value.ToString) <> "" Then
                Dim a(r.Cells.Count - 1) As String
                For k As Integer = 0 To a.Length - 1
                    a(k) = If(r.Cells(k).Value Is Nothing, "", r.Cells(k).Value.ToString)
                Next
                l.Add(a)
            End If
        Next
        Return l
    End Function

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Wire.Clear()
        For Each a As String() In Cells(0)
            ' IDs are the list positions before each add, so they run from 0 to n-1 in grid row
            ' order and are renumbered on every OK.
            Dim w As New dWire With {.ID = Wire.Count, .Name = a(0), .WireType = Val(a(1)), .InsuType = Val(a(2)), .Ia = Val(a(3)), .Is_Renamed = Val(a(4)), .Ip = Val(a(5))}
            ' The area is the number after the first "×" in the name. For example, "BLV-4×16"
            ' gives 16. Without a "×", InStr returns 0 and Val reads the whole name.
            w.Area = Val(Mid(w.Name, InStr(1, w.Name, "×") + 1))
            Wire.Add(w)
        Next
        Cable.Clear()
        For Each a As String() In Cells(1)
            ' The section is kept as typed text, and the areas are parsed from it below.
            Dim c As New dCable With {.dID = Cable.Count, .Name = a(0), .WireType = Val(a(1)), .InsuType = Val(a(2)), .Section = a(3), .Ia = Val(a(4)), .Id = Val(a(5))}
            ' The phase area is the number after the first "×". For example, "3×35+1×16" reads
            ' "35+1×16", which Val stops at "+" to give 35.
            c.AreaX = Val(Mid(c.Section, InStr(1, c.Section, "×") + 1))
            ' The text after "+" is taken, which is "1×16" in the example. Without a "+", InStr
            ' returns 0 and t is the whole section.
            Dim t As String = Mid(c.Section, InStr(1, c.Section, "+") + 1)
            ' In the example this gives 16. For a section with no "+" such as "3×35", it repeats
            ' the phase area and gives 35.
            c.AreaL = Val(Mid(t, InStr(1, t, "×") + 1))
            c.AreaD = c.AreaL
            Cable.Add(c)
        Next
        Switch.Clear()
        For Each a As String() In Cells(2)
            Switch.Add(New dSwitch With {.ID = Switch.Count, .Name = a(0), .I = Val(a(1)), .Iz = Val(a(2))})
        Next
        CrePrt.Clear()
        For Each a As String() In Cells(3)
            CrePrt.Add(New dCreep_Prot With {.ID = CrePrt.Count, .Name = a(0), .i = Val(a(1))})
        Next
        DaoSwi.Clear()
        For Each a As String() In Cells(4)
            DaoSwi.Add(New dDaoSwi With {.ID = DaoSwi.Count, .Name = a(0), .i = Val(a(1))})
        Next
        Fuse.Clear()
        For Each a As String() In Cells(5)
            Fuse.Add(New dFuse With {.ID = Fuse.Count, .Name = a(0), .Ird = Val(a(1))})
        Next
        Transformer.Clear()
        For Each a As String() In Cells(6)
            Transformer.Add(New dTransformer With {.ID = Transformer.Count, .Name = a(0), .Vh = Val(a(1)), .Sjs = Val(a(2))})
        Next
        ' These counts are kept equal to the rebuilt lists.
        iCur_Num_Wir = Wire.Count : iCur_Num_Cab = Cable.Count : iCur_Num_Swi = Switch.Count
        iCur_Num_Cre = CrePrt.Count : iCur_Num_Dao = DaoSwi.Count : iCur_Num_Fus = Fuse.Count : iCur_Num_Tra = Transformer.Count
        ' Cancel skips all of this, and the lists stay as they were. The next Load rebuilds the
        ' pages from them.
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
