''' <summary>
''' 生成计算书时的等待窗口：说明文字与进度条。
''' </summary>
Public Class WaitForm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents pg As WaitProgressBar

    Public Sub New()
        lblCaption = New Label With {.Text = "请稍候", .Font = New Font(Font.FontFamily, 11, FontStyle.Bold), .Location = New Point(16, 12), .AutoSize = True}
        lblDescription = New Label With {.Text = "正在计算...", .Location = New Point(16, 42), .Size = New Size(360, 20)}
        ' Step 5 means each PerformStep adds 5, so twenty steps fill the maximum of 100 set next.
        pg = New WaitProgressBar With {.Location = New Point(16, 70), .Size = New Size(360, 18), .Step = 5}
        pg.Properties.Maximum = 100
        Controls.AddRange(New Control() {lblCaption, lblDescription, pg})
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        ControlBox = False
        ClientSize = New Size(392, 104)
        Text = AppTitle
    End Sub

    Public Sub SetDescription(ByVal sText As String)
        lblDescription.Text = sText
        ' Refresh repaints at once, so the new text shows even while the calling thread is busy
        ' and not pumping messages.
        lblDescription.Refresh()
    End Sub

    '命令100：进度到头
    Public Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
        ' cmd is ignored; only an arg of 100 fills the bar, other numbers do nothing, and CInt
        ' throws if arg can't convert.
        If CInt(arg) = 100 Then pg.Position = pg.Properties.Maximum
    End Sub

    ''' <summary>进度条：Position为当前值，Properties.Maximum为最大值。</summary>
    Public Class WaitProgressBar
        Inherits System.Windows.Forms.ProgressBar

        ''' <summary>
        ''' Returns the bar itself, so Properties.Maximum is the ProgressBar's own Maximum.
        ''' </summary>
        Public ReadOnly Property Properties As WaitProgressBar
            Get
                Return Me
            End Get
        End Property

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(ByVal v As Integer)
                ' Clamped because ProgressBar.Value throws outside Minimum..Maximum: with 0..100,
                ' 120 becomes 100 and -5 becomes 0.
                Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property
    End Class
End Class
