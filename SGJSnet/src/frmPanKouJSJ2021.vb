' Declares the designer-managed side of a calculation form derived from BaseForm: the DevExpress
' and WinForms controls it hosts, private fields holding wind-turbine foundation inputs, and its
' construction and disposal. The constructor runs InitializeComponent first, so the control fields
' are assigned before other form code reads them. The L_ fields hold the column-foundation type,
' rebar grade, tube size, strengths, bearing capacity and load value, which are shared by the
' form's members. Dispose releases the component container and then always passes control to the
' base class.
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPanKouJSJ2021
    Inherits BaseForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means any handler declared with Handles on one of these fields is attached when
    ''' the field is assigned and moved to the new control if the field is reassigned.
    ''' </summary>
    Friend WithEvents GroupControl1 As GroupControl
    Friend WithEvents GroupControl2 As GroupControl
    Friend WithEvents GroupControl3 As GroupControl
    Friend WithEvents GroupControl4 As GroupControl
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PopupContainerControl1 As PopupContainerControl
    Friend WithEvents fPro As Repository.RepositoryItemComboBox
    Friend WithEvents fProp As Repository.RepositoryItemComboBox
    ''' <summary>
    ''' RepositoryItemComboBox objects are editor settings that DevExpress grids and bars use for
    ''' in-place editing, not controls placed directly on the form.
    ''' </summary>
    Friend WithEvents RepositoryItemComboBox1 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox2 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox3 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox4 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox5 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox6 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox7 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox8 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox9 As Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox10 As Repository.RepositoryItemComboBox
    Friend WithEvents OkCancel_H1 As OkCancel_H
    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread, so its handlers can update these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TextEdit2 As TextEdit
    Friend WithEvents ComboBoxEdit5 As ComboBoxEdit
    Friend WithEvents TextEdit4 As TextEdit
    Friend WithEvents Label11 As Label
    Friend WithEvents TextEdit1 As TextEdit
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents ComboBoxEdit6 As ComboBoxEdit
    Friend WithEvents Label7 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TextEdit6 As TextEdit
    Friend WithEvents ComboBoxEdit9 As ComboBoxEdit
    Friend WithEvents ComboBoxEdit10 As ComboBoxEdit
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents PopupContainerControl3 As PopupContainerControl
    Friend WithEvents Label20 As Label
    Friend WithEvents PopupContainerControl2 As PopupContainerControl
    Friend WithEvents Label21 As Label
    Friend WithEvents PopupContainerControl4 As PopupContainerControl
    Friend WithEvents Label22 As Label
    Friend WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents TextEdit5 As TextEdit
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents TextEdit41 As TextEdit
    Friend WithEvents Label52 As Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnStructCoff As System.Windows.Forms.Button
    Friend WithEvents LLabel29 As Label
    Friend WithEvents LLabel9 As Label
    Friend WithEvents LLabel14 As Label
    Friend WithEvents LLabel11 As Label
    Friend WithEvents LLabel10 As Label
    Friend WithEvents LGroupControl5 As GroupControl
    Friend WithEvents LLabel20 As Label
    Friend WithEvents LLabel4 As Label
    Friend WithEvents LLabel5 As Label
    Friend WithEvents LLabel27 As Label
    Friend WithEvents LLabel19 As Label
    Friend WithEvents LLabel18 As Label
    Friend WithEvents LLabel17 As Label
    Friend WithEvents LLabel16 As Label
    Friend WithEvents LLabel15 As Label
    Friend WithEvents LPictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LLabel45 As Label
    Friend WithEvents LLabel13 As Label

#Region "-----风机基础局部定义-----"
    ''' <summary>
    ''' Type and rebar grade are each stored twice, as an Integer code and as a String name, so code
    ''' that changes one of a pair must change the other to keep them matching.
    ''' </summary>
    Private L_nType As Integer '柱式基础所属类型
    Private L_strType As String '柱式基础所属类型名称
    Private L_nGang As Integer '钢筋等级
    Private L_strGang As String '钢筋等级名称
    ''' <summary>
    ''' Double fields start at 0 until assigned, so any calculation that divides by these values
    ''' must run only after the inputs have been read.
    ''' </summary>
    Private L_fTubeD As Double  ' 管段内径
    Private L_fTubeT As Double ' 管段壁厚
    Private L_fmat_ii As Double '钢筋抗压强度
    Private L_fmat_AA As Double '地基承载力特征值
    Private L_fmat_ff As Double '钢筋抗拉强度
    Private L_fPmax As Double  '作用于基础上的上部结构荷载设计值
    ''' <summary>
    ''' Like the other String fields here, this is Nothing until it is assigned.
    ''' </summary>
    Private L_strMatName As String

#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this member.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check covers forms with no container-owned components, and the disposing
        ' check keeps the finalizer path from touching managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs whether disposing is True or False, so BaseForm and Form always release
        ' their own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
