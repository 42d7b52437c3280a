' Shows one of six input panels and a matching reference bitmap according to the choice in
' ComboBoxEdit1, resizing the form to fit. SetPos handles the layout and loadpic swaps the
' picture; both run on load and on every selection change. CheckEdit1 re-runs only loadpic, since
' it affects just the picture for the fifth choice. Every panel is laid over PanelControl1's spot,
' so PanelControl1's height is the baseline from which the form height and PanelControl7's top are
' shifted.
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmDiaoDian
    Inherits BaseForm

    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit36 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit35 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit34 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit33 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit32 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit31 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit30 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit29 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit40 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit39 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit38 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit37 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit42 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit41 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' 设置位置
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetPos()
        ' Hiding all six panels first leaves exactly one visible for an index from 0 to 5. An
        ' index outside that range, such as -1 with nothing chosen, leaves all six hidden and l at
        ' zero.
        PanelControl1.Visible = False
        PanelControl2.Visible = False
        PanelControl3.Visible = False
        PanelControl4.Visible = False
        PanelControl5.Visible = False
        PanelControl6.Visible = False

        ' l is the chosen panel's height minus PanelControl1's height, that is, how much taller
        ' the layout is than the first choice.
        Dim l As Double
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0
                PanelControl1.Visible = True
                l = 0
            Case 1
                PanelControl2.Visible = True
                PanelControl2.Top = PanelControl1.Top
                PanelControl2.Left = PanelControl1.Left
                l = PanelControl2.Height - PanelControl1.Height
            Case 2
                PanelControl3.Visible = True
                PanelControl3.Top = PanelControl1.Top
                PanelControl3.Left = PanelControl1.Left
                l = PanelControl3.Height - PanelControl1.Height
            Case 3
                PanelControl4.Visible = True
                PanelControl4.Top = PanelControl1.Top
                PanelControl4.Left = PanelControl1.Left
                l = PanelControl4.Height - PanelControl1.Height
            Case 4
                PanelControl5.Visible = True
                PanelControl5.Top = PanelControl1.Top
                PanelControl5.Left = PanelControl1.Left
                l = PanelControl5.Height - PanelControl1.Height
            Case 5
                PanelControl6.Visible = True
                PanelControl6.Top = PanelControl1.Top
                PanelControl6.Left = PanelControl1.Left
                l = PanelControl6.Height - PanelControl1.Height
        End Select
        ' For example, if PanelControl3 is 200 high and PanelControl1 is 150, l is 50, so
        ' PanelControl7 moves to 180 and the form becomes 400 high. With choice 0 these stay at
        ' the base values of 130 and 350.
        PanelControl7.Top = CInt(130 + l)
        Me.Height = CInt(350 + l)
    End Sub


    Private Sub loadpic()

        ' The bitmaps are read from a bmp folder under app.path. The folder name is joined so that
        ' no second separator is added when app.path already ends with a backslash.
        Dim spath As String = app.path
        If Strings.Right(spath, 1) = "\" Then
            spath = spath + "bmp\"
        Else
            spath = spath + "/bmp/"
        End If

        ' The previous image is kept so it can be disposed after it is replaced. Image.FromFile
        ' holds its file open until the image is disposed.
        Dim oldImage As System.Drawing.Image = Me.PictureEdit1.Image
        Select Case Me.ComboBoxEdit1.SelectedIndex
            Case 0
                Me.PictureEdit1.Image = System.Drawing.Image.FromFile(spath + "20.5.10.bmp")
            Case 1
                Me.PictureEdit1.Image = System.Drawing.Image.FromFile(spath + "20.5.11.bmp")
            Case 2
                Me.PictureEdit1.Image = System.Drawing.Image.FromFile(spath + "20.5.12.bmp")
            Case 3
                Me.PictureEdit1.Image = System.Drawing.Image.FromFile(spath + "20.5.13.bmp")
            Case 4
                ' The fifth choice has two pictures, picked by CheckEdit1, which is why
                ' CheckEdit1's CheckedChanged handler reloads the picture.
                If Me.CheckEdit1.Checked Then
                    Me.PictureEdit1.Image = System.Drawing.Image.FromFile(spath + "20.5.14.bmp")
                Else
                    Me.PictureEdit1.Image = System.Drawing.Image.FromFile(spath + "20.5.15.bmp")
                End If
            Case 5
                Me.PictureEdit1.Image = System.Drawing.Image.FromFile(spath + "20.5.16.bmp")
        End Select
        ' Disposal is skipped when nothing was loaded before, or when the index matched no case
        ' and the same image remains. If FromFile fails, it throws before this point and the old
        ' image stays in place.
        If oldImage IsNot Nothing AndAlso oldImage IsNot Me.PictureEdit1.Image Then
            oldImage.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Layout runs before the picture so the form opens sized for the initial selection.
    ''' </summary>
    Private Sub frmDiaoDian_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetPos()
        loadpic()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Labels 46 to 49 and TextEdit41 and TextEdit42 are hidden on every change of choice.
        ' Nothing here shows them again.
        Label46.Visible = False
        Label47.Visible = False
        Label48.Visible = False
        Label49.Visible = False

        TextEdit41.Visible = False
        TextEdit42.Visible = False

        SetPos()
        loadpic()
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        loadpic()
    End Sub
End Class
