' Fills a tower-crane parameter form with preset values and keeps its popup editors and panels in
' step with user choices. Picking an entry in ComboBoxEdit2 routes its index through
' setParameterByType, which writes a fixed set of numbers into the form's text editors. Two popup
' editors take their values as the sum of fields inside the popup, computed when their confirm
' button is pressed, while a second button closes the same popup and leaves its text alone.
' ComboBoxEdit1 switches which of two group panels is visible, and Button1 opens a separate form
' modally.
Partial Public Class TowerParam
    ''' <summary>
    ''' Every selection change, including one made from code, overwrites the preset fields, so any
    ''' values the user typed into those editors are lost at that moment.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' SelectedIndex is an Integer and widens to the Long parameter without loss; an index of
        ' -1, as when the selection is cleared, matches no Case below and changes nothing.
        setParameterByType(ComboBoxEdit2.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Maps a list index to one preset row and writes it into the editors; indexes 0 to 43 are
    ''' handled, and any other value falls through the Select with no effect. Rows do not all write
    ''' the same fields: cases 1 to 12 set only TextEdit1 and TextEdit2, so TextEdit3, TextEdit4 and
    ''' both popup editors keep whatever an earlier selection or the user left there.
    ''' </summary>
    Private Sub setParameterByType(ByVal lngIndex As Long)
        ' Offset for the second block of cases, so "Case 1 + N15" is index 16 and "Case 28 + N15"
        ' is index 43, directly following Case 15.
        Dim N15 As Integer = 15
        With Me

            Select Case lngIndex
                Case 0
                    ' Only TextEdit1 goes through Format with the "##,##0.00" pattern, which
                    ' rounds to two decimals and inserts a culture-dependent group separator; for
                    ' example 127.4 becomes "127.40" and 1887.4800000000002 in a later case
                    ' becomes "1,887.48". The other fields are literal strings, so their decimal
                    ' places vary between rows ("60.0", "160", "48").
                    .TextEdit1.Text = Format(127.4, "##,##0.00") '塔机自重标准值（kN）
                    .PopupContainerEdit1.Text = "160.00" '最大起重力矩（kN.m）
                    .TextEdit2.Text = "20.00" '起重荷载标准值（kN）
                    .TextEdit3.Text = "28.30" '塔吊计算高度（m）
                Case 1
                    ' Floating-point tails such as 891.8000000000001 disappear once formatted,
                    ' giving "891.80".
                    .TextEdit1.Text = Format(891.8000000000001, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "6.00" '起重荷载标准值（kN）
                Case 2
                    .TextEdit1.Text = Format(744.8000000000001, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "15.00" '起重荷载标准值（kN）
                Case 3
                    .TextEdit1.Text = Format(245.00000000000003, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "13.00" '起重荷载标准值（kN）
                Case 4
                    .TextEdit1.Text = Format(446.88000000000005, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "6.00" '起重荷载标准值（kN）
                Case 5
                    .TextEdit1.Text = Format(537.726, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "6.00" '起重荷载标准值（kN）
                Case 6
                    .TextEdit1.Text = Format(671.3000000000001, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "10.00" '起重荷载标准值（kN）
                Case 7
                    .TextEdit1.Text = Format(970.2, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "10.00" '起重荷载标准值（kN）
                Case 8
                    .TextEdit1.Text = Format(950.6, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "10.00" '起重荷载标准值（kN）
                Case 9
                    .TextEdit1.Text = Format(256.76, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "4.00" '起重荷载标准值（kN）
                Case 10
                    .TextEdit1.Text = Format(620.34, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "8.00" '起重荷载标准值（kN）
                Case 11
                    .TextEdit1.Text = Format(950.6, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "10.00" '起重荷载标准值（kN）
                Case 12
                    .TextEdit1.Text = Format(607.1100000000001, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "6.00" '起重荷载标准值（kN）
                Case 13
                    .TextEdit1.Text = Format(829.08, "##,##0.00") '塔机自重标准值（kN）
                    ' Cases 13, 14 and 15 are the first rows that also fill TextEdit4 and
                    ' PopupContainerEdit2, so all six preset fields are replaced here.
                    .TextEdit2.Text = "60.0" '起重荷载标准值（kN）
                    .TextEdit3.Text = "40.5" '塔吊计算高度（m）
                    .TextEdit4.Text = "1.6" '塔身宽度（m）
                    .PopupContainerEdit1.Text = "954" '最大起重力矩（kN.m）
                    ' The negative value is written as plain text, without going through the
                    ' popup's sum buttons.
                    .PopupContainerEdit2.Text = "-1668" '非工作工况下塔身弯矩（kN.m）
                Case 14
                    .TextEdit1.Text = Format(950, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "160" '起重荷载标准值（kN）
                    .TextEdit3.Text = "51.3" '塔吊计算高度（m）
                    .TextEdit4.Text = "2.0" '塔身宽度（m）
                    .PopupContainerEdit1.Text = "3042" '最大起重力矩（kN.m）
                    .PopupContainerEdit2.Text = "-4295" '非工作工况下塔身弯矩（kN.m）
                Case 15
                    .TextEdit1.Text = Format(1178.1, "##,##0.00") '塔机自重标准值（kN）
                    .TextEdit2.Text = "200" '起重荷载标准值（kN）
                    .TextEdit3.Text = "62.0" '塔吊计算高度（m）
                    .TextEdit4.Text = "2.0" '塔身宽度（m）
                    .PopupContainerEdit1.Text = "3840" '最大起重力矩（kN.m）
                    .PopupContainerEdit2.Text = "-5108" '非工作工况下塔身弯矩（kN.m）
                ' Index 16; from here to Case 26 + N15 each row sets the same four fields as Case
                ' 0 and leaves TextEdit4 and PopupContainerEdit2 unchanged.
                Case 1 + N15
                    .TextEdit1.Text = Format(279.3, "##,##0.00")
                    .PopupContainerEdit1.Text = "250.00"
                    .TextEdit2.Text = "25.00"
                    .TextEdit3.Text = "36.00"
                Case 2 + N15
                    .TextEdit1.Text = Format(287.826, "##,##0.00")
                    .PopupContainerEdit1.Text = "400.00"
                    .TextEdit2.Text = "46.60"
                    .TextEdit3.Text = "40.80"
                Case 3 + N15
                    .TextEdit1.Text = Format(245.00000000000003, "##,##0.00")
                    .PopupContainerEdit1.Text = "600.00"
                    .TextEdit2.Text = "60.00"
                    .TextEdit3.Text = "37.00"
                Case 4 + N15
                    .TextEdit1.Text = Format(225.4, "##,##0.00")
                    .PopupContainerEdit1.Text = "600.00"
                    .TextEdit2.Text = "60.00"
                    .TextEdit3.Text = "43.00"
                Case 5 + N15
                    ' Worked example: choosing index 20 reaches this case because 5 + 15 = 20, and
                    ' TextEdit1 shows "254.80".
                    .TextEdit1.Text = Format(254.8, "##,##0.00")
                    .PopupContainerEdit1.Text = "700.00"
                    .TextEdit2.Text = "70.00"
                    .TextEdit3.Text = "36.30"

                Case 6 + N15
                    .TextEdit1.Text = Format(852.6, "##,##0.00")
                    .PopupContainerEdit1.Text = "800.00"
                    .TextEdit2.Text = "80.00"
                    .TextEdit3.Text = "65.00"
                Case 7 + N15
                    .TextEdit1.Text = Format(357.70000000000005, "##,##0.00")
                    .PopupContainerEdit1.Text = "490.00"
                    .TextEdit2.Text = "50.00"
                    .TextEdit3.Text = "48.00"
                Case 8 + N15
                    .TextEdit1.Text = Format(833.0, "##,##0.00")
                    .PopupContainerEdit1.Text = "600.00"
                    .TextEdit2.Text = "60.00"
                    .TextEdit3.Text = "48.00"
                Case 9 + N15
                    .TextEdit1.Text = Format(450.80000000000007, "##,##0.00")
                    .PopupContainerEdit1.Text = "630.00"
                    .TextEdit2.Text = "60.00"
                    .TextEdit3.Text = "48.00"
                Case 10 + N15
                    .TextEdit1.Text = Format(1033.9, "##,##0.00")
                    .PopupContainerEdit1.Text = "1000.00"
                    .TextEdit2.Text = "80.00"
                    .TextEdit3.Text = "48.00"
                Case 11 + N15
                    .TextEdit1.Text = Format(440.02000000000004, "##,##0.00")
                    .PopupContainerEdit1.Text = "800.00"
                    .TextEdit2.Text = "80.00"
                    .TextEdit3.Text = "48.00"
                Case 12 + N15
                    .TextEdit1.Text = Format(744.8000000000001, "##,##0.00")
                    .PopupContainerEdit1.Text = "1000.00"
                    .TextEdit2.Text = "80.00"
                    .TextEdit3.Text = "48.00"
                Case 13 + N15
                    .TextEdit1.Text = Format(546.84, "##,##0.00")
                    .PopupContainerEdit1.Text = "1200.00"
                    .TextEdit2.Text = "80.00"
                    .TextEdit3.Text = "48.00"
                Case 14 + N15
                    ' A value of 1000 or more shows the group separator, so this row reads
                    ' "1,887.48" while the popup sum buttons below produce ungrouped text.
                    .TextEdit1.Text = Format(1887.4800000000002, "##,##0.00")
                    .PopupContainerEdit1.Text = "2000.00"
                    .TextEdit2.Text = "200.00"
                    .TextEdit3.Text = "48.00"
                Case 15 + N15
                    .TextEdit1.Text = Format(1818.88, "##,##0.00")
                    .PopupContainerEdit1.Text = "1450.00"
                    .TextEdit2.Text = "100.00"
                    .TextEdit3.Text = "48.80"
                Case 16 + N15
                    .TextEdit1.Text = Format(2126.6000000000004, "##,##0.00")
                    .PopupContainerEdit1.Text = "2950.00"
                    .TextEdit2.Text = "120.00"
                    .TextEdit3.Text = "48.00"
                Case 17 + N15
                    .TextEdit1.Text = Format(1225.0, "##,##0.00")
                    .PopupContainerEdit1.Text = "2900.00"
                    .TextEdit2.Text = "100.00"
                    ' Written as "48" with no decimals, unlike the "48.00" used by neighbouring
                    ' rows.
                    .TextEdit3.Text = "48"
                Case 18 + N15
                    .TextEdit1.Text = Format(1388.66, "##,##0.00")
                    .PopupContainerEdit1.Text = "2560.00"
                    .TextEdit2.Text = "120.00"
                    .TextEdit3.Text = "60.70"
                Case 19 + N15
                    .TextEdit1.Text = Format(2579.36, "##,##0.00")
                    .PopupContainerEdit1.Text = "2450.00"
                    .TextEdit2.Text = "129.00"
                    .TextEdit3.Text = "48.40"

                Case 20 + N15
                    .TextEdit1.Text = Format(891.8000000000001, "##,##0.00")
                    .PopupContainerEdit1.Text = "6840.00"
                    .TextEdit2.Text = "320.00"
                    .TextEdit3.Text = "46.00"
                Case 21 + N15
                    .TextEdit1.Text = Format(2038.4, "##,##0.00")
                    .PopupContainerEdit1.Text = "4440.00"
                    .TextEdit2.Text = "120.00"
                    .TextEdit3.Text = "48.10"
                Case 22 + N15
                    .TextEdit1.Text = Format(1818.88, "##,##0.00")
                    .PopupContainerEdit1.Text = "1450.00"
                    .TextEdit2.Text = "100.00"
                    .TextEdit3.Text = "61.60"
                Case 23 + N15
                    .TextEdit1.Text = Format(2097.2000000000003, "##,##0.00")
                    .PopupContainerEdit1.Text = "2250.00"
                    .TextEdit2.Text = "120.00"
                    .TextEdit3.Text = "48.50"
                Case 24 + N15
                    .TextEdit1.Text = Format(1176.0, "##,##0.00")
                    .PopupContainerEdit1.Text = "1880.00"
                    .TextEdit2.Text = "80.00"
                    .TextEdit3.Text = "50.00"
                Case 25 + N15
                    .TextEdit1.Text = Format(1087.8000000000002, "##,##0.00")
                    .PopupContainerEdit1.Text = "1220.00"
                    .TextEdit2.Text = "100.00"
                    .TextEdit3.Text = "54.20"
                Case 26 + N15
                    .TextEdit1.Text = Format(1813.0, "##,##0.00")
                    .PopupContainerEdit1.Text = "2170.00"
                    .TextEdit2.Text = "120.00"
                    .TextEdit3.Text = "60.00"
                Case 27 + N15
                    .TextEdit1.Text = Format(1692.56, "##,##0.00")
                    ' The last two rows, indexes 42 and 43, again write all six fields, in the
                    ' same way as Cases 13 to 15.
                    .TextEdit2.Text = "80.0" '起重荷载标准值（kN）
                    .TextEdit3.Text = "59.4" '塔吊计算高度（m）
                    .TextEdit4.Text = "2.0" '塔身宽度（m）
                    .PopupContainerEdit1.Text = "3350" '最大起重力矩（kN.m）
                    .PopupContainerEdit2.Text = "-9.66" '非工作工况下塔身弯矩（kN.m）
                Case 28 + N15
                    .TextEdit1.Text = Format(1225.0, "##,##0.00")
                    .TextEdit2.Text = "176.4" '起重荷载标准值（kN）
                    .TextEdit3.Text = "79.3" '塔吊计算高度（m）
                    .TextEdit4.Text = "2.27" '塔身宽度（m）
                    .PopupContainerEdit1.Text = "2522" '最大起重力矩（kN.m）
                    .PopupContainerEdit2.Text = "-3381" '非工作工况下塔身弯矩（kN.m）

            End Select
        End With
    End Sub

    Private Sub PopupContainerEdit1_Closed(sender As System.Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles PopupContainerEdit1.Closed

    End Sub

    ''' <summary>
    ''' Confirm button inside the first popup: sums TextEdit22 and TextEdit23 with the helper c2dbl
    ''' and stores the result as the popup editor's text.
    ''' </summary>
    Private Sub SimpleButton9_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton9.Click
        Dim tmpDbl As Double
        tmpDbl = c2dbl(Me.TextEdit22.Text) + c2dbl(Me.TextEdit23.Text)
        ' "###0.00" gives two decimals with no group separator, so 120 plus 40.5 shows as
        ' "160.50", and 3042 shows as "3042.00" rather than "3,042.00".
        Me.PopupContainerEdit1.Text = Format(tmpDbl, "###0.00")
        ' The text is set before the popup closes, so the editor already holds the new sum when
        ' the popup is dismissed.
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    ''' <summary>
    ''' Confirm button inside the second popup; it works the same way as SimpleButton9 but sums
    ''' three fields into PopupContainerEdit2.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton4.Click
        Dim tmpDbl As Double
        tmpDbl = c2dbl(Me.TextEdit8.Text) + c2dbl(Me.TextEdit9.Text) + c2dbl(Me.TextEdit10.Text)
        ' A negative total, such as the preset values like "-1668", is formatted with a leading
        ' minus sign, for example "-1668.00".
        Me.PopupContainerEdit2.Text = Format(tmpDbl, "###0.00")
        Me.PopupContainerEdit2.ClosePopup()
    End Sub

    ''' <summary>
    ''' Cancel path for the first popup: it closes without recomputing, so the editor keeps its
    ''' previous text.
    ''' </summary>
    Private Sub SimpleButton8_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton8.Click
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    ''' <summary>
    ''' Cancel path for the second popup, in the same way as SimpleButton8.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        Me.PopupContainerEdit2.ClosePopup()
    End Sub

    ''' <summary>
    ''' Shows exactly one of the two group panels for indexes 0 and 1; any other index, including
    ''' -1, leaves both panels as they were.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With Me
            Select Case ComboBoxEdit1.SelectedIndex
                Case 0
                    ' The visibility change is made on both panels together so that they never
                    ' show at the same time after a valid selection.
                    .GroupControl3.Visible = False
                    .GroupControl2.Visible = True
                Case 1
                    .GroupControl3.Visible = True
                    .GroupControl2.Visible = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Opens the TowerParamMap default instance from My.Forms as a modal dialog, so this form stays
    ''' blocked until that dialog closes; its result is not read here.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        My.Forms.TowerParamMap.ShowDialog()
    End Sub
End Class
