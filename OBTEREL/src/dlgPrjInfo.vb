''' <summary>
''' 工程信息：工程名称、地点、结构类型、工期、面积、高度、层数、层高、编制单位与编制人。
''' </summary>
Public Class dlgPrjInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ten boxes are created in the loop below in caption order and are only then assigned to
    ''' these names.
    ''' </summary>
    Friend txtPrjName, txtAddress, txtStructType, txtPlanTime, txtArea, txtHeight, txtLayers, txtNormalHeight, txtCompany, txtPreparer As TextBox
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button

    Public Sub New()
        ' The order of these captions decides which box each field gets in the assignments after
        ' the loop. Inserting a caption shifts every later field.
        Dim caps() As String = {"工程名称", "工程地点", "结构类型", "方案完成时间", "占地面积(m²)", "总高度(m)", "层数", "标准层层高(m)", "编制单位", "编制人"}
        Dim boxes(caps.Length - 1) As TextBox
        For i As Integer = 0 To caps.Length - 1
            ' Rows are 28 pixels apart. The tenth row (i = 9) sits at y 267 for the label and y
            ' 264 for the box, just above the buttons at y 300.
            Controls.Add(New Label With {.Text = caps(i), .Location = New Point(12, 15 + i * 28), .Size = New Size(110, 20)})
            boxes(i) = New TextBox With {.Location = New Point(126, 12 + i * 28), .Size = New Size(260, 21)}
            Controls.Add(boxes(i))
        Next
        txtPrjName = boxes(0) : txtAddress = boxes(1) : txtStructType = boxes(2) : txtPlanTime = boxes(3) : txtArea = boxes(4)
        txtHeight = boxes(5) : txtLayers = boxes(6) : txtNormalHeight = boxes(7) : txtCompany = boxes(8) : txtPreparer = boxes(9)
        ' Because this button carries DialogResult OK, clicking it or pressing Enter through
        ' AcceptButton closes the dialog with OK after the click handler has saved the values.
        OK_Button = New Button With {.Text = "确定", .Location = New Point(214, 300), .DialogResult = DialogResult.OK}
        Cancel_Button = New Button With {.Text = "取消", .Location = New Point(304, 300), .DialogResult = DialogResult.Cancel}
        Controls.AddRange(New Control() {OK_Button, Cancel_Button})
        AcceptButton = OK_Button
        CancelButton = Cancel_Button
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(400, 336)
        Text = "工程信息"
    End Sub

    Private Sub dlgPrjInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Each time the form loads, it shows the current shared project values. Cancel leaves them
        ' untouched.
        txtPrjName.Text = sCur_PRJ_Name
        txtAddress.Text = sCur_PRJ_Address
        txtStructType.Text = sCur_StructType
        txtPlanTime.Text = sCur_PlanTimeLimit
        txtArea.Text = sCur_Area
        txtHeight.Text = sCur_TotalHeight
        txtLayers.Text = sCur_Layers
        txtNormalHeight.Text = sCur_NormalHeight
        txtCompany.Text = sCur_PrepareCompany
        txtPreparer.Text = sCur_Preparer
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' Every value is trimmed and stored as text. Numeric fields such as area, height and
        ' layers are not checked.
        sCur_PRJ_Name = Trim(txtPrjName.Text)
        sCur_PRJ_Address = Trim(txtAddress.Text)
        sCur_StructType = Trim(txtStructType.Text)
        sCur_PlanTimeLimit = Trim(txtPlanTime.Text)
        sCur_Area = Trim(txtArea.Text)
        sCur_TotalHeight = Trim(txtHeight.Text)
        sCur_Layers = Trim(txtLayers.Text)
        sCur_NormalHeight = Trim(txtNormalHeight.Text)
        sCur_PrepareCompany = Trim(txtCompany.Text)
        sCur_Preparer = Trim(txtPreparer.Text)
        ' The project is marked modified even if no value changed.
        MDIMain.setDirty(True)
        Close()
    End Sub
End Class
