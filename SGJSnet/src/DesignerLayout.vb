''' <summary>
''' Sets out the controls of the forms whose designer part is not in the code: the inputs go
''' top to bottom, column after column, in the order the form declares them; empty group boxes,
''' panels and tab pages are left out, and drop-down panels are kept hidden on the form.
''' </summary>
Module DesignerLayout

    Private ReadOnly Boxes As String() = {"GroupControl", "PanelControl", "Panel", "GroupBox", "XtraTabControl", "TabControl",
                                          "XtraTabPage", "TabPage", "SplitContainer", "SplitContainerControl", "XtraScrollableControl",
                                          "FlowLayoutPanel", "TableLayoutPanel", "PopupContainerControl"}

    ''' <summary>captions, where given, are the labels set before their inputs (Nothing or "" for none).</summary>
    Public Sub Arrange(ByVal host As Control, ByVal parts As Object(), ByVal names As String(), Optional ByVal captions As String() = Nothing)
        Dim flow As New FlowLayoutPanel()
        flow.Name = "DesignerFlow"
        flow.Dock = DockStyle.Fill
        flow.FlowDirection = FlowDirection.TopDown
        flow.WrapContents = True
        flow.AutoScroll = True
        For i As Integer = 0 To parts.Length - 1
            Dim ctl As Control = TryCast(parts(i), Control)
            If ctl Is Nothing OrElse TypeOf ctl Is Form Then Continue For
            ctl.Name = names(i)
            Dim strKind As String = ctl.GetType().Name
            If strKind = "PopupContainerControl" Then
                ctl.Visible = False
                host.Controls.Add(ctl)
            ElseIf Array.IndexOf(Boxes, strKind) < 0 AndAlso Not TypeOf ctl Is TabPage Then
                If captions IsNot Nothing AndAlso i < captions.Length AndAlso Not String.IsNullOrEmpty(captions(i)) Then
                    ' The caption and its input stay side by side in one row, whatever column it falls in.
                    Dim row As New FlowLayoutPanel() With {.AutoSize = True, .WrapContents = False}
                    row.Controls.Add(New Label() With {.Text = captions(i), .AutoSize = True, .Anchor = AnchorStyles.Left})
                    row.Controls.Add(ctl)
                    flow.Controls.Add(row)
                Else
                    flow.Controls.Add(ctl)
                End If
            End If
        Next
        host.Controls.Add(flow)
    End Sub

End Module
