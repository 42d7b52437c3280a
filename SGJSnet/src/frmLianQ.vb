' Windows form that takes a member section for a calculation, shows the matching diagram, and
' works out the section's area and the value held in fmat_ii (the formula used for tubes is the
' radius of gyration). ComboBoxEdit6 picks the section kind, and ComboClick enables only the
' inputs that kind needs and fills ComboBoxEdit7 with steel sizes. The area and gyration values
' are computed in three steps: GetData copies the controls into form-level fields, matCalculation
' works on those fields, and SetData writes the two results back into TextEdit16 and TextEdit17.
' ComboClick must run before matCalculation because the selected ComboBoxEdit7 text becomes
' strGang. Calc pushes form data through UpdateData and, unless IsTableJSS holds, writes the
' output book.
Partial Public Class frmLianQ
    Inherits SGJSnet.BaseForm

    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Public WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit29 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit30 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents TextEdit31 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit13 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Runs the setup steps in a fixed order: the combos are loaded, the diagram is chosen, the
    ''' section inputs are enabled and filled, and only then are area and gyration computed from
    ''' those selections.
    ''' </summary>
    Private Sub frmLianQ_Load(sender As Object, e As EventArgs)
        glngModSign = 1
        LoadCombo()
        loadpic()
        ComboClick()
        matCalculation()

        ' GroupControl3, 4, 7 and 8 are moved onto GroupControl6's position and hidden, so the
        ' panels share one spot and only GroupControl6 is visible there at load.
        GroupControl3.Location = GroupControl6.Location
        GroupControl3.Visible = False

        GroupControl4.Location = GroupControl6.Location
        GroupControl4.Visible = False

        GroupControl7.Location = GroupControl6.Location
        GroupControl7.Visible = False

        GroupControl8.Location = GroupControl6.Location
        GroupControl8.Visible = False

        '模板参数
        Wind_JSJ1.CheckEdit1.Visible = False
        ' CheckEdit1 is hidden but forced on, so the user cannot change its state.
        Wind_JSJ1.CheckEdit1.Checked = True
        '相同高度
        Wind_JSJ1.PopupContainerEdit3.Text = 0.3
        ' These Double literals are turned into text by implicit conversion, so 1.0 shows as "1"
        ' and 1.28 as "1.28".
        Wind_JSJ1.PopupContainerEdit1.Text = 1.0
        Wind_JSJ1.PopupContainerEdit2.Text = 1.28       '风振系数
        ' The pattern keeps three decimals, so 0.384 is shown as "0.384".
        TextEdit19.Text = Format(0.384, "###0.000")       '单元模板风荷载标准值
    End Sub


    ''' <summary>
    ''' UpdateData runs for every calType, before the output step. The book is written only when
    ''' IsTableJSS returns False, and it is given the bmp folder, the application folder, the form
    ''' and an empty key.
    ''' </summary>
    Public Overrides Sub Calc(calType As Integer)
        Dim key = ""

        UpdateData(True, Me)

        If Not IsTableJSS(calType) Then
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 616L, Me, key)
        End If

    End Sub

    ''' <summary>
    ''' Picks the diagram file from ComboBoxEdit2, and for index 5 also from ComboBoxEdit12 and
    ''' ComboBoxEdit13. It records the bare file name with SetValue, then loads the image into
    ''' PictureEdit1 if the file exists.
    ''' </summary>
    Private Sub loadpic()
        Dim strPath As String = app.path
        ' The separator follows the application path: a path ending in a backslash gets "bmp\",
        ' and any other path gets "/bmp/".
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If

        Dim strTuPianName As String

        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                strTuPianName = "Lian_KouJ.jpg"
            Case 1
                strTuPianName = "Lian_HanF.jpg"
            Case 2
                strTuPianName = "Lian_LuoS.jpg"
            ' Indexes 2 and 3 share one diagram.
            Case 3
                strTuPianName = "Lian_LuoS.jpg"
            Case 4
                strTuPianName = "Lian_LaJie.jpg"
            Case 5
                strTuPianName = "Lian_LaCheng.jpg"
                ' ComboBoxEdit12 index 0 selects the K series (indexes 0 to 2, with any other
                ' index giving K4), and other indexes select the P series (indexes 0 and 1, with
                ' any other index giving P3). For example, indexes 1 and 2 give
                ' Lian_LaChengP3.jpg.
                If ComboBoxEdit12.SelectedIndex = 0 Then
                    If ComboBoxEdit13.SelectedIndex = 0 Then
                        strTuPianName = "Lian_LaChengK1.jpg"
                    ElseIf ComboBoxEdit13.SelectedIndex = 1 Then
                        strTuPianName = "Lian_LaChengK2.jpg"
                    ElseIf ComboBoxEdit13.SelectedIndex = 2 Then
                        strTuPianName = "Lian_LaChengK3.jpg"
                    Else
                        strTuPianName = "Lian_LaChengK4.jpg"
                    End If
                Else
                    If ComboBoxEdit13.SelectedIndex = 0 Then
                        strTuPianName = "Lian_LaChengP1.jpg"
                    ElseIf ComboBoxEdit13.SelectedIndex = 1 Then
                        strTuPianName = "Lian_LaChengP2.jpg"
                    Else
                        strTuPianName = "Lian_LaChengP3.jpg"
                    End If
                End If

            ' An index of -1 (nothing selected) or an unexpected index falls back to the first
            ' diagram.
            Case Else
                strTuPianName = "Lian_KouJ.jpg"
        End Select

        ' The name is stored before the folder is prepended, so the stored value holds no path.
        SetValue("连墙件计算书配图", strTuPianName, "")
        strTuPianName = strPath & strTuPianName
        ' Dir returns an empty string when the file is absent, which leads to the warning message
        ' instead of an exception from Image.FromFile.
        If Dir(strTuPianName) <> "" Then

            Dim oldImage As Image = PictureEdit1.Image
            ' The new image is assigned before the old one is disposed, so the control never holds
            ' a disposed image.
            PictureEdit1.Image = Image.FromFile(strTuPianName)
            If oldImage IsNot Nothing Then oldImage.Dispose()

        Else
            MsgBox("加载示意图失败，请查看是否文件缺失。")
        End If
    End Sub


    ''' <summary>
    ''' A change of section kind re-applies the enabled states and the size list, then recomputes
    ''' area and gyration for the new kind.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        ComboClick()
        matCalculation()
    End Sub

    ''' <summary>
    ''' Every dependent control is first re-enabled, then each case disables the ones its kind does
    ''' not use. This way no state is left over from the previous selection.
    ''' </summary>
    Private Sub ComboClick()
        Label16.Enabled = True
        ComboBoxEdit7.Enabled = True
        Label27.Enabled = True
        Label4.Enabled = True
        Label5.Enabled = True
        ComboBoxEdit10.Enabled = True
        ComboBoxEdit8.Enabled = True
        Label17.Enabled = True
        TextEdit16.Enabled = True
        Label18.Enabled = True
        TextEdit17.Enabled = True
        Label19.Enabled = True
        TextEdit18.Enabled = True
        Label20.Enabled = True
        TextEdit9.Enabled = True

        Select Case ComboBoxEdit6.SelectedIndex
            Case 0
                Label16.Enabled = False
                ComboBoxEdit7.Enabled = False
                Label20.Enabled = False
                TextEdit9.Enabled = False
                ' Kind 0 takes its data from the tube diameter and thickness combos, so the steel
                ' size list is emptied.
                ComboBoxEdit7.Properties.Items.Clear()
            Case 1
                Label27.Enabled = False
                Label4.Enabled = False
                Label5.Enabled = False
                ComboBoxEdit10.Enabled = False
                ComboBoxEdit8.Enabled = False
                Label20.Enabled = False
                TextEdit9.Enabled = False
                With Me.ComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("10号工字钢") :
                    .Add("12.6号工字钢") : .Add("14号工字钢") : .Add("16号工字钢") : .Add("18号工字钢") : .Add("20a号工字钢") : .Add("20b号工字钢") : .Add("22a号工字钢") : .Add("22b号工字钢") : .Add("25a号工字钢") : .Add("25b号工字钢") : .Add("28a号工字钢") : .Add("28b号工字钢") : .Add("32a号工字钢") : .Add("32b号工字钢") : .Add("32c号工字钢") : .Add("36a号工字钢")
                    .Add("36b号工字钢") : .Add("36c号工字钢") : .Add("40a号工字钢") : .Add("40b号工字钢") : .Add("40c号工字钢") : .Add("45a号工字钢") : .Add("45b号工字钢") : .Add("45c号工字钢") : .Add("50a号工字钢") : .Add("50b号工字钢") : .Add("50c号工字钢") : .Add("56a号工字钢") : .Add("56b号工字钢") : .Add("56c号工字钢") : .Add("63a号工字钢") : .Add("63b号工字钢") : .Add("63c号工字钢")
                End With
                ' The list is rebuilt on every change, so the selection is reset to the first
                ' size.
                ComboBoxEdit7.SelectedIndex = 0
            Case 2
                Label27.Enabled = False
                Label4.Enabled = False
                Label5.Enabled = False
                ComboBoxEdit10.Enabled = False
                ComboBoxEdit8.Enabled = False
                Label20.Enabled = False
                TextEdit9.Enabled = False
                With Me.ComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("[5槽钢") : .Add("[6.3槽钢") : .Add("[8槽钢") : .Add("[10槽钢") : .Add("[12.6槽钢") : .Add("[14a槽钢") : .Add("[14b槽钢") : .Add("[16a槽钢") : .Add("[16b槽钢") : .Add("[18a槽钢") : .Add("[18b槽钢") : .Add("[20a槽钢") : .Add("[20b槽钢") : .Add("[22a槽钢") : .Add("[22b槽钢") : .Add("[25a槽钢") : .Add("[25b槽钢") : .Add("[25c槽钢") : .Add("[28a槽钢") : .Add("[28b槽钢") : .Add("[28c槽钢") : .Add("[32a槽钢") : .Add("[32b槽钢") : .Add("[32c槽钢") : .Add("[36a槽钢") : .Add("[36b槽钢") : .Add("[36c槽钢") : .Add("[40a槽钢") : .Add("[40b槽钢") : .Add("[40c槽钢")
                End With
                ComboBoxEdit7.SelectedIndex = 0
            Case 3
                Label27.Enabled = False
                Label4.Enabled = False
                Label5.Enabled = False
                ComboBoxEdit10.Enabled = False
                ComboBoxEdit8.Enabled = False
                Label20.Enabled = False
                TextEdit9.Enabled = False
                With Me.ComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("角钢L20X3") : .Add("角钢L20X4") : .Add("角钢L25X3") : .Add("角钢L25X4") : .Add("角钢L30X3") : .Add("角钢L30X4") : .Add("角钢L36X3") : .Add("角钢L36X4") : .Add("角钢L36X5") : .Add("角钢L40X3") : .Add("角钢L40X4") : .Add("角钢L40X5") : .Add("角钢L45X3") : .Add("角钢L45X4") : .Add("角钢L45X5") : .Add("角钢L45X6") : .Add("角钢L50X3") : .Add("角钢L50X4") : .Add("角钢L50X5") : .Add("角钢L50X6") : .Add("角钢L56X3") : .Add("角钢L56X4") : .Add("角钢L56X5") : .Add("角钢L56X8") : .Add("角钢L63X4") : .Add("角钢L63X5") : .Add("角钢L63X6") : .Add("角钢L63X8") : .Add("角钢L63X10") : .Add("角钢L70X4") : .Add("角钢L70X5") : .Add("角钢L70X6") : .Add("角钢L70X7") : .Add("角钢L70X8") : .Add("角钢L75X5") : .Add("角钢L75X6") : .Add("角钢L75X7") : .Add("角钢L75X8") : .Add("角钢L75X10") : .Add("角钢L80X5") : .Add("角钢L80X6") : .Add("角钢L80X7") : .Add("角钢L80X8") : .Add("角钢L80X10") : .Add("角钢L90X6") : .Add("角钢L90X7") : .Add("角钢L90X8") : .Add("角钢L90X10") : .Add("角钢L90X12") : .Add("角钢L100X6") : .Add("角钢L100X7") : .Add("角钢L100X8") : .Add("角钢L100X10") : .Add("角钢L100X12") : .Add("角钢L100X14") : .Add("角钢L100X16") : .Add("角钢L110X7") : .Add("角钢L110X8") : .Add("角钢L110X10") : .Add("角钢L110X12") : .Add("角钢L110X14") : .Add("角钢L125X8") : .Add("角钢L125X10") : .Add("角钢L125X12") : .Add("角钢L125X14") : .Add("角钢L140X10") : .Add("角钢L140X12") : .Add("角钢L140X14") : .Add("角钢L140X16") : .Add("角钢L160X10") : .Add("角钢L160X12") : .Add("角钢L160X14") : .Add("角钢L160X16") : .Add("角钢L180X12") : .Add("角钢L180X14") : .Add("角钢L180X16") : .Add("角钢L180X18") : .Add("角钢L200X14") : .Add("角钢L200X16") : .Add("角钢L200X18") : .Add("角钢L200X20") : .Add("角钢L200X24")
                End With
                ' Index 20 in this list is "角钢L56X3", which becomes the default angle size.
                ComboBoxEdit7.SelectedIndex = 20
            ' Kind 4 leaves only TextEdit9 and its label enabled among these controls.
            ' ComboBoxEdit7 keeps whatever items the previous kind put in it.
            Case 4
                Label16.Enabled = False
                ComboBoxEdit7.Enabled = False
                Label27.Enabled = False
                Label4.Enabled = False
                Label5.Enabled = False
                ComboBoxEdit10.Enabled = False
                ComboBoxEdit8.Enabled = False
                Label17.Enabled = False
                TextEdit16.Enabled = False
                Label18.Enabled = False
                TextEdit17.Enabled = False
                Label19.Enabled = False
                TextEdit18.Enabled = False
            ' Kind 5 keeps the area, gyration and TextEdit18 inputs enabled, so those values come
            ' from what the user types.
            Case 5
                Label16.Enabled = False
                ComboBoxEdit7.Enabled = False
                Label27.Enabled = False
                Label4.Enabled = False
                Label5.Enabled = False
                ComboBoxEdit10.Enabled = False
                ComboBoxEdit8.Enabled = False
                Label20.Enabled = False
                TextEdit9.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Reads the controls, then computes area and gyration according to the section kind, and
    ''' writes both back formatted. Kinds other than 0 to 3 skip the computation.
    ''' </summary>
    Private Sub matCalculation()
        GetData()
        Select Case nType
            Case 0
                strMatName = "钢管Φ" & ComboBoxEdit10.Text & "×" & ComboBoxEdit8.Text & "mm"
                Dim D, T, d0 As Double
                D = fTubeD
                T = fTubeT
                ' d0 is the inner diameter. For example, D = 48 and T = 3.5 give d0 = 41.
                d0 = D - T * 2

                ' This guard runs after d0 has been computed, so it only changes the D used in the
                ' two formulas below.
                If D <= 0 Then
                    D = 0.0001
                End If
                ' For D = 48 and d0 = 41, the square root of 2304 + 1681 is about 63.13, divided
                ' by 4 this gives about 15.78, shown as "15.78".
                fmat_ii = (D ^ 2 + d0 ^ 2) ^ 0.5 / 4

                ' For D = 48 and d0 = 41, (2304 - 1681) × π / 4 is about 489.30. The π constant is
                ' a Single literal, so it carries only about seven significant digits.
                fmat_AA = (D * D - d0 * d0) * 3.1415926F / 4


            ' I-beams and channels are looked up in the steel table by their display text exactly
            ' as listed in ComboBoxEdit7.
            Case 1, 2
                strMatName = strGang
                fmat_ii = yTable.GetModelSteelHuiZhuan(strMatName)
                fmat_AA = yTable.GetModelSteelA(strMatName)

            Case 3
                ' Angle names are passed through trans before the table lookup, unlike the I-beam
                ' and channel names.
                strMatName = trans(strGang)
                fmat_ii = yTable.GetModelSteelHuiZhuan(strMatName)
                fmat_AA = yTable.GetModelSteelA(strMatName)

        End Select
        ' For kinds 4 and 5, fmat_AA and fmat_ii still hold the values GetData read from
        ' TextEdit16 and TextEdit17, so they are only reformatted here.
        SetData()
    End Sub

    ''' <summary>
    ''' Val reads only the leading numeric part of the text and returns 0 for empty or non-numeric
    ''' text. For example, "3.5mm" gives 3.5 and "" gives 0.
    ''' </summary>
    Private Sub GetData()
        nType = ComboBoxEdit6.SelectedIndex
        strType = ComboBoxEdit6.Text
        nGang = ComboBoxEdit7.SelectedIndex
        strGang = ComboBoxEdit7.Text
        fTubeD = Val(ComboBoxEdit10.Text)
        fTubeT = Val(ComboBoxEdit8.Text)
        fmat_AA = Val(TextEdit16.Text)
        fmat_ii = Val(TextEdit17.Text)
        fmat_ff = Val(TextEdit18.Text)
        fPmax = Val(TextEdit9.Text)

    End Sub
    ''' <summary>
    ''' Only the area and gyration are written back, both rounded to two decimals by the format.
    ''' fmat_ff and fPmax are left in their text boxes as the user typed them.
    ''' </summary>
    Private Sub SetData()
        TextEdit17.Text = Format(fmat_ii, "###0.00")
        TextEdit16.Text = Format(fmat_AA, "###0.00")
    End Sub

End Class
