Partial Class frmArea

    ' The designer part of this form is not in the code: this makes the controls its pieces declare
    ' and sets them out (DesignerLayout).
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        DesignerLayout.Arrange(Me, New Object() {Me.SimpleButton1}, _
            New String() {"SimpleButton1"})
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Name = "frmArea"
        Me.ResumeLayout(False)
    End Sub

End Class
