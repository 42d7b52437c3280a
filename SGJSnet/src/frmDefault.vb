' Sizes and places the picture boxes of a start form shown inside the main MDI window. Load sets
' the form as an MDI child, starts the button size at 120 with both scale ratios at 1, then
' measures the form. Each resize of ClientPanel recomputes the ratios from the form size against
' an 812 by 480 base, then lays out two rows of four square buttons with a banner above and a note
' below. The buttons ask the MDI parent to expand menu entries, and the note opens a web page.
Partial Public Class frmDefault

    Dim btWidth As Double
    Dim btHeight As Double
    Dim hRat As Double
    Dim vRat As Double
    Dim blnL As Boolean

    Private Sub frmDefault_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        blnL = True

        Me.MdiParent = MdiMain.frmM

        ' Starting at the base size of 120 means that on the first resize, if the larger ratio is
        ' still 1, the picture boxes keep their designer sizes and only their positions change.
        btWidth = 120
        btHeight = 120
        hRat = 1
        vRat = 1

        loadpic()
        ReGetRat()

    End Sub

    Private Sub loadpic()

        Dim path As String

        path = app.path()
        If Strings.Right(path, 1) = "\" Then
            path = path & "bmp\"
        Else
            path = path & "\bmp\"
        End If

    End Sub

    Private Sub ClientPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClientPanel.Resize
        ReGetRat()
        ReOrderPB()
    End Sub

    Private Sub ReGetRat()

        Dim mw As Integer
        Dim mh As Integer

        mw = Me.Width
        mh = Me.Height

        ' For example, a form 1218 wide gives hRat 1.5. The form's own size is used here, not
        ' ClientPanel's.
        hRat = mw / 812
        vRat = mh / 480

    End Sub

    Private Sub ReOrderPB()

        Dim PicDist As Integer
        Dim tmpW As Double
        Dim tmpH As Double

        tmpW = btWidth
        tmpH = btHeight

        ' The larger ratio is used for both sides so the buttons stay square. For example, hRat
        ' 1.5 and vRat 1.25 give 180 by 180.
        btWidth = IIf(hRat > vRat, hRat * 120, vRat * 120)
        btHeight = IIf(hRat > vRat, hRat * 120, vRat * 120)

        ' Controls are resized only when the button size changed. The banner and note scale each
        ' axis by its own ratio from base sizes of 407 by 67 and 550 by 93.
        If tmpW <> btWidth Or tmpH <> btHeight Then
            pbJSJ.Width = btWidth
            pbJSJ.Height = btHeight
            pbMB.Width = btWidth
            pbMB.Height = btHeight
            pbTD.Width = btWidth
            pbTD.Height = btHeight
            pbHNT.Width = btWidth
            pbHNT.Height = btHeight
            pbDZ.Width = btWidth
            pbDZ.Height = btHeight
            pbJPS.Width = btWidth
            pbJPS.Height = btHeight
            pbGJZJ.Width = btWidth
            pbGJZJ.Height = btHeight
            pbLS.Width = btWidth
            pbLS.Height = btHeight
            pbBackground.Width = hRat * 407
            pbBackground.Height = vRat * 67
            pbNote.Width = hRat * 550
            pbNote.Height = vRat * 93
        Else

        End If

        '垂直方向位置
        If (ClientPanel.Height >= pbBackground.Height + btHeight * 2 + pbNote.Height) Then
            ' The spare height is split into four gaps, and all tops are left unchanged if the
            ' panel is too short. For example, a height of 600 with a banner of 67, buttons of 120
            ' and a note of 93 gives a gap of 50. The top row is then at 155, the lower row at 325
            ' and the note at about 455.
            PicDist = CInt(ClientPanel.Height - pbBackground.Height - btHeight * 2 - pbNote.Height) / 4

            pbJSJ.Top = ClientPanel.Height / 2 - pbJSJ.Height - PicDist / 2
            pbMB.Top = pbJSJ.Top
            pbTD.Top = pbJSJ.Top
            pbHNT.Top = pbJSJ.Top

            pbDZ.Top = pbJSJ.Top + btHeight + PicDist
            pbJPS.Top = pbDZ.Top
            pbGJZJ.Top = pbDZ.Top
            pbLS.Top = pbDZ.Top

            pbBackground.Top = pbJSJ.Top - pbBackground.Height - PicDist / 3
            pbNote.Top = pbDZ.Bottom + PicDist / 5
        End If

        '水平方向位置
        If (ClientPanel.Width >= btWidth * 4) Then
            ' The spare width gives five equal gaps around four columns. For example, a width of
            ' 800 with buttons 120 wide gives a gap of 64, so the columns start at 64, 248, 432
            ' and 616.
            PicDist = CInt(ClientPanel.Width - (btWidth * 4)) / 5
            pbJSJ.Left = PicDist
            pbMB.Left = (PicDist * 2) + btWidth
            pbTD.Left = (PicDist * 3) + (btWidth * 2)
            pbHNT.Left = (PicDist * 4) + (btWidth * 3)

            pbDZ.Left = pbJSJ.Left
            pbJPS.Left = pbMB.Left
            pbGJZJ.Left = pbTD.Left
            pbLS.Left = pbHNT.Left

            pbBackground.Left = pbJSJ.Left
            pbNote.Left = pbJSJ.Left
        End If

    End Sub
    Private Sub pbJSJ_Click(sender As Object, e As EventArgs) Handles pbJSJ.Click
        ' Each button passes a comma-separated list of numbers to the parent's MenuExpCol. This
        ' one passes three numbers, and the others pass one or two.
        MdiMain.frmM.MenuExpCol("0,12,13")
    End Sub

    Private Sub pbMB_Click(sender As Object, e As EventArgs) Handles pbMB.Click
        MdiMain.frmM.MenuExpCol("1")
    End Sub

    Private Sub pbTD_Click(sender As Object, e As EventArgs) Handles pbTD.Click
        MdiMain.frmM.MenuExpCol("2")
    End Sub

    Private Sub pbDZ_Click(sender As Object, e As EventArgs) Handles pbDZ.Click
        MdiMain.frmM.MenuExpCol("3")
    End Sub

    Private Sub pbHNT_Click(sender As Object, e As EventArgs) Handles pbHNT.Click
        MdiMain.frmM.MenuExpCol("4,5")
    End Sub

    Private Sub pbJPS_Click(sender As Object, e As EventArgs) Handles pbJPS.Click
        MdiMain.frmM.MenuExpCol("27")
    End Sub

    Private Sub pbLS_Click(sender As Object, e As EventArgs) Handles pbLS.Click
        MdiMain.frmM.MenuExpCol("7")
    End Sub

    Private Sub pbGJZJ_Click(sender As Object, e As EventArgs) Handles pbGJZJ.Click
        MdiMain.frmM.MenuExpCol("23")
    End Sub

    Private Sub pbNote_Click(sender As Object, e As EventArgs) Handles pbNote.Click
        ' Opens the web address with the system's default handler.
        Process.Start("https://www.buildsoft.example")
    End Sub
End Class
