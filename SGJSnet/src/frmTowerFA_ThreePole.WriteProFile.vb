' Builds an INI file of tower-crane attachment and three-pile foundation parameters, and handles
' this form's combo boxes, spin edit and buttons. WriteProFile reads each value by passing the
' FindValue result to getdata, substitutes a default wherever FindValue yields -1, and writes the
' result under fixed section and key names. The ComboBoxEdit2 handler refills ComboBoxEdit3 with a
' section catalogue whose item texts contain 号 or 槽, the same markers WriteProFile tests when it
' formats the main-chord and lacing entries. The output button validates the input and calls
' UpdateData before handing the form to gclsOutPut.WriteBook.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class frmTowerFA_ThreePole
    Inherits BaseForm

    ''' <summary>
    ''' Each call rewrites TowFA.ini in the application folder. The return value is True once every
    ''' write is done. Nothing in the body exits early, so the initial False is never returned; a
    ''' failing conversion or write raises an exception instead.
    ''' </summary>
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True, Optional ByVal strName As String = "") As Boolean
        Dim Ini As New WINIF
        Dim tmpStr As String, StrVal As String
        WriteProFile = False
        tmpStr = app.path()
        ' Deleting the old file first means the result holds only keys written by this call.
        ' Without it, a JCPJ section left by an earlier run would survive when n1 is now absent.
        If System.IO.File.Exists(tmpStr & "/TowFA.ini") = True Then
            System.IO.File.Delete(tmpStr & "/TowFA.ini")
        End If
        Ini.Fname = tmpStr & "/TowFA.ini"
        Ini.Lpname = "Info"
        ' VB converts implicitly to text here: CurTu 1 becomes "1", and blnNew becomes "True" or
        ' "False".
        StrVal = CurTu
        Ini.WriString("CurTu", StrVal)
        StrVal = blnNew
        Ini.WriString("BlnNew", StrVal)
        StrVal = strName
        Ini.WriString("strPicName", StrVal)

        ' From this point, each value read with getdata(FindValue(...)) without a -1 check assumes
        ' the key exists.
        Ini.Lpname = "ClingPM"
        StrVal = getdata(FindValue("塔吊附着尺寸a", ""))
        Ini.WriString("a", StrVal)
        StrVal = getdata(FindValue("塔吊附着尺寸b", ""))
        Ini.WriString("b", StrVal)
        StrVal = getdata(FindValue("塔吊附着尺寸b1", ""))
        Ini.WriString("b1", StrVal)
        StrVal = getdata(FindValue("塔吊附着尺寸b2", ""))
        Ini.WriString("b2", StrVal)
        StrVal = getdata(FindValue("塔吊附着尺寸b3", ""))
        Ini.WriString("b3", StrVal)
        StrVal = getdata(FindValue("塔吊附着尺寸b4", ""))
        Ini.WriString("b4", StrVal)
        StrVal = getdata(FindValue("塔吊附着尺寸b5", ""))
        Ini.WriString("b5", StrVal)

        StrVal = getdata(FindValue("塔吊附着尺寸d", ""))
        Ini.WriString("d", StrVal)
        StrVal = getdata(FindValue("塔吊附着尺寸e", ""))
        Ini.WriString("e", StrVal)
        StrVal = getdata(FindValue("塔吊附着类型", ""))
        Ini.WriString("ClingType", StrVal)
        StrVal = getdata(FindValue("塔吊附着截面特征", ""))
        Ini.WriString("MaterType", StrVal)

        ' A missing main-chord section falls back to "∠2". Otherwise the text is classified by
        ' marker: 号 gets a ∠ prefix on the part GetSubStr extracts, 槽 keeps only the GetSubStr
        ' part, and any other text gets 钢筋 appended.
        If FindValue("格构柱的主肢截面", "") = -1 Then
            StrVal = "∠2"
        Else
            StrVal = getdata(FindValue("格构柱的主肢截面", ""))
            If InStr(1, StrVal, "号") <> 0 Then
                StrVal = "∠" & GetSubStr(StrVal, 1, "号")
            ElseIf InStr(1, StrVal, "槽") <> 0 Then
                StrVal = GetSubStr(StrVal, 1, "槽")
            Else
                StrVal = StrVal & "钢筋"
            End If
        End If
        Ini.WriString("ZZJieMian", StrVal)

        ' The lacing branch differs from the main-chord branch in two ways: a Ф marker is needed
        ' for the 钢筋 suffix, and text with none of the markers is described as a batten plate
        ' built from the stored width and height.
        If FindValue("格构柱的缀条截面", "") = -1 Then
            StrVal = "∠2"
        Else
            StrVal = getdata(FindValue("格构柱的缀条截面", ""))
            If InStr(1, StrVal, "号") <> 0 Then
                StrVal = "∠" & GetSubStr(StrVal, 1, "号")
            ElseIf InStr(1, StrVal, "槽") <> 0 Then
                StrVal = GetSubStr(StrVal, 1, "槽")
            ElseIf InStr(1, StrVal, "Ф") <> 0 Then
                StrVal = StrVal & "钢筋"
            Else
                StrVal = "缀板"
                ' The implicit string-to-number conversion lets the stored width be multiplied by
                ' 1000. A width of 0.03 and a height of 0.3 give "缀板30×300". A non-numeric stored
                ' value would throw here.
                StrVal = StrVal & getdata(FindValue("格构柱的缀板宽", "")) * 1000
                StrVal = StrVal & "×" & getdata(FindValue("格构柱的缀板高", "")) * 1000
            End If
        End If
        Ini.WriString("ZTJieMian", StrVal)

        ' ZBb and ZBh are written as stored, without the ×1000 scaling used in the ZTJieMian
        ' label. Only when the key is missing do the literal 30 and 300 apply.
        If FindValue("格构柱的缀板宽", "") = -1 Then
            StrVal = "30"
        Else
            StrVal = getdata(FindValue("格构柱的缀板宽", ""))
        End If
        Ini.WriString("ZBb", StrVal)
        If FindValue("格构柱的缀板高", "") = -1 Then
            StrVal = "300"
        Else
            StrVal = getdata(FindValue("格构柱的缀板高", ""))
        End If
        Ini.WriString("ZBh", StrVal)

        ' The lattice section sizes are scaled by 1000, so a stored 0.3 is written as 300, the
        ' same as the default used when the key is absent.
        If FindValue("格构柱截面尺寸a", "") = -1 Then
            StrVal = "300"
        Else
            StrVal = getdata(FindValue("格构柱截面尺寸a", "")) * 1000
        End If
        Ini.WriString("GGa", StrVal)
        If FindValue("格构柱截面尺寸b", "") = -1 Then
            StrVal = "300"
        Else
            StrVal = getdata(FindValue("格构柱截面尺寸b", "")) * 1000
        End If
        Ini.WriString("GGb", StrVal)

        ' H and h0 are scaled by 1000, but hi is written as stored. A stored total height of 40 is
        ' written as 40000.
        Ini.Lpname = "ClingLM"
        StrVal = getdata(FindValue("塔吊总高度", "")) * 1000
        Ini.WriString("H", StrVal)
        StrVal = getdata(FindValue("塔吊各层附着高度hi", ""))
        Ini.WriString("hi", StrVal)
        StrVal = getdata(FindValue("塔吊埋深", "")) * 1000
        Ini.WriString("h0", StrVal)

        ' All three-pile foundation dimensions are copied unscaled and without existence checks.
        ' Their keys repeat names used in ClingPM (a, b, d, e), which is only safe because they
        ' sit under a different section.
        Ini.Lpname = "TowerJC"
        StrVal = getdata(FindValue("三桩基础承台长度或宽度", ""))
        Ini.WriString("b", StrVal)
        StrVal = getdata(FindValue("三桩基础桩间距", ""))
        Ini.WriString("a", StrVal)
        StrVal = getdata(FindValue("三桩基础桩直径", ""))
        Ini.WriString("d", StrVal)
        StrVal = getdata(FindValue("塔吊三桩塔机柱脚间距c", ""))
        Ini.WriString("c", StrVal)
        StrVal = getdata(FindValue("三桩基础承台厚度", ""))
        Ini.WriString("h", StrVal)
        StrVal = getdata(FindValue("塔吊三桩钢垫板宽度d1", ""))
        Ini.WriString("d1", StrVal)
        StrVal = getdata(FindValue("塔吊三桩地脚螺栓总长度", ""))
        Ini.WriString("l", StrVal)
        StrVal = getdata(FindValue("塔吊三桩地脚螺栓外露长度", ""))
        Ini.WriString("l1", StrVal)
        StrVal = getdata(FindValue("塔吊三桩地脚螺栓间距", ""))
        Ini.WriString("l2", StrVal)
        StrVal = getdata(FindValue("塔吊三桩扩孔孔径D", ""))
        Ini.WriString("DD", StrVal)
        StrVal = getdata(FindValue("塔吊三桩扩孔长度h1", ""))
        Ini.WriString("h1", StrVal)
        StrVal = getdata(FindValue("塔吊三桩桩主筋伸入基础长度h2", ""))
        Ini.WriString("h2", StrVal)
        StrVal = getdata(FindValue("塔吊三桩桩深度H", ""))
        Ini.WriString("DH", StrVal)
        StrVal = getdata(FindValue("塔吊三桩基础尺寸e", ""))
        Ini.WriString("e", StrVal)

        ' The whole JCPJ section depends on n1 alone. When n1 is missing, no JCPJ keys are
        ' written. When it exists, d1 through f7 are fetched with no check of their own.
        Ini.Lpname = "JCPJ"
        If FindValue("塔吊四桩选筋n1", "") <> -1 Then
            StrVal = getdata(FindValue("塔吊四桩选筋n1", ""))
            Ini.WriString("n1", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋d1", ""))
            Ini.WriString("d1", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋n2", ""))
            Ini.WriString("n2", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋d2", ""))
            Ini.WriString("d2", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋n3", ""))
            Ini.WriString("n3", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋d3", ""))
            Ini.WriString("d3", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋n4", ""))
            Ini.WriString("n4", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋d4", ""))
            Ini.WriString("d4", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋n5", ""))
            Ini.WriString("n5", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋d5", ""))
            Ini.WriString("d5", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋n6", ""))
            Ini.WriString("n6", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋d6", ""))
            Ini.WriString("d6", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋n7", ""))
            Ini.WriString("n7", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋d7", ""))
            Ini.WriString("d7", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋f1", ""))
            Ini.WriString("f1", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋f2", ""))
            Ini.WriString("f2", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋f3", ""))
            Ini.WriString("f3", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋f4", ""))
            Ini.WriString("f4", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋f5", ""))
            Ini.WriString("f5", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋f6", ""))
            Ini.WriString("f6", StrVal)
            StrVal = getdata(FindValue("塔吊四桩选筋f7", ""))
            Ini.WriString("f7", StrVal)
        End If

        ' Dropping the reference ends this method's use of the writer. No explicit close call
        ' appears here.
        Ini = Nothing
        WriteProFile = True
    End Function

    ''' <summary>
    ''' Any change of selection in ComboBoxEdit1 reloads the picture through loadpic.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        loadpic()
    End Sub

    ''' <summary>
    ''' ComboBoxEdit2 picks the section family, and ComboBoxEdit3 is cleared and refilled with that
    ''' family's catalogue. Label3 and ComboBoxEdit3 are re-enabled first so that leaving the
    ''' lattice case, which disables ComboBoxEdit3, gives back an editable list.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim tmp As DevExpress.XtraEditors.ComboBoxEdit
        Label3.Enabled = True
        ComboBoxEdit3.Enabled = True
        Select Case ComboBoxEdit2.SelectedIndex
            ' I-beam items carry 号, which WriteProFile's first branch matches. Index 0 selects
            ' "10号工字钢".
            Case 0 '工字钢
                Label3.Text = "型号"
                tmp = ComboBoxEdit3
                tmp.Properties.Items.Clear()

                tmp.Properties.Items.Add("10号工字钢")
                tmp.Properties.Items.Add("12.6号工字钢")
                tmp.Properties.Items.Add("14号工字钢")
                tmp.Properties.Items.Add("16号工字钢")
                tmp.Properties.Items.Add("18号工字钢")
                tmp.Properties.Items.Add("20a号工字钢")
                tmp.Properties.Items.Add("20b号工字钢")
                tmp.Properties.Items.Add("22a号工字钢")
                tmp.Properties.Items.Add("22b号工字钢")
                tmp.Properties.Items.Add("25a号工字钢")
                tmp.Properties.Items.Add("25b号工字钢")
                tmp.Properties.Items.Add("28a号工字钢")
                tmp.Properties.Items.Add("28b号工字钢")
                tmp.Properties.Items.Add("32a号工字钢")
                tmp.Properties.Items.Add("32b号工字钢")
                tmp.Properties.Items.Add("32c号工字钢")
                tmp.Properties.Items.Add("36a号工字钢")
                tmp.Properties.Items.Add("36b号工字钢")
                tmp.Properties.Items.Add("36c号工字钢")
                tmp.Properties.Items.Add("40a号工字钢")
                tmp.Properties.Items.Add("40b号工字钢")
                tmp.Properties.Items.Add("40c号工字钢")
                tmp.Properties.Items.Add("45a号工字钢")
                tmp.Properties.Items.Add("45b号工字钢")
                tmp.Properties.Items.Add("45c号工字钢")
                tmp.Properties.Items.Add("50a号工字钢")
                tmp.Properties.Items.Add("50b号工字钢")
                tmp.Properties.Items.Add("50c号工字钢")
                tmp.Properties.Items.Add("56a号工字钢")
                tmp.Properties.Items.Add("56b号工字钢")
                tmp.Properties.Items.Add("56c号工字钢")
                tmp.Properties.Items.Add("63a号工字钢")
                tmp.Properties.Items.Add("63b号工字钢")
                tmp.Properties.Items.Add("63c号工字钢")

                tmp.SelectedIndex = 0
                tmp = Nothing

            ' Channel items carry 槽. The default index 8 selects "[16b槽钢", the ninth entry.
            Case 1 '槽钢
                Label3.Text = "型号"

                tmp = ComboBoxEdit3
                tmp.Properties.Items.Clear()

                tmp.Properties.Items.Add("[5槽钢")
                tmp.Properties.Items.Add("[6.3槽钢")
                tmp.Properties.Items.Add("[8槽钢")
                tmp.Properties.Items.Add("[10槽钢")
                tmp.Properties.Items.Add("[12.6槽钢")
                tmp.Properties.Items.Add("[14a槽钢")
                tmp.Properties.Items.Add("[14b槽钢")
                tmp.Properties.Items.Add("[16a槽钢")
                tmp.Properties.Items.Add("[16b槽钢")
                tmp.Properties.Items.Add("[18a槽钢")
                tmp.Properties.Items.Add("[18b槽钢")
                tmp.Properties.Items.Add("[20a槽钢")
                tmp.Properties.Items.Add("[20b槽钢")
                tmp.Properties.Items.Add("[22a槽钢")
                tmp.Properties.Items.Add("[22b槽钢")
                tmp.Properties.Items.Add("[25a槽钢")
                tmp.Properties.Items.Add("[25b槽钢")
                tmp.Properties.Items.Add("[25c槽钢")
                tmp.Properties.Items.Add("[28a槽钢")
                tmp.Properties.Items.Add("[28b槽钢")
                tmp.Properties.Items.Add("[28c槽钢")
                tmp.Properties.Items.Add("[32a槽钢")
                tmp.Properties.Items.Add("[32b槽钢")
                tmp.Properties.Items.Add("[32c槽钢")
                tmp.Properties.Items.Add("[36a槽钢")
                tmp.Properties.Items.Add("[36b槽钢")
                tmp.Properties.Items.Add("[36c槽钢")
                tmp.Properties.Items.Add("[40a槽钢")
                tmp.Properties.Items.Add("[40b槽钢")
                tmp.Properties.Items.Add("[40c槽钢")

                tmp.SelectedIndex = 8
                tmp = Nothing

            ' Angle items carry 号 and their b×d×r sizes. Index 8 selects "3.6号角钢b×d×r=36×5×4.5mm",
            ' the ninth entry.
            Case 2 '角钢
                Label3.Text = "型号"

                tmp = ComboBoxEdit3
                tmp.Properties.Items.Clear()

                tmp.Properties.Items.Add("2号角钢b×d×r=20×3×3.5mm")
                tmp.Properties.Items.Add("2号角钢b×d×r=20×4×3.5mm")
                tmp.Properties.Items.Add("2.5号角钢b×d×r=25×3×3.5mm")
                tmp.Properties.Items.Add("2.5号角钢b×d×r=25×4×3.5mm")
                tmp.Properties.Items.Add("3号角钢b×d×r=30×3×4.5mm")
                tmp.Properties.Items.Add("3号角钢b×d×r=30×4×4.5mm")
                tmp.Properties.Items.Add("3.6号角钢b×d×r=36×3×4.5mm")
                tmp.Properties.Items.Add("3.6号角钢b×d×r=36×4×4.5mm")
                tmp.Properties.Items.Add("3.6号角钢b×d×r=36×5×4.5mm")
                tmp.Properties.Items.Add("4号角钢b×d×r=40×3×5mm")
                tmp.Properties.Items.Add("4号角钢b×d×r=40×4×5mm")
                tmp.Properties.Items.Add("4号角钢b×d×r=40×5×5mm")
                tmp.Properties.Items.Add("4.5号角钢b×d×r=45×3×5mm")
                tmp.Properties.Items.Add("4.5号角钢b×d×r=45×4×5mm")
                tmp.Properties.Items.Add("4.5号角钢b×d×r=45×5×5mm")
                tmp.Properties.Items.Add("4.5号角钢b×d×r=45×6×5mm")
                tmp.Properties.Items.Add("5号角钢b×d×r=50×3×5.5mm")
                tmp.Properties.Items.Add("5号角钢b×d×r=50×4×5.5mm")
                tmp.Properties.Items.Add("5号角钢b×d×r=50×5×5.5mm")
                tmp.Properties.Items.Add("5号角钢b×d×r=50×6×5.5mm")
                tmp.Properties.Items.Add("5.6号角钢b×d×r=56×3×6mm")
                tmp.Properties.Items.Add("5.6号角钢b×d×r=56×4×6mm")
                tmp.Properties.Items.Add("5.6号角钢b×d×r=56×5×6mm")
                tmp.Properties.Items.Add("5.6号角钢b×d×r=56×8×6mm")
                tmp.Properties.Items.Add("6.3号角钢b×d×r=63×4×7mm")
                tmp.Properties.Items.Add("6.3号角钢b×d×r=63×5×7mm")
                tmp.Properties.Items.Add("6.3号角钢b×d×r=63×6×7mm")
                tmp.Properties.Items.Add("6.3号角钢b×d×r=63×8×7mm")
                tmp.Properties.Items.Add("6.3号角钢b×d×r=63×10×7mm")
                tmp.Properties.Items.Add("7号角钢b×d×r=70×4×8mm")
                tmp.Properties.Items.Add("7号角钢b×d×r=70×5×8mm")
                tmp.Properties.Items.Add("7号角钢b×d×r=70×6×8mm")
                tmp.Properties.Items.Add("7号角钢b×d×r=70×7×8mm")
                tmp.Properties.Items.Add("7号角钢b×d×r=70×8×8mm")
                tmp.Properties.Items.Add("7.5号角钢b×d×r=75×5×9mm")
                tmp.Properties.Items.Add("7.5号角钢b×d×r=75×6×9mm")
                tmp.Properties.Items.Add("7.5号角钢b×d×r=75×7×9mm")
                tmp.Properties.Items.Add("7.5号角钢b×d×r=75×8×9mm")
                tmp.Properties.Items.Add("7.5号角钢b×d×r=75×10×9mm")
                tmp.Properties.Items.Add("8号角钢b×d×r=80×5×9mm")
                tmp.Properties.Items.Add("8号角钢b×d×r=80×6×9mm")
                tmp.Properties.Items.Add("8号角钢b×d×r=80×7×9mm")
                tmp.Properties.Items.Add("8号角钢b×d×r=80×8×9mm")
                tmp.Properties.Items.Add("8号角钢b×d×r=80×10×9mm")
                tmp.Properties.Items.Add("9号角钢b×d×r=90×6×10mm")
                tmp.Properties.Items.Add("9号角钢b×d×r=90×7×10mm")
                tmp.Properties.Items.Add("9号角钢b×d×r=90×8×10mm")
                tmp.Properties.Items.Add("9号角钢b×d×r=90×10×10mm")
                tmp.Properties.Items.Add("9号角钢b×d×r=90×12×10mm")

                tmp.SelectedIndex = 8
                tmp = Nothing
            ' The lattice case first calls frmGeGou.ShowMe(False, 1), then lists six chord and
            ' lacing combinations. The stored main-chord type, if present, is used as the index;
            ' otherwise index 0 is used. The list is then locked, so the combination can only
            ' change through the stored value.
            Case 3 '其它
                frmGeGou.ShowMe(False, 1)
                Label3.Text = "格构"
                tmp = ComboBoxEdit3
                tmp.Properties.Items.Clear()
                tmp.Properties.Items.Add("角钢+角钢缀条")
                tmp.Properties.Items.Add("槽钢+角钢缀条")
                tmp.Properties.Items.Add("角钢+缀板")
                tmp.Properties.Items.Add("槽钢+缀板")
                tmp.Properties.Items.Add("角钢+钢筋缀条")
                tmp.Properties.Items.Add("槽钢+钢筋缀条")
                tmp = Nothing
                If Not FindValue("格构柱的主肢类型", "") = -1 Then
                    ComboBoxEdit3.SelectedIndex = getdata(FindValue("格构柱的主肢类型", ""))
                Else
                    ComboBoxEdit3.SelectedIndex = 0
                End If
                ComboBoxEdit3.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Indices 0 to 5 are treated as grades below C35. The warning refocuses the combo but leaves
    ''' the chosen index in place.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        If ComboBoxEdit4.SelectedIndex < 6 Then
            MsgBox("建议不要选用C35以下型号，依据<<建筑机械使用安全规程>>(JGJ33-2001 4.4.2)")
            ComboBoxEdit4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The spin edit's text is passed straight to SetGridRows, so ClingGrid1's row count follows
    ''' every change of the spin value.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ClingGrid1.SetGridRows(SpinEdit1.Text)
    End Sub
    ''' <summary>
    ''' The steps run in order: CheckData(1) must pass before anything else happens, then the global
    ''' flags are set, then UpdateData(True, Me) runs. Only after these does WriteBook receive the
    ''' bmp folder, the application folder, the code 36 and this form.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If Not CheckData(1) Then Exit Sub
        gblnWordBookOut = True
        gblnUnload = False
        UpdateData(True, Me)
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 36, Me, "")
    End Sub
    ''' <summary>
    ''' Closing disposes the form directly, with no validation or save step.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub

End Class
