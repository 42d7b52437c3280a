' Handles the events of an input form. A check box enables an optional group of labels and editors
' and picks which diagram bitmap is shown. A combo index and a spin row count drive the TuGrid1
' grid, and a popup and a dialog fill editor text. On load it sets glngSign to 16, initialises the
' grid, then loads the picture and sets the control state. Calc checks the grid, saves through
' Data.UpdateData, and writes the output book unless IsTableJSS accepts the calc type.
Partial Public Class frmOneBase_GF


    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        TowerParam1.GroupControl3.Left = TowerParam1.GroupControl2.Left
        TowerParam1.GroupControl3.Top = TowerParam1.GroupControl2.Top

        setControl()
        loadpic()
    End Sub
    Private Sub setControl()
        ' Each listed label and editor follows CheckEdit1, so the optional inputs can be edited
        ' only while the box is ticked.
        Label18.Enabled = CheckEdit1.Checked
        Label1.Enabled = CheckEdit1.Checked
        Label2.Enabled = CheckEdit1.Checked
        Label3.Enabled = CheckEdit1.Checked
        Label7.Enabled = CheckEdit1.Checked
        Label5.Enabled = CheckEdit1.Checked

        TextEdit12.Enabled = CheckEdit1.Checked
        TextEdit1.Enabled = CheckEdit1.Checked
        TextEdit2.Enabled = CheckEdit1.Checked
        TextEdit3.Enabled = CheckEdit1.Checked
        ComboBoxEdit4.Enabled = CheckEdit1.Checked
        TextEdit4.Enabled = CheckEdit1.Checked
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        TuGrid1.SetControl(ComboBoxEdit9.SelectedIndex)
    End Sub

    Private Sub frmOneBase_GF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngSign = 16
        TuGrid1.InitData(ComboBoxEdit9.SelectedIndex)
        loadpic()
        setControl()
    End Sub
    Private Sub loadpic()

        Dim sPath As String = app.path()
        ' A path ending in a backslash gets bmp\ appended; any other path gets /bmp/.
        If Strings.Right(sPath, 1) = "\" Then
            sPath = sPath & "bmp\"
        Else
            sPath = sPath & "/bmp/"
        End If
        ' The previous image is kept so it can be disposed once the new bitmap is assigned;
        ' nothing is disposed when no image was set.
        Dim oldImage As Image = PictureEdit1.Image
        If CheckEdit1.Checked = False Then
            PictureEdit1.Image = Image.FromFile(sPath & "3.0.20c.BMP")
        Else
            PictureEdit1.Image = Image.FromFile(sPath & "3.0.20d.BMP")
        End If
        If oldImage IsNot Nothing AndAlso oldImage IsNot PictureEdit1.Image Then oldImage.Dispose()


    End Sub

    Public Overrides Sub Calc(calType As Integer)
        ' Returns before saving if the grid rejects its data for the row count in SpinEdit1.
        If TuGrid1.CheckAllData(SpinEdit1.Text) = False Then Exit Sub
        Data.UpdateData(True, Me) '更新基类对象的容器和数据库
        ' The data is saved in every case; the output book is written only when IsTableJSS returns
        ' False.
        If Not IsTableJSS(calType) Then
            gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 5, Me, "")

        End If
    End Sub
    Public Overrides Sub SetWind(ByVal dlbT As Double)
        ' The value is shown with two decimals, so 3.456 becomes 3.46.
        PopupContainerEdit4.Text = Format(dlbT, "0.00")
        PopupContainerEdit4.ClosePopup()
    End Sub

    Private Sub PopupContainerEdit4_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit4.Popup
        ' Val turns empty or non-numeric tower text into 0.
        FrmWindPower_TD1.Init(Me.Name, Val(TowerParam1.TextEdit3.Text))
    End Sub

    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit1.EditValueChanged
        ' Empty text gives 0 rows, and CInt rounds 2.5 to 2.
        TuGrid1.SetGridRows(CInt(Val(SpinEdit1.Text)))
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Clearing the value first means an empty result after the dialog leaves ButtonEdit1
        ' unchanged.
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1014", True)
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub
End Class
