' Drives a beam input form. The form fills section-size dropdowns from the chosen member type,
' enables or disables inputs according to several dropdown selections, and redraws a preview
' picture. SetCombo refills a size list, then calls setContrlEnable and DrawWMFPic in that order,
' so the enable states and the preview follow the newest selection. DrawWMFPic packs control
' values into one comma-separated string and passes it with the application folder to DRAWOUT. It
' then loads CA_BEAM_H.WMF from that folder, when present, into PictureEdit1. BimShowMe opens the
' form modally with an optional size prefill, while ShowMe opens it as a non-modal MDI child; both
' set glngSign to the same value first.
Partial Public Class frmBigBeamCM
    Inherits BaseForm

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can attach to them; in SetCombo, ComboBoxEdit7
    ''' drives the second size list, ComboBoxEdit6, the way ComboBoxEdit4 drives ComboBoxEdit5.
    ''' </summary>
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Combo_Load As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TDeadLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents TLiveLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Lwide and Lhigh are multiplied by 1000 and written with Str$, which puts a leading space
    ''' before positive numbers, so 0.25 becomes " 250". The default -1, and also 0, fail the &gt; 0
    ''' test and leave the box as it was.
    ''' </summary>
    Public Function BimShowMe(Optional ByVal Len As Double = -1, Optional ByVal Lwide As Double = -1, Optional ByVal Lhigh As Double = -1) As Boolean
        glngSign = 31
        ' The prefill runs after UpdateData(False, Me), so the width and height written below are
        ' the last values put into TextEdit1 and TextEdit2 before the dialog appears.
        UpdateData(False, Me)
        If Lwide > 0 Then TextEdit1.Text = Str$(Lwide * 1000)
        If Lhigh > 0 Then TextEdit2.Text = Str$(Lhigh * 1000)
        ' Only this modal path hides these two OkCancel_H1 buttons; ShowMe leaves them as they
        ' are.
        OkCancel_H1.SimpleButton2.Visible = False
        OkCancel_H1.SimpleButton5.Visible = False
        ' ShowDialog blocks the caller until the form closes.
        Me.ShowDialog()
    End Function
    ''' <summary>
    ''' Shows the form as a non-modal child of frmM and returns at once, without waiting for the
    ''' user.
    ''' </summary>
    Public Function ShowMe() As Boolean
        glngSign = 31
        Me.MdiParent = frmM
        Me.Show()
    End Function

    ''' <summary>
    ''' Shows a fixed note on the standard vibration load: 2 kN/m2 for horizontal formwork and 4
    ''' kN/m2 for vertical formwork.
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        MsgBox("依据JGJ162模板规范4.1.2条：" +
               "振捣混凝土时产生的荷载标准值，对水平面模板可采用2kN/m2，对垂直面模板可采用4kN/m2。")
    End Sub

    ''' <summary>
    ''' The call to frmConcreteYLCal.ShowMe sits between UpdateData(True, Me) and UpdateData(False,
    ''' Me), so both run around the other form's call, in that order.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        Call UpdateData(True, Me)
        frmConcreteYLCal.ShowMe()
        Call UpdateData(False, Me)
    End Sub

    ''' <summary>
    ''' An index of 0 works on the ComboBoxEdit4/ComboBoxEdit5 pair and 3 on the
    ''' ComboBoxEdit7/ComboBoxEdit6 pair. Any other index skips both branches but still recomputes
    ''' the enable states and the preview.
    ''' </summary>
    Private Sub SetCombo(ByVal index As Integer)
        Dim it As DevExpress.XtraEditors.Controls.ComboBoxItemCollection
        If index = 0 Then
            ' TextEdit12 and Label20 are enabled only for type 7. setContrlEnable, called at the
            ' end, sets these two again from ComboBoxEdit4, so its result is the final one.
            If ComboBoxEdit4.SelectedIndex = 7 Then
                Label20.Enabled = True
                TextEdit12.Enabled = True
            Else
                Label20.Enabled = False
                TextEdit12.Enabled = False
            End If
            ' Type 0 empties the size list. Types 1, 4 and 5 share the 30 channel sizes, 2 and 6
            ' the 11 tube sizes, and 3 the 34 I-beam sizes. Type 7, or no selection, leaves the
            ' list untouched. For example, type 5 loads the channels starting at "[5槽钢".
            Select Case ComboBoxEdit4.SelectedIndex
                Case 0
                    ComboBoxEdit5.Properties.Items.Clear()
                Case 1, 4, 5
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
                        ' Each refill selects the first entry, so changing the type discards the
                        ' previously chosen size.
                        ComboBoxEdit5.SelectedIndex = 0
                    End With
                Case 2, 6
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
                        ComboBoxEdit5.SelectedIndex = 0
                    End With
                Case 3
                    ' it refers to the same item collection, so this case works just like the With
                    ' blocks of the other cases.
                    it = ComboBoxEdit5.Properties.Items
                    With it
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
                        ComboBoxEdit5.SelectedIndex = 0
                    End With
            End Select
        ElseIf index = 3 Then
            ' Mirrors the ComboBoxEdit4 branch with the same type-to-list mapping, filling
            ' ComboBoxEdit6 from ComboBoxEdit7.
            Select Case ComboBoxEdit7.SelectedIndex
            Case 0
                ComboBoxEdit6.Properties.Items.Clear()
            Case 1, 4, 5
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
                        ComboBoxEdit6.SelectedIndex = 0
                    End With
            Case 2, 6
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
                        ComboBoxEdit6.SelectedIndex = 0
                    End With
            Case 3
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
                        ComboBoxEdit6.SelectedIndex = 0
                    End With
                End Select
            ' setContrlEnable never touches TextEdit13 or Label21, so the state set here is the
            ' one that stays.
            If ComboBoxEdit7.SelectedIndex = 7 Then
                Label21.Enabled = True
                TextEdit13.Enabled = True
            Else
                Label21.Enabled = False
                TextEdit13.Enabled = False
            End If
        End If
        ' Must run after the list refill, because the enable rules and the drawing both read the
        ' updated selections.
        Call setContrlEnable()
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' Enables every control it manages, then applies disabling rules, so the result depends only
    ''' on the current selections and not on earlier states. Apart from the final
    ''' PopupContainerEdit2 rule, every later rule only disables, so a control stays enabled only if
    ''' no rule turns it off.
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
        TextEdit12.Enabled = True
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
        Label20.Enabled = True
        ' ComboBoxEdit1 at 0 turns off a different set depending on whether ComboBoxEdit2 is 0 or
        ' 1. ComboBoxEdit2 values other than 0 and 1 leave this part fully enabled.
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
        ' Matches the ComboBoxEdit1 = 0 rules, and also disables TextEdit4 and Label10 in both
        ' ComboBoxEdit2 cases.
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
        ' For example, type 3 keeps ComboBoxEdit5 on but turns off TextEdit10 to TextEdit12 and
        ' Labels 18 to 20. Type 0 turns off the size list and TextEdit12. Type 7 turns off only
        ' the size list, so TextEdit10 to TextEdit12 stay on unless an earlier rule disabled them.
        If ComboBoxEdit4.SelectedIndex = 0 Then
            ComboBoxEdit5.Enabled = False
            Label17.Enabled = False
            TextEdit12.Enabled = False
            Label20.Enabled = False
        ElseIf ComboBoxEdit4.SelectedIndex = 7 Then
            ComboBoxEdit5.Enabled = False
            Label17.Enabled = False
        Else
            TextEdit10.Enabled = False
            TextEdit11.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
            TextEdit12.Enabled = False
            Label20.Enabled = False
        End If
        ' ComboBoxEdit7 at 0 or 7 keeps TextEdit14 and TextEdit15 active and turns off
        ' ComboBoxEdit6. Any other value, including -1 for no selection, does the opposite.
        If ComboBoxEdit7.SelectedIndex <> 0 And ComboBoxEdit7.SelectedIndex <> 7 Then
            TextEdit15.Enabled = False
            TextEdit14.Enabled = False
            Label22.Enabled = False
            Label23.Enabled = False
        Else
            ComboBoxEdit6.Enabled = False
            Label24.Enabled = False
        End If
        ' Unlike the other rules, this one sets both states. It is enabled for every ComboBoxEdit2
        ' value except 0, including -1.
        If ComboBoxEdit2.SelectedIndex = 0 Then
            PopupContainerEdit2.Enabled = False
        Else
            PopupContainerEdit2.Enabled = True
        End If
    End Sub

    '生成WMF图
    Private Sub DrawWMFPic()
        Dim Tempstring As String
        Dim err_string As String
        Dim i As Long
        Dim sTempArr As String
        Dim stemp As String
        Dim STR As String
        Dim TempArr As String = ""
        Dim AllDistance As Long
        ' From here on, a failing statement is skipped and execution continues with the next one.
        ' This applies to conversion, drawing and file loading alike.
        On Error Resume Next
        Dim pathDoc As String
        AllDistance = 0
        pathDoc = app.path()
        ' The trailing backslash lets file names be appended directly to the folder path.
        If Strings.Right(pathDoc, 1) <> "\" Then pathDoc = pathDoc & "\"
        ' The fixed fields go in this order: ComboBoxEdit2 index, ComboBoxEdit1 index, SpinEdit1,
        ' SpinEdit2, TextEdit2, TextEdit1, TextEdit3, ComboBoxEdit4 index, ComboBoxEdit7 index,
        ' TextEdit10. TextEdit2 comes before TextEdit1. Reordering these lines changes which
        ' position DRAWOUT reads each value from.
        tempstring = ComboBoxEdit2.SelectedIndex
        tempstring = tempstring & "," & ComboBoxEdit1.SelectedIndex
        tempstring = tempstring & "," & SpinEdit1.Text
        tempstring = tempstring & "," & SpinEdit2.Text
        tempstring = tempstring & "," & TextEdit2.Text
        tempstring = tempstring & "," & TextEdit1.Text
        tempstring = tempstring & "," & TextEdit3.Text
        tempstring = tempstring & "," & ComboBoxEdit4.SelectedIndex
        tempstring = tempstring & "," & ComboBoxEdit7.SelectedIndex
        tempstring = tempstring & "," & TextEdit10.Text

        stemp = TextEdit8.Text
        ' Full-width commas become ASCII commas, so either separator works before DealStr and the
        ' splitting below.
        stemp = Replace(stemp, "，", ",")
        stemp = DealStr(stemp)
        ' A single item is passed through unchanged. Otherwise items become running totals: items
        ' 100, 200 and 300 give "100", then "100,300", then "100,300,600". An empty item adds
        ' nothing but still appends the current total, so 100, empty, 300 gives "100,100,400".
        ' AllDistance is a Long, so each new total is rounded to a whole number.
        If getNumStr(stemp, ",") = 1 Then
            TempArr = stemp
        Else
            For i = 1 To getNumStr(stemp, ",")
                If i = 1 Then
                    TempArr = GetSubStr(stemp, 1, ",")
                    AllDistance = AllDistance + GetSubStr(stemp, 1, ",")
                Else
                    If GetSubStr(stemp, i, ",") <> "" Then AllDistance = AllDistance + GetSubStr(stemp, i, ",")
                    TempArr = TempArr & "," & AllDistance
                End If
            Next
        End If

        ' The positions follow the ten fixed fields, so their count varies with the entries in
        ' TextEdit8.
        tempstring = tempstring & "," & TempArr
        DRAWOUT(1, tempstring, pathDoc)
        ' Dir returns an empty string when the file is absent, and the previous preview then stays
        ' in place.
        If Dir(pathDoc & "CA_BEAM_H.WMF") <> "" Then
            Dim oldImage As Image = PictureEdit1.Image
            ' Reading the bytes into a MemoryStream first means the image is decoded from memory
            ' and not from the file itself, so the file is not held open while the preview shows.
            PictureEdit1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(pathDoc & "CA_BEAM_H.WMF")))
            ' The old image is disposed only after the new one is assigned, so the control never
            ' shows a disposed image, and each redraw frees the previous one.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub
End Class
