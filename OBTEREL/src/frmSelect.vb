' A selection form whose load sequence resets the current cell position to 0,0 and carries
' gstrXinHao and gblnDrawXinHao into Text1 and Check1 when gstrXinHao is not empty. It then builds
' the tree list, fills the combo boxes and tooltips, and enables the Word output button according
' to HaveWord. InitVariable puts the shared selection fields back to their unselected values. Both
' resizing and the first showing of the form refit the tree list columns to their content.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class frmSelect
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' GridControl1 is Private but its view grdCal is Public, so code outside the form can work
    ''' with the grid's rows and columns through the view without reaching the control itself.
    ''' </summary>
    Private WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Public WithEvents grdCal As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' These RepositoryItemComboBox members are DevExpress in-place editor definitions for cells,
    ''' not controls placed on the form, so their items and settings apply wherever a cell uses
    ''' them.
    ''' </summary>
    Friend WithEvents cmbTrans As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmbWire As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmbDX As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmbDX2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmbSwitch As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmbFuse As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents cmbCrePrt As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbTransaction As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TreeList1 As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TreeListColumn1 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn2 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn3 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn4 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn5 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn6 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn7 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn8 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn9 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn10 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn11 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn12 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn13 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn14 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn15 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmdOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOk_Word As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExcel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImgTree As System.Windows.Forms.ImageList

    '在此写常规方法和函数

    Private Sub InitVariable()
        ' Every text selection field is reset to the "not selected" marker 未选择, so code reading
        ' them can tell nothing has been chosen yet.
        projectNameTemp = "未选择"
        powerTemp = "未选择"
        electricTemp = "未选择"
        transformerTemp = "未选择"
        wireTemp = "未选择"
        ' The two area fields are the exception: they are cleared to an empty string rather than
        ' given the marker text.
        fwireArea1Temp = ""
        fwireArea2Temp = ""
        switch_RenamedTemp = "未选择"
        fuseTemp = "未选择"
        crePrtTemp = "未选择"
        wireTypeTemp = "未选择"
    End Sub


#Region "在窗体显示中的方法"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '赋当前单元格的行列号初值
        iCurrentCol = 0
        ' Resetting both indexes to 0 on each load keeps a previous session's cell position from
        ' carrying over into the new one.
        iCurrentRow = 0

        ' Text1 and Check1 are only overwritten when gstrXinHao holds text; otherwise they keep
        ' their designer values. When that happens, the checkbox is set from gblnDrawXinHao as
        ' well, even though the test looks only at the string.
        If gstrXinHao <> "" Then
            Text1.Text = gstrXinHao
            ' IIf yields 1 or 0, which match CheckState.Checked and CheckState.Unchecked. For
            ' example, gblnDrawXinHao = True ticks the box.
            Check1.CheckState = IIf(gblnDrawXinHao, 1, 0)
        End If

        '生成Tree结构
        InputTreeList()

        '初始化各控件窗体内容
        InitComboBoxes()
        ' By this point the tree and combo boxes have been filled, so every control the tooltips
        ' are set up for already holds its content.
        SetToolTips()

        '有Word组件，则激活、否则屏蔽word出图功能
        cmdOk_Word.Enabled = HaveWord()

    End Sub

    Private Sub frmSelect_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Refitting on every resize sizes the columns to the nodes currently in the tree, so the
        ' widths follow the form's size.
        Me.TreeList1.BestFitColumns()
    End Sub

    Private Sub frmSelect_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Shown is raised after Load has run InputTreeList, so this fit sizes the columns to the
        ' loaded nodes even if the user never resizes the form.
        Me.TreeList1.BestFitColumns()
    End Sub


#End Region

End Class
