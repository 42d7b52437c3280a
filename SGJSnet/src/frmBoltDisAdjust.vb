' Dialog for splitting a total span into a comma-separated list of segment lengths. ShowMe stores
' the span, the starting list and saved settings in fields, then opens the form modally. Load
' fills the controls from those fields. Each edit of the list normalises full-width commas,
' recounts the segments in DealPic and repaints the diagram through DrawPic. OK writes the results
' to gstrReturnVal and gstrReturnVal1, and Cancel clears both.
Imports UniteText
Partial Public Class frmBoltDisAdjust
    ''' <summary>
    ''' Total span length. It sets the drawing scale and is the limit against which the segments are
    ''' counted and clipped.
    ''' </summary>
    Dim mdblSumDis As Double
    Dim mblnWK As Boolean
    Dim mstrDis As String
    Dim mstrParam As String

    ''' <summary>
    ''' The fields must be set before ShowDialog, because Load reads them once the form opens.
    ''' </summary>
    Public Function ShowMe(ByVal dblSumDis As Double, ByVal strDis As String, ByVal strParam As String, Optional ByVal blnWK As Boolean = False) As Boolean
        mdblSumDis = dblSumDis
        mstrDis = strDis
        mstrParam = strParam
        mblnWK = blnWK
        Me.ShowDialog()
    End Function

    ''' <summary>
    ''' Index 0 disables the list editor and index 1 enables it; any other index leaves the enabled
    ''' state as it was. The count box stays disabled in both cases because DealPic fills it.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If ComboBoxEdit1.SelectedIndex = 0 Then
            Me.Label2.Enabled = False
            Me.TextEdit20.Enabled = False
            Me.Label3.Enabled = False
            Me.TextEdit1.Enabled = False
        ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
            Me.Label2.Enabled = False
            Me.TextEdit20.Enabled = False
            Me.Label3.Enabled = True
            Me.TextEdit1.Enabled = True
        End If
        DealPic()
        Picture1.Refresh()
    End Sub


    Private Sub DrawPic(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim strPicDim As String
        Dim dblSumDim As Double
        Dim cDrawer As ClsDrawer
        Dim dblScaleX As Double
        Dim dblScaleY As Double
        Dim intStartX As Long
        Dim intStartY As Long
        Dim dblSumBasebeam As Double
        Dim i As Integer

        dblSumDim = mdblSumDis
        strPicDim = Me.TextEdit1.Text

        cDrawer = New ClsDrawer
        cDrawer.e = e
        ' The scale is 240 divided by the total, so the whole span always draws 240 units wide;
        ' for a total of 6000 the scale is 0.04. Offsets written as n*(total/600) therefore always
        ' come out as 0.4*n units.
        dblScaleY = 0.4 / (dblSumDim / 600)
        dblScaleX = 0.4 / (dblSumDim / 600)

        ' The origin sits one seventh across and three fifths down the picture box.
        intStartX = Picture1.Width * 1 / 7
        intStartY = Picture1.Height * 3 / 5

        cDrawer.CreateCoordinate(intStartX, intStartY, dblScaleX, dblScaleY)

        ' Draws the yellow baseline and the two end posts, each two fifths of the total high, with
        ' a break line that overhangs each end by 30*(total/600).
        cDrawer.LineP2P(0, 0, dblSumDim, 0, ColorTranslator.ToWin32(mdlPublic.RGB(255, 255, 0)), 0)
        cDrawer.LineP2P(0, 0, 0, (dblSumDim * 2 / 5), ColorTranslator.ToWin32(mdlPublic.RGB(255, 255, 0)), 0)
        cDrawer.LineP2P(dblSumDim, 0, dblSumDim, (dblSumDim * 2 / 5), ColorTranslator.ToWin32(mdlPublic.RGB(255, 255, 0)), 0)
        cDrawer.DrawBreakline(-30 * (dblSumDim / 600), (dblSumDim * 2 / 5), dblSumDim + 30 * (dblSumDim / 600), (dblSumDim * 2 / 5), ColorTranslator.ToWin32(mdlPublic.RGB(255, 255, 0)))
        cDrawer.WriteText((dblSumDim / 2) - 40 * (dblSumDim / 600), 40 * (dblSumDim / 600), dblSumDim, Brushes.White, 0, 12)

        ' Marks each nonzero segment with a green divider and a label, and skips zero entries. For
        ' a total of 6000 and the list "2000,2000,3000", the dividers fall at 2000 and 4000. The
        ' last entry overshoots, so its label is cut to 2000 and the loop stops.
        For i = 1 To getNumStr(strPicDim, ",")
            dblSumBasebeam = dblSumBasebeam + c2dbl(GetSubStr(strPicDim, i, ","))
            If dblSumBasebeam >= dblSumDim Then
                cDrawer.DrawLabelLine2((dblSumBasebeam - c2dbl(GetSubStr(strPicDim, i, ","))), 0, (dblSumDim), 0, (dblSumDim - dblSumBasebeam + c2dbl(GetSubStr(strPicDim, i, ","))), Brushes.White, 0, 0)
                Exit For
            ElseIf c2dbl(GetSubStr(strPicDim, i, ",")) <> 0 Then
                cDrawer.LineP2P(dblSumBasebeam, 0, dblSumBasebeam, (dblSumDim * 2 / 5), ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 0)), 0)
                cDrawer.DrawLabelLine2((dblSumBasebeam - c2dbl(GetSubStr(strPicDim, i, ","))), 0, (dblSumBasebeam), 0, GetSubStr(strPicDim, i, ","), Brushes.White, 0, 0)
            End If
        Next

        ' If the list falls short of the total, the remainder gets its own label.
        If dblSumBasebeam < dblSumDim Then cDrawer.DrawLabelLine2((dblSumBasebeam), 0, (dblSumDim), 0, (dblSumDim - dblSumBasebeam), Brushes.White, 0, 0)

    End Sub

    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        DrawPic(e)
    End Sub

    Private Sub frmSuportDisAdjust_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub frmSuportDisAdjust_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Counts the nonzero entries whose running sum is still below the total, which is the number
    ''' of interior dividers. For a total of 6000, "2000,2000,2000" gives 2. lngSum is a Long, so
    ''' each running sum is rounded to a whole number.
    ''' </summary>
    Private Sub DealPic()
        Dim lngSum As Long
        Dim i As Integer
        Dim strTemp As String
        Dim strPicDim As String
        Dim intCount As Integer



        Me.TextEdit1.Text = Me.TextEdit1.Text.Replace("，", ",")
        strPicDim = Me.TextEdit1.Text.Replace("，", ",")
        lngSum = 0
        intCount = 0
        For i = 1 To getNumStr(strPicDim, ",")
            strTemp = GetSubStr(strPicDim, i, ",")
            lngSum = lngSum + c2dbl(strTemp)
            If c2dbl(strTemp) <> 0 And lngSum < mdblSumDis Then intCount = intCount + 1
        Next

        Me.TextEdit20.Text = intCount
    End Sub

    Private Sub frmSuportDisAdjust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        UpdateData(True, Me)
    End Sub

    ''' <summary>
    ''' mstrParam is read in the order OK writes it: the combo text first, then the count. The third
    ''' field is not read.
    ''' </summary>
    Private Sub frmSuportDisAdjust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If mstrDis <> "" Then Me.TextEdit1.Text = mstrDis

        If mstrParam <> "" Then
            Me.ComboBoxEdit1.Text = GetSubStr(mstrParam, 1, ",")
            Me.TextEdit20.Text = GetSubStr(mstrParam, 2, ",")
        End If
        Picture1.Refresh()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim i As Integer
        Dim strTemp As String
        Dim strPicDim As String
        Dim dblTemp As Double

        UpdateData(True, Me)
        gstrReturnVal = ""
        gstrReturnVal1 = ""

        ' Format is "mode,count,total". gstrReturnVal1 then receives the list rebuilt entry by
        ' entry with plain commas.
        gstrReturnVal = Me.ComboBoxEdit1.Text & "," & Me.TextEdit20.Text & "," & mdblSumDis

        strPicDim = Me.TextEdit1.Text
        strPicDim = strPicDim.Replace("，", ",")
        For i = 1 To getNumStr(strPicDim, ",")
            strTemp = GetSubStr(strPicDim, i, ",")
            dblTemp = dblTemp + c2dbl(strTemp)
            If gstrReturnVal1 = "" Then
                gstrReturnVal1 = GetSubStr(strPicDim, i, ",")
            Else
                gstrReturnVal1 = gstrReturnVal1 & "," & GetSubStr(strPicDim, i, ",")
            End If
        Next
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Clearing both globals leaves the caller with empty results on cancel.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        Me.Close()
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        Me.TextEdit1.EditValue = Me.TextEdit1.EditValue.Replace("，", ",")
        DealPic()
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Typed full-width commas become commas here. The EditValueChanged and Leave handlers
        ' catch ones that arrive by paste or setting the text.
        If e.KeyChar = "，" Then e.KeyChar = ","
    End Sub


    Private Sub TextEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.Leave
        If Me.TextEdit1.Text.IndexOf("，") <> -1 Then
            Me.TextEdit1.Text = Me.TextEdit1.Text.Replace("，", ",")
            DealPic()
            Picture1.Refresh()
        End If
    End Sub
End Class
