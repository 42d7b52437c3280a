' Part of a form that declares seven grid controls, each followed by a grid view, and seven spin
' editors as public WithEvents fields. When the form loads, the handler clears blnFirst, then
' calls loadPic and InitData in that order.
Partial Public Class frmGeGouPeg
    Inherits BaseForm

    ''' <summary>
    ''' Because these fields are WithEvents, handlers elsewhere in the partial class can bind to
    ''' their events through Handles clauses.
    ''' </summary>
    Public WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridControl3 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridControl4 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridControl5 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView9 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridControl6 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView11 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GridControl7 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView13 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' These seven numeric spin editors are public WithEvents fields, so code outside this file can
    ''' read them and subscribe to their events.
    ''' </summary>
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit4 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit5 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit6 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit7 As DevExpress.XtraEditors.SpinEdit

    Private Sub frmBianPoMaoPen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' blnFirst is cleared before loadPic and InitData run, so any code they reach that tests
        ' it sees False.
        blnFirst = False
        loadPic()
        InitData()
    End Sub

End Class
