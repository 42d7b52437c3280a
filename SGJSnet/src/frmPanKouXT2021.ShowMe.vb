' Configures a scaffold calculation form for one of four modes, then keeps its inputs enabled or
' disabled to match its check boxes and combo selections. ShowMe picks the mode from lngSign and
' shows one of two frames that sit on top of each other. It also sets glngSign, the caption,
' mblnShangHai, two tab pages and MdiMain.y_GuiFan, then calls SetCombo and LoadPic and shows the
' form as an MDI child. setControl and setControl2 only switch Enabled states, based on
' CheckEdit1, CheckEdit2, ComboBoxEdit6 and ComboBoxEdit9.
Partial Public Class frmPanKouXT2021
    Inherits BaseForm

    ''' <summary>
    ''' Declared WithEvents so Handles clauses in the class can attach event handlers to these
    ''' editors.
    ''' </summary>
    Public WithEvents LTextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' lngSign 1 and 3 use the no-link-beam frame with glngSign 19, and 2 and 4 use the link-beam
    ''' frame with glngSign 20; 3 and 4 are the Shanghai variants. Any other value leaves both
    ''' frames hidden, glngSign unchanged and y_GuiFan at 0, but the form is still shown. Nothing
    ''' assigns the return value, so it is always False.
    ''' </summary>
    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean
        ' Both frames are hidden first so that only the one chosen below is visible.
        Me.Frame5.Visible = False '悬挑无联梁
        Me.Frame7.Visible = False '悬挑有联梁

        ' Frame5 is moved onto Frame7's position, so either frame appears in the same place.
        Me.Frame5.Left = Me.Frame7.Left
        Me.Frame5.Top = Me.Frame7.Top

        ' Reset on every call so a value of 2 left by an earlier Shanghai call does not carry into
        ' modes 1 and 2.
        MdiMain.y_GuiFan = 0

        If lngSign = 1 Then
            Me.Frame5.Visible = True
            '悬挑无联梁
            glngSign = 19
            Me.Text = ("盘扣式悬挑脚手架计算[无联梁](2021)")
            mblnShangHai = False
            ' The standard modes hide these two tab pages and Label23, and show ComboBoxEdit15,
            ' TextEdit41 and their labels; the Shanghai branches do the reverse.
            Me.XtraTabPage1.PageVisible = False
            Me.XtraTabPage7.PageVisible = False

            Me.Label23.Visible = False
            Me.Label51.Visible = True
            Me.ComboBoxEdit15.Visible = True
            Me.Label52.Visible = True
            Me.TextEdit41.Visible = True

        ElseIf lngSign = 2 Then
            Me.Frame7.Visible = True
            '悬挑有联梁
            glngSign = 20
            Me.Text = ("盘扣式悬挑脚手架计算[有联梁](2021)")
            mblnShangHai = False
            Me.XtraTabPage1.PageVisible = False
            Me.XtraTabPage7.PageVisible = False

            Me.Label23.Visible = False
            Me.Label51.Visible = True
            Me.ComboBoxEdit15.Visible = True
            Me.Label52.Visible = True
            Me.TextEdit41.Visible = True
        ElseIf lngSign = 3 Then
            Me.Frame5.Visible = True
            '悬挑无联梁
            glngSign = 19
            Me.Text = ("盘扣式悬挑脚手架计算[立杆作用在悬挑主梁]-上海(2021)")
            mblnShangHai = True
            Me.XtraTabPage1.PageVisible = True
            Me.XtraTabPage7.PageVisible = True
            Me.Label23.Visible = True
            ' Only the Shanghai branches raise y_GuiFan from the 0 set above.
            MdiMain.y_GuiFan = 2
            Me.Label51.Visible = False
            Me.ComboBoxEdit15.Visible = False
            Me.Label52.Visible = False
            Me.TextEdit41.Visible = False

        ElseIf lngSign = 4 Then
            Me.Frame7.Visible = True
            '悬挑有联梁
            glngSign = 20
            Me.Text = ("盘扣式悬挑脚手架计算[立杆作用在次梁]-上海(2021)")
            mblnShangHai = True
            Me.XtraTabPage1.PageVisible = True
            Me.XtraTabPage7.PageVisible = True
            Me.Label23.Visible = True
            MdiMain.y_GuiFan = 2
            Me.Label51.Visible = False
            Me.ComboBoxEdit15.Visible = False
            Me.Label52.Visible = False
            Me.TextEdit41.Visible = False
        End If

        ' SetCombo runs after glngSign and mblnShangHai are set for the chosen mode, and
        ' m_glngSign takes its integer copy before LoadPic.
        Call SetCombo()
        m_glngSign = CInt(glngSign)
        Call LoadPic()

        ' Applied after SetCombo and LoadPic, so this default selection is the last one made
        ' before the form is shown.
        Me.LComboBoxEdit12.SelectedIndex = 1
        ' The MDI parent is assigned before Show so the form opens inside the main window.
        Me.MdiParent = MdiMain.frmM
        Me.Show()

    End Function
    ''' <summary>
    ''' Example: if CheckEdit1 is checked and CheckEdit2 is not, the Label19 group is enabled and
    ''' the Label20 group disabled. Label21/TextEdit9 and Label22/SpinEdit1 stay enabled, because
    ''' they are disabled only when both boxes are unchecked.
    ''' </summary>
    Private Sub setControl()
        ' These are enabled unconditionally first, so the final check only ever has to turn them
        ' off.
        Me.Label21.Enabled = True
        Me.TextEdit9.Enabled = True
        Me.Label22.Enabled = True
        Me.SpinEdit1.Enabled = True

        If Me.CheckEdit1.Checked = False Then
            Me.Label19.Enabled = False
            Me.TextEdit10.Enabled = False
            Me.PopupContainerEdit1.Enabled = False
            Me.ComboBoxEdit11.Enabled = False
        Else
            Me.Label19.Enabled = True
            Me.TextEdit10.Enabled = True
            Me.PopupContainerEdit1.Enabled = True
            Me.ComboBoxEdit11.Enabled = True
        End If

        If Me.CheckEdit2.Checked = False Then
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

        If Me.CheckEdit1.Checked = False And Me.CheckEdit2.Checked = False Then
            Me.Label21.Enabled = False
            Me.TextEdit9.Enabled = False

            Me.Label22.Enabled = False
            Me.SpinEdit1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' ComboBoxEdit6 at index 0 enables the dependent inputs; any other index, including -1 for no
    ''' selection, disables them all. TextEdit7 and Labels 15 and 16 also need ComboBoxEdit9 at
    ''' index 0, so they are disabled in both outer branches otherwise.
    ''' </summary>
    Private Sub setControl2()
        If Me.ComboBoxEdit6.SelectedIndex = 0 Then
            Me.Label9.Enabled = True
            Me.ComboBoxEdit9.Enabled = True
            Me.ComboBoxEdit10.Enabled = True


            If Me.ComboBoxEdit9.SelectedIndex = 0 Then
                Me.Label15.Enabled = True
                Me.Label16.Enabled = True
                Me.TextEdit7.Enabled = True

            Else
                Me.Label15.Enabled = False
                Me.Label16.Enabled = False
                Me.TextEdit7.Enabled = False

            End If
            Me.TextEdit2.Enabled = True
            Me.TextEdit5.Enabled = True
            Me.TextEdit6.Enabled = True

            Me.TextEdit42.Enabled = True
            Me.TextEdit43.Enabled = True
        Else
            Me.Label9.Enabled = False
            Me.ComboBoxEdit9.Enabled = False

            Me.Label15.Enabled = False
            Me.Label16.Enabled = False
            Me.TextEdit7.Enabled = False

            Me.ComboBoxEdit10.Enabled = False
            Me.TextEdit2.Enabled = False
            Me.TextEdit5.Enabled = False
            Me.TextEdit6.Enabled = False

            Me.TextEdit42.Enabled = False
            Me.TextEdit43.Enabled = False
        End If
    End Sub
End Class
