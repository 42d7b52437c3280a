' Drives a DevExpress input form that runs an external solver and turns its results into a report.
' On load it sets the shared module flag, loads two diagram bitmaps and fills the combo boxes.
' Calc stores the form values and saves them to a file. It then launches JS.exe with the PKJSJ
' argument and writes report 401 only if CAL_XXXX.DAT exists afterwards. The selection handlers
' turn combo-box choices into fixed coefficient strings shown in popup editors.
Imports DevExpress.XtraEditors
Imports System.Threading

Partial Public Class frmPanKouJSJ2021
    Inherits BaseForm

    ''' <summary>
    ''' PopupContainerEdit1, 2 and 4 display the coefficient text written by the selection handlers
    ''' further down.
    ''' </summary>
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit14 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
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
    Public WithEvents LComboBoxEdit13 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmPanKouJSJ2021_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        loadpic()
        Call SetCombo()
        ' Runs after SetCombo so that index 1 refers to an item SetCombo has supplied.
        LComboBoxEdit12.SelectedIndex = 1
    End Sub

    Private Sub loadpic()
        Dim path As String
        path = app.path
        ' The application path may or may not end in a backslash, so the bmp subfolder is appended
        ' without doubling the separator.
        If Strings.Right(path, 1) = "\" Then
            path = path & "bmp\"
        Else
            path = path & "/bmp/"
        End If
        ' Image.FromFile throws if either bitmap is missing, which ends the load handler at this
        ' point.
        PictureEdit1.Image = Image.FromFile(path + "WK-JSJ-1.bmp")
        PictureEdit2.Image = Image.FromFile(path + "WK-JSJ-2.bmp")
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strPath As String

        ' Form values are stored first so the standard lookup and SaveDataToFile below work from
        ' the current input.
        Data.UpdateData(True, Me)
        Call updataLqj_XYdist()

        ' Val returns 0 for non-numeric text, so only a stored value of 2 reaches the version
        ' gate.
        Dim intStandard As Integer = CInt(Val(getdata(FindValue("盘扣式规范选择", ""))))
        ' When the v6.0 check fails for standard 2, a message is shown and nothing is saved or
        ' computed.
        If MdiMain.gUpdateCheck("v6.0") = False And intStandard = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        gstrReturnVal = ""
        If SaveDataToFile() Then
            ' An old results file is deleted before the run, so finding the file afterwards shows
            ' that this run produced it.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            strPath = app.path() + "\JS.exe PKJSJ"
            Shell(strPath, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for the solver to exit. The results file is checked once, 500 ms later.
            ' If the solver has not written it, the error message is shown instead of a report.
            Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' With calType 1 and table mode on, the user only gets a notice and no report is
                ' written. Every other case writes report 401.
                If calType = 1 Then
                    If gblnTable = True Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path & "\", 401, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path & "\", 401, Me, "")
                End If
                ' Both result files are removed after the report. CAL_TPANKOU.dat may be absent,
                ' hence the Dir check, while CAL_XXXX.DAT is known to exist here.
                If Dir(getCFGPath() & "CAL_TPANKOU.dat") <> "" Then Kill(getCFGPath() & "CAL_TPANKOU.dat")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            Else
                MsgBox("00111")
            End If
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Writes report 808 from the current state without saving data or running the solver.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' ComboBoxEdit3 is re-enabled on every change and is locked to index 0 only for the third
        ' choice, where GetXisu_JSJ ignores it.
        ComboBoxEdit3.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit3.SelectedIndex = 0
            ComboBoxEdit3.Enabled = False
        End If

        Call GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub

    ''' <summary>
    ''' ComboBoxEdit17 index 1 gives 0.9 when ComboBoxEdit3 is at index 0 and 0.5 otherwise. Index 2
    ''' always gives 1.0. Any other index, such as -1 with nothing selected, leaves the text
    ''' unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Dim i As Integer
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit3.SelectedIndex = 0 Then
                    PopupContainerEdit1.Text = "0.8"
                Else
                    PopupContainerEdit1.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit3.SelectedIndex = 0 Then
                    PopupContainerEdit1.Text = "0.9"
                Else
                    PopupContainerEdit1.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit1.Text = "1.0"
        End Select

        ' Closes the dropdown so the new value is shown without the user dismissing it.
        PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Index 0 gives 0.3, indexes 1 and 2 share 0.35, and index 3 gives 0.1. The Double becomes
        ' text through implicit conversion using the current culture.
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0
                PopupContainerEdit4.Text = 0.3
            Case 1, 2
                PopupContainerEdit4.Text = 0.35
            Case 3
                PopupContainerEdit4.Text = 0.1
        End Select
        PopupContainerEdit4.ClosePopup()
        Dim i As Integer
    End Sub

    Private Sub ComboBoxEdit14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Index 0 gives 0.16 and indexes 1 or 2 give 0.17. Any other index keeps the previous
        ' text.
        Select Case ComboBoxEdit14.SelectedIndex
            Case 0
                PopupContainerEdit2.Text = 0.16
            Case 1, 2
                PopupContainerEdit2.Text = 0.17
        End Select
        PopupContainerEdit2.ClosePopup()
        Dim i As Integer
    End Sub

End Class
