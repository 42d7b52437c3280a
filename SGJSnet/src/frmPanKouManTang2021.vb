' A slab formwork calculation form collects the user's inputs, checks them, and passes them to an
' external engine, then builds a calculation book from the engine's output. ShowMe prepares the
' form and chooses a diagram and a mode value (glngSign) from its argument. The combo-box handlers
' fill the popup editors with fixed coefficients or enable and disable related text boxes. Calc
' first runs SlabCheckData and SaveDataToFile, then runs JS.exe with the argument PKMANT and waits
' for it to exit. A calculation book is written only if the engine's result file CAL_XXXX.DAT
' exists afterwards.
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports System.Threading
Imports System.Data.SqlClient
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports TX_excel

Partial Public Class frmPanKouManTang2021
    Inherits BaseForm

    Public WithEvents CheckFloor As DevExpress.XtraEditors.CheckEdit
    Public WithEvents FLLength As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' SlabCheckData treats this value as the slab's short side and requires it to be no larger
    ''' than FLLength.
    ''' </summary>
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit36 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit29 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit19 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit

    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean


        Dim strGlPath As String = app.path()
        ' The separator follows the form of app.path: "C:\App\" gives "C:\App\bmp\", while
        ' "C:\App" gives "C:\App/bmp/".
        If Microsoft.VisualBasic.Right(strGlPath, 1) = "\" Then
            strGlPath = strGlPath & "bmp\"
        Else
            strGlPath = strGlPath & "/bmp/"
        End If
        glngModSign = 1
        loadpic()
        setControl()
        ' Only lngSign 1 gives SlabPKM.bmp and glngSign 101; any other value, such as 0 or 2,
        ' gives SlabManT3.png and 102.
        If lngSign = 1 Then
            PictureEdit2.Image = Image.FromFile(strGlPath & "SlabPKM.bmp")
            glngSign = 101
        Else
            PictureEdit2.Image = Image.FromFile(strGlPath & "SlabManT3.png")
            glngSign = 102
        End If

        ' Setting MdiParent before Show opens the form inside the main MDI window.
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Function

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Indexes 0 and 2 let the user edit TextEdit41; any other index locks it and resets its
        ' text to "1".
        If ComboBoxEdit1.SelectedIndex = 0 Then
            TextEdit41.Enabled = True
        ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
            TextEdit41.Enabled = True
        Else
            TextEdit41.Enabled = False
            TextEdit41.Text = System.Convert.ToDouble(1)
        End If
    End Sub

    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        ' Index 0 gives 0.3, indexes 1 and 2 give 0.35, and index 3 gives 0.1; any other index,
        ' such as -1, leaves the text unchanged but still closes the popup.
        Select Case ComboBoxEdit15.SelectedIndex
            Case 0
                PopupContainerEdit5.Text = 0.3
            Case 1
                PopupContainerEdit5.Text = 0.35
            Case 2
                PopupContainerEdit5.Text = 0.35
            Case 3
                PopupContainerEdit5.Text = 0.1
        End Select
        PopupContainerEdit5.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit16_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit16.SelectedIndexChanged
        ' Index 0 gives 0.16 and indexes 1 and 2 give 0.17; other indexes leave the value
        ' unchanged.
        Select Case ComboBoxEdit16.SelectedIndex
            Case 0
                PopupContainerEdit1.Text = 0.16
            Case 1
                PopupContainerEdit1.Text = 0.17
            Case 2
                PopupContainerEdit1.Text = 0.17
        End Select
        PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Every index other than 0 and 1, including -1 for no selection, gives 3.
        If ComboBoxEdit2.SelectedIndex = 0 Then
            PopupContainerEdit4.Text = 1
        ElseIf ComboBoxEdit2.SelectedIndex = 1 Then
            PopupContainerEdit4.Text = 2
        Else
            PopupContainerEdit4.Text = 3
        End If
        PopupContainerEdit4.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        ' Only index 0 enables the four edits; index 1 and every other index disable all of them.
        Select Case ComboBoxEdit9.SelectedIndex
            Case 0
                TextEdit25.Enabled = True
                TextEdit26.Enabled = True
                TextEdit27.Enabled = True
                TextEdit28.Enabled = True
            Case 1
                TextEdit25.Enabled = False
                TextEdit26.Enabled = False
                TextEdit27.Enabled = False
                TextEdit28.Enabled = False
            Case Else
                TextEdit25.Enabled = False
                TextEdit26.Enabled = False
                TextEdit27.Enabled = False
                TextEdit28.Enabled = False
        End Select
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim str As String
        UpdateData(True, Me)
        Dim selectValue As Integer = Val(getdata(FindValue("盘扣式规范选择", "")))
        ' A specification selection of 2 needs gUpdateCheck to pass; otherwise frmMsg is shown and
        ' nothing is validated or run.
        If gUpdateCheck("v6.0") = False And selectValue = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        End If
        gstrReturnVal = ""
        If SlabCheckData() = False Then Exit Sub
        If SaveDataToFile() = False Then Exit Sub
        ' The old result file is deleted first, so finding it after the engine runs means this run
        ' produced it.
        If Dir(getCFGPath() + ("CAL_XXXX.DAT")) <> "" Then
            Kill(getCFGPath() + ("CAL_XXXX.DAT"))
        End If
        str = app.path() & "\JS.exe PKMANT"
        ' With Wait set to True, Shell returns once the engine has exited.
        Shell(str, AppWinStyle.MinimizedFocus, True, -1)
        ' A half-second pause comes after the engine exits and before the result file is checked.
        System.Threading.Thread.Sleep(500)

        If Dir(getCFGPath() + ("CAL_XXXX.DAT")) <> "" Then
            ' For calType 1 with gblnTable set, only a message is shown ("this module does not yet
            ' provide a table-style calculation book"); every other case writes the book with code
            ' 403.
            If calType = 1 Then
                If gblnTable Then
                    MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                Else
                    gclsOutPut.WriteBook(app.path() + "\bmp\", app.path() & "\", 403, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path() + "\bmp\", app.path() & "\", 403, Me, "")
            End If

            If Dir(getCFGPath() + ("CAL_TPANKOUZCJ.dat")) <> "" Then
            End If

        End If
    End Sub

    ''' <summary>
    ''' Both checks always run, so two messages can appear and focus ends on FLWidthRatio. Val turns
    ''' empty or non-numeric text into 0, so an empty FLDays fails (0 &lt; 2); a short side of 6
    ''' against a long side of 4 also fails.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        SlabCheckData = True

        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False
        End If
        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If
    End Function

End Class
