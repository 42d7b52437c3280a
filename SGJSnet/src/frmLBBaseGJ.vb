''' <summary>
''' 梁板式基础配筋: the rebar groups of the foundation drawing, asked by frmTowerFA before a new
''' drawing is made. Group i is kept as "塔吊梁板式基础选筋n<i>" (count), "d<i>" (diameter, mm) and "f<i>"
''' (grade: 0 HPB300, 1 HRB335, 2 HRB400, 3 HRB500), the keys the form's WriteProFile writes for
''' the drawing. gstrReturnVal1 is "1" after OK and "" after cancel.
''' </summary>
Partial Public Class frmLBBaseGJ
    Public Const KeyPrefix As String = "塔吊梁板式基础选筋"
    Public Const GroupCount As Integer = 6

    ''' <summary>
    ''' The result flag is cleared before the dialog opens, so closing it any way other than OK
    ''' leaves gstrReturnVal1 as "".
    ''' </summary>
    Public Sub ShowMe(Optional ByVal nType As Integer = 0)
        gstrReturnVal1 = ""
        Call LoadValues()
        ShowDialog(frmM)
    End Sub

    ''' <summary>
    ''' These three arrays list the edits in group order, so index i - 1 is group i; each must hold
    ''' exactly GroupCount entries.
    ''' </summary>
    Private Function CountEdits() As DevExpress.XtraEditors.TextEdit()
        Return New DevExpress.XtraEditors.TextEdit() {TextEditN1, TextEditN2, TextEditN3, TextEditN4, TextEditN5, TextEditN6}
    End Function

    Private Function DiaEdits() As DevExpress.XtraEditors.TextEdit()
        Return New DevExpress.XtraEditors.TextEdit() {TextEditD1, TextEditD2, TextEditD3, TextEditD4, TextEditD5, TextEditD6}
    End Function

    Private Function GradeEdits() As DevExpress.XtraEditors.ComboBoxEdit()
        Return New DevExpress.XtraEditors.ComboBoxEdit() {ComboBoxEditF1, ComboBoxEditF2, ComboBoxEditF3, ComboBoxEditF4, ComboBoxEditF5, ComboBoxEditF6}
    End Function

    ''' <summary>
    ''' A missing key (-1) and an empty stored value both give the default.
    ''' </summary>
    Private Shared Function Stored(ByVal strKey As String, ByVal strDefault As String) As String
        Dim lngRow As Long = Data.FindValue(strKey, "")
        If lngRow = -1 OrElse Data.getdata(lngRow) = "" Then Return strDefault
        Return Data.getdata(lngRow)
    End Function

    Private Sub LoadValues()
        Dim i As Integer
        For i = 1 To GroupCount
            CountEdits()(i - 1).Text = Stored(KeyPrefix & "n" & i, "10")
            DiaEdits()(i - 1).Text = Stored(KeyPrefix & "d" & i, "20")
            ' The stored grade is clamped to 0..3. For example, "7" selects 3, "-1" selects 0, and
            ' non-numeric text gives Val 0.
            GradeEdits()(i - 1).SelectedIndex = Math.Max(0, Math.Min(3, CInt(Val(Stored(KeyPrefix & "f" & i, "2")))))
        Next
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Dim i As Integer
        For i = 1 To GroupCount
            ' Every group is checked before anything is saved, so one bad group leaves all stored
            ' values unchanged. A count of "0" or a blank diameter fails here.
            If Not IsNumeric(CountEdits()(i - 1).Text) OrElse Val(CountEdits()(i - 1).Text) <= 0 _
               OrElse Not IsNumeric(DiaEdits()(i - 1).Text) OrElse Val(DiaEdits()(i - 1).Text) <= 0 Then
                MsgBox("第" & i & "组钢筋的根数和直径应为大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                Exit Sub
            End If
        Next
        For i = 1 To GroupCount
            ' Counts and diameters are stored trimmed, and the grade is stored as its list index.
            Data.SetValue(KeyPrefix & "n" & i, Trim(CountEdits()(i - 1).Text), "")
            Data.SetValue(KeyPrefix & "d" & i, Trim(DiaEdits()(i - 1).Text), "")
            Data.SetValue(KeyPrefix & "f" & i, GradeEdits()(i - 1).SelectedIndex, "")
        Next
        gstrReturnVal1 = "1"
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
