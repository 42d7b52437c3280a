''' <summary>
''' The tower-crane attachment table of the tower foundation forms: one row per attachment, its
''' name and its height h (m). The heights are kept as one comma list under the key the form's
''' book and drawing read ("四附着各层附着高度hi" for frmShiClingCalcu, "塔吊各层附着高度hi" for the
''' scheme forms frmTowerFA*). The form's SpinEdit1 sets the number of rows.
''' </summary>
Partial Public Class ClingGrid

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

    Public Sub New()
        InitializeComponent()
        dt = New System.Data.DataTable("Cling")
        dt.Columns.Add("附着", GetType(String))
        dt.Columns.Add("附着高度h(m)", GetType(String))
        DataGridView1.DataSource = dt
    End Sub

    Public Shared Function GetKey(ByVal strFormName As String) As String
        If UCase(strFormName) = "FRMSHICLINGCALCU" Then Return "四附着各层附着高度hi"
        Return "塔吊各层附着高度hi"
    End Function

    Private Function Key() As String
        Dim frm As System.Windows.Forms.Form = HostForm()
        Return GetKey(If(frm Is Nothing, "", frm.Name))
    End Function

    ''' <summary>
    ''' Fills the rows from the stored list (one empty row when nothing is stored).
    ''' </summary>
    Public Sub InitData()
        Dim s As String = ""
        Dim lngRow As Long = Data.FindValue(Key(), "")
        If lngRow <> -1 Then s = Data.getdata(lngRow)
        mblnLoading = True
        dt.Rows.Clear()
        Dim n As Integer = getNumStr(s, ",")
        If n < 1 Then n = 1
        Dim i As Integer
        For i = 1 To n
            dt.Rows.Add(RowName(i), GetSubStr(s, i, ","))
        Next
        mblnLoading = False
        If DataGridView1.Columns.Count > 0 Then DataGridView1.Columns(0).ReadOnly = True
    End Sub

    Private Shared Function RowName(ByVal i As Integer) As String
        Return "第" & i & "道附着"
    End Function

    ''' <summary>
    ''' Sets the number of attachments; rows kept keep their heights.
    ''' </summary>
    Public Sub SetGridRows(ByVal Rows As Integer)
        If Rows < 1 Then Rows = 1
        mblnLoading = True
        While dt.Rows.Count > Rows
            dt.Rows.RemoveAt(dt.Rows.Count - 1)
        End While
        While dt.Rows.Count < Rows
            dt.Rows.Add(RowName(dt.Rows.Count + 1), "")
        End While
        mblnLoading = False
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Every height must be a number above 0; the first wrong cell gets the focus.
    ''' </summary>
    Public Function CheckAllData() As Boolean
        Dim i As Integer
        DataGridView1.EndEdit()
        For i = 0 To dt.Rows.Count - 1
            If Not IsNumeric(dt.Rows(i)(1).ToString()) OrElse Val(dt.Rows(i)(1).ToString()) <= 0 Then
                MsgBox(dt.Rows(i)(0).ToString() & "的附着高度必须是大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells(1)
                DataGridView1.Focus()
                Return False
            End If
        Next
        Call SaveData()
        Return True
    End Function

    Public Function GetMaxHeight() As Double
        Dim i As Integer
        Dim d As Double = 0
        For i = 0 To dt.Rows.Count - 1
            If Val(dt.Rows(i)(1).ToString()) > d Then d = Val(dt.Rows(i)(1).ToString())
        Next
        Return d
    End Function

    Private Sub SaveData()
        If mblnLoading Then Exit Sub
        If HostForm() Is Nothing Then Exit Sub
        Dim s As String = ""
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            If i > 0 Then s = s & ","
            s = s & Trim(dt.Rows(i)(1).ToString())
        Next
        Data.SetValue(Key(), s, "")
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Call SaveData()
    End Sub
End Class
