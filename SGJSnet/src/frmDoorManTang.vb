' A form that sets shared state and default field values when it opens, loads two diagrams and
' frees them when it closes. On load it sets fixed values, then runs Combo1Click for indexes 2, 3
' and 5 so the fields follow the current combo selections. Combo1Click also reads ComboBoxEdit1
' into m_nGuiFan and glngModSign, which ButtonEdit1_ButtonClick then passes to and takes back from
' frmLiGanJS_GF.ShowMe. The images made by loadpic stay on the picture editors until FormClosed
' disposes them.
Imports DevExpress.XtraEditors.Controls
Partial Public Class frmDoorManTang
    Inherits BaseForm

    Public WithEvents SpinEdit15 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit14 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit13 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit8 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit7 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit9 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit10 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit11 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit12 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit4 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit5 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit6 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents ComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents CheckFloor As DevExpress.XtraEditors.CheckEdit
    Public WithEvents FLLength As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit

#Region "窗体内函数"
#Region "combo1点击事件"
    ''' <summary>
    ''' Only indexes 3 and 5 have branches; any other index goes straight to setControl.
    ''' </summary>
    Private Sub Combo1Click(ByVal Index As Integer)
        ' Index 3 writes defaults by ComboBoxEdit8: 0 sets TextEdit14 to 1700, 1 sets 1900 plus
        ' two combo selections, and any other selection also fills TextEdit15 to TextEdit18.
        If Index = 3 Then
            If ComboBoxEdit8.SelectedIndex = 0 Then
                TextEdit14.Text = 1700
            ElseIf ComboBoxEdit8.SelectedIndex = 1 Then
                TextEdit14.Text = 1900
                ComboBoxEdit2.SelectedIndex = 5
                ComboBoxEdit3.SelectedIndex = 0
            Else
                TextEdit14.Text = 1900
                TextEdit15.Text = 1000
                TextEdit16.Text = 1536
                TextEdit17.Text = 625
                TextEdit18.Text = 80
                ComboBoxEdit2.SelectedIndex = 6
                ComboBoxEdit3.SelectedIndex = 5
            End If
        End If
        If Index = 5 Then
            ' m_nGuiFan copies ComboBoxEdit1's index, and glngModSign is 0 for index 0 and 1 for
            ' any other.
            If ComboBoxEdit1.SelectedIndex = 0 Then
                glngModSign = 0
                m_nGuiFan = ComboBoxEdit1.SelectedIndex
            Else
                m_nGuiFan = ComboBoxEdit1.SelectedIndex
                glngModSign = 1
            End If
            ' TextEdit8 can be edited only for index 0; for any other index it is locked at 1.
            If ComboBoxEdit1.SelectedIndex = 0 Then
                TextEdit8.Enabled = True
            Else
                TextEdit8.Enabled = False
                TextEdit8.Text = 1
            End If
        End If
        setControl()
    End Sub
#End Region
#Region "设置控件新增"
    Private Sub setControl()

    End Sub
#End Region
#Region "loadpic"
    Private Sub loadpic()
        Dim appname = app.path
        ' Picks the separator from the path's last character, so "C:\App\" becomes "C:\App\bmp\"
        ' while a path with no trailing backslash gets "/bmp/".
        If Microsoft.VisualBasic.Right$(appname, 1) = "\" Then
            appname = appname & "bmp\"
        Else
            appname = appname & "/bmp/"
        End If
        ' Image.FromFile throws when a bitmap is missing; the file is closed once its copy is made.
        PictureEdit1.Image = LoadBmpCopy(appname & "23.0.2.bmp")
        PictureEdit2.Image = LoadBmpCopy(appname & "SlDoorM.bmp")
    End Sub

    ''' <summary>
    ''' Returns a Bitmap copy, so the bitmap file is not held open while the form shows the image.
    ''' </summary>
    Private Function LoadBmpCopy(ByVal path As String) As Image
        Using img As Image = Image.FromFile(path)
            Return New Bitmap(img)
        End Using
    End Function
#End Region
    Private Sub frmDoorBeamTemplate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '审核标记
        glngSign = 27
        m_fLiveL_XiShu = 1.4
        ' Combo1Click(5) runs later and overwrites this with ComboBoxEdit1's selected index.
        m_nGuiFan = 0
        Call setControl()


        ' Index 2 matches no branch in Combo1Click, so this call only runs setControl.
        Combo1Click(2)
        '轴心受拉长期效应组合
        Combo1Click(3)
        Combo1Click(5)

        Wind_JSJ1.CheckEdit1.Checked = True
        Wind_JSJ1.CheckEdit1.Visible = False
        Call loadpic()
    End Sub

    Private Sub frmDoorManTang_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The references are kept before the editors are cleared, so the editors no longer point
        ' at the images when they are disposed.
        Dim img1 As Image = PictureEdit1.Image
        Dim img2 As Image = PictureEdit2.Image
        PictureEdit1.Image = Nothing
        PictureEdit2.Image = Nothing
        If img1 IsNot Nothing Then img1.Dispose()
        If img2 IsNot Nothing Then img2.Dispose()
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim b As String
        Dim a As Integer
        ' Packs both values into one comma-separated string, for example "2,3.5", to pass to
        ' ShowMe.
        b = m_int_Jian & "," & m_fLb_Jian
        a = frmLiGanJS_GF.ShowMe(m_nGuiFan, True, b)
        ' Reads the two values back from b by position; Int rounds the first value down to a whole
        ' number.
        m_int_Jian = Int(GetSubStr(b, 1, ","))
        m_fLb_Jian = c2dbl(GetSubStr(b, 2, ","))
        ' A return of -1 leaves m_nGuiFan unchanged, and any other return replaces it.
        If a <> -1 Then
            m_nGuiFan = a
        End If
    End Sub

#End Region

End Class
