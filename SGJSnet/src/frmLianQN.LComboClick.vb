' Runs a form for a connecting-member check: it switches which inputs are editable based on the
' member type, shows the matching diagram, and derives section area and radius of gyration from
' the inputs. On load, the combos are filled before the picture and enablement code reads their
' selections. LComboClick rebuilds the profile list before LmatCalculation reads it. LGetData,
' LmatCalculation and LSetData pass values through shared fields (nType, strGang, fTubeD, fTubeT,
' fmat_AA, fmat_ii and others): text boxes are read in, the section properties are replaced for
' the chosen type, and A and i are written back. Calc pushes the form data through UpdateData and
' then writes the report unless IsTableJSS says otherwise.
Partial Public Class frmLianQN
    Inherits BaseForm

    Public WithEvents LTextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LTextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents LTextEdit24 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LCheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents LTextEdit19 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Composite wind input control; on load its CheckEdit1 and three PopupContainerEdit fields are
    ''' given fixed starting values.
    ''' </summary>
    Public WithEvents LWind_JSJ1 As Wind_JSJ
    Public WithEvents LTextEdit7 As DevExpress.XtraEditors.TextEdit

    Private Sub frmLianQ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1

        ' The order matters: Lloadpic reads LComboBoxEdit2/12/13 selections, and LComboClick must
        ' fill LComboBoxEdit7 before LmatCalculation reads its text through LGetData.
        LLoadCombo()
        Lloadpic()
        LComboClick()
        LmatCalculation()

        ' Groups 3, 4, 7 and 8 are stacked onto group 6's position and hidden, so they share one
        ' slot and only the visible one shows there.
        LGroupControl3.Location = LGroupControl6.Location
        LGroupControl3.Visible = False
        LGroupControl4.Location = LGroupControl6.Location
        LGroupControl4.Visible = False
        LGroupControl7.Location = LGroupControl6.Location
        LGroupControl7.Visible = False
        LGroupControl8.Location = LGroupControl6.Location
        LGroupControl8.Visible = False

        ' 负风荷载标准值
        LWind_JSJ1.CheckEdit1.Visible = False
        ' The checkbox is hidden from the user but forced on, so that option is always in effect
        ' for this form.
        LWind_JSJ1.CheckEdit1.Checked = True

        LWind_JSJ1.PopupContainerEdit3.Text = 0.3
        LWind_JSJ1.PopupContainerEdit1.Text = 1
        LWind_JSJ1.PopupContainerEdit2.Text = 1.28

        ' A fixed literal formatted to three decimals ("0.384"); nothing in this code recomputes
        ' it when the popup values above change.
        LTextEdit19.Text = Format(0.384, "###0.000")
    End Sub
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strName As String = ""

        ' Moves the form's control values into the data model before any output is produced, so
        ' the report reflects the current inputs.
        Call UpdateData(True, Me)

        If IsTableJSS(calType) = False Then
            ' Report output is written from the bmp folder and application folder; it is skipped
            ' when IsTableJSS returns True for this calType.
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 616, Me, "")
        End If
    End Sub

    Private Sub Lloadpic()
        Dim bmpPath As String
        Dim bmp As String
        bmpPath = app.path
        ' Keeps exactly one separator, e.g. "C:\App" and "C:\App\" both become "C:\App\bmp\".
        If Strings.Right(bmpPath, 1) = "\" Then
            bmpPath = bmpPath & "bmp\"
        Else
            bmpPath = bmpPath & "\bmp\"
        End If

        ' The connection type picks the diagram. Case Else covers an empty selection (-1), which
        ' falls back to the first picture.
        Select Case LComboBoxEdit2.SelectedIndex
            Case 0
                bmp = "Lian_KouJ.jpg"
            Case 1
                bmp = "Lian_HanF.jpg"
            Case 2
                bmp = "Lian_LuoS.jpg"
            Case 3
                bmp = "Lian_LuoS.jpg"
            Case 4
                bmp = "Lian_LaJie.jpg"
            Case 5
                bmp = "Lian_LaCheng.jpg"
                ' Only type 5 depends on the other two combos: LComboBoxEdit12 index 0 gives the K
                ' variants (13 at 0 → K1, otherwise K2); any other index gives P1, P2 or P3 from
                ' LComboBoxEdit13 index 0, 1 or other.
                If LComboBoxEdit12.SelectedIndex = 0 Then
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        bmp = "Lian_LaChengK1.jpg"
                    Else
                        bmp = "Lian_LaChengK2.jpg"
                    End If
                Else
                    If LComboBoxEdit13.SelectedIndex = 0 Then
                        bmp = "Lian_LaChengP1.jpg"
                    ElseIf LComboBoxEdit13.SelectedIndex = 1 Then
                        bmp = "Lian_LaChengP2.jpg"
                    Else
                        bmp = "Lian_LaChengP3.jpg"
                    End If
                End If
            Case Else
                bmp = "Lian_KouJ.jpg"
        End Select

        ' Stores the bare file name before the folder is prepended, so the stored value does not
        ' depend on the install path.
        SetValue("连墙件计算书配图", bmp, "")

        bmp = bmpPath & bmp
        ' Dir returns an empty string when the file is absent, and the user is told instead of an
        ' exception being raised by FromFile.
        If Dir(bmp) <> "" Then
            ' The previous image is disposed only after the new one is assigned, so the control
            ' never shows a disposed bitmap. Image.FromFile keeps its file locked until disposal.
            Dim oldImage As System.Drawing.Image = LPictureEdit1.Image
            LPictureEdit1.Image = System.Drawing.Image.FromFile(bmp)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Else
            MsgBox("加载示意图失败，请查看是否文件缺失。")
        End If

    End Sub
    ''' <summary>
    ''' Enablement is refreshed before recomputing because LComboClick repopulates LComboBoxEdit7
    ''' and resets its selection, which LGetData then reads.
    ''' </summary>
    Private Sub LComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LComboClick()
        LmatCalculation()
    End Sub
    ''' <summary>
    ''' Every control is first re-enabled, so each case only has to disable what it does not use.
    ''' Without this reset, fields disabled for an earlier type would stay disabled after switching.
    ''' </summary>
    Private Sub LComboClick()

        LLabel16.Enabled = True
        LComboBoxEdit7.Enabled = True
        LLabel27.Enabled = True
        LLabel4.Enabled = True
        LLabel5.Enabled = True
        LComboBoxEdit10.Enabled = True
        LComboBoxEdit8.Enabled = True
        LLabel17.Enabled = True
        LTextEdit16.Enabled = True
        LLabel18.Enabled = True
        LTextEdit17.Enabled = True
        LLabel19.Enabled = True
        LTextEdit18.Enabled = True

        LLabel20.Enabled = True
        LTextEdit9.Enabled = True


        Select Case LComboBoxEdit6.SelectedIndex
            ' Type 0 (tube) takes its size from the diameter and wall-thickness combos, so the
            ' profile list is emptied and disabled.
            Case 0
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False

                With LComboBoxEdit7.Properties.Items
                    .Clear()

                End With
            Case 1
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False

                With LComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("10号工字钢")
                    .Add("12.6号工字钢")
                    .Add("14号工字钢")
                    .Add("16号工字钢")
                    .Add("18号工字钢")
                    .Add("20a号工字钢")
                    .Add("20b号工字钢")
                    .Add("22a号工字钢")
                    .Add("22b号工字钢")
                    .Add("25a号工字钢")
                    .Add("25b号工字钢")
                    .Add("28a号工字钢")
                    .Add("28b号工字钢")
                    .Add("32a号工字钢")
                    .Add("32b号工字钢")
                    .Add("32c号工字钢")
                    .Add("36a号工字钢")
                    .Add("36b号工字钢")
                    .Add("36c号工字钢")
                    .Add("40a号工字钢")
                    .Add("40b号工字钢")
                    .Add("40c号工字钢")
                    .Add("45a号工字钢")
                    .Add("45b号工字钢")
                    .Add("45c号工字钢")
                    .Add("50a号工字钢")
                    .Add("50b号工字钢")
                    .Add("50c号工字钢")
                    .Add("56a号工字钢")
                    .Add("56b号工字钢")
                    .Add("56c号工字钢")
                    .Add("63a号工字钢")
                    .Add("63b号工字钢")
                    .Add("63c号工字钢")

                    ' Assigning SelectedIndex gives the freshly filled list a default, so strGang
                    ' is never empty for types 1 to 3.
                    LComboBoxEdit7.SelectedIndex = 0

                End With

            Case 2
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False

                With LComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("[5槽钢")
                    .Add("[6.3槽钢")
                    .Add("[8槽钢")
                    .Add("[10槽钢")
                    .Add("[12.6槽钢")
                    .Add("[14a槽钢")
                    .Add("[14b槽钢")
                    .Add("[16a槽钢")
                    .Add("[16b槽钢")
                    .Add("[18a槽钢")
                    .Add("[18b槽钢")
                    .Add("[20a槽钢")
                    .Add("[20b槽钢")
                    .Add("[22a槽钢")
                    .Add("[22b槽钢")
                    .Add("[25a槽钢")
                    .Add("[25b槽钢")
                    .Add("[25c槽钢")
                    .Add("[28a槽钢")
                    .Add("[28b槽钢")
                    .Add("[28c槽钢")
                    .Add("[32a槽钢")
                    .Add("[32b槽钢")
                    .Add("[32c槽钢")
                    .Add("[36a槽钢")
                    .Add("[36b槽钢")
                    .Add("[36c槽钢")
                    .Add("[40a槽钢")
                    .Add("[40b槽钢")
                    .Add("[40c槽钢")
                    LComboBoxEdit7.SelectedIndex = 0
                End With
            Case 3
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False

                With LComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("角钢L20X3")
                    .Add("角钢L20X4")
                    .Add("角钢L25X3")
                    .Add("角钢L25X4")
                    .Add("角钢L30X3")
                    .Add("角钢L30X4")
                    .Add("角钢L36X3")
                    .Add("角钢L36X4")
                    .Add("角钢L36X5")
                    .Add("角钢L40X3")
                    .Add("角钢L40X4")
                    .Add("角钢L40X5")
                    .Add("角钢L45X3")
                    .Add("角钢L45X4")
                    .Add("角钢L45X5")
                    .Add("角钢L45X6")
                    .Add("角钢L50X3")
                    .Add("角钢L50X4")
                    .Add("角钢L50X5")
                    .Add("角钢L50X6")
                    .Add("角钢L56X3")
                    .Add("角钢L56X4")
                    .Add("角钢L56X5")
                    .Add("角钢L56X8")
                    .Add("角钢L63X4")
                    .Add("角钢L63X5")
                    .Add("角钢L63X6")
                    .Add("角钢L63X8")
                    .Add("角钢L63X10")
                    .Add("角钢L70X4")
                    .Add("角钢L70X5")
                    .Add("角钢L70X6")
                    .Add("角钢L70X7")
                    .Add("角钢L70X8")
                    .Add("角钢L75X5")
                    .Add("角钢L75X6")
                    .Add("角钢L75X7")
                    .Add("角钢L75X8")
                    .Add("角钢L75X10")
                    .Add("角钢L80X5")
                    .Add("角钢L80X6")
                    .Add("角钢L80X7")
                    .Add("角钢L80X8")
                    .Add("角钢L80X10")
                    .Add("角钢L90X6")
                    .Add("角钢L90X7")
                    .Add("角钢L90X8")
                    .Add("角钢L90X10")
                    .Add("角钢L90X12")
                    .Add("角钢L100X6")
                    .Add("角钢L100X7")
                    .Add("角钢L100X8")
                    .Add("角钢L100X10")
                    .Add("角钢L100X12")
                    .Add("角钢L100X14")
                    .Add("角钢L100X16")
                    .Add("角钢L110X7")
                    .Add("角钢L110X8")
                    .Add("角钢L110X10")
                    .Add("角钢L110X12")
                    .Add("角钢L110X14")
                    .Add("角钢L125X8")
                    .Add("角钢L125X10")
                    .Add("角钢L125X12")
                    .Add("角钢L125X14")
                    .Add("角钢L140X10")
                    .Add("角钢L140X12")
                    .Add("角钢L140X14")
                    .Add("角钢L140X16")
                    .Add("角钢L160X10")
                    .Add("角钢L160X12")
                    .Add("角钢L160X14")
                    .Add("角钢L160X16")
                    .Add("角钢L180X12")
                    .Add("角钢L180X14")
                    .Add("角钢L180X16")
                    .Add("角钢L180X18")
                    .Add("角钢L200X14")
                    .Add("角钢L200X16")
                    .Add("角钢L200X18")
                    .Add("角钢L200X20")
                    .Add("角钢L200X24")
                    ' The angle list defaults to index 20, "角钢L56X3", not the first entry.
                    LComboBoxEdit7.SelectedIndex = 20
                End With
            ' Type 4 is the only case that leaves LLabel20 and LTextEdit9 (read into fPmax)
            ' enabled, and it disables the A, i and f fields as well as every section selector.
            Case 4
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False

                LLabel17.Enabled = False
                LTextEdit16.Enabled = False
                LLabel18.Enabled = False
                LTextEdit17.Enabled = False
                LLabel19.Enabled = False
                LTextEdit18.Enabled = False
            ' Type 5 disables all section selectors but leaves LTextEdit16 to 18 editable, so A, i
            ' and f are typed in directly.
            Case 5
                LLabel16.Enabled = False
                LComboBoxEdit7.Enabled = False
                LLabel27.Enabled = False
                LLabel4.Enabled = False
                LLabel5.Enabled = False
                LComboBoxEdit10.Enabled = False
                LComboBoxEdit8.Enabled = False
                LLabel20.Enabled = False
                LTextEdit9.Enabled = False
        End Select
    End Sub
    Private Sub LmatCalculation()
        Dim Dd As Double
        Dim Di As Double
        Dim Dt As Double
        ' LGetData first loads fmat_AA and fmat_ii from the text boxes. For nType 4, 5 or -1 no
        ' case below matches, so those typed values pass through unchanged and LSetData just
        ' rewrites them rounded to two decimals.
        Call LGetData()

        Select Case nType
            Case 0              '钢管、由用户输入的钢材直径及壁厚

                strMatName = "钢管Φ" & LComboBoxEdit10.Text & "×" & LComboBoxEdit8.Text & "mm"
                Dd = fTubeD
                Dt = fTubeT
                ' Inner diameter is outer minus two walls, e.g. Dd=48, Dt=3.5 gives Di=41.
                Di = Dd - Dt * 2.0#
                ' The clamp keeps Dd positive for the formulas below. Di has already been derived
                ' from the entered value, so only the outer diameter is affected.
                If Dd <= 0 Then
                    Dd = 0.0001
                End If
                '回转半径
                fmat_ii = (Dd ^ 2 + Di ^ 2) ^ 0.5 / 4
                '抗压面积
                fmat_AA = 3.1415926! * (Dd * Dd - Di * Di) / 4
            Case 1, 2              '工字钢及槽钢
                ' I-beam and channel names are looked up in yTable exactly as displayed in
                ' LComboBoxEdit7.
                strMatName = strGang
                fmat_ii = yTable.GetModelSteelHuiZhuan(strMatName)
                fmat_AA = yTable.GetModelSteelA(strMatName)
            Case 3             '角钢
                ' Angle names are passed through trans before the yTable lookup, unlike types 1
                ' and 2.
                strMatName = trans(strGang)
                fmat_ii = yTable.GetModelSteelHuiZhuan(strMatName)
                fmat_AA = yTable.GetModelSteelA(strMatName)
        End Select

        ' Writes the derived values back so the A and i boxes always show what the calculation
        ' will use.
        Call LSetData()
    End Sub
    Private Sub LGetData()
        nType = LComboBoxEdit6.SelectedIndex
        strType = LComboBoxEdit6.Text
        nGang = LComboBoxEdit7.SelectedIndex
        strGang = LComboBoxEdit7.Text
        ' Val reads only the leading numeric part of the text and yields 0 for non-numeric text,
        ' so an empty combo gives a zero diameter or thickness.
        fTubeD = Val(LComboBoxEdit10.Text)          '钢管直径
        fTubeT = Val(LComboBoxEdit8.Text)           '钢管壁厚

        fmat_AA = Val(LTextEdit16.Text)
        fmat_ii = Val(LTextEdit17.Text)
        ' fmat_ff and fPmax are read here but never changed by LmatCalculation or written back by
        ' LSetData.
        fmat_ff = Val(LTextEdit18.Text)
        fPmax = Val(LTextEdit9.Text)
    End Sub
    Private Sub LSetData()
        ' The "###0.00" format rounds to two decimals, e.g. 15.7814 shows as "15.78".
        LTextEdit17.Text = Format(fmat_ii, "###0.00")       '回转半径i
        LTextEdit16.Text = Format(fmat_AA, "###0.00")       '截面积A
    End Sub

End Class
