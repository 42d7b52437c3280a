''' <summary>
''' 用电设备库：列出设备库中的设备。可编辑时增加、删除、修改设备；选择时返回所选设备的序号 iCur_Ind_Dev。
''' </summary>
Public Class frmDevDB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load resets this to False, and only the OK handler sets it to True. Callers can read it
    ''' after the dialog closes to tell OK from Cancel.
    ''' </summary>
    Public bnOK As Boolean
    Friend GridControl1 As DevExpress.XtraGrid.GridControl
    Friend grdDev As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdInsert As Button
    Friend WithEvents cmdDelete As Button
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
    ''' <summary>
    ''' This holds a working copy of the device list. Inserts, deletes and edits touch only this
    ''' table until OK writes it back.
    ''' </summary>
    Private tblDev As DataTable
    ''' <summary>
    ''' The column order must match the value order in the Load and Insert rows and the r(0)..r(10)
    ''' reads in the OK handler.
    ''' </summary>
    Private ReadOnly m_Cols() As String = {"设备名", "种类", "功率单位", "安装功率", "照明面积", "需要系数", "铭牌暂载率", "实际暂载率", "功率因数", "电压种类", "设备类型"}

    Public Sub New()
        GridControl1 = New DevExpress.XtraGrid.GridControl
        grdDev = New DevExpress.XtraGrid.Views.Grid.GridView
        GridControl1.MainView = grdDev
        GridControl1.Dock = DockStyle.Fill
        Dim pnlButtons As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        cmdInsert = New Button With {.Text = "增加", .Location = New Point(8, 8)}
        cmdDelete = New Button With {.Text = "删除", .Location = New Point(96, 8)}
        cmdOK = New Button With {.Text = "确定", .Location = New Point(600, 8)}
        cmdCancel = New Button With {.Text = "取消", .Location = New Point(688, 8), .DialogResult = DialogResult.Cancel}
        pnlButtons.Controls.AddRange(New Control() {cmdInsert, cmdDelete, cmdOK, cmdCancel})
        Controls.Add(GridControl1)
        Controls.Add(pnlButtons)
        CancelButton = cmdCancel
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(776, 436)
        Text = "用电设备库"
    End Sub

    '选择设备：bLight为照明分配箱
    Public Sub ShowMe(ByVal bLight As Boolean)
        ' bLight only changes the caption here, and the dialog then runs modally.
        Text = If(bLight, "选择照明设备", "选择用电设备")
        ShowDialog()
    End Sub

    Private Sub frmDevDB_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The table is rebuilt from the device list on every load, so edits dropped by Cancel do
        ' not reappear.
        bnOK = False
        tblDev = New DataTable
        For Each s As String In m_Cols
            ' The columns have no type, so they are String columns and every device value is held
            ' as text.
            tblDev.Columns.Add(s)
        Next
        For Each d As dDevice In Device
            tblDev.Rows.Add(d.Name, d.IK, d.sPe, d.Pe, d.M, d.Kx, d.Jc, d.Jc1, d.Cosin_Fai, d.VType, d.Type)
        Next
        GridControl1.DataSource = tblDev
        ' The first row is focused, so pressing OK without picking a row selects device 0.
        If grdDev.RowCount > 0 Then grdDev.FocusedRowHandle = 0
    End Sub

    Private Sub cmdInsert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInsert.Click
        ' A new device gets default values: name "新设备", kW, a power factor of 0.8 and 1 for most
        ' other fields.
        tblDev.Rows.Add("新设备", 0, "kW", 1, 1, 1, 1, 1, 0.8, 1, 1)
        grdDev.FocusedRowHandle = tblDev.Rows.Count - 1
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        Dim r As Integer = grdDev.FocusedRowHandle
        ' A negative handle, meaning no focused row, deletes nothing.
        If r >= 0 And r < tblDev.Rows.Count Then tblDev.Rows.RemoveAt(r)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        ' The device list is rebuilt from the table only when the grid allows editing. Otherwise
        ' any table changes are discarded and only the selection is returned.
        If grdDev.OptionsBehavior.Editable Then
            Device.Clear()
            For Each r As DataRow In tblDev.Rows
                Dim d As New dDevice
                ' Each cell is read back through Val, so an empty or non-numeric cell becomes 0.
                d.Name = r(0).ToString : d.IK = Val(r(1).ToString) : d.sPe = r(2).ToString
                d.Pe = Val(r(3).ToString) : d.M = Val(r(4).ToString) : d.Kx = Val(r(5).ToString)
                d.Jc = Val(r(6).ToString) : d.Jc1 = Val(r(7).ToString) : d.Cosin_Fai = Val(r(8).ToString)
                d.VType = Val(r(9).ToString) : d.Type = Val(r(10).ToString)
                Device.Add(d)
            Next
            ' The count is kept equal to the rebuilt list.
            iCur_Num_Dev = Device.Count
        End If
        ' The focused row handle is used as the device index. A handle past the end of the list
        ' becomes -1. For example, with 5 devices, a handle of 5 gives -1.
        iCur_Ind_Dev = grdDev.FocusedRowHandle
        If iCur_Ind_Dev >= Device.Count Then iCur_Ind_Dev = -1
        bnOK = True
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
