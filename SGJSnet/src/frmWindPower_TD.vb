''' <summary>
''' Wind load of the tower crane (JGJ/T 187) on the tower foundation forms. Unless 自定义 is
''' ticked, the height factor follows the tower height given by the form (Init) and the ground
''' roughness, by the GB 50009 formula μz = k·(z/10)^(2α) (A 1.284, 0.12, ≥1.09; B 1.000, 0.15,
''' ≥1.00; C 0.544, 0.22, ≥0.65; D 0.262, 0.30, ≥0.51). Data.SetControl stores the values.
''' </summary>
Partial Public Class frmWindPower_TD
    Private mdblHeight As Double
    Private mstrFormName As String = ""

    ''' <summary>
    ''' Called by the form when it loads or its tower height changes (dblHeight in m).
    ''' </summary>
    Public Sub Init(ByVal strFormName As String, ByVal dblHeight As Double)
        mstrFormName = strFormName
        mdblHeight = dblHeight
        Call SetControl()
        Call CalUz()
    End Sub

    Public Shared Function GetUz(ByVal nRough As Integer, ByVal dblHeight As Double) As Double
        Dim k As Double, a As Double, dMin As Double
        Select Case nRough
            Case 0 : k = 1.284 : a = 0.12 : dMin = 1.09
            Case 2 : k = 0.544 : a = 0.22 : dMin = 0.65
            Case 3 : k = 0.262 : a = 0.3 : dMin = 0.51
            Case Else : k = 1.0 : a = 0.15 : dMin = 1.0
        End Select
        ' Above the gradient height (300/350/450/550 m) the factor no longer grows.
        Dim zMax As Double = Choose(Math.Max(0, Math.Min(3, nRough)) + 1, 300, 350, 450, 550)
        Dim z As Double = Math.Min(Math.Max(dblHeight, 0), zMax)
        If z <= 0 Then Return dMin
        Return Math.Round(Math.Max(dMin, k * (z / 10) ^ (2 * a)), 2)
    End Function

    Private Sub CalUz()
        If CheckEdit1.Checked Then Exit Sub
        If mdblHeight <= 0 Then Exit Sub
        TextEdit2.Text = Format(GetUz(ComboBoxEdit1.SelectedIndex, mdblHeight), "0.00")
    End Sub

    Private Sub SetControl()
        ' The height factor is computed unless the user sets the values himself.
        TextEdit2.Properties.ReadOnly = Not CheckEdit1.Checked
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        Call SetControl()
        Call CalUz()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Call CalUz()
    End Sub
End Class
