' Sets up a scaffold-calculation form in one of four display modes and keeps its input controls
' enabled or disabled to match the user's selections. ShowMe picks Frame5 or Frame7 and sets
' glngSign, mblnShangHai, y_GuiFan and the title, then calls SetCombo, copies glngSign into
' m_glngSign, loads pictures, and shows the form as an MDI child of frmM. setControl enables or
' disables groups of controls from the states of CheckEdit1 and CheckEdit2. setControl2 does the
' same from the selected indexes of ComboBoxEdit6 and ComboBoxEdit9.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Data.SQLite
Imports System.Math
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Partial Public Class frmDbPanKouXT2021
    Inherits BaseForm

    ''' <summary>
    ''' Declared WithEvents so Handles clauses elsewhere in the class can attach to them;
    ''' setControl2 toggles TextEdit42 and TextEdit43 along with the other ComboBoxEdit6 inputs.
    ''' </summary>
    Public WithEvents TextEdit42 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit43 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit44 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit45 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit46 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit47 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit48 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit49 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit50 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit16 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit51 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit52 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit19 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit53 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' 窗体显示控制模块
    ''' </summary>
    ''' <param name="lngSign">
    ''' 1:常规计算[无联梁]
    ''' 2:常规计算[有联梁]
    ''' 3:上海公司-立杆作用在主梁
    ''' 4:上海公司-立杆作用在次梁
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean
        ' Both frames are hidden first, and Frame5 is moved onto Frame7's position, so whichever
        ' one a mode reveals appears in the same place.
        Frame5.Visible = False
        Frame7.Visible = False
        Frame5.Left = Frame7.Left
        Frame5.Top = Frame7.Top

        ' Reset on every call so only modes 3 and 4 end with y_GuiFan = 2; otherwise a value from
        ' an earlier call would carry over.
        y_GuiFan = 0

        ' Modes 1 and 3 use Frame5 with glngSign 19, and modes 2 and 4 use Frame7 with glngSign
        ' 20. A value outside 1 to 4 matches no branch, so both frames stay hidden and glngSign
        ' keeps its previous value.
        If lngSign = 1 Then
            '显示常规界面
            Frame5.Visible = True
            glngSign = 19
            Me.Text = "盘扣式悬挑脚手架计算[无联梁](2021)"
            mblnShangHai = False

            ' The non-Shanghai modes hide tab pages 1 and 7 and show Label51, ComboBoxEdit15,
            ' Label52 and TextEdit41; the Shanghai modes do the reverse.
            Me.XtraTabPage1.PageVisible = False
            Me.XtraTabPage7.PageVisible = False

            Me.Label23.Visible = True
            Me.Label51.Visible = True
            Me.ComboBoxEdit15.Visible = True
            Me.Label52.Visible = True
            Me.TextEdit41.Visible = True
        ElseIf lngSign = 2 Then
            '显示常规界面
            Frame7.Visible = True
            glngSign = 20
            Me.Text = "盘扣式悬挑脚手架计算[有联梁](2021)"
            mblnShangHai = False

            Me.XtraTabPage1.PageVisible = False
            Me.XtraTabPage7.PageVisible = False
            Me.Label23.Visible = True

            Me.Label51.Visible = True
            Me.ComboBoxEdit15.Visible = True
            Me.Label52.Visible = True
            Me.TextEdit41.Visible = True
        ElseIf lngSign = 3 Then
            '显示上海公司-立杆作用在主梁的界面
            Frame5.Visible = True
            glngSign = 19
            Me.Text = "盘扣式悬挑脚手架计算[立杆作用在悬挑主梁]-上海(2021)"
            mblnShangHai = True

            Me.XtraTabPage1.PageVisible = True
            Me.XtraTabPage7.PageVisible = True

            Me.Label23.Visible = True
            y_GuiFan = 2

            Me.Label51.Visible = False
            Me.ComboBoxEdit15.Visible = False
            Me.Label52.Visible = False
            Me.TextEdit41.Visible = False
        ElseIf lngSign = 4 Then
            '显示上海公司-立杆作用次梁的界面
            Frame7.Visible = True
            glngSign = 20
            Me.Text = "盘扣式悬挑脚手架计算[立杆作用在次梁]-上海(2021)"
            mblnShangHai = True

            Me.XtraTabPage1.PageVisible = True
            Me.XtraTabPage7.PageVisible = True

            Me.Label23.Visible = True
            y_GuiFan = 2

            Me.Label51.Visible = False
            Me.ComboBoxEdit15.Visible = False
            Me.Label52.Visible = False
            Me.TextEdit41.Visible = False
        End If

        ' Runs only after glngSign, mblnShangHai and y_GuiFan are set for the chosen mode.
        SetCombo()

        ' CInt narrows glngSign for m_glngSign; the only values the branches assign are 19 and 20.
        m_glngSign = CInt(glngSign)

        '加载上海格式界面的图片
        loadpic_Shanghai()

        ' The form is attached to frmM as its MDI child before Show.
        Me.MdiParent = frmM
        Me.Show()
    End Function

    ''' <summary>
    ''' Label21, TextEdit9, Label22 and SpinEdit1 serve both CheckEdit1 and CheckEdit2; they are
    ''' enabled first and turned off below only when neither box is checked.
    ''' </summary>
    Private Sub setControl()
        Me.Label21.Enabled = True
        Me.TextEdit9.Enabled = True
        Me.Label22.Enabled = True
        Me.SpinEdit1.Enabled = True

        ' Each checkbox controls its own group of four: CheckEdit1 controls Label19, TextEdit10,
        ' PopupContainerEdit1 and ComboBoxEdit11, and CheckEdit2 controls the matching controls
        ' numbered 20, 11, 2 and 12.
        If CheckEdit1.Checked = False Then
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

        If CheckEdit2.Checked = False Then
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

        ' For example, with CheckEdit1 checked and CheckEdit2 unchecked, the shared group stays
        ' enabled while CheckEdit2's own group is disabled.
        If CheckEdit1.Checked = False And CheckEdit2.Checked = False Then
            Me.Label21.Enabled = False
            Me.TextEdit9.Enabled = False
            Me.Label22.Enabled = False
            Me.SpinEdit1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enables the inputs that depend on ComboBoxEdit6 only while its first entry is selected. Any
    ''' other index, including -1 when nothing is selected, disables them all.
    ''' </summary>
    Private Sub setControl2()
        If ComboBoxEdit6.SelectedIndex = 0 Then
            Me.Label9.Enabled = True
            Me.ComboBoxEdit9.Enabled = True
            Me.ComboBoxEdit10.Enabled = True

            ' Label15, Label16 and TextEdit7 are enabled only when both ComboBoxEdit6 and
            ' ComboBoxEdit9 are at index 0. The outer Else branch disables them regardless of
            ' ComboBoxEdit9.
            If ComboBoxEdit9.SelectedIndex = 0 Then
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
