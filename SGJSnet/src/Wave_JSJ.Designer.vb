<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wave_JSJ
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
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SuspendLayout()
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(4, 2)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Size = New System.Drawing.Size(150, 20)
        Me.CheckEdit1.TabIndex = 0
        Me.CheckEdit1.Properties.Caption = "考虑波浪力"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.AutoSize = True
        Me.Label1.Text = "波浪长度(m)"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(110, 26)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit1.TabIndex = 2
        Me.TextEdit1.EditValue = "10.00"
        Me.TextEdit1.EnterMoveNextControl = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(190, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.AutoSize = True
        Me.Label2.Text = "波浪高(m)"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(300, 26)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit2.TabIndex = 4
        Me.TextEdit2.EditValue = "1.00"
        Me.TextEdit2.EnterMoveNextControl = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.AutoSize = True
        Me.Label3.Text = "波浪周期(s)"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(110, 50)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit3.TabIndex = 6
        Me.TextEdit3.EditValue = "2.00"
        Me.TextEdit3.EnterMoveNextControl = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(190, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.AutoSize = True
        Me.Label4.Text = "水的重度(kN/m3)"
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(300, 50)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit4.TabIndex = 8
        Me.TextEdit4.EditValue = "9.80"
        Me.TextEdit4.EnterMoveNextControl = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.AutoSize = True
        Me.Label5.Text = "水面上风速"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(110, 71)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(250, 20)
        Me.ComboBoxEdit1.TabIndex = 10
        Me.ComboBoxEdit1.EditValue = "30m/h"
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"30m/h", "70m/h", "海上暴风"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Wave_JSJ
        '
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Name = "Wave_JSJ"
        Me.Size = New System.Drawing.Size(381, 91)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
End Class
