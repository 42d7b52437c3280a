''' <summary>
''' 机械用水量 q2 of frmTempWater (ButtonEdit2): q2 = K1·Σ(Q2·N2)·K3 / (8·3600) in L/s, with the
''' machines listed in the table (water per machine and shift N2, number Q2). The inputs are
''' stored by Data (FRMTEMPWATERMACHINE); OK returns q2 in gstrReturnVal1.
''' </summary>
Partial Public Class frmTempWaterMachine

    Public Shared Function GetQ2(ByVal K1 As Double, ByVal dSumQN As Double, ByVal K3 As Double) As Double
        ' The divisor is 8·3600 = 28800. Example: K1 = 1.05, Σ = 1000, K3 = 1.5 gives 1575 / 28800
        ' ≈ 0.0547, shown as 0.055.
        Return K1 * dSumQN * K3 / (8 * 3600)
    End Function

    Private Function CurrentQ() As Double
        ' TextEdit5 supplies K1 and TextEdit1 supplies K3. The sum comes from the table rows.
        Return GetQ2(Val(TextEdit5.Text), SumQN(), Val(TextEdit1.Text))
    End Function

    ''' <summary>
    ''' Every column holds strings. SumQN parses them with Val, so a non-numeric cell counts as 0.
    ''' </summary>
    Public dt As System.Data.DataTable

    Public Sub New()
        InitializeComponent()
        ' The table is built after InitializeComponent because DataGridView1 exists only from then
        ' on. The grid starts with one row.
        dt = New System.Data.DataTable("Water")
        dt.Columns.Add("机械名称", GetType(String))
        dt.Columns.Add("耗水量N2", GetType(String))
        dt.Columns.Add("台数Q2", GetType(String))
        dt.Columns.Add("单位", GetType(String))
        DataGridView1.DataSource = dt
        SetGridRows(1)
    End Sub

    ''' <summary>Sets the number of rows; rows kept keep their values.</summary>
    Public Sub SetGridRows(ByVal Rows As Integer)
        If dt Is Nothing Then Exit Sub
        ' The table never drops below one row. A zero or negative count, such as Val of an empty
        ' spin box, still leaves one row.
        If Rows < 1 Then Rows = 1
        While dt.Rows.Count > Rows
            dt.Rows.RemoveAt(dt.Rows.Count - 1)
        End While
        While dt.Rows.Count < Rows
            ' The "0" cells make new rows add nothing to the sum until they are edited.
            dt.Rows.Add("", "0", "0", "")
        End While
    End Sub

    ''' <summary>Σ of column 1 × column 2 over the rows.</summary>
    Private Function SumQN() As Double
        Dim s As Double = 0
        If dt Is Nothing Then Return 0
        For Each r As System.Data.DataRow In dt.Rows
            ' Example: rows (500, 2) and (300, 1) give 500·2 + 300·1 = 1300.
            s += Val(r(1).ToString()) * Val(r(2).ToString())
        Next
        Return s
    End Function

    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ' Rows are resized before the preview, so the sum reflects the new row set.
        SetGridRows(CInt(Val(SpinEdit1.Text)))
        Call ShowQ()
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Call ShowQ()
    End Sub

    Public Sub ShowMe()
        gstrReturnVal1 = ""
        Data.UpdateData(False, Me)
        Call ShowQ()
        ShowDialog(frmM)
    End Sub

    Private Sub ShowQ()
        PLabelQ.Text = Format(CurrentQ(), "0.000")
    End Sub

    Private Sub Inputs_Changed(sender As Object, e As System.EventArgs) Handles TextEdit1.EditValueChanged, TextEdit5.EditValueChanged
        Call ShowQ()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        ' Only the two factors are checked. Table cells go through Val in SumQN, so a non-numeric
        ' cell counts as 0.
        For Each ed As DevExpress.XtraEditors.TextEdit In New DevExpress.XtraEditors.TextEdit() {TextEdit1, TextEdit5}
            If Not IsNumeric(ed.Text) OrElse Val(ed.Text) <= 0 Then
                MsgBox("请输入大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                ed.Focus()
                Exit Sub
            End If
        Next
        ' Inputs are stored before the result is set, so the next ShowMe reloads them.
        Data.UpdateData(True, Me)
        gstrReturnVal1 = Format(CurrentQ(), "0.000")
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
