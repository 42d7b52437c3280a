' Runs a calculation and fills in defaults for this form. On load it sets glngModSign to 1 and
' loads the diagram images. Calc saves the form data to a file and deletes any old CAL_XXXX.DAT.
' It then runs JS.exe with argument 701 and, only if CAL_XXXX.DAT exists afterwards, writes the
' report through gclsOutPut.WriteBook and deletes the result files. The combo box handlers write
' fixed coefficient values into the popup edits.
Imports ZalvaNo.Platform.Application
Imports DevExpress.XtraEditors

Partial Public Class frmWanKouJSJ
    Inherits SGJSnet.BaseForm

    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit3 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Wind_JSJ1 As Wind_JSJ
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit19 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit22 As DevExpress.XtraEditors.ComboBoxEdit


    ''' <summary>
    ''' Image.FromFile throws if any of the three image files is missing, so a missing image stops
    ''' the load.
    ''' </summary>
    Private Sub frmPanKouJSJ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        glngModSign = 1

        loadpic()
    End Sub


    Public Overrides Sub Calc(calType As Integer)
        UpdateData(True, Me)
        gstrReturnVal = ""
        ' If saving fails, Calc returns before any file is deleted or the program is run.
        If Not SaveDataToFile() Then Exit Sub
        ' The old result is removed first, so a CAL_XXXX.DAT found after the run can only come
        ' from this run.
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")

        Dim Fname As String
        Fname = app.path() & "\JS.exe 701"

        ' Shell waits for the program to exit. The result file is checked once, 500 ms after
        ' that, and if it is not there no report is written and no message is shown.
        Shell(Fname, AppWinStyle.MinimizedFocus, True)
        Threading.Thread.Sleep(500)

        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then

            ' Only calType 1 together with gblnTable shows the message instead of a report. Every
            ' other case writes the same book, code 46.
            If calType = 1 Then
                If gblnTable Then
                    MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
                Else

                    Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 46, Me, "")

                End If
            Else

                Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 46, Me, "")

            End If

            ' Both result files are removed after the report so the next Calc starts without them.
            If Dir(getCFGPath() & "CAL_TWANKOU.dat") <> "" Then Kill(getCFGPath() & "CAL_TWANKOU.dat")

            Kill(getCFGPath() & "CAL_XXXX.DAT")

        End If
    End Sub
    ''' <summary>
    ''' Writes the book with code 808 directly, without saving data, running the program or checking
    ''' for a result file.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub
    Private Sub loadpic()
        Dim strPath As String

        strPath = app.path()
        ' A path ending in a backslash gets "bmp\"; any other path gets "/bmp/". For example,
        ' "C:\App\" becomes "C:\App\bmp\" and "C:\App" becomes "C:\App/bmp/".
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If

        PictureEdit1.Image = Image.FromFile(strPath & "WK-JSJ-1.bmp")
        PictureEdit2.Image = Image.FromFile(strPath & "WK-JSJ-2.bmp")

        PictureEdit3.Image = Image.FromFile(strPath & "WankouParts.jpg")
    End Sub

    Private Sub ComboBoxEdit22_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit22.SelectedIndexChanged
        ComboBoxEdit21.Enabled = True
        ' Setting ComboBoxEdit21 here can raise its own SelectedIndexChanged, so GetXisu_JSJ may
        ' run twice. Both runs give the same value.
        If ComboBoxEdit22.SelectedIndex = 2 Then
            ComboBoxEdit21.SelectedIndex = 0
            ComboBoxEdit21.Enabled = False
        End If

        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit21.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub
    ''' <summary>
    ''' Maps the two selections to a coefficient. Index 0 gives 0.8 or 0.4, and index 1 gives 0.9 or
    ''' 0.5, depending on whether ComboBoxEdit21 is at index 0. Index 2 always gives 1.0. Any other
    ''' index, such as -1, leaves the text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()

        Select Case ComboBoxEdit22.SelectedIndex
            Case 0   '  半直墙式
                If ComboBoxEdit21.SelectedIndex = 0 Then  '   埋藏
                    PopupContainerEdit1.Text = "0.8"
                Else
                    PopupContainerEdit1.Text = "0.4"

                End If

            Case 1   '    扶壁式
                If ComboBoxEdit21.SelectedIndex = 0 Then  '   埋藏
                    PopupContainerEdit1.Text = "0.9"
                Else
                    PopupContainerEdit1.Text = "0.5"
                End If

            Case 2
                PopupContainerEdit1.Text = "1.0"

        End Select
        PopupContainerEdit1.ClosePopup()
    End Sub


    ''' <summary>
    ''' The numeric literals are converted to strings on assignment, so index 1 or 2 gives "0.35".
    ''' An index outside 0 to 3 keeps the old value.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0
                PopupContainerEdit4.Text = 0.3
            Case 1, 2
                PopupContainerEdit4.Text = 0.35
            Case 3
                PopupContainerEdit4.Text = 0.1
        End Select
        PopupContainerEdit4.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                PopupContainerEdit2.Text = 0.16
            Case 1, 2, 3
                PopupContainerEdit2.Text = 0.17
        End Select
        PopupContainerEdit2.ClosePopup()
    End Sub



    ''' <summary>
    ''' Any index other than 0 or 1, including -1 when nothing is selected, gives 3.
    ''' </summary>
    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        If ComboBoxEdit17.SelectedIndex = 0 Then
            PopupContainerEdit3.Text = 1
        ElseIf ComboBoxEdit17.SelectedIndex = 1 Then
            PopupContainerEdit3.Text = 2
        Else
            PopupContainerEdit3.Text = 3
        End If
        PopupContainerEdit3.ClosePopup()
    End Sub
End Class
