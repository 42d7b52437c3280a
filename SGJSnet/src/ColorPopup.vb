''' <summary>
''' The colour palette that drops down from the book-style colour button (bbiFontColorPopup1) of
''' the main window: frmMainDev builds it into its popupControlContainer1. A click on a swatch,
''' or a colour from "其他颜色...", becomes ResultColor, closes the popup and raises ColorClick;
''' the main window also sets ResultColor when it shows a style.
''' </summary>
Public Class ColorPopup
    ''' <summary>
    ''' Can be Nothing; the constructor then builds no swatches, and Choose skips hiding the popup.
    ''' </summary>
    Private ReadOnly mContainer As DevExpress.XtraBars.PopupControlContainer
    Private mColor As Color = Color.Black

    Public Event ColorClick As EventHandler

    Private Shared ReadOnly mColors() As Color = {
        Color.Black, Color.DimGray, Color.Gray, Color.DarkGray, Color.Silver, Color.White,
        Color.DarkRed, Color.Red, Color.OrangeRed, Color.Orange, Color.Gold, Color.Yellow,
        Color.DarkGreen, Color.Green, Color.LimeGreen, Color.Teal, Color.DarkCyan, Color.Cyan,
        Color.Navy, Color.Blue, Color.RoyalBlue, Color.Purple, Color.Magenta, Color.Brown}

    Public Sub New(ByVal container As DevExpress.XtraBars.PopupControlContainer, ByVal item As DevExpress.XtraBars.BarItem, ByVal owner As Object)
        mContainer = container
        If container Is Nothing Then Exit Sub
        Const nSize As Integer = 20, nCols As Integer = 6
        ' Existing controls are removed first, so building again on the same container does not
        ' stack duplicates.
        container.Controls.Clear()
        For i As Integer = 0 To mColors.Length - 1
            Dim btn As New System.Windows.Forms.Button
            btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            btn.BackColor = mColors(i)
            btn.Size = New Size(nSize, nSize)
            ' Swatches are 20 pixels with a 2-pixel gap: index 7 lands in column 1, row 1, at (26,
            ' 26).
            btn.Location = New Point(4 + (i Mod nCols) * (nSize + 2), 4 + (i \ nCols) * (nSize + 2))
            btn.Tag = mColors(i)
            AddHandler btn.Click, AddressOf Swatch_Click
            container.Controls.Add(btn)
        Next
        ' Rounds up, so 24 colours give 4 rows and 25 would give 5.
        Dim nRows As Integer = (mColors.Length + nCols - 1) \ nCols
        Dim btnMore As New System.Windows.Forms.Button
        btnMore.Text = "其他颜色..."
        ' With 4 rows the button top is 94, 4 pixels below the last swatch row; its 130-pixel
        ' width ends at x 134, level with the last column.
        btnMore.Location = New Point(4, 6 + nRows * (nSize + 2))
        btnMore.Size = New Size(nCols * (nSize + 2) - 2, 24)
        AddHandler btnMore.Click, AddressOf More_Click
        container.Controls.Add(btnMore)
        container.Size = New Size(nCols * (nSize + 2) + 6, btnMore.Bottom + 4)
    End Sub

    Public Property ResultColor() As Color
        Get
            Return mColor
        End Get
        Set(ByVal value As Color)
            mColor = value
        End Set
    End Property

    Private Sub Choose(ByVal c As Color)
        mColor = c
        ' The colour is stored before the event, so ColorClick handlers that read ResultColor see
        ' the new value.
        If mContainer IsNot Nothing Then mContainer.HidePopup()
        RaiseEvent ColorClick(Me, EventArgs.Empty)
    End Sub

    Private Sub Swatch_Click(ByVal sender As Object, ByVal e As EventArgs)
        Choose(CType(CType(sender, System.Windows.Forms.Control).Tag, Color))
    End Sub

    Private Sub More_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using dlg As New System.Windows.Forms.ColorDialog
            dlg.Color = mColor
            ' Cancel keeps the old colour, leaves the popup open and raises no event.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then Choose(dlg.Color)
        End Using
    End Sub
End Class
