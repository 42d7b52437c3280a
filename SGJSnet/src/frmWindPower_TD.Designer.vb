<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWindPower_TD
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PopupContainerEdit3 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.SuspendLayout()
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(4, 2)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.TabIndex = 0
        Me.CheckEdit1.Properties.Caption = "自定义风荷载参数"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "基本风压(kN/m2)"
        '
        'PopupContainerEdit3
        '
        Me.PopupContainerEdit3.Location = New System.Drawing.Point(150, 22)
        Me.PopupContainerEdit3.Name = "PopupContainerEdit3"
        Me.PopupContainerEdit3.Size = New System.Drawing.Size(70, 20)
        Me.PopupContainerEdit3.TabIndex = 2
        Me.PopupContainerEdit3.EditValue = "0.3"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.AutoSize = True
        Me.Label2.Text = "地面粗糙度类别"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(150, 43)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(70, 20)
        Me.ComboBoxEdit1.TabIndex = 4
        Me.ComboBoxEdit1.EditValue = "A"
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.AutoSize = True
        Me.Label3.Text = "塔身杆件类型"
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(150, 64)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(70, 20)
        Me.ComboBoxEdit6.TabIndex = 6
        Me.ComboBoxEdit6.EditValue = "型钢"
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"型钢", "圆钢管"})
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.AutoSize = True
        Me.Label4.Text = "风荷载体型系数"
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(150, 85)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit4.TabIndex = 8
        Me.TextEdit4.EditValue = "2.40"
        Me.TextEdit4.EnterMoveNextControl = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.AutoSize = True
        Me.Label5.Text = "风振系数(非工作状态)"
        '
        'TextEdit11
        '
        Me.TextEdit11.Location = New System.Drawing.Point(150, 106)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit11.TabIndex = 10
        Me.TextEdit11.EditValue = "0.70"
        Me.TextEdit11.EnterMoveNextControl = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(4, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        Me.Label6.AutoSize = True
        Me.Label6.Text = "风振系数(工作状态)"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(150, 127)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit3.TabIndex = 12
        Me.TextEdit3.EditValue = "0.70"
        Me.TextEdit3.EnterMoveNextControl = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.AutoSize = True
        Me.Label7.Text = "风压等效高度变化系数"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(150, 148)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit2.TabIndex = 14
        Me.TextEdit2.EditValue = "1.28"
        Me.TextEdit2.EnterMoveNextControl = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 172)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 15
        Me.Label8.AutoSize = True
        Me.Label8.Text = "前后片桁架平均充实率"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(150, 169)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit1.TabIndex = 16
        Me.TextEdit1.EditValue = "0.40"
        Me.TextEdit1.EnterMoveNextControl = True
        '
        'frmWindPower_TD
        '
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PopupContainerEdit3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxEdit6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextEdit11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextEdit1)
        Me.Name = "frmWindPower_TD"
        Me.Size = New System.Drawing.Size(230, 192)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents PopupContainerEdit3 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
End Class
