' Drives an input form whose options fall into four blocks of controls, each enabled only while
' its matching check box is ticked. On load every block is disabled and the form's pictures are
' read from a bmp folder under the application path. One editor's button opens a parameter picker
' and takes back its result through a shared global string. Calc runs Data.UpdateData on the form
' and writes the output book only when IsTableJSS returns False.
Imports DevExpress.XtraEditors
Partial Public Class frmBaoPoGeneral_1
    Inherits SGJSnet.BaseForm

    Private Sub frmBaoPoGeneral_1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' setCtrl runs first, so every block stays disabled until its check box raises
        ' CheckedChanged.
        setCtrl()
        loadPic()
    End Sub
    Private Sub loadPic()
        Dim pth As String = app.path()


        ' The separator follows the path's last character: "C:\App\" gives "C:\App\bmp\", while
        ' "C:\App" gives "C:\App/bmp/".
        If Microsoft.VisualBasic.Right(pth, 1) = "\" Then
            pth = pth & "bmp\"
        Else
            pth = pth & "/bmp/"
        End If


        ' Image.FromFile throws when a file is missing, which ends the load before the later
        ' pictures are set.
        Me.PictureEdit1.Image = Image.FromFile(pth & "BaoPo_dongtu.bmp")

        Me.PictureEdit21.Image = Image.FromFile(pth & "BaoPo_Wei_01.bmp")
        Me.PictureEdit22.Image = Image.FromFile(pth & "BaoPo_Wei_02.bmp")
        Me.PictureEdit23.Image = Image.FromFile(pth & "BaoPo_Wei_03.bmp")
        Me.PictureEdit31.Image = Image.FromFile(pth & "BaoPo_Ding_01.bmp")

        Me.PictureEdit32.Image = Image.FromFile(pth & "BaoPo_Ding_02.bmp")
    End Sub

    ''' <summary>
    ''' Disables all four blocks; each setCtrlN is also called by its check box handler with that
    ''' box's Checked value.
    ''' </summary>
    Private Sub setCtrl()
        setCtrl1(False)
        setCtrl2(False)
        setCtrl3(False)
        setCtrl4(False)
    End Sub
    Private Sub setCtrl1(ByVal blnS As Boolean)
        Me.Label1.Enabled = blnS
        Me.Label2.Enabled = blnS
        Me.Label3.Enabled = blnS
        Me.PopupContainerEdit1.Enabled = blnS
        Me.PopupContainerEdit2.Enabled = blnS
        Me.PopupContainerEdit3.Enabled = blnS
    End Sub
    Private Sub setCtrl2(ByVal blnS As Boolean)
        Me.Label5.Enabled = blnS
        Me.Label6.Enabled = blnS
        Me.Label7.Enabled = blnS
        Me.Label8.Enabled = blnS
        Me.Label9.Enabled = blnS
        Me.Label10.Enabled = blnS
        Me.ComboBoxEdit1.Enabled = blnS
        Me.TextEdit1.Enabled = blnS
        Me.TextEdit2.Enabled = blnS
        Me.TextEdit3.Enabled = blnS
        Me.TextEdit4.Enabled = blnS
        Me.TextEdit5.Enabled = blnS
    End Sub
    Private Sub setCtrl3(ByVal blnS As Boolean)
        Me.Label11.Enabled = blnS
        Me.Label12.Enabled = blnS
        Me.Label13.Enabled = blnS
        Me.Label14.Enabled = blnS
        Me.Label15.Enabled = blnS
        Me.TextEdit6.Enabled = blnS
        Me.TextEdit7.Enabled = blnS
        Me.TextEdit8.Enabled = blnS
        Me.ComboBoxEdit2.Enabled = blnS
        Me.ButtonEdit1.Enabled = blnS
    End Sub
    Private Sub setCtrl4(ByVal blnS As Boolean)
        Me.Label23.Enabled = blnS
        Me.Label26.Enabled = blnS
        Me.Label27.Enabled = blnS
        Me.Label28.Enabled = blnS
        Me.Label29.Enabled = blnS
        Me.Label30.Enabled = blnS
        Me.Label31.Enabled = blnS
        Me.TextEdit9.Enabled = blnS
        Me.TextEdit10.Enabled = blnS
        Me.PopupContainerEdit8.Enabled = blnS
        Me.PopupContainerEdit9.Enabled = blnS
        Me.ComboBoxEdit3.Enabled = blnS
        Me.ComboBoxEdit4.Enabled = blnS
        Me.ComboBoxEdit5.Enabled = blnS
    End Sub
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick

        ' Clearing the global first keeps a value left by an earlier dialog from passing as a new
        ' pick; if it is still empty afterwards, the editor text stays unchanged.
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1078", True)

        If gstrReturnVal <> "" Then
            Me.ButtonEdit1.Text = gstrReturnVal

        End If
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        setCtrl1(Me.CheckEdit1.Checked)
    End Sub

    Private Sub CheckEdit2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit2.CheckedChanged
        setCtrl2(Me.CheckEdit2.Checked)
    End Sub

    Private Sub CheckEdit3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit3.CheckedChanged
        setCtrl3(Me.CheckEdit3.Checked)
    End Sub

    Private Sub CheckEdit4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit4.CheckedChanged
        setCtrl4(Me.CheckEdit4.Checked)
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim blnOK As Boolean

        ' The update comes before the check; the book's paths are built with backslashes directly,
        ' without loadPic's separator test.
        Data.UpdateData(True, Me)

        blnOK = IsTableJSS(calType)
        If blnOK = False Then
            gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 999, Me, "")
        End If

    End Sub

End Class
