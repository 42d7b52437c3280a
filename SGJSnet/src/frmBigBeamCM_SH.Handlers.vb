' Keeps a popup's radio options in step with the live-load factor field: opening the popup selects
' the option matching the field, and picking an option sets the field and closes the popup.
Imports DevExpress.XtraEditors
Imports Microsoft.VisualBasic.Compatibility
Imports System.Web.Script.Serialization
Imports System.Data.SqlClient
Imports ZalvaNo.Core
Imports ZalvaNo.Platform
Imports WCFNet
Imports System.Web

Partial Public Class frmBigBeamCM_SH
    Inherits SGJSnet.BaseForm

    Private Sub PopupContainerEdit1_Popup(sender As Object, e As EventArgs) Handles PopupContainerEdit1.Popup
        ' Detached while the selection is set from the field, so the change handler cannot fire,
        ' rewrite the factor and close the popup as it opens.
        RemoveHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
        ' Exact comparison, so any value except 1.4 selects the second option.
        If Me.m_fLiveL_XiShu = 1.4 Then
            Me.RadioGroup1.SelectedIndex = 0
        Else
            Me.RadioGroup1.SelectedIndex = 1
        End If
        AddHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If Me.RadioGroup1.SelectedIndex = 0 Then
            Me.m_fLiveL_XiShu = 1.4
        Else
            Me.m_fLiveL_XiShu = 1.3
        End If
        Me.PopupContainerEdit1.ClosePopup()


    End Sub

    ''' <summary>
    ''' Only closes the popup; the choice is stored nowhere here.
    ''' </summary>
    Private Sub RadioGroup2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup2.SelectedIndexChanged

        Me.PopupContainerEdit2.ClosePopup()
    End Sub


    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged


    End Sub

End Class
