''' <summary>
''' 插入超链接：在文本控件的插入点写入链接文字，并记为指向地址的超链接。
''' </summary>
Public Class dlgHyperlink
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller must set this before showing the dialog. If it stays Nothing, nothing is
    ''' pre-filled and OK inserts nothing, yet the dialog still returns OK.
    ''' </summary>
    Public txMain As TXTextControl.TextControl
    Friend txtText, txtTarget As TextBox
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button

    Public Sub New()
        Controls.Add(New Label With {.Text = "显示文字", .Location = New Point(12, 15), .AutoSize = True})
        txtText = New TextBox With {.Location = New Point(90, 12), .Width = 280}
        Controls.Add(New Label With {.Text = "链接地址", .Location = New Point(12, 45), .AutoSize = True})
        txtTarget = New TextBox With {.Location = New Point(90, 42), .Width = 280}
        OK_Button = New Button With {.Text = "确定", .Location = New Point(200, 80)}
        Cancel_Button = New Button With {.Text = "取消", .Location = New Point(290, 80), .DialogResult = DialogResult.Cancel}
        Controls.AddRange(New Control() {txtText, txtTarget, OK_Button, Cancel_Button})
        AcceptButton = OK_Button
        CancelButton = Cancel_Button
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(384, 116)
        Text = "插入超链接"
    End Sub

    Private Sub dlgHyperlink_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The current selection's text becomes the default display text. Because OK writes over
        ' that same selection, the selected words are replaced by the link.
        If txMain IsNot Nothing Then txtText.Text = txMain.Selection.Text
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' When the display text is blank after trimming, the trimmed address is shown instead. For
        ' example, text "  " and target " abc" insert "abc". Otherwise the display text is kept
        ' untrimmed.
        Dim sText As String = If(Trim(txtText.Text) = "", Trim(txtTarget.Text), txtText.Text)
        If txMain IsNot Nothing And sText <> "" Then
            ' The start is read before the selection is replaced, so it marks where the inserted
            ' text begins.
            Dim iStart As Integer = txMain.Selection.Start
            txMain.Selection.Text = sText
            ' The link begins at that start plus one and spans exactly the inserted text. For
            ' example, an insert at Start 10 of "abc" gives a link with Start 11 and Length 3.
            txMain.HypertextLinks.Add(New TXTextControl.HypertextLink With {.Start = iStart + 1, .Length = sText.Length, .Text = sText, .Target = Trim(txtTarget.Text)})
        End If
        ' The result is OK even when nothing was inserted because both fields were blank.
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
