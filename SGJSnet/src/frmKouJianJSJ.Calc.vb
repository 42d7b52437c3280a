' A partial form class that gathers calculation inputs, runs the external JS.exe engine with
' argument 12, and writes a report from its result. On load it sets glngModSign, loads three
' diagrams from the bmp folder and selects the first LComboBoxEdit12 item. Calc copies the form
' values into data, validates them, saves them to a file, runs the engine and waits for it, then
' reports and deletes CAL_XXXX.DAT if the engine produced it. Two combo-box handlers fill popup
' editors with fixed coefficient values.
Imports DevExpress.XtraGrid '控件
Imports DevExpress.XtraEditors

Partial Public Class frmKouJianJSJ
    Inherits BaseForm
    Public WithEvents LTextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit31 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit30 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit29 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit22 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit13 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmKouJianJSJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim str
        glngModSign = 1
        loadpic()
        str = Me.PopupContainerControl3.Text
        Me.LComboBoxEdit12.SelectedIndex = 0

    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strResult As String = ""

        ' Form values are gathered before validation. A failed CheckDataList ends Calc before
        ' anything is saved or the engine is run, with gstrReturnVal already cleared.
        Call UpdateData(True, Me)
        Call updataLqj_XYdist()
        gstrReturnVal = ""
        If CheckDataList() = False Then Exit Sub

        If SaveDataToFile() = True Then
            ' Any old result file is deleted first, so the Dir check after the engine runs can
            ' only find a file written by this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim Path As String = app.path & "\JS.exe 12"
            Call Shell(Path, AppWinStyle.MinimizedFocus, True)
            ' Shell is called with Wait=True and returns once the engine has finished. If the
            ' engine has not written CAL_XXXX.DAT, no report is written and the method ends
            ' without a message.
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' Only calType 1 with gblnTable set goes through ShowOut with code "20023" and an
                ' empty strResult. Every other combination calls WriteBook with 18.
                If calType = 1 Then
                    If gblnTable = True Then
                        '外部链接
                        ShowOut(GetProInfo, "20023", strResult)
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 18, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 18, Me, "")
                End If

                ' CAL_TKOUJIAN.dat is deleted only if it exists. CAL_XXXX.DAT needs no Dir test
                ' here because the enclosing If has already found it.
                If Dir(getCFGPath() & "CAL_TKOUJIAN.dat") <> "" Then Kill(getCFGPath() & "CAL_TKOUJIAN.dat")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Writes output with code 808 straight from the current form, without running Calc or the
        ' engine.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    Private Sub loadpic()
        Dim path As String
        path = app.path
        ' The separator depends on how app.path ends. For example, "C:\App\" gives "C:\App\bmp\",
        ' while "C:\App" gives "C:\App/bmp/". If an image is missing, Image.FromFile throws and
        ' the exception propagates out of Load.
        If Strings.Right(path, 1) = "\" Then
            path = path & "bmp\"
        Else
            path = path & "/bmp/"
        End If

        Me.PictureEdit1.Image = Image.FromFile(path & "小横杆在上.jpg")
        Me.PictureEdit2.Image = Image.FromFile(path & "大横杆在上.jpg")
        Me.PictureEdit3.Image = Image.FromFile(path & "koujian.19.2.jpg")
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        ComboBoxEdit8.Enabled = True
        ' Index 2 resets ComboBoxEdit8 to its first item and locks it. That change can raise
        ' ComboBoxEdit8's SelectedIndexChanged, so GetXisu_JSJ may run twice.
        If Me.ComboBoxEdit7.SelectedIndex = 2 Then
            Me.ComboBoxEdit8.SelectedIndex = 0
            ComboBoxEdit8.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub

    Private Sub GetXisu_JSJ()

        ' Sets the coefficient from both selections. Index 0 gives 0.8 or 0.4 and index 1 gives
        ' 0.9 or 0.5, the first value applying when ComboBoxEdit8 is at index 0. Index 2 always
        ' gives 1.0. Any other index, such as -1, leaves the text unchanged.
        Select Case Me.ComboBoxEdit7.SelectedIndex
            Case 0
                If Me.ComboBoxEdit8.SelectedIndex = 0 Then
                    Me.PopupContainerEdit1.Text = "0.8"
                Else
                    Me.PopupContainerEdit1.Text = "0.4"
                End If
            Case 1
                If Me.ComboBoxEdit8.SelectedIndex = 0 Then
                    Me.PopupContainerEdit1.Text = "0.9"
                Else
                    Me.PopupContainerEdit1.Text = "0.5"
                End If
            Case 2
                Me.PopupContainerEdit1.Text = "1.0"
        End Select
        PopupContainerEdit1.ClosePopup()

    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged

        ' Numeric values are assigned to Text through implicit conversion, so the decimal
        ' separator follows the current culture. Index 0 gives 0.3, indexes 1 and 2 give 0.35, and
        ' index 3 gives 0.1. Any other index leaves the text unchanged.
        Select Case Me.ComboBoxEdit6.SelectedIndex
            Case 0
                Me.PopupContainerEdit4.Text = 0.3
            Case 1, 2
                Me.PopupContainerEdit4.Text = 0.35
            Case 3
                Me.PopupContainerEdit4.Text = 0.1
        End Select
        PopupContainerEdit4.ClosePopup()

    End Sub
End Class
