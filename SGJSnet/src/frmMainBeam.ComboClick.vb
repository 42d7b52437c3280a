Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports UniteText
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Card.ViewInfo
Imports ZalvaNo.Platform
Imports ZalvaNo.Core
Imports WCFNet.SXY.BLL

Partial Public Class frmMainBeam
    Inherits BaseForm

    ''' <summary>
    ''' Holds the number of load rows. loadPic sets it to 3, and its change handler passes the value
    ''' to SetGridRowsSteel, which adds or removes rows of dt1 to match. DrawPic reads it again and
    ''' caps it at dt1's row count.
    ''' </summary>
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' SetGridRowsSteel rebinds this grid to dt1 after each resize, so it shows the load table as
    ''' it stands after the last row change.
    ''' </summary>
    Public WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' InitData renames its three columns C0 to C2. Column 0 shows the row number, and
    ''' GridView1_ShowingEditor refuses to open an editor there.
    ''' </summary>
    Public WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' DrawPic multiplies this entry by 3 to get wd, the basis of the drawing scale. Any edit
    ''' repaints Picture1 through TextEdit16_EditValueChanged.
    ''' </summary>
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Opens the calculation screen. lngSign selects the case and defaults to 1.
    ''' </summary>
    Public Function ShowMe(Optional lngSign As Long = 1) As Boolean

        ' Both frames are hidden first so that only the frame for the requested case is shown.
        ' Frame7 is never made visible here.
        Me.Frame5.Visible = False
        Me.Frame7.Visible = False
        ' Reset on every opening, whatever lngSign is.
        MdiMain.y_GuiFan = 0

        ' Only the value 1 is handled. Any other value leaves both frames hidden, glngSign at its
        ' previous value and the title unchanged, but the form is still initialised and shown.
        If lngSign = 1 Then
            Me.Frame5.Visible = True '立杆作用在悬挑主梁
            glngSign = 19
            Me.Text = "多排悬挑脚手架主梁计算[立杆作用在悬挑主梁]"
        End If

        ' InitData creates dt1 only when it is Nothing, then trims it to one row through
        ' SetGridRowsSteel with its default arguments. A second ShowMe on the same form therefore
        ' keeps the values of row 1 but drops rows 2 and beyond until SpinEdit2 grows the table
        ' again.
        Call InitData()
        ' loadPic must follow InitData. It sets SpinEdit2 to 3, and SpinEdit2_EditValueChanged
        ' resizes the table only when dt1 already exists. Image.FromFile throws when XuanTMore.jpg
        ' is not in the bmp folder beside the application, and that exception leaves ShowMe before
        ' the form is shown.
        Call loadPic()

        ' Runs after InitData, so the labels and size lists follow the type selectors as they
        ' stand at that point. Each size selector ends on its first entry.
        ComboClick()
        ' Set before Show so the form opens as a child inside the main window rather than as a
        ' separate top-level window.
        Me.MdiParent = MdiMain.frmM
        Me.Show()

    End Function

    ''' <summary>
    ''' Enables or disables inputs according to the two option boxes. The enables at the top are
    ''' defaults, and the checks below may turn them off again.
    ''' </summary>
    Private Sub setControl()
        '改变有关复选项的标签属性
        Me.Label21.Enabled = True  '上层立杆与悬条中心距
        ' Label22 is switched off again only when both option boxes are unchecked, so it stays on
        ' whenever at least one of them is checked.
        Me.Label22.Enabled = True
        If Val(Me.SpinEdit1.Text > 1) Then
            Me.TextEdit9.Enabled = True '与次梁中心距
        End If
        ' DrawPic uses SpinEdit1 as the count mn of ties and lower supports it draws, so the value
        ' matters only while one of the option boxes is checked.
        Me.SpinEdit1.Enabled = True  '验算立杆间最大集中荷载作用下主梁距次梁0.4L(L为次梁覆盖间距)选项
        '----------------------------------------------------------------
        If Me.CheckEdit1.Checked = False Then
            ' These four controls feed the tie drawing in DrawPic. TextEdit10 gives the height or
            ' angle a, and ComboBoxEdit11 chooses horizontal or inclined. DrawPic reads them only
            ' while CheckEdit1 is checked.
            Me.Label19.Enabled = False
            Me.TextEdit10.Enabled = False
            Me.PopupContainerEdit1.Enabled = False
            Me.ComboBoxEdit11.Enabled = False
        Else
            ' Each of the four controls is set in both branches, so toggling the box never leaves
            ' the group half enabled.
            Me.Label19.Enabled = True
            Me.TextEdit10.Enabled = True
            Me.PopupContainerEdit1.Enabled = True
            Me.ComboBoxEdit11.Enabled = True
        End If
        '----------------------------------------------------------------
        If Me.CheckEdit2.Checked = False Then
            ' The lower-support counterparts of the tie controls. TextEdit11 becomes Xi in DrawPic
            ' and ComboBoxEdit12 picks its form. DrawPic reads both only while CheckEdit2 is
            ' checked.
            Me.Label20.Enabled = False
            Me.TextEdit11.Enabled = False
            Me.PopupContainerEdit2.Enabled = False
            Me.ComboBoxEdit12.Enabled = False
        Else
            Me.Label20.Enabled = True
            Me.TextEdit11.Enabled = True
            Me.PopupContainerEdit2.Enabled = True
            Me.ComboBoxEdit12.Enabled = True
        End If
        '=================================================================================================
        If Me.CheckEdit1.Checked = False And Me.CheckEdit2.Checked = False Then
            ' This test must come after the unconditional enables at the top so that it overrides
            ' them. With neither box checked, DrawPic draws no ties or supports, so the count and
            ' the spacing d taken from TextEdit9 have no effect.
            Me.Label21.Enabled = False
            Me.TextEdit9.Enabled = False
            Me.Label22.Enabled = False
            Me.SpinEdit1.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' Enables inputs according to ComboBoxEdit6 and ComboBoxEdit9. Only index 0 of ComboBoxEdit6
    ''' enables the group; any other index, including -1, disables it.
    ''' </summary>
    Private Sub setControl_ComboBox()
        '改变有关下拉框的标签属性
        If Me.ComboBoxEdit6.SelectedIndex = 0 Then
            ' The controls enabled here match what DrawPic reads under the same condition. At
            ' index 0 it takes Y0 from TextEdit6 and Y1 from TextEdit5; at any other index both
            ' are 0.
            Me.Label9.Enabled = True
            Me.ComboBoxEdit9.Enabled = True
            ' ComboBoxEdit10 follows ComboBoxEdit6 alone. ComboBoxEdit9's value only decides
            ' TextEdit7 and its two labels.
            Me.ComboBoxEdit10.Enabled = True

            ' ComboBoxEdit9 is consulted only while ComboBoxEdit6 is at index 0. Otherwise
            ' TextEdit7 and its labels stay off whatever ComboBoxEdit9 shows.
            If Me.ComboBoxEdit9.SelectedIndex = 0 Then
                Me.Label15.Enabled = True
                Me.Label16.Enabled = True
                Me.TextEdit7.Enabled = True
            Else
                Me.Label15.Enabled = False
                Me.Label16.Enabled = False
                Me.TextEdit7.Enabled = False
            End If

            Me.TextEdit2.Enabled = True  '内立杆距建筑物
            ' TextEdit5 also repaints the sketch through its change handler, because DrawPic
            ' places the anchor mark at Y1.
            Me.TextEdit5.Enabled = True  '挑出长度
            Me.TextEdit6.Enabled = True  '内立杆距建筑毒物

        Else
            ' Every control the index-0 branch turns on is turned off here, TextEdit7 and its
            ' labels included, so leaving index 0 leaves nothing in the group enabled.
            Me.Label9.Enabled = False
            Me.ComboBoxEdit9.Enabled = False
            Me.Label15.Enabled = False
            Me.Label16.Enabled = False
            Me.TextEdit7.Enabled = False
            Me.ComboBoxEdit10.Enabled = False

            ' Disabling blocks typing only. Button3_Click still writes a value computed from
            ' TextEdit1 into TextEdit2.
            Me.TextEdit2.Enabled = False  '内立杆距建筑物
            Me.TextEdit5.Enabled = False  '挑出长度
            Me.TextEdit6.Enabled = False  '内立杆距建筑毒物
        End If

    End Sub

    ''' <summary>
    ''' Both selector handlers call the same routine, so the state is recomputed from both combos
    ''' whichever one changes.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        Call setControl_ComboBox()
    End Sub
    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        Call setControl_ComboBox()
    End Sub
    '======================================================
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Rebuilds only the main-beam list, so the secondary-beam and support lists keep their
        ' current sizes.
        ComboClick2()

    End Sub

    ''' <summary>
    ''' Rebuilds the labels and size lists for all three members from their type selectors. Index 0
    ''' gives I-beam sizes and 1 or 2 gives channel sizes. Any other index, such as -1 when nothing
    ''' is selected, leaves that size list as it was, while the label still switches to the channel
    ''' wording. These lists are repeated in ComboClick2 and ComboClick3. A change to one copy must
    ''' be made in the others, or the sizes offered when the screen opens will differ from those
    ''' offered after a type change.
    ''' </summary>
    Private Sub ComboClick()
        ' ComboClick changes only the size selectors ComboBoxEdit1, 4 and 7 and never the type
        ' selectors. It therefore fires none of the type handlers and cannot re-enter itself
        ' through them.
        If Me.ComboBoxEdit2.SelectedIndex = 0 Then
            Me.Label5.Text = "主梁工字钢型号"
        Else
            Me.Label5.Text = "主梁槽钢型号"
        End If
        If Me.ComboBoxEdit3.SelectedIndex = 0 Then
            Me.Label7.Text = "次梁工字钢型号"
        Else
            Me.Label7.Text = "次梁槽钢型号"
        End If
        ' ComboBoxEdit8 with ComboBoxEdit7 is the third pair, and its label carries no beam
        ' prefix.
        If Me.ComboBoxEdit8.SelectedIndex = 0 Then
            Me.Label10.Text = "工字钢型号"
        Else
            Me.Label10.Text = "槽钢型号"
        End If

        ' The same pattern repeats three times below, one Select per type selector, and each block
        ' touches only its own size list.
        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 0
                With Me.ComboBoxEdit1.Properties.Items
                    ' Clearing first means repeated calls leave exactly one copy of the list: 34
                    ' entries, not 68 after two runs.
                    .Clear()
                    ' Entries go from the smallest size upward, so index 0, the entry every
                    ' rebuild selects, is the smallest I-beam.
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
                    ' Last I-beam entry, index 33. The channel list ends at index 29, so setting
                    ' index 0 after each rebuild keeps the selection inside whichever list was
                    ' just built.
                    .Add("63c号工字钢")
                    ' Always reset to the first size after the list is rebuilt, so changing the
                    ' type drops the size the user had chosen. Positions do not carry over between
                    ' the two lists: index 5 is 20a in the 34-entry I-beam list but [14a in the
                    ' 30-entry channel list.
                    Me.ComboBoxEdit1.SelectedIndex = 0
                End With
            ' Indexes 1 and 2 share one channel list. Switching between them still rebuilds it and
            ' moves the size back to [5槽钢.
            Case 1, 2
                With Me.ComboBoxEdit1.Properties.Items
                    .Clear()
                    ' Sizes 5 to 12.6 have one entry each. From 14 each size has a and b entries,
                    ' and c is added from 25 upward.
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
                    Me.ComboBoxEdit1.SelectedIndex = 0
                End With
        End Select

        ' Secondary-beam block with the same two lists: ComboBoxEdit3 chooses the type and
        ' ComboBoxEdit4 receives the sizes.
        Select Case Me.ComboBoxEdit3.SelectedIndex
            Case 0
                With Me.ComboBoxEdit4.Properties.Items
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
                    Me.ComboBoxEdit4.SelectedIndex = 0
                End With
            Case 1, 2
                With Me.ComboBoxEdit4.Properties.Items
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
                    Me.ComboBoxEdit4.SelectedIndex = 0
                End With
        End Select

        ' Third block. ComboBoxEdit8 chooses the type and ComboBoxEdit7 receives the sizes;
        ' Label10 was already set above.
        Select Case Me.ComboBoxEdit8.SelectedIndex
            Case 0
                With Me.ComboBoxEdit7.Properties.Items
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
                    Me.ComboBoxEdit7.SelectedIndex = 0
                End With
            Case 1, 2
                With Me.ComboBoxEdit7.Properties.Items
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
                    ' After this block each of the three size selectors is at index 0 when its
                    ' type selector is 0, 1 or 2.
                    Me.ComboBoxEdit7.SelectedIndex = 0
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Only the secondary-beam label and list are rebuilt, so a size already chosen for the main
    ''' beam or in ComboBoxEdit7 survives this change.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ComboClick3()
    End Sub

    ''' <summary>
    ''' This change goes through ComboClick8 rather than ComboClick, which would also reset the
    ''' main-beam and secondary-beam sizes.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ComboClick8()

    End Sub

    ''' <summary>
    ''' Main-beam part of ComboClick on its own, with the same lists. Keep the two copies identical.
    ''' </summary>
    Private Sub ComboClick2()
        ' The label and the list are decided by separate tests. For example, with index -1 after
        ' the I-beam list was shown, Label5 reads 主梁槽钢型号 while ComboBoxEdit1 still offers the 34
        ' I-beam sizes.
        If Me.ComboBoxEdit2.SelectedIndex = 0 Then
            Me.Label5.Text = "主梁工字钢型号"
        Else
            Me.Label5.Text = "主梁槽钢型号"
        End If

        ' Only ComboBoxEdit1 is rebuilt. ComboBoxEdit4 and ComboBoxEdit7 keep their entries and
        ' selections.
        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 0
                With Me.ComboBoxEdit1.Properties.Items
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
                    Me.ComboBoxEdit1.SelectedIndex = 0
                End With
            Case 1, 2
                With Me.ComboBoxEdit1.Properties.Items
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
                    Me.ComboBoxEdit1.SelectedIndex = 0
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Secondary-beam part of ComboClick on its own. Keep its lists identical to the ComboBoxEdit4
    ''' copy in ComboClick.
    ''' </summary>
    Private Sub ComboClick3()
        ' The same label-then-list order as ComboClick2, applied to Label7 and ComboBoxEdit4.
        If Me.ComboBoxEdit3.SelectedIndex = 0 Then
            Me.Label7.Text = "次梁工字钢型号"
        Else
            Me.Label7.Text = "次梁槽钢型号"
        End If
        Select Case Me.ComboBoxEdit3.SelectedIndex
            Case 0
                With Me.ComboBoxEdit4.Properties.Items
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
                    ' Any secondary-beam size chosen before the type change is replaced by 10号工字钢
                    ' here.
                    Me.ComboBoxEdit4.SelectedIndex = 0
                End With
            Case 1, 2
                With Me.ComboBoxEdit4.Properties.Items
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
                    ' Ends with ComboBoxEdit4 at [5槽钢, the first channel entry, just as ComboClick
                    ' leaves it for index 1 or 2.
                    Me.ComboBoxEdit4.SelectedIndex = 0
                End With
        End Select

    End Sub

End Class
