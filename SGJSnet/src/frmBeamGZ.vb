' Holds the controls and start-up state of a beam input form built on BaseForm. Public WithEvents
' editors, embedded selector forms and Friend labels and group boxes make up its layout. When the
' load routine runs, it pins the form to the top-left, sets the module-level glngSign to 10,
' resets the four public flags, then calls SetCombo, whose only step draws the picture.
' InitInterfaceData and the CheckEdit1 change handler both call setControl, so the same
' control-state routine runs at interface set-up and again each time that checkbox changes.
Partial Class frmBeamGZ
    Inherits SGJSnet.BaseForm

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Public WithEvents fields such as this embedded selector form can be read and written from
    ''' other code in the program, and their events can be caught with Handles clauses; labels and
    ''' group containers are kept Friend instead.
    ''' </summary>
    Public WithEvents FrmTopMatterSel1 As SGJSnet.frmTopMatterSel
    Public WithEvents FrmMuFangParam1 As SGJSnet.frmMuFangParam
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl1b As DevExpress.XtraEditors.PopupContainerControl
    Public WithEvents FrmSecondMatterSel1 As SGJSnet.frmSecondMatterSel
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents TextEdit29 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents TextEdit30 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents TextEdit31 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnStructCoff As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents TextEdit33 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents TextEdit32 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' These four public flags are set back to False or 0 every time the load routine runs, so any
    ''' value assigned to them before loading is overwritten.
    ''' </summary>
    Public mblnWK As Boolean
    Public mblnJG As Boolean
    Public mblnShangHai As Boolean
    Public m_nGuiFan As Integer       '0,11-G101梁平法标注  -'12构造配筋文字自动填入
    '================================================
    Private Sub frmSupportBeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Setting Left and Top to 0 places the form's top-left corner at the origin of its
        ' parent's or the screen's coordinates.
        Me.Left = 0
        Me.Top = 0

        '1 送给 Module 
        glngSign = 10

        ' The defaults chosen here are the ordinary beam settings, and a m_nGuiFan of 0 picks the
        ' first notation mode listed on its declaration.
        m_nGuiFan = 0
        mblnWK = False      '一般无扣筋
        mblnJG = False      '结构圈梁
        mblnShangHai = False

        ' SetCombo runs last, after glngSign and every flag have been given their start values.
        SetCombo()

    End Sub
    '==========================================================================================================================================================================================================
    Public Overrides Sub InitInterfaceData()
        ' Overriding the BaseForm hook lets initial interface set-up share one routine with the
        ' CheckEdit1 handler below.
        Call setControl()
    End Sub
    '===========================================================================================================================================================
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' Running setControl again on each check change keeps the state of the controls in step
        ' with the checkbox.
        Call setControl()
    End Sub
    '==========================================================================================================================================================================================================
    Private Sub SetCombo()
        ' The picture draw is the only step here, and none of the ComboBoxEdit fields are filled
        ' by this routine.
        DrawWMFPic()        '图

    End Sub

End Class
