' Sets up the controls of the scaffold calculation form as the user picks options. Combo2_Click
' reads the section type in ComboBoxEdit1 and either fills ComboBoxEdit2 with a size list and a
' default pick, or hides that list and shows TextEdit8 for a typed dimension. Changing
' ComboBoxEdit4 reloads the picture and shows just one of five parameter panels, all moved to
' GroupControl3's position. The other handlers size the grid from SpinEdit1, carry a wind value
' back from a popup, and open the embedded-part dialog from a checkbox or button.
Imports DevExpress.XtraEditors
Partial Public Class frmShiClingCalcu
    Inherits BaseForm

    ''' <summary>
    ''' First resets every affected control to the list-entry state, with the list usable, TextEdit8
    ''' hidden, and TextEdit7 and Label1 disabled. Each Case then changes only what differs. An
    ''' index with no Case, such as -1, keeps that reset state. Case 0 disables the list but does
    ''' not clear it, so the previous items stay in it greyed out.
    ''' </summary>
    Private Sub Combo2_Click()
        Me.Label8.Enabled = True
        Me.ComboBoxEdit2.Enabled = True
        Me.ComboBoxEdit2.Visible = True
        Me.TextEdit8.Visible = False
        Me.TextEdit7.Enabled = False
        Me.Label1.Enabled = False
        With Me
            Select Case Me.ComboBoxEdit1.SelectedIndex
                Case 0
                    .Label8.Enabled = False
                    .ComboBoxEdit2.Enabled = False
                Case 1
                    .Label8.Text = "工字钢型号"
                    .ComboBoxEdit2.Properties.Items.Clear()
                    With .ComboBoxEdit2.Properties.Items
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
                    ' Index 4 is the fifth I-beam entry, so the default is "18号工字钢" (counting 10,
                    ' 12.6, 14, 16, 18 from 0).
                    .ComboBoxEdit2.SelectedIndex = 4

                Case 2
                    .Label8.Text = "槽钢型号"
                    .ComboBoxEdit2.Properties.Items.Clear()
                    With .ComboBoxEdit2.Properties.Items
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
                    ' Index 11 counts past [5 through [18b to select "[20a槽钢" as the default
                    ' channel.
                    .ComboBoxEdit2.SelectedIndex = 11
                Case 3
                    .Label8.Text = "角钢型号"
                    .ComboBoxEdit2.Properties.Items.Clear()
                    With .ComboBoxEdit2.Properties.Items
                        .Add("2号角钢b×d×r=20×3×3.5mm")
                        .Add("2号角钢b×d×r=20×4×3.5mm")
                        .Add("2.5号角钢b×d×r=25×3×3.5mm")
                        .Add("2.5号角钢b×d×r=25×4×3.5mm")
                        .Add("3号角钢b×d×r=30×3×4.5mm")
                        .Add("3号角钢b×d×r=30×4×4.5mm")
                        .Add("3.6号角钢b×d×r=36×3×4.5mm")
                        .Add("3.6号角钢b×d×r=36×4×4.5mm")
                        .Add("3.6号角钢b×d×r=36×5×4.5mm")
                        .Add("4号角钢b×d×r=40×3×5mm")
                        .Add("4号角钢b×d×r=40×4×5mm")
                        .Add("4号角钢b×d×r=40×5×5mm")
                        .Add("4.5号角钢b×d×r=45×3×5mm")
                        .Add("4.5号角钢b×d×r=45×4×5mm")
                        .Add("4.5号角钢b×d×r=45×5×5mm")
                        .Add("4.5号角钢b×d×r=45×6×5mm")
                        .Add("5号角钢b×d×r=50×3×5.5mm")
                        .Add("5号角钢b×d×r=50×4×5.5mm")
                        .Add("5号角钢b×d×r=50×5×5.5mm")
                        .Add("5号角钢b×d×r=50×6×5.5mm")
                        .Add("5.6号角钢b×d×r=56×3×6mm")
                        .Add("5.6号角钢b×d×r=56×4×6mm")
                        .Add("5.6号角钢b×d×r=56×5×6mm")
                        .Add("5.6号角钢b×d×r=56×8×6mm")
                        .Add("6.3号角钢b×d×r=63×4×7mm")
                        .Add("6.3号角钢b×d×r=63×5×7mm")
                        .Add("6.3号角钢b×d×r=63×6×7mm")
                        .Add("6.3号角钢b×d×r=63×8×7mm")
                        .Add("6.3号角钢b×d×r=63×10×7mm")
                        .Add("7号角钢b×d×r=70×4×8mm")
                        .Add("7号角钢b×d×r=70×5×8mm")
                        .Add("7号角钢b×d×r=70×6×8mm")
                        .Add("7号角钢b×d×r=70×7×8mm")
                        .Add("7号角钢b×d×r=70×8×8mm")
                        .Add("7.5号角钢b×d×r=75×5×9mm")
                        .Add("7.5号角钢b×d×r=75×6×9mm")
                        .Add("7.5号角钢b×d×r=75×7×9mm")
                        .Add("7.5号角钢b×d×r=75×8×9mm")
                        .Add("7.5号角钢b×d×r=75×10×9mm")
                        .Add("8号角钢b×d×r=80×5×9mm")
                        .Add("8号角钢b×d×r=80×6×9mm")
                        .Add("8号角钢b×d×r=80×7×9mm")
                        .Add("8号角钢b×d×r=80×8×9mm")
                        .Add("8号角钢b×d×r=80×10×9mm")
                        .Add("9号角钢b×d×r=90×6×10mm")
                        .Add("9号角钢b×d×r=90×7×10mm")
                        .Add("9号角钢b×d×r=90×8×10mm")
                        .Add("9号角钢b×d×r=90×10×10mm")
                        .Add("9号角钢b×d×r=90×12×10mm")
                        .Add("10号角钢b×d×r=100×6×12mm")
                        .Add("10号角钢b×d×r=100×7×12mm")
                        .Add("10号角钢b×d×r=100×8×12mm")
                        .Add("10号角钢b×d×r=100×10×12mm")
                        .Add("10号角钢b×d×r=100×12×12mm")
                        .Add("10号角钢b×d×r=100×14×12mm")
                        .Add("10号角钢b×d×r=100×16×12mm")
                        .Add("11号角钢b×d×r=110×7×12mm")
                        .Add("11号角钢b×d×r=110×8×12mm")
                        .Add("11号角钢b×d×r=110×10×12mm")
                        .Add("11号角钢b×d×r=110×12×12mm")
                        .Add("11号角钢b×d×r=110×14×12mm")
                        .Add("12.5号角钢b×d×r=125×8×14mm")
                        .Add("12.5号角钢b×d×r=125×10×14mm")
                        .Add("12.5号角钢b×d×r=125×12×14mm")
                        .Add("12.5号角钢b×d×r=125×14×14mm")
                        .Add("14号角钢b×d×r=140×10×14mm")
                        .Add("14号角钢b×d×r=140×12×14mm")
                        .Add("14号角钢b×d×r=140×14×14mm")
                        .Add("14号角钢b×d×r=140×16×14mm")
                        .Add("16号角钢b×d×r=160×10×16mm")
                        .Add("16号角钢b×d×r=160×12×16mm")
                        .Add("16号角钢b×d×r=160×14×16mm")
                        .Add("16号角钢b×d×r=160×16×16mm")
                        .Add("18号角钢b×d×r=180×12×16mm")
                        .Add("18号角钢b×d×r=180×14×16mm")
                        .Add("18号角钢b×d×r=180×16×16mm")
                        .Add("18号角钢b×d×r=180×18×16mm")

                        .Add("20号角钢b×d×r=200×14×18mm")
                        .Add("20号角钢b×d×r=200×16×18mm")
                        .Add("20号角钢b×d×r=200×18×18mm")
                        .Add("20号角钢b×d×r=200×20×18mm")
                        .Add("20号角钢b×d×r=200×24×18mm")
                    End With
                    ' Index 40 is the 41st angle entry, "8号角钢 80×6×9mm". Adding or removing an
                    ' earlier item shifts which size this picks.
                    .ComboBoxEdit2.SelectedIndex = 40

                Case 4
                    ' Opens the lattice-column form before the list is rebuilt. The list that
                    ' follows holds six lattice forms.
                    frmGeGou.ShowMe(False, 2)
                    .Label8.Text = "格构形式"
                    .ComboBoxEdit2.Properties.Items.Clear()
                    With .ComboBoxEdit2.Properties.Items
                        .Clear()
                        .Add("角钢+角钢缀条")
                        .Add("槽钢+角钢缀条")
                        .Add("角钢+缀板")
                        .Add("槽钢+缀板")
                        .Add("角钢+钢筋缀条")
                        .Add("槽钢+钢筋缀条")

                    End With
                    ' FindValue returns -1 when the key has no stored entry, and the default is
                    ' then the first form. Otherwise the stored value is read at the found
                    ' position and converted with CInt, so it must hold a whole number from 0 to 5
                    ' to match a list entry.
                    If Data.FindValue("格构柱的主肢类型", "") <> -1 Then
                        Me.ComboBoxEdit2.SelectedIndex = CInt(Data.getdata(Data.FindValue("格构柱的主肢类型", "")))
                    Else
                        Me.ComboBoxEdit2.SelectedIndex = 0
                    End If
                    ' The list is disabled after the choice, so this combo only displays the form.
                    ' It is chosen through the lattice-column form and the stored value, not here.
                    Me.ComboBoxEdit2.Enabled = False
                ' Cases 5 and 6 swap the drop-down for the free-text TextEdit8, which takes a
                ' diameter or side length in mm. They also enable TextEdit7 and Label1, which the
                ' reset at the top disabled.
                Case 5
                    .Label8.Text = "钢管外径(mm)"
                    .ComboBoxEdit2.Visible = False
                    .TextEdit8.Visible = True
                    .TextEdit7.Enabled = True
                    .Label1.Enabled = True
                Case 6
                    .Label8.Text = "方钢管边长(mm)"
                    .ComboBoxEdit2.Visible = False
                    .TextEdit8.Visible = True
                    .TextEdit7.Enabled = True
                    .Label1.Enabled = True
            End Select
        End With

    End Sub

    ''' <summary>
    ''' The picture is reloaded before the panels are switched. Both steps read the new
    ''' ComboBoxEdit4.SelectedIndex.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        loadpic()
        setContolEnabled()
    End Sub
    ''' <summary>
    ''' Hides all five panels first, so at most one is visible after the Select. GroupControl3 stays
    ''' where it is placed at design time, and every other panel is moved onto its Top and Left so
    ''' they all use one slot.
    ''' </summary>
    Private Sub setContolEnabled()
        With Me
            .GroupControl3.Visible = False
            .GroupControl2.Visible = False
            .GroupControl1.Visible = False
            .GroupControl5.Visible = False
            .Frame2.Visible = False
            Select Case .ComboBoxEdit4.SelectedIndex
                Case 0
                    .GroupControl3.Visible = True
                Case 1
                    .GroupControl2.Visible = True
                    .GroupControl2.Top = .GroupControl3.Top
                    .GroupControl2.Left = .GroupControl3.Left
                Case 2
                    .GroupControl1.Visible = True
                    .GroupControl1.Top = .GroupControl3.Top
                    .GroupControl1.Left = .GroupControl3.Left
                ' Indices 3 to 7 share GroupControl5 and differ only in the preset TXB and TXC
                ' values. Index 5 gets 0 for both and the others get 4.50. These presets overwrite
                ' anything typed in TXB or TXC whenever the selection changes.
                Case 3, 4, 5, 6, 7
                    .GroupControl5.Visible = True
                    .GroupControl5.Top = .GroupControl3.Top
                    .GroupControl5.Left = .GroupControl3.Left
                    If .ComboBoxEdit4.SelectedIndex = 5 Then
                        .TXB.Text = "0"
                        .TXC.Text = "0"
                    Else
                        .TXB.Text = "4.50"
                        .TXC.Text = "4.50"
                    End If
                ' This branch covers -1 (no selection) and any index from 8 up.
                Case Else
                    .Frame2.Visible = True
                    .Frame2.Top = .GroupControl3.Top
                    .Frame2.Left = .GroupControl3.Left
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Overrides the base form's hook. The value is shown with two decimals, e.g. 0.456 becomes
    ''' "0.46" and 3 becomes "3.00". The popup is then closed, so this call also ends the
    ''' wind-pressure selection.
    ''' </summary>
    Public Overrides Sub SetWind(ByVal dlbT As Double)

        PopupContainerEdit4.Text = Format(dlbT, "0.00")
        PopupContainerEdit4.ClosePopup()

    End Sub
    ''' <summary>
    ''' Before the popup opens, the embedded wind-pressure control is given this form's Name and the
    ''' numeric value of TowerParam1.TextEdit3.
    ''' </summary>
    Private Sub PopupContainerEdit4_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit4.Popup
        ' Val turns empty or non-numeric tower text into 0.
        Me.FrmWindPower_TD1.Init(Me.Name, Val(Me.TowerParam1.TextEdit3.Text))
    End Sub


    ''' <summary>
    ''' The grid row count follows the spin value. CInt on the text throws on non-numeric text and
    ''' rounds halves to even, e.g. "2.5" gives 2 rows.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Me.ClingGrid1.SetGridRows(CInt(Me.SpinEdit1.Text))

    End Sub

    ''' <summary>
    ''' The handler only forwards to SetConTrol, which acts on the new checked state.
    ''' </summary>
    Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        '连墙杆同时选择或是键入
        SetConTrol()
    End Sub

    ''' <summary>
    ''' Checking the box enables SimpleButton7 and at once opens frmYuMaiJian modally, so this
    ''' method does not return until that dialog closes. Unchecking only disables the button and
    ''' opens nothing.
    ''' </summary>
    Private Sub SetConTrol()
        If Me.CheckEdit3.Checked Then
            Me.SimpleButton7.Enabled = True

            frmYuMaiJian.ShowDialog()

        Else


            Me.SimpleButton7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lets the user reopen the same dialog later. The button is enabled only while CheckEdit3 is
    ''' checked, per SetConTrol.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        '三位连墙杆预埋件
        frmYuMaiJian.ShowDialog()
    End Sub


End Class
