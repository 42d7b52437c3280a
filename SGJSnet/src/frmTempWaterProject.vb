''' <summary>
''' 工程用水量 q1 of frmTempWater (ButtonEdit1): q1 = K1·Σ(Q1·N1)·K2 / (T1·t·8·3600) in L/s, with
''' the works listed in the table (quota N1 per unit of work, annual quantity Q1). The inputs
''' are stored by Data (FRMTEMPWATERPROJECT); OK returns q1 in gstrReturnVal1.
''' </summary>
Partial Public Class frmTempWaterProject

    Public Shared Function GetQ1(ByVal K1 As Double, ByVal dSumQN As Double, ByVal K2 As Double, ByVal T1 As Double, ByVal nShift As Double) As Double
        ' Either zero divisor returns 0 instead of dividing. Example: K1 = 1.05, Σ = 40000, K2 =
        ' 1.5, T1 = 100, nShift = 1 gives 63000 / 2880000 ≈ 0.0219, shown as 0.022.
        If T1 <= 0 Or nShift <= 0 Then Return 0
        Return K1 * dSumQN * K2 / (T1 * nShift * 8 * 3600)
    End Function

    Private Function CurrentQ() As Double
        ' TextEdit5 supplies K1, TextEdit3 supplies K2, TextEdit1 supplies T1 and TextEdit2
        ' supplies nShift. Blank boxes read as 0.
        Return GetQ1(Val(TextEdit5.Text), SumQN(), Val(TextEdit3.Text), Val(TextEdit1.Text), Val(TextEdit2.Text))
    End Function

    ''' <summary>
    ''' Columns 1 and 2 hold N1 and Q1 as strings, which SumQN reads with Val.
    ''' </summary>
    Public dt As System.Data.DataTable

    Public Sub New()
        InitializeComponent()
        ' The table is built after InitializeComponent because DataGridView1 exists only from then
        ' on.
        dt = New System.Data.DataTable("Water")
        dt.Columns.Add("用水名称", GetType(String))
        dt.Columns.Add("用水定额N1", GetType(String))
        dt.Columns.Add("年度工程量Q1", GetType(String))
        dt.Columns.Add("单位", GetType(String))
        DataGridView1.DataSource = dt
        SetGridRows(1)
    End Sub

    ''' <summary>Sets the number of rows; rows kept keep their values.</summary>
    Public Sub SetGridRows(ByVal Rows As Integer)
        If dt Is Nothing Then Exit Sub
        ' The table is clamped to at least one row. Surplus rows are removed from the end, so
        ' earlier rows keep their values.
        If Rows < 1 Then Rows = 1
        While dt.Rows.Count > Rows
            dt.Rows.RemoveAt(dt.Rows.Count - 1)
        End While
        While dt.Rows.Count < Rows
            ' New rows start at "0", so they add nothing to Σ until edited.
            dt.Rows.Add("", "0", "0", "")
        End While
    End Sub

    ''' <summary>Σ of column 1 × column 2 over the rows.</summary>
    Private Function SumQN() As Double
        Dim s As Double = 0
        If dt Is Nothing Then Return 0
        For Each r As System.Data.DataRow In dt.Rows
            ' Example: rows (2.5, 10000) and (1.0, 15000) give 25000 + 15000 = 40000.
            s += Val(r(1).ToString()) * Val(r(2).ToString())
        Next
        Return s
    End Function

    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ' A blank spin value reads as 0 and is clamped to one row. The preview then uses the
        ' resized table.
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

    Private Sub Inputs_Changed(sender As Object, e As System.EventArgs) Handles TextEdit1.EditValueChanged, TextEdit2.EditValueChanged, TextEdit3.EditValueChanged, TextEdit5.EditValueChanged
        Call ShowQ()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        ' The four factors must be numeric and above zero. The table rows are summed as entered.
        For Each ed As DevExpress.XtraEditors.TextEdit In New DevExpress.XtraEditors.TextEdit() {TextEdit1, TextEdit2, TextEdit3, TextEdit5}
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
