' The form is split into four sections, each made of a picture, labels and editors that are
' enabled or disabled together by one check box. On load every section is disabled and four
' bitmaps are read from a bmp folder under app.path. Each button editor opens frmParamShow with
' the same code, and the choice comes back through the shared gstrReturnVal. Calc first calls
' UpdateData on the form, then calls gclsOutPut.WriteBook only when IsTableJSS is False for the
' given calc type.
Imports System.IO
Imports Xceed.Words.NET

Partial Public Class frmBaoPoGeneral
    Inherits BaseForm

    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Its CheckedChanged event drives setCtrl4, which switches the fourth section on or off.
    ''' </summary>
    Public WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents PopupContainerEdit13 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit9 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit6 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents PopupContainerEdit5 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label

    ''' <summary>
    ''' setCtrl disables all four sections, so each stays disabled until its check box raises
    ''' CheckedChanged. loadPic then fills the four pictures.
    ''' </summary>
    Private Sub frmBaoPoGeneral_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setCtrl()
        Call loadPic()
    End Sub

    ''' <summary>
    ''' Loads one bitmap into each section's picture from the bmp folder next to the application.
    ''' </summary>
    Private Sub loadPic()
        Dim strPath As String

        strPath = app.path
        ' The separator style follows the path's last character. "C:\App\" becomes "C:\App\bmp\",
        ' while "C:\App" becomes "C:\App/bmp/", with forward slashes appended to a backslash path.
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If


        ' Image.FromFile throws if a bitmap is missing or unreadable, and the exception leaves the
        ' Load handler. The file also stays open for as long as the Image object exists.
        PictureEdit1.Image = System.Drawing.Image.FromFile(strPath & "BaoPo_Qiankong" & ".bmp")
        PictureEdit2.Image = System.Drawing.Image.FromFile(strPath & "BaoPo_Yaohu" & ".bmp")
        PictureEdit3.Image = System.Drawing.Image.FromFile(strPath & "BaoPo_Shenkong" & ".bmp")
        PictureEdit4.Image = System.Drawing.Image.FromFile(strPath & "BaoPo_Maodong" & ".bmp")

    End Sub

    ''' <summary>
    ''' Toggles every control of the first section, the one that PictureEdit1 and CheckEdit1 belong
    ''' to. setCtrl2 to setCtrl4 do the same for sections two to four, each with its own set of
    ''' controls.
    ''' </summary>
    Private Sub setCtrl1(ByVal blnS As Boolean)
        PictureEdit1.Enabled = blnS
        PopupContainerEdit4.Enabled = blnS

        Label1.Enabled = blnS
        Label2.Enabled = blnS
        Label3.Enabled = blnS
        Label4.Enabled = blnS
        Label5.Enabled = blnS
        Label6.Enabled = blnS
        Label7.Enabled = blnS
        Label8.Enabled = blnS

        TextEdit1.Enabled = blnS
        PopupContainerEdit5.Enabled = blnS

        PopupContainerEdit1.Enabled = blnS
        PopupContainerEdit2.Enabled = blnS
        PopupContainerEdit3.Enabled = blnS
        ButtonEdit4.Enabled = blnS

        ComboBoxEdit1.Enabled = blnS
        ComboBoxEdit2.Enabled = blnS

    End Sub
    Private Sub setCtrl2(ByVal blnS As Boolean)
        PictureEdit2.Enabled = blnS
        PopupContainerEdit6.Enabled = blnS

        Label9.Enabled = blnS
        Label10.Enabled = blnS
        Label11.Enabled = blnS
        Label12.Enabled = blnS
        Label13.Enabled = blnS
        Label14.Enabled = blnS
        Label15.Enabled = blnS
        Label16.Enabled = blnS

        TextEdit2.Enabled = blnS
        TextEdit3.Enabled = blnS
        PopupContainerEdit7.Enabled = blnS
        PopupContainerEdit8.Enabled = blnS
        ButtonEdit7.Enabled = blnS

        ComboBoxEdit3.Enabled = blnS
        ComboBoxEdit4.Enabled = blnS
        ComboBoxEdit5.Enabled = blnS

    End Sub
    Private Sub setCtrl3(ByVal blnS As Boolean)
        PictureEdit3.Enabled = blnS
        PopupContainerEdit9.Enabled = blnS

        Label20.Enabled = blnS
        Label21.Enabled = blnS
        Label22.Enabled = blnS
        Label23.Enabled = blnS
        Label24.Enabled = blnS
        Label25.Enabled = blnS

        Label17.Enabled = blnS
        Label18.Enabled = blnS
        Label19.Enabled = blnS

        TextEdit4.Enabled = blnS
        PopupContainerEdit10.Enabled = blnS
        TextEdit5.Enabled = blnS
        PopupContainerEdit11.Enabled = blnS
        PopupContainerEdit12.Enabled = blnS
        TextEdit6.Enabled = blnS
        ButtonEdit11.Enabled = blnS


        ComboBoxEdit6.Enabled = blnS
        ComboBoxEdit7.Enabled = blnS

    End Sub
    Private Sub setCtrl4(ByVal blnS As Boolean)
        PictureEdit4.Enabled = blnS
        PopupContainerEdit13.Enabled = blnS

        Label26.Enabled = blnS
        Label27.Enabled = blnS
        Label28.Enabled = blnS
        Label29.Enabled = blnS
        Label30.Enabled = blnS
        Label31.Enabled = blnS
        Label32.Enabled = blnS

        TextEdit7.Enabled = blnS
        TextEdit8.Enabled = blnS
        PopupContainerEdit14.Enabled = blnS
        ButtonEdit13.Enabled = blnS
        ButtonEdit14.Enabled = blnS

        ComboBoxEdit8.Enabled = blnS
        ComboBoxEdit9.Enabled = blnS

    End Sub
    ''' <summary>
    ''' Puts the form in its starting state, with all four sections disabled.
    ''' </summary>
    Private Sub setCtrl()
        Call setCtrl1(False)
        Call setCtrl2(False)
        Call setCtrl3(False)
        Call setCtrl4(False)
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared before the dialog opens. If it is still empty after ShowMe2
    ''' returns, nothing was chosen and the editor keeps its old text. Without the reset, a value
    ''' left over from an earlier pick would be copied in.
    ''' </summary>
    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        gstrReturnVal = ""

        frmParamShow.ShowMe2("1078", True)
        If gstrReturnVal <> "" Then
            ButtonEdit4.Text = gstrReturnVal
        End If
    End Sub

    ''' <summary>
    ''' Same pick flow as ButtonEdit4, with the same parameter code, writing into the second
    ''' section's editor.
    ''' </summary>
    Private Sub ButtonEdit7_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        gstrReturnVal = ""

        frmParamShow.ShowMe2("1078", True)
        If gstrReturnVal <> "" Then
            ButtonEdit7.Text = gstrReturnVal
        End If
    End Sub

    ''' <summary>
    ''' Same pick flow, writing into the third section's editor.
    ''' </summary>
    Private Sub ButtonEdit11_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit11.ButtonClick
        gstrReturnVal = ""

        frmParamShow.ShowMe2("1078", True)
        If gstrReturnVal <> "" Then
            ButtonEdit11.Text = gstrReturnVal
        End If
    End Sub

    ''' <summary>
    ''' Same pick flow, writing into ButtonEdit14 in the fourth section. ButtonEdit13 in that
    ''' section has no handler here.
    ''' </summary>
    Private Sub ButtonEdit14_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit14.ButtonClick
        gstrReturnVal = ""

        frmParamShow.ShowMe2("1078", True)
        If gstrReturnVal <> "" Then
            ButtonEdit14.Text = gstrReturnVal
        End If
    End Sub


    ''' <summary>
    ''' Each check box maps one-to-one to its section. Ticking it passes True to enable the section,
    ''' and unticking passes False to disable it again.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        Call setCtrl1(CheckEdit1.Checked)
    End Sub

    Private Sub CheckEdit2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        Call setCtrl2(CheckEdit2.Checked)
    End Sub

    Private Sub CheckEdit3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        Call setCtrl3(CheckEdit3.Checked)
    End Sub

    Private Sub CheckEdit4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit4.CheckedChanged
        Call setCtrl4(CheckEdit4.Checked)
    End Sub

    ''' <summary>
    ''' UpdateData(True, Me) runs before any output, so whatever it gathers from the form is in
    ''' place before WriteBook is called.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Call UpdateData(True, Me)

        ' Output is written only when IsTableJSS returns False for calType. When it returns True,
        ' Calc does nothing beyond UpdateData.
        If IsTableJSS(calType) = False Then
            ' Unlike loadPic, both paths are built with backslashes whether or not app.path
            ' already ends in one. For example, "C:\App\" gives "C:\App\\bmp\".
            Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 999, Me, "")
        End If

    End Sub

End Class
