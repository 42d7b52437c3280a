' Writes this form's calculation inputs to a fixed-layout data file and keeps the form's dependent
' controls in step. SaveDataToFile reads each value from the shared Data store by key and writes
' one formatted line per value to CAL_TPANKOU.DAT in the folder returned by getCFGPath. The
' selection handlers work as a chain: ComboBoxEdit1 rebuilds ComboBoxEdit15's item list, and
' ComboBoxEdit15's index then sets the text of PopupContainerEdit3. The Load handler sets
' glngModSign, fills the combos, loads the diagram and material data, and then hides the overlaid
' group panels. Lloadpic both shows the chosen diagram and stores its file name in Data.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList

Partial Public Class frmPanKouJSJ2021
    Inherits BaseForm

    ''' <summary>
    ''' Load hides this control's CheckEdit1, checks it, and fills its three PopupContainerEdit
    ''' fields with starting values.
    ''' </summary>
    Public WithEvents Wind_JSJ1 As Wind_JSJ
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents PopupContainerEdit3 As DevExpress.XtraEditors.PopupContainerEdit
    ''' <summary>
    ''' Its item list is rebuilt whenever ComboBoxEdit1's selection changes, so any index read from
    ''' it depends on which list is loaded.
    ''' </summary>
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Returns True once all 36 lines are written. Returns False if no project is selected or if
    ''' any runtime error occurs while writing.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean

        ' Any runtime error from here on, including a failed FileOpen or a failed Data lookup,
        ' jumps to L0 instead of escaping the method.
        On Error GoTo L0

        Dim FILE_NO As Integer

        Dim stPath As String = getCFGPath()

        ' Precondition: this check runs before any file is opened, so an empty project name leaves
        ' the existing file untouched.
        If 脚手架设置.获取当前工程名() = "" Then
            MsgBox("计算错误，请先选择工程同时安装CFG!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "错误")
            Return False
        End If

        ' The result is set before writing, so reaching Exit Function normally returns True, and
        ' only the L0 handler changes it to False.
        SaveDataToFile = True

        FILE_NO = FreeFile()

        ' OpenMode.Output creates the file or truncates an existing one, so each save replaces the
        ' whole previous content.
        FileOpen(FILE_NO, stPath & "CAL_TPANKOU.DAT", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        ' The file is positional: each line is read back by its place in the sequence, so
        ' reordering, inserting or removing a line shifts every later value. Every value is looked
        ' up with FindValue, read with getdata and passed through formatStr with the same 15, "#",
        ' True arguments.
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式规范选择",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式结构重要性系数",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("钢管强度折减系数",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式立杆的横距数值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式立杆的纵距数值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式步距数值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式立杆钢管直径",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式立杆钢管壁厚",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式水平杆钢管直径",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式水平杆钢管壁厚",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式立杆钢管材质",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式水平杆钢管材质",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式自定义架体自重选择",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式立杆每米结构自重标准值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式连墙件布置",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式连墙件类型",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式脚手架搭设高度",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式是否计算风载",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式基本风压",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式地面粗糙度类别",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式风荷载高度变化系数",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式风荷载体型系数",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式脚手板类型",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式脚手板自重标准值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式栏杆档板类型",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式栏杆脚手板标准值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式安全网自重标准值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式脚手板的铺设层数",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式均布荷载标准值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式同时施工层数",""))), 15, "#", True))
        ' This 32nd line is always the constant "1" and is not read from Data, but it still takes
        ' its slot in the positional layout.
        PrintLine(FILE_NO, formatStr(("1"), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式脚手架地基承载力调整系数",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式基础底面面积",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式地基承载力标准值",""))), 15, "#", True))
        PrintLine(FILE_NO, formatStr((Data.getdata(Data.FindValue("盘扣式内排架距离墙体长度",""))), 15, "#", True))

        FileClose(FILE_NO)

        Exit Function

L0:

        ' The error text is shown to the user, the result becomes False, and the file number is
        ' closed so the handle is not left open.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "错误")
        SaveDataToFile = False

        FileClose(FILE_NO)

    End Function

    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        ' The global is cleared first so that a value left over from an earlier dialog cannot be
        ' mistaken for a new choice.
        gstrReturnVal = ""

        ' The dialog is modal and owned by frmM, so the check below runs only after it closes.
        frmTable.ShowDialog(frmM)

        ' An empty return value leaves the current text unchanged.
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = gstrReturnVal
        End If

    End Sub

    Private Sub SetTips(strT As String)
        WriteTip(strT)
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs)
        frmStructSafeCoff.ShowMe(1)
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        SetConTrol()
    End Sub

    Private Sub SetConTrol()
        ' TextEdit3 can be edited only while CheckEdit1 is checked.
        If CheckEdit1.Checked Then
            TextEdit3.Enabled = True
        Else
            TextEdit3.Enabled = False
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs)

        With ComboBoxEdit15.Properties.Items
            ' Clearing first stops items from piling up when the selection changes more than once.
            .Clear()

            ' Index 0, and any index other than 1 or 2 (including -1 when nothing is selected),
            ' gives the same five-item list. Index 1 gives three items and index 2 gives four.
            If ComboBoxEdit1.SelectedIndex = 0 Then
                .Add("砌筑工程作业脚手架")
                .Add("其他主体结构工程作业脚手架")
                .Add("装饰装修作业脚手架")
                .Add("防护作业脚手架")
                .Add("其他作业脚手架")
            ElseIf ComboBoxEdit1.SelectedIndex = 1 Then
                .Add("防护脚手架")
                .Add("装修脚手架")
                .Add("结构脚手架")
            ElseIf ComboBoxEdit1.SelectedIndex = 2 Then
                .Add("防护脚手架")
                .Add("装修脚手架")
                .Add("砌筑作业脚手架")
                .Add("结构脚手架")

            Else
                .Add("砌筑工程作业脚手架")
                .Add("其他主体结构工程作业脚手架")
                .Add("装饰装修作业脚手架")
                .Add("防护作业脚手架")
                .Add("其他作业脚手架")

            End If

        End With

    End Sub

    Private Sub SetCombo()
        With ComboBoxEdit15.Properties.Items
            .Clear()
            .Add("防护脚手架")
            .Add("装修脚手架")
            .Add("砌筑作业脚手架")
            .Add("结构脚手架")

        End With
        ' Fills the same four items as ComboBoxEdit1 index 2 and preselects the third item.
        ComboBoxEdit15.SelectedIndex = 2
    End Sub

    Private Sub ComboBoxEdit15_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The meaning of ComboBoxEdit15's index depends on which list ComboBoxEdit1 loaded. The
        ' first and last branches share one mapping: 0→3.0, 1→2.0, 2→2.0, 3→1.0, anything
        ' else→3.0.
        If ComboBoxEdit1.SelectedIndex = 0 Then

            Select Case ComboBoxEdit15.SelectedIndex

                Case 0
                    PopupContainerEdit3.Text = "3.0"

                Case 1
                    PopupContainerEdit3.Text = "2.0"

                Case 2
                    PopupContainerEdit3.Text = "2.0"

                Case 3
                    PopupContainerEdit3.Text = "1.0"

                Case 4
                    PopupContainerEdit3.Text = "3.0"

                Case Else
                    PopupContainerEdit3.Text = "3.0"
            End Select

        ElseIf ComboBoxEdit1.SelectedIndex = 1 Or ComboBoxEdit1.SelectedIndex = 2 Then
            ' For lists 1 and 2 the mapping rises with the index: 0→1.0, 1→2.0, and 2 or
            ' above→3.0. For example, ComboBoxEdit1 at 2 and ComboBoxEdit15 at 2 gives "3.0".
            Select Case ComboBoxEdit15.SelectedIndex

                Case 0
                    PopupContainerEdit3.Text = "1.0"

                Case 1
                    PopupContainerEdit3.Text = "2.0"

                Case 2
                    PopupContainerEdit3.Text = "3.0"

                Case 3
                    PopupContainerEdit3.Text = "3.0"

                Case 4
                    PopupContainerEdit3.Text = "3.0"

                Case Else
                    PopupContainerEdit3.Text = "3.0"

            End Select
        Else
            Select Case ComboBoxEdit15.SelectedIndex

                Case 0
                    PopupContainerEdit3.Text = "3.0"

                Case 1
                    PopupContainerEdit3.Text = "2.0"

                Case 2
                    PopupContainerEdit3.Text = "2.0"

                Case 3
                    PopupContainerEdit3.Text = "1.0"

                Case 4
                    PopupContainerEdit3.Text = "3.0"

                Case Else
                    PopupContainerEdit3.Text = "3.0"
            End Select
        End If
        ' The popup is closed after the text is set, so the chosen value is visible at once.
        PopupContainerEdit3.ClosePopup()
    End Sub

    Private Sub TextEdit36_Leave(sender As Object, e As EventArgs) Handles TextEdit36.Leave
        ' Val parses only a leading number, so empty or non-numeric text counts as 0 and triggers
        ' the message. For example, "0.9" fails and "1.05" passes.
        If Val(TextEdit36.Text) < 1.0 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            ' Focus goes back to the field, so the user cannot leave it without correcting the
            ' value.
            TextEdit36.Focus()
        End If
    End Sub
    Private Sub frmLianQ_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The combos are filled before Lloadpic runs, because Lloadpic picks its image from their
        ' selected indexes.
        glngModSign = 1

        Call LLoadCombo()

        Call Lloadpic()

        Call LComboClick()

        Call LmatCalculation() '加载材料特性

        ' Groups 3, 4, 7 and 8 are stacked at group 6's position and hidden, so they share one
        ' area of the form.
        LGroupControl3.Location = LGroupControl6.Location
        LGroupControl3.Visible = False
        LGroupControl4.Location = LGroupControl6.Location
        LGroupControl4.Visible = False
        LGroupControl7.Location = LGroupControl6.Location
        LGroupControl7.Visible = False
        LGroupControl8.Location = LGroupControl6.Location
        LGroupControl8.Visible = False

        Wind_JSJ1.CheckEdit1.Visible = False
        Wind_JSJ1.CheckEdit1.Checked = True

        ' Numeric literals are assigned to Text properties, so each is stored in its string form.
        Wind_JSJ1.PopupContainerEdit3.Text = 0.3
        Wind_JSJ1.PopupContainerEdit1.Text = 1.0
        Wind_JSJ1.PopupContainerEdit2.Text = 1.28

        LComboBoxEdit12.SelectedIndex = 1
    End Sub
    Private Sub Lloadpic()
        Dim A As String
        A = app.Path

        ' A path ending in "\" gets "bmp\". Any other path gets "/bmp/", so "C:\App" becomes
        ' "C:\App/bmp/".
        If Strings.Right(A, 1) = "\" Then
            A = A & "bmp\"
        Else
            A = A & "/bmp/"
        End If
        Dim b As String
        Select Case LComboBoxEdit2.SelectedIndex
            Case 0
                b = "Lian_KouJ.jpg"
            Case 1
                b = "Lian_HanF.jpg"
            Case 2
                b = "Lian_LuoS.jpg"
            Case 3
                b = "Lian_LuoS.jpg"
            Case 4
                b = "Lian_LaJie.jpg"
            Case 5
                b = "Lian_LaCheng.jpg"
                ' Only LComboBoxEdit2 index 5 has variants. LComboBoxEdit12 index 0 picks one of
                ' the K images 1–4 by LComboBoxEdit13, and any other index picks one of the P
                ' images 1–3. For example, indexes 5, 1 and 2 give Lian_LaChengP3.jpg.
                If LComboBoxEdit12.SelectedIndex = 0 Then
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        b = "Lian_LaChengK1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        b = "Lian_LaChengK2.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 2 Then
                        b = "Lian_LaChengK3.jpg"
                    Else
                        b = "Lian_LaChengK4.jpg"
                    End If
                Else
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        b = "Lian_LaChengP1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        b = "Lian_LaChengP2.jpg"
                    Else
                        b = "Lian_LaChengP3.jpg"
                    End If
                End If

            Case Else
                b = "Lian_KouJ.jpg"
        End Select

        ' Only the bare file name is stored, before the folder is prepended, so it is recorded
        ' even if the image file is missing.
        Data.SetValue("连墙件计算书配图", b, "")

        b = A & b
        ' Dir returns an empty string when the file does not exist, so a missing image shows the
        ' message and keeps the old picture.
        If Dir(b, vbNormal) <> "" Then
            Dim oldImage As System.Drawing.Image = LPictureEdit1.Image
            LPictureEdit1.Image = System.Drawing.Bitmap.FromFile(b)
            ' The previous image is disposed only after the new one is assigned, so the control
            ' never holds an image that has already been disposed.
            If oldImage IsNot Nothing Then oldImage.Dispose()

        Else
            MsgBox("加载示意图失败，请查看是否文件缺失。")
        End If
    End Sub
    Private Sub LComboBoxEdit6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LComboBoxEdit6.SelectedIndexChanged
        ' Runs in the same order as Load: the combos are updated first, then the material
        ' properties are recalculated.
        LComboClick()
        LmatCalculation()
    End Sub
End Class
