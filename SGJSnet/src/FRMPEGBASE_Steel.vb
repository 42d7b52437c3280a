' Runs a pile-foundation calculation form: it validates the input, formats a wind value chosen in
' a popup, keeps labels and buttons in step with the selections, and shows a fixed diagram. Calc
' is the entry point for a run. It checks the TuGrid1 data first, then this form's own CheckData,
' and only then calls UpdateData and, unless IsTableJSS says otherwise, writes the output book.
' The load handler and the selection handlers share loadpic and SetConTrol, so the picture and the
' control states are refreshed the same way after loading and after each change.
Imports UniteText
Imports DevExpress.XtraEditors
Partial Public Class FRMPEGBASE_Steel
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Controls are declared WithEvents so that Handles clauses on this partial class can bind to
    ''' their events.
    ''' </summary>
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit16 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl3 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit19 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraTabControl3 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl4 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage9 As DevExpress.XtraTab.XtraTabPage

#Region "窗口"

    Private Sub FRMPEGBASE_GF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sets the shared glngSign value before any grid or picture setup runs.
        glngSign = 16

        ' Initialises the grid for the option currently selected in ComboBoxEdit9;
        ' ComboBoxEdit9_SelectedIndexChanged later calls SetControl with the same index.
        Me.TuGrid1.InitData(Me.ComboBoxEdit9.SelectedIndex)

        ' Moves GroupControl3 onto GroupControl2's position so that both group boxes occupy the
        ' same spot on TowerParam1.
        Me.TowerParam1.GroupControl3.Left = Me.TowerParam1.GroupControl2.Left
        Me.TowerParam1.GroupControl3.Top = Me.TowerParam1.GroupControl2.Top

        Call loadpic()
        SetConTrol()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        Me.TuGrid1.SetControl(Me.ComboBoxEdit9.SelectedIndex)
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        ' The grid check receives the TextEdit20 value as a Double; a False result ends the run
        ' before this form's own checks.
        If Me.TuGrid1.CheckAllData(c2dbl(Me.TextEdit20.Text)) = False Then Exit Sub

        If CheckData() = False Then Exit Sub

        ' Runs only when both validations passed, so invalid input never reaches UpdateData or the
        ' output book.
        UpdateData(True, Me)
        ' The output book is written only when IsTableJSS returns False for this calType.
        If IsTableJSS(calType) = False Then
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 5, Me, "")
        End If
    End Sub

    Private Function CheckData() As Boolean
        ' Both checks always run, so the user can see two messages in one call. Val turns
        ' non-numeric or empty text into 0, so two empty fields give 0 >= 0 and fail. For example,
        ' a pile spacing of 3 with a cap width of 2.5 gives 3 >= 2.5, so the code shows the
        ' message and returns False. Equal values are rejected as well.
        CheckData = True

        If Val(Me.TextEdit17.Text) >= Val(Me.TextEdit5.Text) Then
            MsgBox("桩间距应小于承台宽度，请检查！")
            CheckData = False
        End If

        If Val(Me.PopupContainerEdit1.Text) >= Val(Me.TextEdit16.Text) Then
            MsgBox("桩空心直径应小于桩直径，请检查！")
            CheckData = False
        End If
    End Function

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        frmGeGou.ShowDialog()
    End Sub

    Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        SetConTrol()
    End Sub

    Private Sub SetConTrol()
        ' The SimpleButton7 dialog can be opened only while CheckEdit3 is ticked.
        If Me.CheckEdit3.Checked = True Then
            Me.SimpleButton7.Enabled = True
        Else
            Me.SimpleButton7.Enabled = False
        End If

        ' Index 0 labels the size field as the pile diameter d(m); any other index, including -1
        ' when nothing is selected, labels it as the pile side length (m).
        If Me.ComboBoxEdit8.SelectedIndex = 0 Then
            Me.Label28.Text = "桩直径d(m)"
        Else
            Me.Label28.Text = "桩边长(m)"
        End If
    End Sub

    Public Overrides Sub SetWind(ByVal dlbT As Double)
        ' Rounds to two decimals for display, for example 1.234 becomes "1.23", and then closes
        ' the popup that PopupContainerEdit4_Popup opened.
        Me.PopupContainerEdit4.Text = Format(dlbT, "0.00")
        Me.PopupContainerEdit4.ClosePopup()
    End Sub

    Private Sub PopupContainerEdit4_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit4.Popup
        ' Passes this form's name and the numeric value of TowerParam1.TextEdit3 to the wind
        ' popup; Val gives 0 if that text is not numeric.
        FrmWindPower_TD1.Init(Me.Name, Val(Me.TowerParam1.TextEdit3.Text))
    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Me.TuGrid1.SetGridRows(Val(Me.SpinEdit1.Text))
    End Sub

    Private Sub loadpic()
        Dim sAppPath As String

        sAppPath = app.path

        ' With a trailing backslash, "C:\App\" becomes "C:\App\bmp\TowerSteel.BMP"; without one,
        ' "C:\App" becomes "C:\App/bmp/TowerSteel.BMP".
        If Strings.Right(sAppPath, 1) = "\" Then
            sAppPath = sAppPath & "bmp\"
        Else
            sAppPath = sAppPath & "/bmp/"
        End If

        ' The old image is disposed only after the new one is assigned, so the control never holds
        ' a disposed image. Disposing it also releases the file lock that Image.FromFile keeps.
        ' Image.FromFile throws if the file is missing.
        Dim oldImage As Image = Me.PictureEdit2.Image
        Me.PictureEdit2.Image = Image.FromFile(sAppPath & "TowerSteel.BMP")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' Reloads the same TowerSteel.BMP file; the checkbox state does not change which image is
        ' loaded.
        Call loadpic()
    End Sub


    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Call loadpic()
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' The picture is reloaded and the size label is then updated to match the new shape
        ' selection.
        Call loadpic()

        SetConTrol()
    End Sub

#End Region

End Class
