' Form whose combo boxes fill dependent fields and whose Calc runs an external calculation. The
' ComboBoxEdit1 choice sets TextEdit3, and in its second case it also resets two other combos. The
' ComboBoxEdit17/18 pair picks a coefficient for PopupContainerEdit2. Calc saves the form data,
' runs JS.exe with argument 18, and, when CAL_XXXX.DAT appears, writes a report and deletes the
' temporary files.
Partial Public Class frmDoorSpec
    Inherits SGJSnet.BaseForm

    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents SpinEdit21 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        SetControl()
    End Sub

    ''' <summary>
    ''' Index 0 gives 1700. Any other index gives 1900 and forces ComboBoxEdit2 to item 5 and
    ''' ComboBoxEdit3 to item 0. Both branches hide Wind_JSJ1.CheckEdit1 and leave it checked.
    ''' </summary>
    Private Sub SetControl()
        If ComboBoxEdit1.SelectedIndex = 0 Then
            TextEdit3.Text = 1700
        Else
            TextEdit3.Text = 1900
            Me.ComboBoxEdit2.SelectedIndex = 5
            Me.ComboBoxEdit3.SelectedIndex = 0
        End If
        Wind_JSJ1.CheckEdit1.Visible = False
        Wind_JSJ1.CheckEdit1.Checked = True
    End Sub


    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' The box is re-enabled first, so leaving option 2 unlocks it again. Option 2 pins it to
        ' item 0. If that changes its index, its own handler also runs GetXisu_JSJ, which gives
        ' the same value.
        ComboBoxEdit18.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit18.SelectedIndex = 0
            ComboBoxEdit18.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub

    ''' <summary>
    ''' Coefficient table: option 0 gives 0.8 or 0.4, option 1 gives 0.9 or 0.5, and option 2 always
    ''' gives 1.0. For example, 17=1 and 18=1 gives "0.5". With no selection (-1) the text is left
    ''' unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        '墙面
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit2.Text = "0.8"
                Else
                    PopupContainerEdit2.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit2.Text = "0.9"
                Else
                    PopupContainerEdit2.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit2.Text = "1.0"
        End Select
        ' The popup is closed after the value is written, so the editor shows the chosen
        ' coefficient.
        PopupContainerEdit2.ClosePopup()
    End Sub


    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim path As String = ""
        Dim errs As String = ""
        Data.UpdateData(True, Me)
        If SaveDataToFile() Then
            ' Stale output is deleted before the run, so the later existence check only sees a
            ' file that JS.exe produced.
            If Dir(getCFGPath & "CAL_XXXX.DAT", vbNormal) <> "" Then
                Kill(getCFGPath & "CAL_XXXX.DAT")
            End If
            path = app.path & "\JS.exe 18"
            Shell(path, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for JS.exe to finish, so the check below sees its complete output. If the
            ' file is not there, no report is produced and no temporary files are deleted.
            Threading.Thread.Sleep(500)
            If Dir(getCFGPath & "CAL_XXXX.DAT", vbNormal) <> "" Then
                ' Only calType 1 with gblnTable set uses ShowOut with the project info and line
                ' code "20041". Every other case writes the workbook with code 26.
                If calType = 1 Then
                    If gblnTable Then
                        Dim m_proinfo As String = GetProInfo()
                        Dim m_lines As String = "20041"
                        ShowOut(m_proinfo, m_lines, errs)
                    Else
                        gclsOutPut.WriteBook((app.path & "\bmp\"), (app.path & "\"), 26, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook((app.path & "\bmp\"), (app.path & "\"), 26, Me, "")
                End If
                Kill(getCFGPath & "CAL_Door.dat")
                Kill(getCFGPath & "CAL_XXXX.DAT")
                If Dir(getCFGPath & "CAL_XXX1.DAT", vbNormal) <> "" Then
                    Kill(getCFGPath & "CAL_XXX1.DAT")
                End If
            End If
        Else
            ' Reached when SaveDataToFile returns False. The current error description is shown
            ' and nothing is run.
            MsgBox(Err.Description, vbExclamation, "错误")
            Exit Sub
        End If
    End Sub

    Private Sub loadpic()
        Dim picpath As String = app.path
        ' The separator follows app.path's ending. For example, "C:\App\" becomes "C:\App\bmp\",
        ' but "C:\App" becomes "C:\App/bmp/".
        If Strings.Right(picpath, 1) = "\" Then
            picpath += "bmp\"
        Else
            picpath += "/bmp/"
        End If
        Me.PictureEdit1.Image = Image.FromFile(picpath & "23.0.1.bmp")
    End Sub
End Class
