' Drives a dialog that gathers column inputs, previews a drawing of them and runs an external
' calculation. BimShowMe or the Load handler reads the stored data into the controls and builds
' the comma-separated B and H parameter strings. Combo changes go through SetCombo and
' setContrlEnable, then DrawWMFPic, which turns the inputs into a semicolon string for
' MdiMain.DRAWOUT and loads the WMF it writes. The two side buttons pass mstrParamB/H and
' mstrDisB/H to frmBoltDisAdjust and read the results back from gstrReturnVal and gstrReturnVal1.
' Calc checks the inputs, saves them, runs JS.exe, builds the report and deletes the temporary
' files.
Partial Public Class frmPoleKCal

    Inherits BaseForm

    Public WithEvents Combo_Load As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TDeadLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents TLiveLoad As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Width and height arrive as metres and are shown as millimetres. With Lwide = 0.6, TextEdit1
    ''' gets Str(600), which is " 600" because Str keeps a leading space for the sign. The default
    ''' of -1, or any value that is not positive, leaves the loaded text as it is.
    ''' </summary>
    Public Function BimShowMe(Optional ByVal Len As Double = -1, Optional ByVal Lwide As Double = -1, Optional ByVal Lhigh As Double = -1) As Boolean
        ' This runs before the width and height are written, so in this call the passed sizes are
        ' not overwritten by it.
        Data.UpdateData(False, Me)
        If Lwide > 0 Then TextEdit1.Text = Str(Lwide * 1000)
        If Lhigh > 0 Then TextEdit4.Text = Str(Lhigh * 1000)

        OkCancel_H1.SimpleButton2.Visible = False
        OkCancel_H1.SimpleButton5.Visible = False

        glngSign = 8 '位图操作
        m_fLiveL_XiShu = 1.4#
        ' These are normalised to empty strings before they are concatenated into the drawing
        ' string and handed to frmBoltDisAdjust.
        If mstrDisB Is Nothing Then mstrDisB = ""
        If mstrDisH Is Nothing Then mstrDisH = ""

        If mstrParamB Is Nothing Then mstrParamB = ""
        If mstrParamH Is Nothing Then mstrParamH = ""

        ' The parameter strings take the form "mode text,spin value,size", for example
        ' "软件自动调整,3,600". The button handlers read field 1 and field 2 of this same format back
        ' with GetSubStr.
        mstrParamB = ButtonEdit3.Text & "," & SpinEdit1.Text & "," & TextEdit1.Text
        mstrParamH = ButtonEdit5.Text & "," & SpinEdit4.Text & "," & TextEdit4.Text
        Me.ShowDialog()
    End Function


    ''' <summary>
    ''' This repeats the setup in BimShowMe so that a form shown any other way still has the shared
    ''' state. On first display it runs inside ShowDialog, so it rebuilds mstrParamB/H from the
    ''' controls as they are at that point.
    ''' </summary>
    Private Sub frmPoleKCal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngSign = 8 '位图操作
        m_fLiveL_XiShu = 1.4#
        If mstrDisB Is Nothing Then mstrDisB = ""
        If mstrDisH Is Nothing Then mstrDisH = ""

        If mstrParamB Is Nothing Then mstrParamB = ""
        If mstrParamH Is Nothing Then mstrParamH = ""

        mstrParamB = ButtonEdit3.Text & "," & SpinEdit1.Text & "," & TextEdit1.Text
        mstrParamH = ButtonEdit5.Text & "," & SpinEdit4.Text & "," & TextEdit4.Text
    End Sub

    ''' <summary>
    ''' An index of 0 handles a change to ComboBoxEdit4 and an index of 5 handles a change to
    ''' ComboBoxEdit2. Any other value only refreshes the enable state and the picture, which are
    ''' refreshed at the end in every case.
    ''' </summary>
    Private Sub SetCombo(ByVal index As Integer)
        Dim i As Integer

        If index = 0 Then
            ' setContrlEnable runs at the end and decides these two controls again, so its rules
            ' are what the user finally sees. For selection 9, for example, it leaves them
            ' enabled.
            If ComboBoxEdit4.SelectedIndex = 7 Then
                Label20.Enabled = True
                TextEdit12.Enabled = True
            Else
                Label20.Enabled = False
                TextEdit12.Enabled = False
            End If
            ' The selection decides which size list ComboBoxEdit5 gets. Selection 0 empties it; 1,
            ' 4 and 5 give channel sizes; 2 and 6 give tube sizes; 3 gives I-sections; 8 gives
            ' round bars. Selections 7 and 9 leave the list unchanged, and setContrlEnable
            ' disables the combo for them.
            Select Case ComboBoxEdit4.SelectedIndex
                Case 0
                    ComboBoxEdit5.Properties.Items.Clear()
                Case 1, 4, 5
                    With ComboBoxEdit5.Properties.Items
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
                        ' Selecting the first entry after a refill stops a selection from the old
                        ' list from staying in place.
                        ComboBoxEdit5.SelectedIndex = 0
                    End With
                Case 2, 6
                    With ComboBoxEdit5.Properties.Items
                        .Clear()
                        .Add("Φ48×3.5")
                        .Add("Φ48×3.25")
                        .Add("Φ48×3.2")
                        .Add("Φ48×3.0")
                        .Add("Φ51×3.0")
                        .Add("Φ48×2.9")
                        .Add("Φ48×2.8")
                        .Add("Φ48.3×3.6")
                        .Add("Φ48×2.7")
                        .Add("Φ48×2.6")
                        .Add("Φ48×2.5")
                        ComboBoxEdit5.SelectedIndex = 0
                    End With
                Case 3
                    With ComboBoxEdit5.Properties.Items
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
                        ComboBoxEdit5.SelectedIndex = 0
                    End With
                Case 8
                    With ComboBoxEdit5.Properties.Items
                        .Clear()
                        .Add("Φ12")
                        .Add("Φ14")
                        .Add("Φ16")
                        .Add("Φ18")
                        .Add("Φ20")
                        .Add("Φ22")
                        .Add("Φ25")
                        .Add("Φ28")
                        .Add("Φ32")
                        .Add("Φ36")
                        .Add("Φ40")
                        ComboBoxEdit5.SelectedIndex = 0
                    End With
            End Select
        ElseIf index = 5 Then
            If ComboBoxEdit2.SelectedIndex = 0 Then
                PopupContainerEdit2.Enabled = False

            Else
                PopupContainerEdit2.Enabled = True

            End If
        Else
        End If
        setContrlEnable()
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' Although the name says ComboBoxEdit2, this handles ComboBoxEdit3. It only recomputes the
    ''' enable state and does not redraw the picture.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

        setContrlEnable()
    End Sub

    ''' <summary>
    ''' Everything is enabled first and then disabled by rule, so the result depends only on the
    ''' current selections in ComboBoxEdit2 and ComboBoxEdit4. For example, with ComboBoxEdit2 = 1
    ''' and ComboBoxEdit4 = 3, ComboBoxEdit3 and TextEdit10 to TextEdit12 end up disabled, while
    ''' SpinEdit2, SpinEdit3 and ComboBoxEdit5 stay enabled.
    ''' </summary>
    Private Sub setContrlEnable()
        Label4.Enabled = True
        Label30.Enabled = True
        SpinEdit2.Enabled = True
        SpinEdit3.Enabled = True
        Label18.Enabled = True
        Label19.Enabled = True
        TextEdit10.Enabled = True
        TextEdit11.Enabled = True
        TextEdit12.Enabled = True
        Label20.Enabled = True
        Label27.Enabled = True
        ComboBoxEdit3.Enabled = True
        Label17.Enabled = True
        ComboBoxEdit5.Enabled = True
        If ComboBoxEdit2.SelectedIndex = 0 Then
            Label4.Enabled = False
            Label30.Enabled = False
            SpinEdit2.Enabled = False
            SpinEdit3.Enabled = False
        Else
            Label27.Enabled = False
            ComboBoxEdit3.Enabled = False
        End If
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0
                Label17.Enabled = False
                ComboBoxEdit5.Enabled = False
                TextEdit12.Enabled = False
                Label20.Enabled = False
            Case 7
                Label17.Enabled = False
                ComboBoxEdit5.Enabled = False
            Case 9
                Label17.Enabled = False
                ComboBoxEdit5.Enabled = False
                ' Each time this runs with selection 9, any value typed into TextEdit10 is
                ' replaced, and that includes changes made through ComboBoxEdit3.
                TextEdit10.Text = "20"

            Case Else
                Label18.Enabled = False
                Label19.Enabled = False
                TextEdit10.Enabled = False
                TextEdit11.Enabled = False
                TextEdit12.Enabled = False
                Label20.Enabled = False
        End Select

        If ComboBoxEdit2.SelectedIndex = 0 Then
            PopupContainerEdit2.Enabled = False

        Else
            PopupContainerEdit2.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Nothing runs unless CheckData passes, and nothing after the save runs if SaveDataToFile
    ''' returns False. calType 1 with gblnTable set produces the "10016" table output. Every other
    ''' combination writes the book through gclsOutPut.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strPrg As String = ""
        Dim strTmp As String = ""
        If Not CheckData() Then
            Exit Sub
        End If
        Data.UpdateData(True, Me)

        If SaveDataToFile() Then

            ' The old result file is deleted first so that its presence afterwards can only come
            ' from this run of the engine.
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXXX.DAT")
            strPrg = app.path & "\JS.exe 01"

            ' Shell waits for the engine to finish before the result file is checked. If the file
            ' is not there, no report is produced and no message is shown.
            Shell(strPrg, AppWinStyle.MinimizedFocus, True, -1)
            ' This adds a fixed half-second pause after the engine returns and before the result
            ' file is looked for.
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then
                    If gblnTable = True Then
                        ShowOut(GetProInfo(), "10016", strTmp)
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path + "\", 11, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path + "\", 11, Me, "")
                End If
                ' The cleanup comes after the report is written, so the output step can still read
                ' these intermediate DAT and WMF files.
                Kill(getCFGPath() + "CAL_TCol.dat")
                If Dir(getCFGPath() + "CA_CBEAM.WMF") <> "" Then Kill(getCFGPath() + "CA_CBEAM.WMF")
                If Dir(getCFGPath() + "CA_LBEAM.WMF") <> "" Then Kill(getCFGPath() + "CA_LBEAM.WMF")

                If Dir(getCFGPath() + "CAL_XXX1.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXX1.DAT")
                If Dir(getCFGPath() + "CAL_XXX1.WMF") <> "" Then Kill(getCFGPath() + "CAL_XXX1.WMF")
                If Dir(getCFGPath() + "CAL_XXX2.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXX2.DAT")
                If Dir(getCFGPath() + "CAL_XXX2.WMF") <> "" Then Kill(getCFGPath() + "CAL_XXX2.WMF")
                Kill(getCFGPath() + "CAL_XXXX.DAT")
                If Dir(getCFGPath() + "MM_CBEAM.WMF") <> "" Then Kill(getCFGPath() + "MM_CBEAM.WMF")
                If Dir(getCFGPath() + "MM_LBEAM.WMF") <> "" Then Kill(getCFGPath() + "MM_LBEAM.WMF")
                If Dir(getCFGPath() + "QQ_CBEAM.WMF") <> "" Then Kill(getCFGPath() + "QQ_CBEAM.WMF")
                If Dir(getCFGPath() + "QQ_LBEAM.WMF") <> "" Then Kill(getCFGPath() + "QQ_LBEAM.WMF")
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Both sizes must lie in 100 to 50000 inclusive, so 80 fails and 600 passes. The first failure
    ''' shows a message, moves focus to the field at fault and returns False.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = False

        If c2dbl(TextEdit1.Text) > 50000 Or c2dbl(TextEdit1.Text) < 100 Then
            MsgBox("柱截面宽度B必须在100到50000之间!", , "提示")
            TextEdit1.Focus()
            Exit Function
        End If
        If c2dbl(TextEdit4.Text) > 50000 Or c2dbl(TextEdit4.Text) < 100 Then
            MsgBox("柱截面高度H必须在100到50000之间!", , "提示")
            TextEdit4.Focus()
            Exit Function
        End If
        If ComboBoxEdit4.SelectedIndex = 7 Then '柱箍方钢管
            ' Only a value strictly smaller fails: 20 against 3 passes, an equal pair passes, and
            ' 2 against 3 fails.
            If c2dbl(TextEdit10.Text) < c2dbl(TextEdit12.Text) Then
                MsgBox("柱箍方钢管的宽度必需大于厚度!", , "提示")
                TextEdit12.Focus()
                Exit Function
            End If
        End If
        CheckData = True
    End Function

    Private Sub DrawWMFPic()
        ' Any error in the steps below is skipped without a message, so a failed drawing leaves
        ' the previous picture on screen.
        On Error Resume Next

        Dim value As Long
        Dim strTmp As String = "", strPath As String
        strPath = app.path
        If Strings.Right(strPath, 1) <> "\" Then
            strPath = strPath & "\"
        End If
        ' The fields go in this order, separated by semicolons: width, height, ComboBoxEdit2
        ' index, SpinEdit2, SpinEdit3, the fixed 50 and 80, SpinEdit1, SpinEdit4, the B mode flag,
        ' mstrDisB, the H mode flag, mstrDisH and the radio index. For example: "600;800;1;...".
        strTmp = TextEdit1.Text
        strTmp = strTmp & ";" & TextEdit4.Text
        strTmp = strTmp & ";" & ComboBoxEdit2.SelectedIndex
        strTmp = strTmp & ";" & SpinEdit2.Text
        strTmp = strTmp & ";" & SpinEdit3.Text
        strTmp = strTmp & ";50"
        strTmp = strTmp & ";80"
        strTmp = strTmp & ";" & SpinEdit1.Text
        strTmp = strTmp & ";" & SpinEdit4.Text
        ' A flag of 0 marks the automatic mode text and 1 marks any other choice. The H side below
        ' uses the same rule.
        If ButtonEdit3.Text = "软件自动调整" Then
            strTmp = strTmp & ";0"
        Else
            strTmp = strTmp & ";1"
        End If
        strTmp = strTmp & ";" & mstrDisB

        If ButtonEdit5.Text = "软件自动调整" Then
            strTmp = strTmp & ";0"
        Else
            strTmp = strTmp & ";1"
        End If
        strTmp = strTmp & ";" & mstrDisH
        strTmp = strTmp & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex
        MdiMain.DRAWOUT(2, strTmp, strPath)
        If (Dir(strPath + "CAL_COL0_2018.WMF") <> "") Then
            Dim oldImage As Image = PictureEdit1.Image
            ' Reading the bytes into a memory stream means the image does not keep the WMF file
            ' open, so the next DRAWOUT call can overwrite it.
            PictureEdit1.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(strPath + "CAL_COL0_2018.WMF")))
            ' The old image is disposed only after the new one has replaced it and only if it is a
            ' different object.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureEdit1.Image Then oldImage.Dispose()
        End If

    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        SetCombo(5)
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        SetCombo(0)
    End Sub

    ''' <summary>
    ''' gstrReturnVal is shared across dialogs. It is cleared before and after so that a value left
    ''' by another dialog is not copied into ButtonEdit2.
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1024", True)
        If gstrReturnVal <> "" Then ButtonEdit2.Text = gstrReturnVal
        gstrReturnVal = ""
    End Sub

    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        ' This only shows fixed explanatory text and changes no input.
        MsgBox("振捣混凝土时产生的荷载标准值，对垂直面模板可采用4kN/m2。柱边长大于300mm只组合倾倒混凝土荷载，否则只组合振捣混凝土荷载标准值。")
    End Sub

    ''' <summary>
    ''' The controls are pushed into the data before the child form opens and read back after it
    ''' closes, so whatever that form leaves in the data shows up here.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        Data.UpdateData(True, Me)
        frmConcreteYLCal.ShowMe()
        Data.UpdateData(False, Me)
    End Sub

    ''' <summary>
    ''' Unlike the H side, any non-empty return stores both strings. A user-set mode such as
    ''' "X,4,..." puts 4 into SpinEdit1 and locks it, while automatic mode unlocks it. The preview
    ''' is redrawn even when the dialog returns nothing.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        frmBoltDisAdjust.ShowMe(c2dbl(TextEdit1.Text), mstrDisB, mstrParamB, False)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit1.Text = GetSubStr(gstrReturnVal, 2, ",")
                SpinEdit1.Enabled = False
            Else
                SpinEdit1.Enabled = True
            End If
            mstrParamB = gstrReturnVal
            mstrDisB = gstrReturnVal1
        End If
        DrawWMFPic()
        gstrReturnVal = ""
    End Sub

    Private Sub ButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        frmBoltDisAdjust.ShowMe(c2dbl(TextEdit4.Text), mstrDisH, mstrParamH, False)
        If gstrReturnVal <> "" Then ButtonEdit5.Text = GetSubStr(gstrReturnVal, 1, ",")
        ' On the H side the stored strings change only for a user-set mode. Automatic mode
        ' re-enables SpinEdit4; an empty return leaves it as it is. Both keep the old mstrParamH and mstrDisH.
        If gstrReturnVal <> "" And GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then SpinEdit4.Text = GetSubStr(gstrReturnVal, 2, ",")
            mstrParamH = gstrReturnVal
            mstrDisH = gstrReturnVal1
            SpinEdit4.Enabled = False
        ElseIf gstrReturnVal <> "" Then
            SpinEdit4.Enabled = True
        End If
        DrawWMFPic()
        gstrReturnVal = ""
    End Sub

End Class
