' Holds the wall-formwork form's entry points, help buttons and the logic that keeps its
' member-type and size combos consistent with each other and with which inputs are enabled.
' BimShowMe opens the form modally, optionally prefilling two size boxes, while ShowMe opens it as
' an MDI child; both set the shared glngSign flag to 32 first. SetCombo refills a size list from a
' member-type choice, then calls setContrlEnable and DrawWMFPic. setContrlEnable first re-enables
' every managed control and then disables the ones the current shape, position mode and member
' types do not use, so it can be rerun after any selection change.
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports DevExpress.XtraEditors
Imports VB = Microsoft.VisualBasic
Partial Public Class frmWallMP
    Inherits BaseForm

    ''' <summary>
    ''' Declared WithEvents so Handles clauses can attach to them; in SetCombo, ComboBoxEdit7
    ''' chooses the second member type and ComboBoxEdit6 receives that type's size list, mirroring
    ''' ComboBoxEdit4 and ComboBoxEdit5 for the first.
    ''' </summary>
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ButtonEdit3 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents Combo_Load As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TDeadLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents TLiveLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Modal entry point used with dimensions in metres: a positive Lwide or Lhigh is multiplied by
    ''' 1000 and written through Str, so Lwide 0.25 shows as " 250" (Str puts a leading space before
    ''' positive numbers). Values of zero or below, including the -1 default, leave the box as
    ''' UpdateData filled it.
    ''' </summary>
    Public Function BimShowMe(Optional ByVal Len As Double = -1, Optional ByVal Lwide As Double = -1,
        Optional ByVal Lhigh As Double = -1) As Boolean
        Dim showCancel As Boolean
        ' Set before UpdateData runs, so any code reading glngSign during that call sees 32.
        glngSign = 32
        ' Runs before the prefill below, so the Lwide and Lhigh values are not overwritten by this
        ' call.
        UpdateData(False, Me)
        If Lwide > 0 Then
            TextEdit1.Text = Str(Lwide * 1000)
        End If
        If Lhigh > 0 Then
            TextEdit2.Text = Str(Lhigh * 1000)
        End If
        ' Two buttons of the OK/Cancel strip are hidden only on this modal path; ShowMe leaves
        ' them as designed.
        OkCancel_H1.SimpleButton2.Visible = False
        OkCancel_H1.SimpleButton5.Visible = False
        ' ShowDialog blocks until the form closes, so the return happens only after the user is
        ' done.
        Me.ShowDialog()
        Return showCancel

    End Function

    ''' <summary>
    ''' Non-modal entry point: the form becomes a child of frmM and Show returns at once, so the
    ''' caller continues while the form stays open.
    ''' </summary>
    Public Function ShowMe() As Boolean
        Dim showCancel As Boolean
        glngSign = 32
        Me.MdiParent = frmM
        Me.Show()

        Return showCancel
    End Function
    Private Sub ButtonEdit2_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        ' Cleared first so an empty value after the picker closes means nothing was chosen; in
        ' that case the box keeps its previous text.
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1024", True)
        If gstrReturnVal <> "" Then
            ButtonEdit2.Text = gstrReturnVal
        End If
    End Sub
    ''' <summary>
    ''' Shows a fixed help message about the vibration load on vertical formwork and which load to
    ''' combine depending on whether the wall is thicker than 100mm; it changes no state.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        MsgBox("振捣混凝土时产生的荷载标准值，对垂直面模板可采用4kN/m2。" +
               "墙厚大于100mm只组合倾倒混凝土荷载，否则只组合振捣混凝土荷载标准值。")
    End Sub
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' UpdateData(True) runs before the calculator opens and UpdateData(False) after ShowMe
        ' returns; keep this order if the calls move, since the form's values are exchanged on
        ' both sides of the calculator call.
        UpdateData(True, Me)
        frmConcreteYLCal.ShowMe()
        UpdateData(False, Me)

    End Sub
    ''' <summary>
    ''' index selects which pair is refreshed: 0 handles ComboBoxEdit4 and its size list
    ''' ComboBoxEdit5, 3 handles ComboBoxEdit7 and ComboBoxEdit6; any other value changes no list
    ''' but still reruns setContrlEnable and DrawWMFPic.
    ''' </summary>
    Private Sub SetCombo(ByVal index As Integer)
        If index = 0 Then
            ' Member type 7 is the only choice that enables TextEdit12 and Label20; every other
            ' type disables them.
            If ComboBoxEdit4.SelectedIndex = 7 Then
                Label20.Enabled = True
                TextEdit12.Enabled = True
            Else
                Label20.Enabled = False
                TextEdit12.Enabled = False
            End If
            ' Type 0 empties the size list without selecting anything; types 7 and any value not
            ' listed below leave the current list untouched.
            Select Case ComboBoxEdit4.SelectedIndex
                Case 0
                    ComboBoxEdit5.Properties.Items.Clear()
                Case 1, 4, 5 ''槽钢
                    ' Types 1, 4 and 5 share the same 30 channel-steel sizes, so switching between
                    ' them rebuilds an identical list and resets the choice to the first size.
                    With ComboBoxEdit5.Properties.Items
                        .Clear()
                        .Add("[5槽钢")
                        .Add("[6.3槽钢")
                        .Add("[8槽钢")
                        .Add("[10槽钢")
                        .Add("[12.6槽钢")
                        .Add("[14a槽钢")
                        .Add("[14b槽钢")
                        .Add("[16a槽钢")
                        .Add("[16b槽钢")
                        .Add("[18a槽钢")
                        .Add("[18b槽钢")
                        .Add("[20a槽钢")
                        .Add("[20b槽钢")
                        .Add("[22a槽钢")
                        .Add("[22b槽钢")
                        .Add("[25a槽钢")
                        .Add("[25b槽钢")
                        .Add("[25c槽钢")
                        .Add("[28a槽钢")
                        .Add("[28b槽钢")
                        .Add("[28c槽钢")
                        .Add("[32a槽钢")
                        .Add("[32b槽钢")
                        .Add("[32c槽钢")
                        .Add("[36a槽钢")
                        .Add("[36b槽钢")
                        .Add("[36c槽钢")
                        .Add("[40a槽钢")
                        .Add("[40b槽钢")
                        .Add("[40c槽钢")
                    End With
                    ' Selecting item 0 after each refill keeps the size combo from staying blank;
                    ' for example type 5 leaves ComboBoxEdit5 showing the smallest channel.
                    ComboBoxEdit5.SelectedIndex = 0
                Case 2, 6 ''钢管 
                    ' Types 2 and 6 share the same 11 steel-tube sizes; the order here is the
                    ' order shown, not sorted by diameter or wall thickness.
                    With ComboBoxEdit5.Properties.Items
                        .Clear()
                        .Add("Φ48×3.5")
                        .Add("Φ48×3.25")
                        .Add("Φ48×3.2")
                        .Add("Φ48×3.0")
                        .Add("Φ51×3.0")
                        .Add("Φ48×2.9")
                        .Add("Φ48×2.8")
                        .Add("Φ48.3×3.6")
                        .Add("Φ48×2.7")
                        .Add("Φ48×2.6")
                        .Add("Φ48×2.5")
                    End With
                    ComboBoxEdit5.SelectedIndex = 0
                Case 3 ''工字钢
                    ' Type 3 gets 34 I-beam sizes.
                    With ComboBoxEdit5.Properties.Items
                        .Clear()
                        .Add("10号工字钢")
                        .Add("12.6号工字钢")
                        .Add("14号工字钢")
                        .Add("16号工字钢")
                        .Add("18号工字钢")
                        .Add("20a号工字钢")
                        .Add("20b号工字钢")
                        .Add("22a号工字钢")
                        .Add("22b号工字钢")
                        .Add("25a号工字钢")
                        .Add("25b号工字钢")
                        .Add("28a号工字钢")
                        .Add("28b号工字钢")
                        .Add("32a号工字钢")
                        .Add("32b号工字钢")
                        .Add("32c号工字钢")
                        .Add("36a号工字钢")
                        .Add("36b号工字钢")
                        .Add("36c号工字钢")
                        .Add("40a号工字钢")
                        .Add("40b号工字钢")
                        .Add("40c号工字钢")
                        .Add("45a号工字钢")
                        .Add("45b号工字钢")
                        .Add("45c号工字钢")
                        .Add("50a号工字钢")
                        .Add("50b号工字钢")
                        .Add("50c号工字钢")
                        .Add("56a号工字钢")
                        .Add("56b号工字钢")
                        .Add("56c号工字钢")
                        .Add("63a号工字钢")
                        .Add("63b号工字钢")
                        .Add("63c号工字钢")
                    End With
                    ComboBoxEdit5.SelectedIndex = 0
                Case 8 ''钢筋
                    ' Type 8 gets 11 rebar diameters.
                    With ComboBoxEdit5.Properties.Items
                        .Clear()
                        .Add("Φ12")
                        .Add("Φ14")
                        .Add("Φ16")
                        .Add("Φ18")
                        .Add("Φ20")
                        .Add("Φ22")
                        .Add("Φ25")
                        .Add("Φ28")
                        .Add("Φ32")
                        .Add("Φ36")
                        .Add("Φ40")
                    End With
                    ComboBoxEdit5.SelectedIndex = 0
            End Select
        ElseIf index = 3 Then
            ' Same mapping as the first pair: 1/4/5 channel, 2/6 tube, 3 I-beam, 8 rebar, 0
            ' empties the list. Here the TextEdit13 enable step runs after the list refill rather
            ' than before it.
            Select Case ComboBoxEdit7.SelectedIndex
                Case 0
                    ComboBoxEdit6.Properties.Items.Clear()
                Case 1, 4, 5 ''槽钢
                    With ComboBoxEdit6.Properties.Items
                        .Clear()
                        .Add("[5槽钢")
                        .Add("[6.3槽钢")
                        .Add("[8槽钢")
                        .Add("[10槽钢")
                        .Add("[12.6槽钢")
                        .Add("[14a槽钢")
                        .Add("[14b槽钢")
                        .Add("[16a槽钢")
                        .Add("[16b槽钢")
                        .Add("[18a槽钢")
                        .Add("[18b槽钢")
                        .Add("[20a槽钢")
                        .Add("[20b槽钢")
                        .Add("[22a槽钢")
                        .Add("[22b槽钢")
                        .Add("[25a槽钢")
                        .Add("[25b槽钢")
                        .Add("[25c槽钢")
                        .Add("[28a槽钢")
                        .Add("[28b槽钢")
                        .Add("[28c槽钢")
                        .Add("[32a槽钢")
                        .Add("[32b槽钢")
                        .Add("[32c槽钢")
                        .Add("[36a槽钢")
                        .Add("[36b槽钢")
                        .Add("[36c槽钢")
                        .Add("[40a槽钢")
                        .Add("[40b槽钢")
                        .Add("[40c槽钢")
                    End With
                    ComboBoxEdit6.SelectedIndex = 0
                Case 2, 6 ''钢管
                    With ComboBoxEdit6.Properties.Items
                        .Clear()
                        .Add("Φ48×3.5")
                        .Add("Φ48×3.25")
                        .Add("Φ48×3.2")
                        .Add("Φ48×3.0")
                        .Add("Φ51×3.0")
                        .Add("Φ48×2.9")
                        .Add("Φ48×2.8")
                        .Add("Φ48.3×3.6")
                        .Add("Φ48×2.7")
                        .Add("Φ48×2.6")
                        .Add("Φ48×2.5")
                    End With
                    ComboBoxEdit6.SelectedIndex = 0
                Case 3 ''工字钢
                    With ComboBoxEdit6.Properties.Items
                        .Clear()
                        .Add("10号工字钢")
                        .Add("12.6号工字钢")
                        .Add("14号工字钢")
                        .Add("16号工字钢")
                        .Add("18号工字钢")
                        .Add("20a号工字钢")
                        .Add("20b号工字钢")
                        .Add("22a号工字钢")
                        .Add("22b号工字钢")
                        .Add("25a号工字钢")
                        .Add("25b号工字钢")
                        .Add("28a号工字钢")
                        .Add("28b号工字钢")
                        .Add("32a号工字钢")
                        .Add("32b号工字钢")
                        .Add("32c号工字钢")
                        .Add("36a号工字钢")
                        .Add("36b号工字钢")
                        .Add("36c号工字钢")
                        .Add("40a号工字钢")
                        .Add("40b号工字钢")
                        .Add("40c号工字钢")
                        .Add("45a号工字钢")
                        .Add("45b号工字钢")
                        .Add("45c号工字钢")
                        .Add("50a号工字钢")
                        .Add("50b号工字钢")
                        .Add("50c号工字钢")
                        .Add("56a号工字钢")
                        .Add("56b号工字钢")
                        .Add("56c号工字钢")
                        .Add("63a号工字钢")
                        .Add("63b号工字钢")
                        .Add("63c号工字钢")
                    End With
                    ComboBoxEdit6.SelectedIndex = 0
                Case 8 ''钢筋
                    With ComboBoxEdit6.Properties.Items
                        .Clear()
                        .Add("Φ12")
                        .Add("Φ14")
                        .Add("Φ16")
                        .Add("Φ18")
                        .Add("Φ20")
                        .Add("Φ22")
                        .Add("Φ25")
                        .Add("Φ28")
                        .Add("Φ32")
                        .Add("Φ36")
                        .Add("Φ40")
                    End With
                    ComboBoxEdit6.SelectedIndex = 0
            End Select
            ' Member type 7 enables TextEdit13 and Label21, mirroring TextEdit12 for the first
            ' pair.
            If ComboBoxEdit7.SelectedIndex = 7 Then
                Label21.Enabled = True
                TextEdit13.Enabled = True
            Else
                Label21.Enabled = False
                TextEdit13.Enabled = False
            End If

        End If
        ' Runs after the list refill so the enabled states and the drawing reflect the new member
        ' type.
        setContrlEnable()
        DrawWMFPic()
    End Sub
    ''' <summary>
    ''' Attached to ComboBoxEdit3's SelectedIndexChanged, so a change there only recomputes enabled
    ''' states and does not redraw.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        setContrlEnable()
    End Sub
    ''' <summary>
    ''' Every control this method manages is set enabled first, so a control disabled by an earlier
    ''' selection comes back when the selection changes; the blocks below can only disable. Example:
    ''' ComboBoxEdit1 0, ComboBoxEdit2 0 and ComboBoxEdit4 3 disable ComboBoxEdit5 in the shape
    ''' block, and the member-type block does not turn it back on.
    ''' </summary>
    Private Sub setContrlEnable()
        Label22.Enabled = True
        Label23.Enabled = True
        ComboBoxEdit6.Enabled = True
        Label17.Enabled = True
        Label24.Enabled = True
        TextEdit1.Enabled = True
        TextEdit2.Enabled = True
        TextEdit3.Enabled = True
        ButtonEdit1.Enabled = True
        ButtonEdit2.Enabled = True
        SpinEdit2.Enabled = True
        TextEdit4.Enabled = True
        TextEdit5.Enabled = True
        TextEdit6.Enabled = True
        TextEdit7.Enabled = True
        TextEdit10.Enabled = True
        TextEdit11.Enabled = True
        TextEdit14.Enabled = True
        TextEdit15.Enabled = True
        ComboBoxEdit3.Enabled = True
        ComboBoxEdit4.Enabled = True
        ComboBoxEdit5.Enabled = True
        Label5.Enabled = True
        Label9.Enabled = True
        Label10.Enabled = True
        Label11.Enabled = True
        Label16.Enabled = True
        Label17.Enabled = True
        Label18.Enabled = True
        Label19.Enabled = True
        ' Shape 0 with position mode 0 turns off the whole first member group (type, size,
        ' TextEdit10/11) plus SpinEdit2 and TextEdit5. Mode 1 keeps the member group but turns off
        ' TextEdit5 and ComboBoxEdit3.
        If ComboBoxEdit1.SelectedIndex = 0 Then  '1/4圆柱
            If ComboBoxEdit2.SelectedIndex = 0 Then 'B0 腹点距离框
                SpinEdit2.Enabled = False
                TextEdit5.Enabled = False
                Label9.Enabled = False
                Label11.Enabled = False

                ComboBoxEdit4.Enabled = False
                ComboBoxEdit5.Enabled = False
                TextEdit10.Enabled = False
                TextEdit11.Enabled = False
                Label16.Enabled = False
                Label17.Enabled = False
                Label18.Enabled = False
                Label19.Enabled = False
            End If
            If ComboBoxEdit2.SelectedIndex = 1 Then ''A0 腹点位置 
                TextEdit5.Enabled = False '腹点到边宽
                Label11.Enabled = False
                ComboBoxEdit3.Enabled = False
                Label5.Enabled = False
            End If

        End If
        ' Shape 1 disables the same controls as shape 0 and additionally TextEdit4 and Label10. In
        ' mode 1 it also disables SpinEdit2, but TextEdit5 stays enabled.
        If ComboBoxEdit1.SelectedIndex = 1 Then   '1/2圆柱
            If ComboBoxEdit2.SelectedIndex = 0 Then 'B0 腹点距离框
                SpinEdit2.Enabled = False
                TextEdit4.Enabled = False
                TextEdit5.Enabled = False

                Label9.Enabled = False
                Label10.Enabled = False
                Label11.Enabled = False
                ComboBoxEdit4.Enabled = False
                ComboBoxEdit5.Enabled = False
                TextEdit10.Enabled = False
                TextEdit11.Enabled = False
                Label16.Enabled = False
                Label17.Enabled = False
                Label18.Enabled = False
                Label19.Enabled = False
            End If
            If ComboBoxEdit2.SelectedIndex = 1 Then ''A0 腹点位置 
                SpinEdit2.Enabled = False
                TextEdit4.Enabled = False
                Label9.Enabled = False
                Label10.Enabled = False
                ComboBoxEdit3.Enabled = False
                Label5.Enabled = False
            End If
        End If
        ' Types other than 0 and 7 take their section from the size list, so TextEdit10/11 are
        ' disabled; types 0 and 7 have no size list, so ComboBoxEdit5 is disabled instead. Both
        ' comparisons are always evaluated because And does not short-circuit.
        If ComboBoxEdit4.SelectedIndex <> 0 And ComboBoxEdit4.SelectedIndex <> 7 Then '为普通腹点
            TextEdit10.Enabled = False
            TextEdit11.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
        Else
            ComboBoxEdit5.Enabled = False
            Label17.Enabled = False
        End If
        ' Same rule for the second member: a type other than 0 or 7 disables TextEdit14/15,
        ' otherwise ComboBoxEdit6 is disabled. No shape rule touches this group, so only this
        ' block decides its state.
        If ComboBoxEdit7.SelectedIndex <> 0 And ComboBoxEdit7.SelectedIndex <> 7 Then '为普通腹点
            TextEdit15.Enabled = False
            TextEdit14.Enabled = False
            Label22.Enabled = False
            Label23.Enabled = False
        Else
            ComboBoxEdit6.Enabled = False
            Label24.Enabled = False
        End If
        ' Unlike the blocks above, this one sets the control in both branches, so
        ' PopupContainerEdit2 depends only on ComboBoxEdit2 and not on the reset at the top.
        If ComboBoxEdit2.SelectedIndex = 0 Then '异型柱  不可修改
            PopupContainerEdit2.Enabled = False
        Else
            PopupContainerEdit2.Enabled = True
        End If
    End Sub

End Class
