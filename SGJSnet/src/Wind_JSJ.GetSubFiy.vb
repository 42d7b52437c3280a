' A user control's event wiring for editing a set of coefficients, plus two lookups that return a
' coefficient from a pair of numbers. GetSubFiy looks up exact table entries, while FengGetFiy
' maps any input pair onto fixed bands. Edits to the combo boxes, text editors and button editors
' recompute a value with GetUs(0) or GetUs_YuNan and write it into PopupContainerEdit1. Each
' change to PopupContainerEdit1, 2 or 3 rewrites TextEdit16 as the rounded product of the three.
' Loading reads the shared flag glngModSign once to pick which popup panel PopupContainerEdit1
' opens, then resets that flag to 1 and seeds the shared PWind record with defaults.
Partial Public Class Wind_JSJ
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Two-level exact-match table: the outer Select picks a row from ten BuJu values (0.6 to 2.0),
    ''' and the inner Select picks a column from eleven ZhongJu values (0.4 to 2.0). For example,
    ''' BuJu 0.9 with ZhongJu 1.2 gives 0.132. Select Case compares Doubles with equality, so a pair
    ''' not in the table returns the function's default of 0, because the return variable is never
    ''' assigned. That includes BuJu 1.0 and computed values that only approximate a listed one.
    ''' </summary>
    Private Function GetSubFiy(ByVal BuJu As Double, ByVal ZhongJu As Double) As Double
        Select Case BuJu
            Case 0.6
                ' Within every row as written, the result falls or holds steady as ZhongJu grows.
                ' In the 0.75 row, 1.8 and 2.0 share 0.128.
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.26
                    Case 0.6
                        GetSubFiy = 0.212
                    Case 0.75
                        GetSubFiy = 0.193
                    Case 0.9
                        GetSubFiy = 0.18
                    Case 1.0
                        GetSubFiy = 0.173
                    Case 1.2
                        GetSubFiy = 0.164
                    Case 1.3
                        GetSubFiy = 0.16
                    Case 1.35
                        GetSubFiy = 0.158
                    Case 1.5
                        GetSubFiy = 0.154
                    Case 1.8
                        GetSubFiy = 0.148
                    Case 2.0
                        GetSubFiy = 0.144
                End Select
            Case 0.75
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.241
                    Case 0.6
                        GetSubFiy = 0.192
                    Case 0.75
                        GetSubFiy = 0.173
                    Case 0.9
                        GetSubFiy = 0.161
                    Case 1.0
                        GetSubFiy = 0.154
                    Case 1.2
                        GetSubFiy = 0.144
                    Case 1.3
                        GetSubFiy = 0.141
                    Case 1.35
                        GetSubFiy = 0.139
                    Case 1.5
                        GetSubFiy = 0.135
                    Case 1.8
                        GetSubFiy = 0.128
                    Case 2.0
                        GetSubFiy = 0.128
                End Select
            Case 0.9
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.228
                    Case 0.6
                        GetSubFiy = 0.18
                    Case 0.75
                        GetSubFiy = 0.161
                    Case 0.9
                        GetSubFiy = 0.148
                    Case 1.0
                        GetSubFiy = 0.141
                    Case 1.2
                        GetSubFiy = 0.132
                    Case 1.3
                        GetSubFiy = 0.128
                    Case 1.35
                        GetSubFiy = 0.126
                    Case 1.5
                        GetSubFiy = 0.122
                    Case 1.8
                        GetSubFiy = 0.115
                    Case 2.0
                        GetSubFiy = 0.112
                End Select
            Case 1.05
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.219
                    Case 0.6
                        GetSubFiy = 0.171
                    Case 0.75
                        GetSubFiy = 0.151
                    Case 0.9
                        GetSubFiy = 0.138
                    Case 1.0
                        GetSubFiy = 0.132
                    Case 1.2
                        GetSubFiy = 0.122
                    Case 1.3
                        GetSubFiy = 0.119
                    Case 1.35
                        GetSubFiy = 0.117
                    Case 1.5
                        GetSubFiy = 0.113
                    Case 1.8
                        GetSubFiy = 0.106
                    Case 2.0
                        GetSubFiy = 0.103
                End Select
            Case 1.2
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.212
                    Case 0.6
                        GetSubFiy = 0.164
                    Case 0.75
                        GetSubFiy = 0.144
                    Case 0.9
                        GetSubFiy = 0.132
                    Case 1.0
                        GetSubFiy = 0.125
                    Case 1.2
                        GetSubFiy = 0.115
                    Case 1.3
                        GetSubFiy = 0.112
                    Case 1.35
                        GetSubFiy = 0.11
                    Case 1.5
                        GetSubFiy = 0.106
                    Case 1.8
                        GetSubFiy = 0.099
                    Case 2.0
                        GetSubFiy = 0.096
                End Select
            Case 1.35
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.207
                    Case 0.6
                        GetSubFiy = 0.158
                    Case 0.75
                        GetSubFiy = 0.139
                    Case 0.9
                        GetSubFiy = 0.126
                    Case 1.0
                        GetSubFiy = 0.12
                    Case 1.2
                        GetSubFiy = 0.11
                    Case 1.3
                        GetSubFiy = 0.106
                    Case 1.35
                        GetSubFiy = 0.105
                    Case 1.5
                        GetSubFiy = 0.1
                    Case 1.8
                        GetSubFiy = 0.094
                    Case 2.0
                        GetSubFiy = 0.091
                End Select
            Case 1.5
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.202
                    Case 0.6
                        GetSubFiy = 0.154
                    Case 0.75
                        GetSubFiy = 0.135
                    Case 0.9
                        GetSubFiy = 0.122
                    Case 1.0
                        GetSubFiy = 0.115
                    Case 1.2
                        GetSubFiy = 0.106
                    Case 1.3
                        GetSubFiy = 0.102
                    Case 1.35
                        GetSubFiy = 0.1
                    Case 1.5
                        GetSubFiy = 0.096
                    Case 1.8
                        GetSubFiy = 0.09
                    Case 2.0
                        GetSubFiy = 0.086
                End Select
            Case 1.6
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.2
                    Case 0.6
                        GetSubFiy = 0.152
                    Case 0.75
                        GetSubFiy = 0.132
                    Case 0.9
                        GetSubFiy = 0.119
                    Case 1.0
                        GetSubFiy = 0.113
                    Case 1.2
                        GetSubFiy = 0.103
                    Case 1.3
                        GetSubFiy = 0.1
                    Case 1.35
                        GetSubFiy = 0.098
                    Case 1.5
                        GetSubFiy = 0.094
                    Case 1.8
                        GetSubFiy = 0.087
                    Case 2.0
                        GetSubFiy = 0.084
                End Select
            Case 1.8
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.1959
                    Case 0.6
                        GetSubFiy = 0.148
                    Case 0.75
                        GetSubFiy = 0.128
                    Case 0.9
                        GetSubFiy = 0.115
                    Case 1.0
                        GetSubFiy = 0.109
                    Case 1.2
                        GetSubFiy = 0.099
                    Case 1.3
                        GetSubFiy = 0.096
                    Case 1.35
                        GetSubFiy = 0.094
                    Case 1.5
                        GetSubFiy = 0.09
                    Case 1.8
                        GetSubFiy = 0.083
                    Case 2.0
                        GetSubFiy = 0.08
                End Select
            Case 2.0
                Select Case ZhongJu
                    Case 0.4
                        GetSubFiy = 0.1927
                    Case 0.6
                        GetSubFiy = 0.144
                    Case 0.75
                        GetSubFiy = 0.125
                    Case 0.9
                        GetSubFiy = 0.112
                    Case 1.0
                        GetSubFiy = 0.106
                    Case 1.2
                        GetSubFiy = 0.096
                    Case 1.3
                        GetSubFiy = 0.092
                    Case 1.35
                        GetSubFiy = 0.091
                    Case 1.5
                        GetSubFiy = 0.086
                    Case 1.8
                        GetSubFiy = 0.08
                    Case 2.0
                        GetSubFiy = 0.077
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Banded counterpart of GetSubFiy that accepts any pair and always returns one of sixteen
    ''' values. BuJu falls into one of four bands: below 1.35, [1.35, 1.5), [1.5, 1.8), or 1.8 and
    ''' above. ZhongJu falls into one of four bands: below 1.5, [1.5, 1.8), [1.8, 2.0), or 2.0 and
    ''' above. For example, BuJu 1.6 with ZhongJu 1.9 lands in the third BuJu band and the third
    ''' ZhongJu band, giving 0.089. Zero or negative inputs fall into the lowest bands.
    ''' </summary>
    Public Function FengGetFiy(ByVal BuJu As Double, ByVal ZhongJu As Double) As Double
        ' Every test is a strict less-than, so a boundary value joins the higher band. BuJu
        ' exactly 1.35 uses the second block, where ZhongJu 1.0 gives 0.11 rather than 0.115.
        If BuJu < 1.35 Then
            If ZhongJu < 1.5 Then
                FengGetFiy = 0.115
            ElseIf ZhongJu < 1.8 Then
                FengGetFiy = 0.105
            ElseIf ZhongJu < 2.0 Then
                FengGetFiy = 0.099
            Else
                FengGetFiy = 0.097
            End If
        ElseIf BuJu < 1.5 Then
            If ZhongJu < 1.5 Then
                FengGetFiy = 0.11
            ElseIf ZhongJu < 1.8 Then
                FengGetFiy = 0.1
            ElseIf ZhongJu < 2.0 Then
                FengGetFiy = 0.093
            Else
                FengGetFiy = 0.091
            End If
        ElseIf BuJu < 1.8 Then
            If ZhongJu < 1.5 Then
                FengGetFiy = 0.105
            ElseIf ZhongJu < 1.8 Then
                FengGetFiy = 0.095
            ElseIf ZhongJu < 2.0 Then
                FengGetFiy = 0.089
            Else
                FengGetFiy = 0.087
            End If
        Else
            If ZhongJu < 1.5 Then
                FengGetFiy = 0.096
            ElseIf ZhongJu < 1.8 Then
                FengGetFiy = 0.086
            ElseIf ZhongJu < 2.0 Then
                FengGetFiy = 0.08
            Else
                FengGetFiy = 0.077
            End If

        End If
    End Function

    ''' <summary>
    ''' setControl runs first so the enable states and the ComboBoxEdit5 reset reflect the new
    ''' selection before recomputing. The Double result is converted to text on assignment. Changing
    ''' PopupContainerEdit1's value triggers its EditValueChanged handler, which refreshes
    ''' TextEdit16.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Dim US As Double
        setControl()
        US = GetUs(0)
        PopupContainerEdit1.Text = US
    End Sub

    ''' <summary>
    ''' For index 1, ButtonEdit2 is forced to "0.8" before GetUs_YuNan runs, so the computation sees
    ''' it. That text change also raises ButtonEdit2_EditValueChanged, which calls GetUs_YuNan
    ''' itself, so the value can be computed twice for one selection.
    ''' </summary>
    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        Dim US As Double
        setControl()
        If Me.ComboBoxEdit7.SelectedIndex = 1 Then
            Me.ButtonEdit2.Text = "0.8"
        End If
        US = GetUs_YuNan()
        PopupContainerEdit1.Text = US
    End Sub

    ''' <summary>
    ''' TextEdit2, TextEdit3, TextEdit8 and TextEdit9 share this body: recompute with GetUs(0) and
    ''' push the result into PopupContainerEdit1. Unlike the combo handlers, they do not call
    ''' setControl, so enable states and ComboBoxEdit5 are left alone.
    ''' </summary>
    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Dim US As Double

        US = GetUs(0)
        PopupContainerEdit1.Text = US

    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        Dim US As Double

        US = GetUs(0)
        PopupContainerEdit1.Text = US

    End Sub

    Private Sub TextEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit8.EditValueChanged
        Dim US As Double

        US = GetUs(0)
        PopupContainerEdit1.Text = US

    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        Dim US As Double

        US = GetUs(0)
        PopupContainerEdit1.Text = US

    End Sub

    ''' <summary>
    ''' The dialog's choice comes back through the shared gstrReturnVal, so it is cleared first. If
    ''' it is still empty afterwards, the button keeps its current text. The dialog opens only for
    ''' ComboBoxEdit4 index 1 or 2, and both branches make the same call. For index 0 or no
    ''' selection, nothing opens and nothing changes.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        gstrReturnVal = ""
        If Me.ComboBoxEdit4.SelectedIndex = 1 Then
            frmParamShow.ShowMe2("1001", True)
        ElseIf Me.ComboBoxEdit4.SelectedIndex = 2 Then
            frmParamShow.ShowMe2("1001", True)
        End If
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If

    End Sub

    ''' <summary>
    ''' Only index 0 opens the parameter dialog. Any other index, including no selection, yields the
    ''' fixed "0.8". That matches the value ComboBoxEdit7_SelectedIndexChanged writes for index 1.
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        gstrReturnVal = ""
        If Me.ComboBoxEdit7.SelectedIndex = 0 Then
            frmParamShow.ShowMe2("1001", True)
        Else
            gstrReturnVal = "0.8"
        End If

        If gstrReturnVal <> "" Then
            ButtonEdit2.Text = gstrReturnVal
        End If

    End Sub

    ''' <summary>
    ''' ButtonEdit1 feeds GetUs(0) while ButtonEdit2 feeds GetUs_YuNan. Both write the same target,
    ''' so whichever editor changed last decides what PopupContainerEdit1 shows.
    ''' </summary>
    Private Sub ButtonEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit1.EditValueChanged
        Dim US As Double

        US = GetUs(0)
        PopupContainerEdit1.Text = US
    End Sub

    Private Sub ButtonEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit2.EditValueChanged
        Dim US As Double

        US = GetUs_YuNan()
        PopupContainerEdit1.Text = US
    End Sub

    ''' <summary>
    ''' Enables or disables dependent controls from ComboBoxEdit4 and CheckEdit1, then resets the
    ''' shared layout. Index -1 (nothing selected) and index 0 both disable Label10, ComboBoxEdit5
    ''' and both group boxes. Every other index enables them.
    ''' </summary>
    Private Sub setControl()

        Select Case ComboBoxEdit4.SelectedIndex

            Case -1, 0
                Label10.Enabled = False
                Me.ComboBoxEdit5.Enabled = False
                Me.GroupControl1.Enabled = False
                Me.GroupControl2.Enabled = False
            Case Else
                Label10.Enabled = True
                Me.ComboBoxEdit5.Enabled = True
                Me.GroupControl1.Enabled = True
                Me.GroupControl2.Enabled = True

        End Select
        ' These resets run on every call, whatever the selection. Any change to ComboBoxEdit4 or
        ' ComboBoxEdit7 therefore returns ComboBoxEdit5 to its first item and shows GroupControl1
        ' again.
        Me.ComboBoxEdit5.SelectedIndex = 0
        Me.GroupControl1.Visible = True
        Me.GroupControl2.Visible = False
        ' GroupControl2 is hidden and moved to GroupControl1's vertical position, so the two boxes
        ' occupy the same spot and only one is visible.
        Me.GroupControl2.Top = Me.GroupControl1.Top
        ' The three labels and three popup editors follow CheckEdit1. When it is unchecked, the
        ' user cannot edit the values whose product fills TextEdit16.
        Me.Label1.Enabled = Me.CheckEdit1.Checked
        Me.Label2.Enabled = Me.CheckEdit1.Checked
        Me.Label3.Enabled = Me.CheckEdit1.Checked
        Me.PopupContainerEdit1.Enabled = Me.CheckEdit1.Checked
        Me.PopupContainerEdit2.Enabled = Me.CheckEdit1.Checked
        Me.PopupContainerEdit3.Enabled = Me.CheckEdit1.Checked
    End Sub

    ''' <summary>
    ''' glngModSign selects the popup panel for PopupContainerEdit1: 2 selects container 4, 3
    ''' selects 5, 9 selects 7, 103 selects 6, and anything else selects 3. Flags 9 and 103 also
    ''' preset a radio choice or a region name.
    ''' </summary>
    Private Sub Wind_JSJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初始化
        If glngModSign = 2 Then
            Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl4
        ElseIf glngModSign = 3 Then
            Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl5
        ElseIf glngModSign = 9 Then
            Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl7
            ' Setting the index here raises RadioGroup3_SelectedIndexChanged when the index
            ' actually changes, which enables all ten fields tied to option 1.
            Me.RadioGroup3.SelectedIndex = 1
        ElseIf glngModSign = 103 Then
            Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl6
            Me.ComboBoxEdit3.Text = "云南"
        Else
            Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl3
        End If
        setControl()
        ' The shared flag is consumed here. A later load that finds 1 falls through to
        ' PopupContainerControl3 unless other code sets the flag again first.
        glngModSign = 1
        ' Seeds the shared PWind record with a default location, terrain class and numeric
        ' factors. This runs on every load and overwrites whatever PWind held before.
        PWind.City = "北京市"
        PWind.Prov = "北京"
        PWind.Earth = "A类 (近海或湖岸区)"
        PWind.n = 6
        PWind.η = 0.66
        PWind.ut = 1.2
        PWind.An = 1.25
        PWind.Aw = 12.25
        PWind.Index = 1
    End Sub

    ''' <summary>
    ''' Disables first, then re-enables only for index 1, so every other index, including no
    ''' selection, leaves the four controls off.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        Label34.Enabled = False
        TextEdit15.Enabled = False
        Label33.Enabled = False
        SpinEdit3.Enabled = False
        If Me.RadioGroup1.SelectedIndex = 1 Then
            Label34.Enabled = True
            TextEdit15.Enabled = True
            Label33.Enabled = True
            SpinEdit3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Exactly one set is enabled after the reset: index 0 enables Label15 and TextEdit4. Any other
    ''' index, including -1, enables the remaining four label/editor pairs.
    ''' </summary>
    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        Label15.Enabled = False
        TextEdit4.Enabled = False
        Label16.Enabled = False
        TextEdit5.Enabled = False
        Label17.Enabled = False
        TextEdit6.Enabled = False
        Label18.Enabled = False
        TextEdit7.Enabled = False
        Label19.Enabled = False
        SpinEdit1.Enabled = False

        If Me.RadioGroup2.SelectedIndex = 0 Then
            Label15.Enabled = True
            TextEdit4.Enabled = True
        Else
            Label16.Enabled = True
            TextEdit5.Enabled = True
            Label17.Enabled = True
            TextEdit6.Enabled = True
            Label18.Enabled = True
            TextEdit7.Enabled = True
            Label19.Enabled = True
            SpinEdit1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Index 1 enables all ten controls. Index 3 enables only the Label28/TextEdit14,
    ''' Label25/SpinEdit2 and Label24/TextEdit11 pairs, leaving Label27/TextEdit13 and
    ''' Label26/TextEdit12 off. Any other index leaves all ten disabled.
    ''' </summary>
    Private Sub RadioGroup3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup3.SelectedIndexChanged
        Label28.Enabled = False
        TextEdit14.Enabled = False
        Label27.Enabled = False
        TextEdit13.Enabled = False
        Label25.Enabled = False
        SpinEdit2.Enabled = False
        Label26.Enabled = False
        TextEdit12.Enabled = False
        Label24.Enabled = False
        TextEdit11.Enabled = False
        If Me.RadioGroup3.SelectedIndex = 1 Then
            Label28.Enabled = True
            TextEdit14.Enabled = True
            Label27.Enabled = True
            TextEdit13.Enabled = True
            Label25.Enabled = True
            SpinEdit2.Enabled = True
            Label26.Enabled = True
            TextEdit12.Enabled = True
            Label24.Enabled = True
            TextEdit11.Enabled = True
        ElseIf Me.RadioGroup3.SelectedIndex = 3 Then
            Label28.Enabled = True
            TextEdit14.Enabled = True
            Label25.Enabled = True
            SpinEdit2.Enabled = True
            Label24.Enabled = True
            TextEdit11.Enabled = True
        End If
    End Sub

    Private Sub TextEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.EditValueChanged

    End Sub

    ''' <summary>
    ''' Val reads the leading numeric part of each text with '.' as the decimal point. An empty or
    ''' non-numeric field counts as 0 and zeroes the product. For example, 1.15 × 0.923 × 1.1 =
    ''' 1.167595, which rounds to 1.168.
    ''' </summary>
    Private Sub PopupContainerEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit1.EditValueChanged
        TextEdit16.Text = Math.Round(Val(PopupContainerEdit1.Text) * Val(PopupContainerEdit2.Text) * Val(PopupContainerEdit3.Text), 3)
    End Sub

    ''' <summary>
    ''' The same formula sits in all three popup handlers, so TextEdit16 stays equal to the product
    ''' whichever factor changes.
    ''' </summary>
    Private Sub PopupContainerEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit2.EditValueChanged
        TextEdit16.Text = Math.Round(Val(PopupContainerEdit1.Text) * Val(PopupContainerEdit2.Text) * Val(PopupContainerEdit3.Text), 3)
    End Sub

    Private Sub PopupContainerEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit3.EditValueChanged
        TextEdit16.Text = Math.Round(Val(PopupContainerEdit1.Text) * Val(PopupContainerEdit2.Text) * Val(PopupContainerEdit3.Text), 3)
    End Sub
End Class
