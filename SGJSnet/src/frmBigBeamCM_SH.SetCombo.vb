' Drives an input form whose messages refer to keels, tie bolts, beam height and slab thickness.
' Selection-change handlers call SetCombo. For codes 0 and 3, SetCombo refills the section-size
' list that belongs to a member-type combo, and it always finishes by calling setContrlEnable and
' then DrawWMFPic. setContrlEnable works out which inputs are usable from the combo selections.
' DrawWMFPic packs the current inputs into one comma-separated string, hands it to MdiMain.DRAWOUT
' and loads the file it looks for afterwards into PictureEdit1. CheckData applies the numeric
' range and consistency rules, and the picker buttons exchange values through the globals
' gstrReturnVal and UpdateData.
Imports SGJSnet.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class frmBigBeamCM_SH
    Inherits BaseForm

    ''' <summary>
    ''' SpinEdit2 is read by both CheckData and DrawWMFPic and is switched on and off by
    ''' setContrlEnable.
    ''' </summary>
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Shows the form non-modally as a child of the main MDI window after setting the global
    ''' glngSign to 31; no value is assigned to the function result.
    ''' </summary>
    Public Function ShowMe() As Boolean
        glngSign = 31
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Function

    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        ' gstrReturnVal is cleared first so that a value left over from an earlier dialog cannot
        ' be taken as a new choice; if it is still empty after ShowMe2 returns, ButtonEdit2 keeps
        ' its current text.
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1024", True)
        If gstrReturnVal <> "" Then
            ButtonEdit2.Text = gstrReturnVal
        End If

    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' UpdateData runs with True before the calculator form is opened and with False after
        ' ShowMe returns, so the form's data exchange brackets the calculator call on both sides.
        UpdateData(True, Me)
        frmConcreteYLCal.ShowMe()
        UpdateData(False, Me)
    End Sub

    ''' <summary>
    ''' The code picks the target: 0 syncs ComboBoxEdit5 and TextEdit12 from ComboBoxEdit4, and 3
    ''' syncs ComboBoxEdit6 and TextEdit13 from ComboBoxEdit7. Any other code, such as the 4 and 5
    ''' the handlers pass, matches neither branch, so only the enablement pass and the redraw run.
    ''' </summary>
    Private Sub SetCombo(ByVal index As Integer)
        Dim combo As ComboBoxItemCollection
        Dim combo1 As ComboBoxItemCollection
        Dim combo2 As ComboBoxItemCollection
        ' Type 7 is the only selection that enables TextEdit12; CheckData compares TextEdit10
        ' against TextEdit12 for exactly that type.
        If index = 0 Then
            If ComboBoxEdit4.SelectedIndex = 7 Then
                Label20.Enabled = True
                TextEdit12.Enabled = True
            Else
                Label20.Enabled = False
                TextEdit12.Enabled = False
            End If
            ' 0 empties the list, 1, 4 and 5 load channel sizes, 2 and 6 load pipe sizes, and 3
            ' loads I-beam sizes. Type 7, or any index not listed, leaves the items as they were,
            ' and setContrlEnable then disables the list for 0 and 7.
            Select Case ComboBoxEdit4.SelectedIndex
                Case 0
                    ComboBoxEdit5.Properties.Items.Clear()
                Case 1, 4, 5
                    combo = ComboBoxEdit5.Properties.Items
                    combo.Clear()
                    combo.Add("[5槽钢")
                    combo.Add("[6.3槽钢")
                    combo.Add("[8槽钢")
                    combo.Add("[10槽钢")
                    combo.Add("[12.6槽钢")
                    combo.Add("[14a槽钢")
                    combo.Add("[14b槽钢")
                    combo.Add("[16a槽钢")
                    combo.Add("[16b槽钢")
                    combo.Add("[18a槽钢")
                    combo.Add("[18b槽钢")
                    combo.Add("[20a槽钢")
                    combo.Add("[20b槽钢")
                    combo.Add("[22a槽钢")
                    combo.Add("[22b槽钢")
                    combo.Add("[25a槽钢")
                    combo.Add("[25b槽钢")
                    combo.Add("[25c槽钢")
                    combo.Add("[28a槽钢")
                    combo.Add("[28b槽钢")
                    combo.Add("[28c槽钢")
                    combo.Add("[32a槽钢")
                    combo.Add("[32b槽钢")
                    combo.Add("[32c槽钢")
                    combo.Add("[36a槽钢")
                    combo.Add("[36b槽钢")
                    combo.Add("[36c槽钢")
                    combo.Add("[40a槽钢")
                    combo.Add("[40b槽钢")
                    combo.Add("[40c槽钢")
                    ' The list is rebuilt from scratch on every change, so an earlier pick is lost
                    ' even within the same family: switching from type 1 to type 4 resets the
                    ' choice to the first item, "[5槽钢".
                    ComboBoxEdit5.SelectedIndex = 0
                    ' Setting the local variable to Nothing only drops the reference; the items
                    ' remain in the control.
                    combo = Nothing
                Case 2, 6
                    combo1 = ComboBoxEdit5.Properties.Items
                    combo1.Clear()
                    combo1.Add("Φ48×3.5")
                    combo1.Add("Φ48×3.25")
                    combo1.Add("Φ48×3.2")
                    combo1.Add("Φ48×3.0")
                    combo1.Add("Φ51×3.0")
                    combo1.Add("Φ48×2.9")
                    combo1.Add("Φ48×2.8")
                    ComboBoxEdit5.SelectedIndex = 0
                    combo1 = Nothing
                Case 3
                    combo2 = ComboBoxEdit5.Properties.Items
                    combo2.Clear()
                    combo2.Add("10号工字钢")
                    combo2.Add("12.6号工字钢")
                    combo2.Add("14号工字钢")
                    combo2.Add("16号工字钢")
                    combo2.Add("18号工字钢")
                    combo2.Add("20a号工字钢")
                    combo2.Add("20b号工字钢")
                    combo2.Add("22a号工字钢")
                    combo2.Add("22b号工字钢")
                    combo2.Add("25a号工字钢")
                    combo2.Add("25b号工字钢")
                    combo2.Add("28a号工字钢")
                    combo2.Add("28b号工字钢")
                    combo2.Add("32a号工字钢")
                    combo2.Add("32b号工字钢")
                    combo2.Add("32c号工字钢")
                    combo2.Add("36a号工字钢")
                    combo2.Add("36b号工字钢")
                    combo2.Add("36c号工字钢")
                    combo2.Add("40a号工字钢")
                    combo2.Add("40b号工字钢")
                    combo2.Add("40c号工字钢")
                    combo2.Add("45a号工字钢")
                    combo2.Add("45b号工字钢")
                    combo2.Add("45c号工字钢")
                    combo2.Add("50a号工字钢")
                    combo2.Add("50b号工字钢")
                    combo2.Add("50c号工字钢")
                    combo2.Add("56a号工字钢")
                    combo2.Add("56b号工字钢")
                    combo2.Add("56c号工字钢")
                    combo2.Add("63a号工字钢")
                    combo2.Add("63b号工字钢")
                    combo2.Add("63c号工字钢")
                    ComboBoxEdit5.SelectedIndex = 0
                    combo2 = Nothing
            End Select
        ElseIf index = 3 Then
            ' Mirrors the index 0 branch for the second member combo, except that TextEdit13 is
            ' enabled or disabled after the list is rebuilt rather than before.
            Select Case ComboBoxEdit7.SelectedIndex
                Case 0
                    ComboBoxEdit6.Properties.Items.Clear()
                Case 1, 4, 5
                    combo = ComboBoxEdit6.Properties.Items
                    combo.Clear()
                    combo.Add("[5槽钢")
                    combo.Add("[6.3槽钢")
                    combo.Add("[8槽钢")
                    combo.Add("[10槽钢")
                    combo.Add("[12.6槽钢")
                    combo.Add("[14a槽钢")
                    combo.Add("[14b槽钢")
                    combo.Add("[16a槽钢")
                    combo.Add("[16b槽钢")
                    combo.Add("[18a槽钢")
                    combo.Add("[18b槽钢")
                    combo.Add("[20a槽钢")
                    combo.Add("[20b槽钢")
                    combo.Add("[22a槽钢")
                    combo.Add("[22b槽钢")
                    combo.Add("[25a槽钢")
                    combo.Add("[25b槽钢")
                    combo.Add("[25c槽钢")
                    combo.Add("[28a槽钢")
                    combo.Add("[28b槽钢")
                    combo.Add("[28c槽钢")
                    combo.Add("[32a槽钢")
                    combo.Add("[32b槽钢")
                    combo.Add("[32c槽钢")
                    combo.Add("[36a槽钢")
                    combo.Add("[36b槽钢")
                    combo.Add("[36c槽钢")
                    combo.Add("[40a槽钢")
                    combo.Add("[40b槽钢")
                    combo.Add("[40c槽钢")
                    ComboBoxEdit6.SelectedIndex = 0
                    combo = Nothing
                Case 2, 6
                    combo1 = ComboBoxEdit6.Properties.Items
                    combo1.Clear()
                    combo1.Add("Φ48×3.5")
                    combo1.Add("Φ48×3.25")
                    combo1.Add("Φ48×3.2")
                    combo1.Add("Φ48×3.0")
                    combo1.Add("Φ51×3.0")
                    combo1.Add("Φ48×2.9")
                    combo1.Add("Φ48×2.8")
                    ComboBoxEdit6.SelectedIndex = 0
                    combo1 = Nothing
                Case 3
                    combo2 = ComboBoxEdit6.Properties.Items
                    combo2.Clear()
                    combo2.Add("10号工字钢")
                    combo2.Add("12.6号工字钢")
                    combo2.Add("14号工字钢")
                    combo2.Add("16号工字钢")
                    combo2.Add("18号工字钢")
                    combo2.Add("20a号工字钢")
                    combo2.Add("20b号工字钢")
                    combo2.Add("22a号工字钢")
                    combo2.Add("22b号工字钢")
                    combo2.Add("25a号工字钢")
                    combo2.Add("25b号工字钢")
                    combo2.Add("28a号工字钢")
                    combo2.Add("28b号工字钢")
                    combo2.Add("32a号工字钢")
                    combo2.Add("32b号工字钢")
                    combo2.Add("32c号工字钢")
                    combo2.Add("36a号工字钢")
                    combo2.Add("36b号工字钢")
                    combo2.Add("36c号工字钢")
                    combo2.Add("40a号工字钢")
                    combo2.Add("40b号工字钢")
                    combo2.Add("40c号工字钢")
                    combo2.Add("45a号工字钢")
                    combo2.Add("45b号工字钢")
                    combo2.Add("45c号工字钢")
                    combo2.Add("50a号工字钢")
                    combo2.Add("50b号工字钢")
                    combo2.Add("50c号工字钢")
                    combo2.Add("56a号工字钢")
                    combo2.Add("56b号工字钢")
                    combo2.Add("56c号工字钢")
                    combo2.Add("63a号工字钢")
                    combo2.Add("63b号工字钢")
                    combo2.Add("63c号工字钢")
                    ComboBoxEdit6.SelectedIndex = 0
                    combo2 = Nothing
            End Select
            If ComboBoxEdit7.SelectedIndex = 7 Then
                Label21.Enabled = True
                TextEdit13.Enabled = True
            Else
                Label21.Enabled = False
                TextEdit13.Enabled = False
            End If
        End If
        ' Both steps run after every SetCombo call whatever the code, so each selection change
        ' recomputes enablement and redraws the picture.
        setContrlEnable()
        DrawWMFPic()
    End Sub
    ''' <summary>
    ''' Everything it manages is first enabled, and each later block only disables. A control
    ''' switched off by one rule therefore stays off. For example, ComboBoxEdit1 = 1 with
    ''' ComboBoxEdit2 = 0 disables SpinEdit2, TextEdit4 and TextEdit5 along with both inner-member
    ''' inputs.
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
        ' Only indexes 0 and 1 of ComboBoxEdit1 and ComboBoxEdit2 are handled; any other
        ' combination keeps the all-enabled state set above.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            If ComboBoxEdit2.SelectedIndex = 0 Then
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
            If ComboBoxEdit2.SelectedIndex = 1 Then
                TextEdit5.Enabled = False
                Label11.Enabled = False
                ComboBoxEdit3.Enabled = False
                Label5.Enabled = False
            End If
        End If
        If ComboBoxEdit1.SelectedIndex = 1 Then
            If ComboBoxEdit2.SelectedIndex = 0 Then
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
            If ComboBoxEdit2.SelectedIndex = 1 Then
                SpinEdit2.Enabled = False
                TextEdit4.Enabled = False
                Label9.Enabled = False
                Label10.Enabled = False
                ComboBoxEdit3.Enabled = False
                Label5.Enabled = False
            End If
        End If
        ' For type 0 or 7 the size text boxes TextEdit10/11 stay usable and the section list is
        ' disabled; for any other index, including -1, the list stays usable and TextEdit10/11 are
        ' disabled. For example, type 3 leaves ComboBoxEdit5 enabled and turns TextEdit10/11 off.
        If ComboBoxEdit4.SelectedIndex <> 0 And ComboBoxEdit4.SelectedIndex <> 7 Then
            TextEdit10.Enabled = False
            TextEdit11.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
        Else
            ComboBoxEdit5.Enabled = False
            Label17.Enabled = False
        End If
        If ComboBoxEdit7.SelectedIndex <> 0 And ComboBoxEdit7.SelectedIndex <> 7 Then
            TextEdit15.Enabled = False
            TextEdit14.Enabled = False
            Label22.Enabled = False
            Label23.Enabled = False
        Else
            ComboBoxEdit6.Enabled = False
            Label24.Enabled = False
        End If

        ' PopupContainerEdit2 is enabled for every ComboBoxEdit2 index except 0, including -1 when
        ' nothing is selected.
        If ComboBoxEdit2.SelectedIndex = 0 Then
            PopupContainerEdit2.Enabled = False
        Else
            PopupContainerEdit2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The parameter string is positional, in this order: ComboBoxEdit2 index, ComboBoxEdit1 index,
    ''' SpinEdit1, SpinEdit2, TextEdit2, TextEdit1, TextEdit3, ComboBoxEdit4 index, ComboBoxEdit7
    ''' index, TextEdit10, then the cumulative spacings. The values carry no names, so reordering
    ''' them changes what each one means.
    ''' </summary>
    Private Sub DrawWMFPic()
        '此函数只用于画WMF图;
        Dim lngLoop, tempAdd As Long
        Dim strDirectory As String
        Dim strTmp, tmpStr, tStr As String
        Dim s As String
        s = ""
        ' From here on any failing statement is skipped, for example non-numeric spacing text, a
        ' DRAWOUT error or a missing file, and the picture then simply keeps its previous image.
        On Error Resume Next
        tempAdd = 0
        tmpStr = app.path
        ' Adds a trailing separator so the file name can be appended directly: "C:\App" becomes
        ' "C:\App\".
        If Strings.Right(tmpStr, 1) <> "\" Then tmpStr = tmpStr & "\"
        tStr = ComboBoxEdit2.SelectedIndex
        tStr = tStr & "," & ComboBoxEdit1.SelectedIndex
        tStr = tStr & "," & SpinEdit1.Text
        tStr = tStr & "," & SpinEdit2.Text
        tStr = tStr & "," & TextEdit2.Text
        tStr = tStr & "," & TextEdit1.Text
        tStr = tStr & "," & TextEdit3.Text
        tStr = tStr & "," & ComboBoxEdit4.SelectedIndex
        tStr = tStr & "," & ComboBoxEdit7.SelectedIndex
        tStr = tStr & "," & TextEdit10.Text
        ' The spacing list is turned into running totals: "100,200,150" becomes "100,300,450". A
        ' single entry is passed through unchanged. An empty entry repeats the previous total, so
        ' "100,,50" becomes "100,100,150". Because tempAdd is a Long, the totals after the first
        ' are whole numbers.
        strTmp = TextEdit8.Text
        strTmp = DealStr(strTmp, 0)
        If getNumStr(strTmp, ",") = 1 Then
            s = strTmp
        Else
            For lngLoop = 1 To getNumStr(strTmp, ",")
                If lngLoop = 1 Then
                    s = GetSubStr(strTmp, 1, ",")
                    tempAdd = tempAdd + GetSubStr(strTmp, 1, ",")
                Else
                    If GetSubStr(strTmp, lngLoop, ",") <> "" Then tempAdd = tempAdd + GetSubStr(strTmp, lngLoop, ",")
                    s = s & "," & tempAdd
                End If
            Next
        End If
        tStr = tStr & "," & s
        strDirectory = tmpStr
        ' After DRAWOUT runs with the parameter string and the application folder, the code looks
        ' for CA_BEAM_H.WMF in that folder; if the file is absent, PictureEdit1 keeps its old
        ' image.
        Call MdiMain.DRAWOUT(1, tStr, strDirectory)
        If Dir(tmpStr & "CA_BEAM_H.WMF") <> "" Then
            ' Loading from a MemoryStream instead of Image.FromFile avoids holding the file open,
            ' so it can be rewritten on the next redraw. The old image is disposed only after the
            ' new one has been assigned, so the control never holds a disposed image.
            Dim oldImg As System.Drawing.Image = PictureEdit1.Image
            PictureEdit1.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(tmpStr & "CA_BEAM_H.WMF")))
            If oldImg IsNot Nothing Then oldImg.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' The first rule that fails shows its message, focuses the offending control and returns
    ''' False; True comes back only when every rule passes. Texts are compared with numbers through
    ''' implicit conversion, so text that does not convert raises a conversion error here, since
    ''' this function has no error handler.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim tempNum As Long, k As Long, tNum As Double
        CheckData = False
        If TextEdit4.Text > 10000 Or TextEdit4.Text < 10 Then
            MsgBox("外龙骨间距必须在10到10000之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit4.Focus()
            Exit Function
        End If
        If TextEdit5.Text > 10000 Or TextEdit5.Text < 10 Then
            MsgBox("内龙骨间距必须在10到10000之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit5.Focus()
            Exit Function
        End If
        If TextEdit6.Text > 10000 Or TextEdit6.Text < 10 Then
            MsgBox("对拉螺栓断面跨度方向间距必须在10到10000之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit6.Focus()
            Exit Function
        End If
        If TextEdit7.Text > 50 Or TextEdit7.Text < 2 Then
            MsgBox("对拉螺栓直径必须在2到50之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit7.Focus()
            Exit Function
        End If
        If SpinEdit2.Text > 50 Or SpinEdit2.Text < 2 Then
            MsgBox("内龙骨支撑数量必须在2到50之间!", MsgBoxStyle.OkOnly, "提示")
            SpinEdit2.Focus()
            Exit Function
        End If
        ' SpinEdit1 has only an upper bound of 40 and no lower bound.
        If SpinEdit1.Text > 40 Then
            MsgBox("对拉螺栓道数不能大于40!", MsgBoxStyle.OkOnly, "提示")
            SpinEdit1.Focus()
            Exit Function
        Else
            ' The string DealStr returns is discarded; only tempNum, compared next with SpinEdit1,
            ' is used after the call.
            Call DealStr(TextEdit8.Text, tempNum)
            If SpinEdit1.Text <> tempNum Then
                MsgBox("对拉螺栓道数必须与对拉螺栓水平间距中的道数保持一致!", MsgBoxStyle.OkOnly, "提示")
                SpinEdit1.Focus()
                Exit Function
            End If
        End If
        ' The raw spacing entries are summed and checked against TextEdit2 minus TextEdit3, less a
        ' further 50 when CheckEdit1 is checked. For example, "100,200,150" sums to 450; with 1000
        ' and 120 the checked limit is 830, so 450 passes and any total of 830 or more fails.
        tNum = 0
        For k = 1 To getNumStr(TextEdit8.Text, ",")
            tNum = tNum + c2dbl(GetSubStr(TextEdit8.Text, k, ","))
        Next
        If CheckEdit1.Checked Then
            If tNum >= c2dbl(TextEdit2.Text) - c2dbl(TextEdit3.Text) - 50 Then
                MsgBox("对拉螺栓水平间距总和必须小于梁高减去两侧楼板厚度再减去50!", MsgBoxStyle.OkOnly, "提示")
                TextEdit8.Focus()
                Exit Function
            End If
        Else
            If tNum >= c2dbl(TextEdit2.Text) - c2dbl(TextEdit3.Text) Then
                MsgBox("对拉螺栓水平间距总和必须小于梁高减去两侧楼板厚度!", MsgBoxStyle.OkOnly, "提示")
                TextEdit8.Focus()
                Exit Function
            End If
        End If

        ' The test is a strict less-than, so a width equal to the thickness passes.
        If ComboBoxEdit4.SelectedIndex = 7 Then
            If c2dbl(TextEdit10.Text) < c2dbl(TextEdit12.Text) Then
                MsgBox("内龙骨方钢管的宽度必需大于厚度!", MsgBoxStyle.OkOnly, "提示")
                TextEdit12.Focus()
                Exit Function
            End If
        End If
        ' Same rule for the outer member's square tube, using TextEdit15 as the width and
        ' TextEdit13 as the thickness.
        If ComboBoxEdit7.SelectedIndex = 7 Then

            If c2dbl(TextEdit15.Text) < c2dbl(TextEdit13.Text) Then
                MsgBox("外龙骨方钢管的宽度必需大于厚度!", MsgBoxStyle.OkOnly, "提示")
                TextEdit13.Focus()
                Exit Function
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' setContrlEnable runs, and then SetCombo(5) matches neither list branch, so the net effect is
    ''' that enablement is recomputed twice and the picture is redrawn.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        setContrlEnable()
        SetCombo(5)
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        SetCombo(0)
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        SetCombo(3)
    End Sub

    ''' <summary>
    ''' Code 4 changes no list; it only reruns the enablement pass and the redraw.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        SetCombo(4)
    End Sub

    ''' <summary>
    ''' Leaving any of these inputs redraws the picture so it reflects the value just edited.
    ''' </summary>
    Private Sub TextEdit1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.Leave
        DrawWMFPic()
    End Sub

    Private Sub TextEdit3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.Leave
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit2.Leave
        DrawWMFPic()
    End Sub
    Private Sub TextEdit4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.Leave
        DrawWMFPic()
    End Sub
End Class
