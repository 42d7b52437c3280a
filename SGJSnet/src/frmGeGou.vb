''' <summary>
''' 格构柱参数: the lattice column of the tower foundations (pile caps, attachment): its form
''' (main limbs of angles or channels, laced with angles, battens or bars), the sections, the
''' outline a×b and the batten sizes. The values go to the "格构柱…" keys the books and the
''' drawings read. gstrReturnVal1 is "1" after OK and "" after cancel.
''' </summary>
Partial Public Class frmGeGou
    ''' <summary>
    ''' Set True while the form loads, so the ComboBoxEdit1 handler does not refill ComboBoxEdit2
    ''' and reset its pick to 0 while the stored values are being applied.
    ''' </summary>
    Private mblnLoading As Boolean

    ''' <param name="blnNew">kept for the callers; the stored values are shown in any case.</param>
    ''' <param name="nType">1 foundation column, 2 attachment column (only the caption differs).</param>
    Public Sub ShowMe(ByVal blnNew As Boolean, ByVal nType As Integer)
        Me.Text = IIf(nType = 2, "附着格构柱参数", "格构柱参数")
        ' ShowDialog blocks until OK or cancel disposes the form; gstrReturnVal1 then tells the
        ' caller which button was used.
        ShowDialog(frmM)
    End Sub

    Private Shared Function Stored(ByVal strKey As String, ByVal strDefault As String) As String
        ' FindValue gives -1 for an absent key. A missing key and a key stored as empty text both
        ' return strDefault.
        Dim lngRow As Long = Data.FindValue(strKey, "")
        If lngRow = -1 OrElse Data.getdata(lngRow) = "" Then Return strDefault
        Return Data.getdata(lngRow)
    End Function

    ''' <summary>Even forms have angle limbs, odd ones channel limbs (ParamTable lists 3 and 2).</summary>
    Public Shared Function LimbTable(ByVal nForm As Integer) As Integer
        Return IIf(nForm Mod 2 = 0, 3, 2)
    End Function

    Private Shared Sub FillList(ByVal cbo As DevExpress.XtraEditors.ComboBoxEdit, ByVal nTable As Integer)
        cbo.Properties.Items.Clear()
        Dim i As Integer = 0
        ' Names are added for i = 0, 1, 2… until SectionName returns empty text, so the list ends
        ' at the first empty entry.
        While ParamTable.SectionName(nTable, i) <> ""
            cbo.Properties.Items.Add(ParamTable.SectionName(nTable, i))
            i += 1
        End While
    End Sub

    Private Sub frmGeGou_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        gstrReturnVal1 = ""
        mblnLoading = True
        FillList(ComboBoxEdit3, 3)
        ' The stored text is read with Val and clamped to 0..5. For example, "7" gives 5, "-1"
        ' gives 0, and non-numeric text gives 0.
        ComboBoxEdit1.SelectedIndex = Math.Max(0, Math.Min(5, CInt(Val(Stored("格构柱的主肢类型", "0")))))
        ' The limb list for the loaded form has to be filled here, because mblnLoading stops the
        ' SelectedIndexChanged handler from doing it.
        FillList(ComboBoxEdit2, LimbTable(ComboBoxEdit1.SelectedIndex))
        ComboBoxEdit2.SelectedIndex = Math.Max(0, Math.Min(ComboBoxEdit2.Properties.Items.Count - 1, CInt(Val(Stored("格构柱的主肢截面NO", "0")))))
        Dim strLace As String = Stored("格构柱的缀条截面", "")
        ' A value starting with "Ф" is a bar diameter, and only the digits after it go to
        ' TextEdit1. Otherwise the value is looked up in the lace list. Text found in neither
        ' place falls to index 0 below.
        If strLace.StartsWith("Ф") Then
            TextEdit1.Text = Mid(strLace, 2)
        ElseIf ComboBoxEdit3.Properties.Items.IndexOf(strLace) >= 0 Then
            ComboBoxEdit3.SelectedIndex = ComboBoxEdit3.Properties.Items.IndexOf(strLace)
        End If
        If ComboBoxEdit3.SelectedIndex < 0 Then ComboBoxEdit3.SelectedIndex = 0
        ' Each field keeps its designer text when nothing is stored under its key.
        TextEdit2.Text = Stored("格构柱截面尺寸a", TextEdit2.Text)
        TextEdit3.Text = Stored("格构柱截面尺寸b", TextEdit3.Text)
        TextEdit4.Text = Stored("格构柱的缀板宽", TextEdit4.Text)
        TextEdit5.Text = Stored("格构柱的缀板高", TextEdit5.Text)
        TextEdit6.Text = Stored("格构柱缀板间距", TextEdit6.Text)
        TextEdit7.Text = Stored("格构柱格构柱高", TextEdit7.Text)
        TextEdit8.Text = Stored("格构柱强度设计", TextEdit8.Text)
        mblnLoading = False
        ' SetControl runs only after loading ends, so the enabled fields match the loaded form.
        Call SetControl()
    End Sub

    Private Sub SetControl()
        Dim n As Integer = ComboBoxEdit1.SelectedIndex
        ' Forms 0 and 1 use the lace list, forms 2 and 3 the batten fields, and forms 4 and 5 the
        ' bar diameter.
        ComboBoxEdit3.Enabled = (n = 0 Or n = 1)
        TextEdit4.Enabled = (n = 2 Or n = 3)
        TextEdit5.Enabled = (n = 2 Or n = 3)
        TextEdit6.Enabled = (n = 2 Or n = 3)
        TextEdit1.Enabled = (n = 4 Or n = 5)
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If mblnLoading Then Exit Sub
        FillList(ComboBoxEdit2, LimbTable(ComboBoxEdit1.SelectedIndex))
        ' The other table may have fewer entries, so the old index is not kept.
        ComboBoxEdit2.SelectedIndex = 0
        Call SetControl()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Dim ed As DevExpress.XtraEditors.TextEdit
        For Each ed In New DevExpress.XtraEditors.TextEdit() {TextEdit1, TextEdit2, TextEdit3, TextEdit4, TextEdit5, TextEdit6, TextEdit7, TextEdit8}
            ' Only enabled boxes are checked. For example, "0" or "abc" in an enabled box stops
            ' the save and focuses that box.
            If ed.Enabled AndAlso (Not IsNumeric(ed.Text) OrElse Val(ed.Text) <= 0) Then
                MsgBox("请输入大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                ed.Focus()
                Exit Sub
            End If
        Next
        Dim n As Integer = ComboBoxEdit1.SelectedIndex
        Data.SetValue("格构柱的主肢类型", n, "")
        Data.SetValue("格构柱截面形式", n, "")
        Data.SetValue("格构柱的主肢截面", ComboBoxEdit2.Text, "")
        Data.SetValue("格构柱的主肢截面NO", ComboBoxEdit2.SelectedIndex, "")
        ' The "Ф" prefix written here is what frmGeGou_Load uses to recognise a bar.
        If n = 4 Or n = 5 Then
            Data.SetValue("格构柱的缀条截面", "Ф" & Trim(TextEdit1.Text), "")
        Else
            Data.SetValue("格构柱的缀条截面", ComboBoxEdit3.Text, "")
        End If
        Data.SetValue("格构柱截面尺寸a", Trim(TextEdit2.Text), "")
        Data.SetValue("格构柱截面尺寸b", Trim(TextEdit3.Text), "")
        Data.SetValue("格构柱的缀板宽", Trim(TextEdit4.Text), "")
        Data.SetValue("格构柱的缀板高", Trim(TextEdit5.Text), "")
        Data.SetValue("格构柱缀板间距", Trim(TextEdit6.Text), "")
        Data.SetValue("格构柱格构柱高", Trim(TextEdit7.Text), "")
        Data.SetValue("格构柱强度设计", Trim(TextEdit8.Text), "")
        gstrReturnVal1 = "1"
        ' Disposing the form ends ShowDialog in ShowMe.
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
