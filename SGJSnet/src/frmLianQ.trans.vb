' Converts angle-steel codes into full section descriptions and handles several input events on
' the form. A checkbox switches one value between manual entry and a product worked out from three
' popup fields. Three combo boxes each re-run matCalculation. A type combo picks which group panel
' is shown and then runs loadpic. trans is a pure lookup that touches no form state, while the
' handlers share only the form's controls.
Partial Public Class frmLianQ
    Inherits BaseForm

    ''' <summary>
    ''' Looks up a code such as "角钢L63X8" and returns its description, here "6.3号角钢b×d×r=63×8×7mm".
    ''' The width and thickness are copied from the code, and the 号 number is the width divided by
    ''' ten. The third value is the same for every thickness of a given width, for example 7 for all
    ''' five 63 entries and 12 for every 100 and 110 entry.
    ''' </summary>
    Public Function trans(ByVal str As String) As String
        Dim tmp As String = ""
        ' Each Case is a literal string comparison with no parsing. A code must therefore match a
        ' listed key exactly, including the X separator, or it falls through to Case Else.
        Select Case str
            Case "角钢L20X3"
                tmp = "2号角钢b×d×r=20×3×3.5mm"
            Case "角钢L20X4"
                tmp = "2号角钢b×d×r=20×4×3.5mm"
            Case "角钢L25X3"
                tmp = "2.5号角钢b×d×r=25×3×3.5mm"
            Case "角钢L25X4"
                tmp = "2.5号角钢b×d×r=25×4×3.5mm"
            Case "角钢L30X3"
                tmp = "3号角钢b×d×r=30×3×4.5mm"
            Case "角钢L30X4"
                tmp = "3号角钢b×d×r=30×4×4.5mm"
            Case "角钢L36X3"
                tmp = "3.6号角钢b×d×r=36×3×4.5mm"
            Case "角钢L36X4"
                tmp = "3.6号角钢b×d×r=36×4×4.5mm"
            Case "角钢L36X5"
                tmp = "3.6号角钢b×d×r=36×5×4.5mm"
            Case "角钢L40X3"
                tmp = "4号角钢b×d×r=40×3×5mm"
            Case "角钢L40X4"
                tmp = "4号角钢b×d×r=40×4×5mm"
            Case "角钢L40X5"
                tmp = "4号角钢b×d×r=40×5×5mm"
            Case "角钢L45X3"
                tmp = "4.5号角钢b×d×r=45×3×5mm"
            Case "角钢L45X4"
                tmp = "4.5号角钢b×d×r=45×4×5mm"
            Case "角钢L45X5"
                tmp = "4.5号角钢b×d×r=45×5×5mm"
            Case "角钢L45X6"
                tmp = "4.5号角钢b×d×r=45×6×5mm"
            Case "角钢L50X3"
                tmp = "5号角钢b×d×r=50×3×5.5mm"
            Case "角钢L50X4"
                tmp = "5号角钢b×d×r=50×4×5.5mm"
            Case "角钢L50X5"
                tmp = "5号角钢b×d×r=50×5×5.5mm"
            Case "角钢L50X6"
                tmp = "5号角钢b×d×r=50×6×5.5mm"
            Case "角钢L56X3"
                tmp = "5.6号角钢b×d×r=56×3×6mm"
            Case "角钢L56X4"
                tmp = "5.6号角钢b×d×r=56×4×6mm"
            Case "角钢L56X5"
                tmp = "5.6号角钢b×d×r=56×5×6mm"
            Case "角钢L56X8"
                tmp = "5.6号角钢b×d×r=56×8×6mm"
            Case "角钢L63X4"
                tmp = "6.3号角钢b×d×r=63×4×7mm"
            Case "角钢L63X5"
                tmp = "6.3号角钢b×d×r=63×5×7mm"
            Case "角钢L63X6"
                tmp = "6.3号角钢b×d×r=63×6×7mm"
            Case "角钢L63X8"
                tmp = "6.3号角钢b×d×r=63×8×7mm"
            Case "角钢L63X10"
                tmp = "6.3号角钢b×d×r=63×10×7mm"
            Case "角钢L70X4"
                tmp = "7号角钢b×d×r=70×4×8mm"
            Case "角钢L70X5"
                tmp = "7号角钢b×d×r=70×5×8mm"
            Case "角钢L70X6"
                tmp = "7号角钢b×d×r=70×6×8mm"
            Case "角钢L70X7"
                tmp = "7号角钢b×d×r=70×7×8mm"
            Case "角钢L70X8"
                tmp = "7号角钢b×d×r=70×8×8mm"
            Case "角钢L75X5"
                tmp = "7.5号角钢b×d×r=75×5×9mm"
            Case "角钢L75X6"
                tmp = "7.5号角钢b×d×r=75×6×9mm"
            Case "角钢L75X7"
                tmp = "7.5号角钢b×d×r=75×7×9mm"
            Case "角钢L75X8"
                tmp = "7.5号角钢b×d×r=75×8×9mm"
            Case "角钢L75X10"
                tmp = "7.5号角钢b×d×r=75×10×9mm"
            Case "角钢L80X5"
                tmp = "8号角钢b×d×r=80×5×9mm"
            Case "角钢L80X6"
                tmp = "8号角钢b×d×r=80×6×9mm"
            Case "角钢L80X7"
                tmp = "8号角钢b×d×r=80×7×9mm"
            Case "角钢L80X8"
                tmp = "8号角钢b×d×r=80×8×9mm"
            Case "角钢L80X10"
                tmp = "8号角钢b×d×r=80×10×9mm"
            Case "角钢L90X6"
                tmp = "9号角钢b×d×r=90×6×10mm"
            Case "角钢L90X7"
                tmp = "9号角钢b×d×r=90×7×10mm"
            Case "角钢L90X8"
                tmp = "9号角钢b×d×r=90×8×10mm"
            Case "角钢L90X10"
                tmp = "9号角钢b×d×r=90×10×10mm"
            Case "角钢L90X12"
                tmp = "9号角钢b×d×r=90×12×10mm"
            Case "角钢L100X6"
                tmp = "10号角钢b×d×r=100×6×12mm"
            Case "角钢L100X7"
                tmp = "10号角钢b×d×r=100×7×12mm"
            Case "角钢L100X8"
                tmp = "10号角钢b×d×r=100×8×12mm"
            Case "角钢L100X10"
                tmp = "10号角钢b×d×r=100×10×12mm"
            Case "角钢L100X12"
                tmp = "10号角钢b×d×r=100×12×12mm"
            Case "角钢L100X14"
                tmp = "10号角钢b×d×r=100×14×12mm"
            Case "角钢L100X16"
                tmp = "10号角钢b×d×r=100×16×12mm"
            Case "角钢L110X7"
                tmp = "11号角钢b×d×r=110×7×12mm"
            Case "角钢L110X8"
                tmp = "11号角钢b×d×r=110×8×12mm"
            Case "角钢L110X10"
                tmp = "11号角钢b×d×r=110×10×12mm"
            Case "角钢L110X12"
                tmp = "11号角钢b×d×r=110×12×12mm"
            Case "角钢L110X14"
                tmp = "11号角钢b×d×r=110×14×12mm"
            Case "角钢L125X8"
                tmp = "12.5号角钢b×d×r=125×8×14mm"
            Case "角钢L125X10"
                tmp = "12.5号角钢b×d×r=125×10×14mm"
            Case "角钢L125X12"
                tmp = "12.5号角钢b×d×r=125×12×14mm"
            Case "角钢L125X14"
                tmp = "12.5号角钢b×d×r=125×14×14mm"
            Case "角钢L140X10"
                tmp = "14号角钢b×d×r=140×10×14mm"
            Case "角钢L140X12"
                tmp = "14号角钢b×d×r=140×12×14mm"
            Case "角钢L140X14"
                tmp = "14号角钢b×d×r=140×14×14mm"
            Case "角钢L140X16"
                tmp = "14号角钢b×d×r=140×16×14mm"
            Case "角钢L160X10"
                tmp = "16号角钢b×d×r=160×10×16mm"
            Case "角钢L160X12"
                tmp = "16号角钢b×d×r=160×12×16mm"
            Case "角钢L160X14"
                tmp = "16号角钢b×d×r=160×14×16mm"
            Case "角钢L160X16"
                tmp = "16号角钢b×d×r=160×16×16mm"
            Case "角钢L180X12"
                tmp = "18号角钢b×d×r=180×12×16mm"
            Case "角钢L180X14"
                tmp = "18号角钢b×d×r=180×14×16mm"
            Case "角钢L180X16"
                tmp = "18号角钢b×d×r=180×16×16mm"
            Case "角钢L180X18"
                tmp = "18号角钢b×d×r=180×18×16mm"
            Case "角钢L200X14"
                tmp = "20号角钢b×d×r=200×14×18mm"
            Case "角钢L200X16"
                tmp = "20号角钢b×d×r=200×16×18mm"
            Case "角钢L200X18"
                tmp = "20号角钢b×d×r=200×18×18mm"
            Case "角钢L200X20"
                tmp = "20号角钢b×d×r=200×20×18mm"
            Case "角钢L200X24"
                tmp = "20号角钢b×d×r=200×24×18mm"
            ' Any input not in the table returns the L80X5 description instead of an empty string
            ' or an error. That includes an empty string, a size that is not listed, or a
            ' differently formatted code. Callers cannot tell an unknown code from a genuine
            ' L80X5.
            Case Else
                tmp = "8号角钢b×d×r=80×5×9mm"
        End Select
        Return tmp
    End Function

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' When checked, the value in TextEdit19 is typed in by hand and Wind_JSJ1 is locked. The
        ' text already in TextEdit19 is left as it was.
        If CheckEdit1.Checked = True Then
            Me.Wind_JSJ1.Enabled = False
            TextEdit19.Enabled = True

        Else
            ' When unchecked, Wind_JSJ1 becomes the source again and TextEdit19 turns read-only.
            ' It is then overwritten with the computed value.
            Me.Wind_JSJ1.Enabled = True
            TextEdit19.Enabled = False

            ' Val reads only the leading numeric part of each text and gives 0 for blank or
            ' non-numeric text. Any empty popup field therefore makes the whole product 0.
            Dim tmp As Double = Val(Me.Wind_JSJ1.PopupContainerEdit3.Text) * Val(Me.Wind_JSJ1.PopupContainerEdit1.Text) * Val(Me.Wind_JSJ1.PopupContainerEdit2.Text)
            ' "###0.000" always shows three decimals and at least one integer digit. For example,
            ' 1.5 × 2 × 0.4 = 1.2 is shown as "1.200".
            TextEdit19.Text = Format(tmp, "###0.000")
        End If
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ' This handler and the two below all funnel into matCalculation. A change to any of these
        ' three combo boxes therefore refreshes the same calculation.
        matCalculation()
    End Sub

    Private Sub ComboBoxEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.EditValueChanged
        matCalculation()
    End Sub

    Private Sub ComboBoxEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.EditValueChanged
        matCalculation()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Every panel controlled by this combo is hidden first. Without this, a panel from an
        ' earlier selection would stay visible next to the new one.
        Me.GroupControl3.Visible = False
        Me.GroupControl4.Visible = False
        Me.GroupControl6.Visible = False
        Me.GroupControl7.Visible = False
        Me.GroupControl8.Visible = False
        Me.GroupBox1.Visible = False
        ' Index 0 and any unmatched index show the same GroupControl3. This includes -1, when
        ' nothing is selected.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                Me.GroupControl3.Visible = True
            Case 1
                Me.GroupControl4.Visible = True
            ' Indexes 2 and 3 share GroupControl6 and differ only in which inputs are enabled.
            ' Index 2 leaves just TextEdit13 editable.
            Case 2
                Me.GroupControl6.Visible = True
                TextEdit13.Enabled = True
                TextEdit14.Enabled = False
                ComboBoxEdit5.Enabled = False
            ' Index 3 enables TextEdit13, TextEdit14 and ComboBoxEdit5 together.
            Case 3
                Me.GroupControl6.Visible = True
                TextEdit13.Enabled = True
                TextEdit14.Enabled = True
                ComboBoxEdit5.Enabled = True
            Case 4
                Me.GroupControl7.Visible = True
            Case 5
                ' Index 5 is the only case that shows two containers at once, GroupControl8 and
                ' GroupBox1.
                Me.GroupControl8.Visible = True
                Me.GroupBox1.Visible = True
            Case Else
                Me.GroupControl3.Visible = True
        End Select
        ' loadpic runs after the visibility changes, so it sees the panel layout for the new
        ' selection.
        loadpic()
    End Sub
End Class
