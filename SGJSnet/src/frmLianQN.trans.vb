' Turns angle-steel section codes into longer display text and responds to user changes in the
' form's inputs. trans compares a code such as "角钢L63X8" against a fixed table and returns the
' matching description. Any code not in the table gets a single default section. The event
' handlers switch which inputs can be edited and recompute a derived value. They also rerun
' LmatCalculation when a material combo box changes, and swap the visible input panels before
' calling Lloadpic. The handlers keep no state of their own; they only read and write the form's
' controls.
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports WCFNet

Partial Public Class frmLianQN
    Inherits BaseForm

    ''' <summary>
    ''' Returns the descriptive string for an angle-steel code. The input must equal one of the
    ''' listed codes exactly, including prefix and the X separator. Because Case Else catches
    ''' everything else, the initial empty result is always overwritten and the function never
    ''' returns an empty string.
    ''' </summary>
    Function trans(ByVal str As String) As String
        trans = ""
        Select Case str
            ' Each key is the prefix plus leg width X thickness. The output repeats both numbers
            ' and adds a third value that depends only on the width: 3.5 for widths 20 and 25,
            ' rising to 18 for width 200. It is prefixed by the width divided by ten, so "角钢L63X8"
            ' gives "6.3号" and "63×8×7mm".
            Case "角钢L20X3"
                trans = "2号角钢b×d×r=20×3×3.5mm"
            Case "角钢L20X4"
                trans = "2号角钢b×d×r=20×4×3.5mm"
            Case "角钢L25X3"
                trans = "2.5号角钢b×d×r=25×3×3.5mm"
            Case "角钢L25X4"
                trans = "2.5号角钢b×d×r=25×4×3.5mm"
            Case "角钢L30X3"
                trans = "3号角钢b×d×r=30×3×4.5mm"
            Case "角钢L30X4"
                trans = "3号角钢b×d×r=30×4×4.5mm"
            Case "角钢L36X3"
                trans = "3.6号角钢b×d×r=36×3×4.5mm"
            Case "角钢L36X4"
                trans = "3.6号角钢b×d×r=36×4×4.5mm"
            Case "角钢L36X5"
                trans = "3.6号角钢b×d×r=36×5×4.5mm"
            Case "角钢L40X3"
                trans = "4号角钢b×d×r=40×3×5mm"
            Case "角钢L40X4"
                trans = "4号角钢b×d×r=40×4×5mm"
            Case "角钢L40X5"
                trans = "4号角钢b×d×r=40×5×5mm"
            Case "角钢L45X3"
                trans = "4.5号角钢b×d×r=45×3×5mm"
            Case "角钢L45X4"
                trans = "4.5号角钢b×d×r=45×4×5mm"
            Case "角钢L45X5"
                trans = "4.5号角钢b×d×r=45×5×5mm"
            Case "角钢L45X6"
                trans = "4.5号角钢b×d×r=45×6×5mm"
            Case "角钢L50X3"
                trans = "5号角钢b×d×r=50×3×5.5mm"
            Case "角钢L50X4"
                trans = "5号角钢b×d×r=50×4×5.5mm"
            Case "角钢L50X5"
                trans = "5号角钢b×d×r=50×5×5.5mm"
            Case "角钢L50X6"
                trans = "5号角钢b×d×r=50×6×5.5mm"
            Case "角钢L56X3"
                trans = "5.6号角钢b×d×r=56×3×6mm"
            Case "角钢L56X4"
                trans = "5.6号角钢b×d×r=56×4×6mm"
            Case "角钢L56X5"
                trans = "5.6号角钢b×d×r=56×5×6mm"
            Case "角钢L56X8"
                trans = "5.6号角钢b×d×r=56×8×6mm"
            Case "角钢L63X4"
                trans = "6.3号角钢b×d×r=63×4×7mm"
            Case "角钢L63X5"
                trans = "6.3号角钢b×d×r=63×5×7mm"
            Case "角钢L63X6"
                trans = "6.3号角钢b×d×r=63×6×7mm"
            Case "角钢L63X8"
                trans = "6.3号角钢b×d×r=63×8×7mm"
            Case "角钢L63X10"
                trans = "6.3号角钢b×d×r=63×10×7mm"
            Case "角钢L70X4"
                trans = "7号角钢b×d×r=70×4×8mm"
            Case "角钢L70X5"
                trans = "7号角钢b×d×r=70×5×8mm"
            Case "角钢L70X6"
                trans = "7号角钢b×d×r=70×6×8mm"
            Case "角钢L70X7"
                trans = "7号角钢b×d×r=70×7×8mm"
            Case "角钢L70X8"
                trans = "7号角钢b×d×r=70×8×8mm"
            Case "角钢L75X5"
                trans = "7.5号角钢b×d×r=75×5×9mm"
            Case "角钢L75X6"
                trans = "7.5号角钢b×d×r=75×6×9mm"
            Case "角钢L75X7"
                trans = "7.5号角钢b×d×r=75×7×9mm"
            Case "角钢L75X8"
                trans = "7.5号角钢b×d×r=75×8×9mm"
            Case "角钢L75X10"
                trans = "7.5号角钢b×d×r=75×10×9mm"
            Case "角钢L80X5"
                trans = "8号角钢b×d×r=80×5×9mm"
            Case "角钢L80X6"
                trans = "8号角钢b×d×r=80×6×9mm"
            Case "角钢L80X7"
                trans = "8号角钢b×d×r=80×7×9mm"
            Case "角钢L80X8"
                trans = "8号角钢b×d×r=80×8×9mm"
            Case "角钢L80X10"
                trans = "8号角钢b×d×r=80×10×9mm"
            Case "角钢L90X6"
                trans = "9号角钢b×d×r=90×6×10mm"
            Case "角钢L90X7"
                trans = "9号角钢b×d×r=90×7×10mm"
            Case "角钢L90X8"
                trans = "9号角钢b×d×r=90×8×10mm"
            Case "角钢L90X10"
                trans = "9号角钢b×d×r=90×10×10mm"
            Case "角钢L90X12"
                trans = "9号角钢b×d×r=90×12×10mm"
            Case "角钢L100X6"
                trans = "10号角钢b×d×r=100×6×12mm"
            Case "角钢L100X7"
                trans = "10号角钢b×d×r=100×7×12mm"
            Case "角钢L100X8"
                trans = "10号角钢b×d×r=100×8×12mm"
            Case "角钢L100X10"
                trans = "10号角钢b×d×r=100×10×12mm"
            Case "角钢L100X12"
                trans = "10号角钢b×d×r=100×12×12mm"
            Case "角钢L100X14"
                trans = "10号角钢b×d×r=100×14×12mm"
            Case "角钢L100X16"
                trans = "10号角钢b×d×r=100×16×12mm"
            Case "角钢L110X7"
                trans = "11号角钢b×d×r=110×7×12mm"
            Case "角钢L110X8"
                trans = "11号角钢b×d×r=110×8×12mm"
            Case "角钢L110X10"
                trans = "11号角钢b×d×r=110×10×12mm"
            Case "角钢L110X12"
                trans = "11号角钢b×d×r=110×12×12mm"
            Case "角钢L110X14"
                trans = "11号角钢b×d×r=110×14×12mm"
            Case "角钢L125X8"
                trans = "12.5号角钢b×d×r=125×8×14mm"
            Case "角钢L125X10"
                trans = "12.5号角钢b×d×r=125×10×14mm"
            Case "角钢L125X12"
                trans = "12.5号角钢b×d×r=125×12×14mm"
            Case "角钢L125X14"
                trans = "12.5号角钢b×d×r=125×14×14mm"
            Case "角钢L140X10"
                trans = "14号角钢b×d×r=140×10×14mm"
            Case "角钢L140X12"
                trans = "14号角钢b×d×r=140×12×14mm"
            Case "角钢L140X14"
                trans = "14号角钢b×d×r=140×14×14mm"
            Case "角钢L140X16"
                trans = "14号角钢b×d×r=140×16×14mm"
            Case "角钢L160X10"
                trans = "16号角钢b×d×r=160×10×16mm"
            Case "角钢L160X12"
                trans = "16号角钢b×d×r=160×12×16mm"
            Case "角钢L160X14"
                trans = "16号角钢b×d×r=160×14×16mm"
            Case "角钢L160X16"
                trans = "16号角钢b×d×r=160×16×16mm"
            Case "角钢L180X12"
                trans = "18号角钢b×d×r=180×12×16mm"
            Case "角钢L180X14"
                trans = "18号角钢b×d×r=180×14×16mm"
            Case "角钢L180X16"
                trans = "18号角钢b×d×r=180×16×16mm"
            Case "角钢L180X18"
                trans = "18号角钢b×d×r=180×18×16mm"
            Case "角钢L200X14"
                trans = "20号角钢b×d×r=200×14×18mm"
            Case "角钢L200X16"
                trans = "20号角钢b×d×r=200×16×18mm"
            Case "角钢L200X18"
                trans = "20号角钢b×d×r=200×18×18mm"
            Case "角钢L200X20"
                trans = "20号角钢b×d×r=200×20×18mm"
            Case "角钢L200X24"
                trans = "20号角钢b×d×r=200×24×18mm"
            ' Unknown, empty or misspelled codes all give the same text as "角钢L80X5". Callers
            ' therefore cannot tell a bad code from that real section.
            Case Else
                trans = "8号角钢b×d×r=80×5×9mm"
        End Select
    End Function
    ''' <summary>
    ''' A checked box means LTextEdit19 is typed by hand and the LWind_JSJ1 control is locked.
    ''' Unchecking it locks the text box again and refills it with a value derived from the three
    ''' popup fields.
    ''' </summary>
    Private Sub LCheckEdit1_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' Checking the box leaves whatever value LTextEdit19 last held, so the user starts editing
        ' from the previously computed figure.
        If LCheckEdit1.Checked Then
            LWind_JSJ1.Enabled = False
            LTextEdit19.Enabled = True
        Else
            LWind_JSJ1.Enabled = True
            LTextEdit19.Enabled = False
            ' Val reads the leading number of each popup's text and gives 0 for text that does not
            ' start with a number. One blank or non-numeric field therefore makes the product 0.
            ' For example, 1.2, 0.8 and 1.5 multiply to 1.44.
            Dim a As Double = Val(LWind_JSJ1.PopupContainerEdit3.Text) * Val(LWind_JSJ1.PopupContainerEdit1.Text) * Val(LWind_JSJ1.PopupContainerEdit2.Text)
            ' "###0.000" always shows at least one integer digit and exactly three decimals, so
            ' 1.44 is written as "1.440" and 0 as "0.000".
            LTextEdit19.Text = Format(a, "###0.000")
        End If
    End Sub
    ''' <summary>
    ''' This and the next two handlers only rerun LmatCalculation. Any change to these three combo
    ''' boxes updates its results straight away, with no separate confirm step.
    ''' </summary>
    Private Sub LComboBoxEdit7_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        LmatCalculation()
    End Sub
    Private Sub LComboBoxEdit10_EditValueChanged(sender As System.Object, e As System.EventArgs)
        LmatCalculation()
    End Sub
    Private Sub LComboBoxEdit8_EditValueChanged(sender As System.Object, e As System.EventArgs)
        LmatCalculation()
    End Sub
    ''' <summary>
    ''' Shows one input panel per calculation type chosen in LComboBoxEdit2, then refreshes the
    ''' picture for that choice.
    ''' </summary>
    Private Sub LComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' All six containers are hidden first, so each branch only needs to switch on its own
        ' panels. Exactly that selection's set stays visible, even when switching from index 5,
        ' which shows two.
        LGroupControl3.Visible = False
        LGroupControl4.Visible = False
        LGroupControl6.Visible = False
        LGroupControl7.Visible = False
        LGroupControl8.Visible = False
        LGroupBox1.Visible = False
        Select Case LComboBoxEdit2.SelectedIndex
            Case 0
                LGroupControl3.Visible = True
            Case 1
                LGroupControl4.Visible = True
            Case 2
                LGroupControl6.Visible = True
                ' Indexes 2 and 3 share LGroupControl6. Index 2 needs only LTextEdit13, so
                ' LTextEdit14 and LComboBoxEdit5 are disabled; index 3 enables all three.
                LTextEdit13.Enabled = True
                LTextEdit14.Enabled = False
                LComboBoxEdit5.Enabled = False
            Case 3
                LGroupControl6.Visible = True
                LTextEdit13.Enabled = True
                LTextEdit14.Enabled = True
                LComboBoxEdit5.Enabled = True
            Case 4
                LGroupControl7.Visible = True
            Case 5
                ' Index 5 is the only choice that shows two containers, LGroupControl8 together
                ' with LGroupBox1.
                LGroupControl8.Visible = True
                LGroupBox1.Visible = True
            ' Any other index, such as -1 when nothing is selected, falls back to the same panel
            ' as index 0, so the form never ends with every panel hidden.
            Case Else
                LGroupControl3.Visible = True
        End Select
        ' Lloadpic runs after the visibility changes, so it sees the panel state for the new
        ' selection.
        Lloadpic()
    End Sub
End Class
