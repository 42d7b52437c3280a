''' <summary>
''' Modal picker that reports a chosen value through the shared gstrReturnVal rather than through a
''' return value. Load clears gstrReturnVal, so closing with Escape leaves it empty. Clicking a
''' LabValue1 label stores that label's value and closes the form. Hovering a label makes the four
''' Line7 lines visible and gives the label a cursor built from a resource icon.
''' </summary>
Public Class dlgK0
    Inherits DevExpress.XtraEditors.XtraForm

    Private mValueIcon As System.Drawing.Icon
    Private mValueCursor As System.Windows.Forms.Cursor

    Function ShowMe() As Boolean
        ' ShowDialog blocks until one of the Close calls below runs, so callers read gstrReturnVal
        ' after this returns.
        Me.ShowDialog()

    End Function

    Private Sub frmK0_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        gstrReturnVal = ""
    End Sub

    Private Sub LabValue1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabValue1.Click
        Dim Index As Short = LabValue1.GetIndex(sender)
        Dim strText As String

        strText = LabValue1(Index).Text
        ' The full-width tilde is treated as a range separator, so "10～20" and "10,20" are split
        ' the same way.
        strText = Replace(strText, "～", ",")
        If InStr(strText, ",") Then
            ' A range yields its midpoint. For example, "10～20" gives (10 + 20) / 2 = 15, which is
            ' then stored as a string.
            gstrReturnVal = (c2dbl(GetSubStr(strText, 1, ",")) + c2dbl(GetSubStr(strText, 2, ","))) / 2
        Else
            gstrReturnVal = strText
        End If

        Me.Close()

    End Sub

    Private Sub LabValue1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabValue1.MouseMove
        Dim Button As Short = e.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(e.X)
        Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(e.Y)

        Dim Index As Short = LabValue1.GetIndex(sender)
        Dim i As Short

        ' The lines are only made visible here. No code in this form hides them again.
        For i = 0 To 3
            Line7(i).Visible = True
        Next
        Dim arealeft, areatop, areawid, areahei As Double
        arealeft = Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(LabValue1(Index).Left)
        areatop = Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(LabValue1(Index).Top)
        areawid = Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(LabValue1(Index).Width)
        areahei = Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(LabValue1(Index).Height)

        ' The cursor borrows the icon's handle, so the icon is kept with it.
        If mValueCursor Is Nothing Then
            mValueIcon = My.Resources.cur2001
            mValueCursor = New System.Windows.Forms.Cursor(mValueIcon.Handle)
        End If
        LabValue1(Index).Cursor = mValueCursor

    End Sub

    Private Sub frmK0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
            ' Escape closes the form without touching gstrReturnVal, so it keeps the empty value
            ' set at Load. F2 is matched but does nothing.
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select

    End Sub
End Class
