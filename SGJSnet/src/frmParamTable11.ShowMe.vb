' A modal picker: ShowMe records which of nine parameter groups to display and whether picking is
' enabled, then blocks in ShowDialog. Load sizes the form around the chosen group's frame and
' shows only that frame. Moving the mouse over a value label draws a box around it with that
' group's four Line7 controls. Clicking a label puts the chosen value in gstrReturnVal and closes
' the form, while Escape closes it without a value.
Option Strict Off
Option Explicit On

	
Partial Friend Class frmParamTable11
	Inherits System.Windows.Forms.Form
	
'=========================================================
'功能：选择参数的函数
'输入：param_type:int
'输出：gstrReturnVal 为选择好的参数的序号值
'因为过程名字不固定在调用时自己赋值
'=========================================================
	
    Public Function ShowMe(ByRef lngIndex As Integer, Optional ByRef blnSelect As Boolean = True) As Boolean
		' Cleared first, so closing with Escape returns no earlier pick; ShowDialog below does not
		' return until the form closes.
		gstrReturnVal = ""
		mblnSelect = blnSelect
		mlngParamType = lngIndex
		Me.ShowDialog()
	End Function
	
	
    Private Sub frmParamTable11_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim l As Double

        ' Int(200 / 12) gives 16, the frame's offset from the form's top-left corner. The width
        ' margin is Int(520 / 12) = 43 and the height margin is Int(720 / 12) = 60.
        l = Int(200 / 12)

        Frame1(mlngParamType).Location = New System.Drawing.Point(l, l)
        Me.Width = (Frame1(mlngParamType).Width + Int(520 / 12))
        Me.Height = (Frame1(mlngParamType).Height + Int(720 / 12))

        ' Hides all nine frames and then shows only the selected one, so mlngParamType must be 0
        ' to 8.
        For i = 0 To 8
            Frame1(i).Visible = False
        Next i

        Frame1(mlngParamType).Visible = True
    End Sub
	
	
	Private Sub Frame1_MouseMove(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
		Dim i As Short
		
		For i = 0 To 15
			Line7(i).Visible = False
		Next i
	End Sub
	
    Private Sub LabValue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabValue.Click
        Dim Index As Short = LabValue.GetIndex(eventSender)
        ' The listed labels return fixed numbers instead of their caption text.
        Select Case Index
            Case 68
                gstrReturnVal = 9
            Case 71
                gstrReturnVal = 5.5
            Case 70
                gstrReturnVal = 6
            Case 69
                gstrReturnVal = 7
            Case 74
                gstrReturnVal = 5.5
            Case 75
                gstrReturnVal = 9
            Case 94
                gstrReturnVal = 20
            Case 93
                gstrReturnVal = 12.5
            Case 92
                gstrReturnVal = 17.5
            Case 86
                gstrReturnVal = 15
            Case 84
                gstrReturnVal = 12.5
            Case Else
                ' Any other label returns its caption with parentheses removed, so "(12)" becomes
                ' "12".
                gstrReturnVal = LabValue(Index).Text
                gstrReturnVal = Replace(gstrReturnVal, "(", "")
                gstrReturnVal = Replace(gstrReturnVal, ")", "")
        End Select
        Me.Close()
    End Sub
	
    Private Sub LabValue_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles LabValue.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim x As Single = eventArgs.x
        Dim y As Single = eventArgs.y
        Dim Index As Short = LabValue.GetIndex(eventSender)
        Dim l, t, w, H As Double
        Dim i, j As Short
        Dim k As Double


        ' With selection disabled the form only displays values, so no highlight is drawn.
        If mblnSelect = False Then Exit Sub
        ' Each group owns four Line7 controls starting at 4 × group, so group 2 uses Line7(8) to
        ' Line7(11).
        Select Case mlngParamType
            Case 0
                k = 0
            Case 1
                k = 4
            Case 2
                k = 8
            Case 3
                k = 12
            Case 4
                k = 16
            Case 5
                k = 20
            Case 6
                k = 24
            Case 7
                k = 28
            Case 8
                k = 32
        End Select
        For i = k To k + 3
            Line7(i).Visible = True
        Next

        l = LabValue(Index).Left
        t = LabValue(Index).Top
        w = LabValue(Index).Width
        H = LabValue(Index).Height
        LabValue(Index).Cursor = System.Windows.Forms.Cursors.NoMove2D
        ' The box sits 35 units outside the label. For a label at left 100, top 50, width 200 and
        ' height 20, the top line is at 15 and spans 270 from 65, the bottom line is at 105, and
        ' the right line is at 335.
        Line7(k).Left = l - 35
        Line7(k).Width = w + 70
        Line7(k).Top = t - 35
        Line7(k + 1).Left = l - 35
        Line7(k + 1).Top = t - 35
        Line7(k + 1).Height = H + 70
        Line7(k + 2).Left = l - 35
        Line7(k + 2).Width = w + 70
        Line7(k + 2).Top = t + H + 35
        Line7(k + 3).Left = l + w + 35
        Line7(k + 3).Top = t - 35
        Line7(k + 3).Height = H + 70

    End Sub
	
    Private Sub frmParamTable11_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                Exit Sub
            ' Escape closes the form without setting gstrReturnVal, while F2 is deliberately
            ' ignored.
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub
End Class
