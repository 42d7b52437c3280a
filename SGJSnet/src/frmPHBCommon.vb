Partial Class frmPHBCommon

    ' Each popup editor opens the popup panel of its number, which holds its explanation.
    Private Sub frmPHBCommon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopupContainerEdit1.Properties.PopupControl = PopupContainerControl1
        PopupContainerEdit2.Properties.PopupControl = PopupContainerControl2
        PopupContainerEdit3.Properties.PopupControl = PopupContainerControl3
        PopupContainerEdit4.Properties.PopupControl = PopupContainerControl4
    End Sub

End Class
