''' <summary>
''' The soil-layer table of the pile foundation forms: name, thickness (m), side and end
''' resistance (kPa) of each layer. The columns are kept as comma lists under the keys the book
''' reads: "<p>土名称", "<p>第i层土的厚度", "<p>极限侧阻力", "<p>极限端阻力" and "<p>土层数", with
''' p "桩式基础" (FRMPEGBASE_GF, FRMPEGBASE_Steel) or "单桩基础" (frmOneBase_GF). The resistance
''' captions follow the form's input mode (ComboBoxEdit9: 0 characteristic, 1 standard value).
''' </summary>
Partial Public Class TuGrid

    ' The form the control was placed on. A popup shows the control in a drop-down window of its
    ' own, where FindForm finds no form, so the form is kept from when the control was placed, and
    ' the main window's active child stands in when it was never seen.
    Private mHost As System.Windows.Forms.Form

    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        MyBase.OnParentChanged(e)
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        MyBase.OnHandleCreated(e)
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
    End Sub

    Private Function HostForm() As System.Windows.Forms.Form
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
        If mHost Is Nothing AndAlso frmM IsNot Nothing Then Return frmM.ActiveMdiChild
        Return mHost
    End Function

    Public dt As System.Data.DataTable
    Private mblnLoading As Boolean
    Private mnType As Integer

    Public Sub New()
        InitializeComponent()
        dt = New System.Data.DataTable("Tu")
        dt.Columns.Add("土名称", GetType(String))
        dt.Columns.Add("厚度(m)", GetType(String))
        dt.Columns.Add("侧阻力(kPa)", GetType(String))
        dt.Columns.Add("端阻力(kPa)", GetType(String))
        DataGridView1.DataSource = dt
    End Sub

    Public Shared Function GetPrefix(ByVal strFormName As String) As String
        If UCase(strFormName) = "FRMONEBASE_GF" Then Return "单桩基础"
        Return "桩式基础"
    End Function

    Private Function Prefix() As String
        Dim frm As System.Windows.Forms.Form = HostForm()
        Return GetPrefix(If(frm Is Nothing, "", frm.Name))
    End Function

    Private Shared ReadOnly mKeys() As String = {"土名称", "第i层土的厚度", "极限侧阻力", "极限端阻力"}

    Private Function Stored(ByVal strKey As String) As String
        Dim lngRow As Long = Data.FindValue(Prefix() & strKey, "")
        If lngRow = -1 Then Return ""
        Return Data.getdata(lngRow)
    End Function

    ''' <summary>
    ''' Fills the rows from the stored lists (one empty row when nothing is stored).
    ''' </summary>
    Public Sub InitData(ByVal nType As Integer)
        Dim cols(3) As String
        Dim i As Integer, j As Integer, n As Integer = 0
        For j = 0 To 3
            cols(j) = Stored(mKeys(j))
            If getNumStr(cols(j), ",") > n Then n = getNumStr(cols(j), ",")
        Next
        If n < 1 Then n = 1
        mblnLoading = True
        dt.Rows.Clear()
        For i = 1 To n
            dt.Rows.Add(GetSubStr(cols(0), i, ","), GetSubStr(cols(1), i, ","), GetSubStr(cols(2), i, ","), GetSubStr(cols(3), i, ","))
        Next
        mblnLoading = False
        Call SetControl(nType)
    End Sub

    ''' <summary>
    ''' Captions of the resistance columns for the input mode.
    ''' </summary>
    Public Sub SetControl(ByVal nType As Integer)
        mnType = nType
        If DataGridView1.Columns.Count < 4 Then Exit Sub
        If nType = 0 Then
            DataGridView1.Columns(2).HeaderText = "侧阻力特征值qsia(kPa)"
            DataGridView1.Columns(3).HeaderText = "端阻力特征值qpa(kPa)"
        Else
            DataGridView1.Columns(2).HeaderText = "极限侧阻力标准值qsik(kPa)"
            DataGridView1.Columns(3).HeaderText = "极限端阻力标准值qpk(kPa)"
        End If
    End Sub

    ''' <summary>
    ''' Sets the number of layers; rows kept keep their values.
    ''' </summary>
    Public Sub SetGridRows(ByVal Rows As Integer)
        If Rows < 1 Then Rows = 1
        mblnLoading = True
        While dt.Rows.Count > Rows
            dt.Rows.RemoveAt(dt.Rows.Count - 1)
        End While
        While dt.Rows.Count < Rows
            dt.Rows.Add("", "", "", "")
        End While
        mblnLoading = False
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Thickness and resistances must be numbers (thickness above 0), and the layers together
    ''' must reach the pile's embedded depth dblDepth (m).
    ''' </summary>
    Public Function CheckAllData(ByVal dblDepth As Double) As Boolean
        Dim i As Integer, j As Integer
        Dim dSum As Double = 0
        DataGridView1.EndEdit()
        For i = 0 To dt.Rows.Count - 1
            For j = 1 To 3
                If Not IsNumeric(dt.Rows(i)(j).ToString()) OrElse (j = 1 And Val(dt.Rows(i)(j).ToString()) <= 0) OrElse Val(dt.Rows(i)(j).ToString()) < 0 Then
                    MsgBox("第" & (i + 1) & "层土的" & DataGridView1.Columns(j).HeaderText & "输入有误!", MsgBoxStyle.Exclamation, "错误")
                    DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells(j)
                    DataGridView1.Focus()
                    Return False
                End If
            Next
            dSum = dSum + Val(dt.Rows(i)(1).ToString())
        Next
        If dSum < dblDepth Then
            MsgBox("各层土的厚度之和应不小于桩的入土深度!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        Call SaveData()
        Return True
    End Function

    Private Sub SaveData()
        If mblnLoading Then Exit Sub
        If HostForm() Is Nothing Then Exit Sub
        Dim i As Integer, j As Integer
        For j = 0 To 3
            Dim s As String = ""
            For i = 0 To dt.Rows.Count - 1
                If i > 0 Then s = s & ","
                s = s & Trim(dt.Rows(i)(j).ToString())
            Next
            Data.SetValue(Prefix() & mKeys(j), s, "")
        Next
        Data.SetValue(Prefix() & "土层数", dt.Rows.Count, "")
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Call SaveData()
    End Sub
End Class
