' Keeps a live preview and runs the external calculation for the form's inputs. DrawWMFPic packs
' the form values into one comma-separated line, passes it to MdiMain.DRAWOUT and loads the
' CA_BEAM_H.WMF that appears in the application folder. Field-leave and value-change handlers call
' it so the picture follows the inputs. Combo changes call SetCombo instead. Calc runs CheckData
' and one extra equality rule, saves the inputs, waits for JS.exe, routes the results to ShowOut
' or gclsOutPut.WriteBook, and then deletes the intermediate files.
Imports System
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Partial Public Class frmWallMP
    Inherits SGJSnet.BaseForm

    '根据用户输入画图
    Private Sub DrawWMFPic()
        ' Field order in the packed line is fixed: ComboBoxEdit2 and ComboBoxEdit1 indices,
        ' SpinEdit1, SpinEdit2, TextEdit2, TextEdit1, TextEdit3, ComboBoxEdit4 and ComboBoxEdit7
        ' indices, TextEdit10, then the bolt positions. Reordering them changes what DRAWOUT
        ' receives.
        Dim nStart As Long
        Dim nSum As Long
        Dim nTemp As Long
        Dim strTextLine As String
        Dim strTextLine2 As String
        Dim strPdmPath As String
        Dim strPdmPath1 As String
        Dim str2 As String
        ' With On Error Resume Next, a failing step such as a non-numeric spacing, a DRAWOUT error
        ' or an unreadable file is skipped and the method carries on, so a redraw never raises an
        ' error into the calling event handler.
        On Error Resume Next
        nSum = 0
        strPdmPath = app.path
        ' A trailing backslash is ensured so that file names can be appended directly to the
        ' folder path.
        If Strings.Right$(strPdmPath, 1) <> "\" Then
            strPdmPath = strPdmPath & "\"

        End If
        strTextLine = ComboBoxEdit2.SelectedIndex
        strTextLine = strTextLine & "," & ComboBoxEdit1.SelectedIndex
        strTextLine = strTextLine & "," & SpinEdit1.Text
        strTextLine = strTextLine & "," & SpinEdit2.Text
        strTextLine = strTextLine & "," & TextEdit2.Text
        strTextLine = strTextLine & "," & TextEdit1.Text
        strTextLine = strTextLine & "," & TextEdit3.Text
        strTextLine = strTextLine & "," & ComboBoxEdit4.SelectedIndex
        strTextLine = strTextLine & "," & ComboBoxEdit7.SelectedIndex
        strTextLine = strTextLine & "," & TextEdit10.Text

        ' Full-width commas are turned into ASCII commas first, so that Chinese punctuation typed
        ' or pasted into the spacing box still splits into separate entries.
        str2 = TextEdit8.Text
        str2 = Replace(str2, "，", ",")
        str2 = DealStr(str2)
        ' A single entry is passed as it stands. Several entries become running totals, so each
        ' value is a position counted from the first. Example: "100,200,300" gives "100,300,600".
        ' An empty later entry leaves the total unchanged and repeats the previous position.
        If getNumStr(str2) = 1 Then
            strTextLine2 = str2
        Else
            For nTemp = 1 To getNumStr(str2)
                If nTemp = 1 Then
                    strTextLine2 = GetSubStr(str2, 1)
                    ' The entry is converted to a number implicitly here. A non-numeric entry
                    ' raises an error that is skipped, which leaves nSum unchanged.
                    nSum = nSum + GetSubStr(str2, 1)
                Else
                    If GetSubStr(str2, nTemp) <> "" Then
                        nSum = nSum + GetSubStr(str2, nTemp)

                    End If
                    strTextLine2 = strTextLine2 & "," & nSum
                End If
            Next

        End If
        ' When the spacing list yields nothing, no trailing comma is added to the line.
        If strTextLine2 = "" Then
            strTextLine = strTextLine
        Else
            strTextLine = strTextLine & "," & strTextLine2

        End If
        strPdmPath1 = strPdmPath
        Call MdiMain.DRAWOUT(1, strTextLine, strPdmPath1)

        ' Dir returns an empty string when the file is absent, so a drawing that produced nothing
        ' keeps the previous picture.
        If Dir(strPdmPath & "CA_BEAM_H.WMF") <> "" Then
            Dim oldImage As Image = Me.PictureEdit1.Image
            ' The bytes are read into a MemoryStream, so the image does not keep the WMF open and
            ' the next DRAWOUT can overwrite it. The old image is disposed only after the new one
            ' has been assigned.
            Me.PictureEdit1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strPdmPath & "CA_BEAM_H.WMF")))
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Rules are checked in a fixed order and checking stops at the first failure, which shows a
    ''' message and focuses that control. The result is True only when all rules pass. The range
    ''' bounds are inclusive, so 10 and 10000 are both accepted.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim nSum As Double
        Dim i As Long
        Dim nSL As Long
        CheckData = False
        If c2dbl(Me.TextEdit4.Text) > 10000 Or c2dbl(Me.TextEdit4.Text) < 10 Then
            MsgBox("外龙骨间距必须在10到10000之间!")
            Me.TextEdit4.Focus()
            Exit Function
        End If
        If c2dbl(Me.TextEdit5.Text) > 10000 Or c2dbl(Me.TextEdit5.Text) < 10 Then
            MsgBox("内龙骨间距必须在10到10000之间!")
            Me.TextEdit5.Focus()
            Exit Function
        End If
        If c2dbl(Me.TextEdit6.Text) > 10000 Or c2dbl(Me.TextEdit6.Text) < 10 Then
            MsgBox("对拉螺栓断面跨度方向间距必须在10到10000之间!")
            Me.TextEdit6.Focus()
            Exit Function
        End If

        If c2dbl(Me.TextEdit7.Text) > 50 Or c2dbl(Me.TextEdit7.Text) < 2 Then
            MsgBox("对拉螺栓直径必须在2到50之间!")
            Me.TextEdit7.Focus()
            Exit Function
        End If

        If c2dbl(Me.SpinEdit2.Text) > 50 Or c2dbl(Me.SpinEdit2.Text) < 2 Then
            MsgBox("内龙骨支撑数量必须在2到50之间!")
            Me.SpinEdit2.Focus()
            Exit Function
        End If

        ' The bolt-row count has only an upper limit here. It must also match nSL below.
        If c2dbl(Me.SpinEdit1.Text) > 40 Then
            MsgBox("对拉螺栓道数不能大于40!")
            Me.SpinEdit1.Focus()
            Exit Function
        End If

        ' DealStr is given the spacing text together with nSL. The comparison that follows uses
        ' whatever value this call leaves in nSL.
        DealStr(Me.TextEdit8.Text, nSL)

        If c2dbl(Me.SpinEdit1.Text) <> nSL Then
            MsgBox("对拉螺栓道数必须与对拉螺栓竖向间距中的道数保持一致!")
            Me.SpinEdit1.Focus()
            Exit Function
        End If
        ' The raw entries are summed, not the running totals, so nSum is the full vertical extent
        ' covered by the spacings.
        nSum = 0
        For i = 1 To getNumStr(Me.TextEdit8.Text)
            nSum = nSum + c2dbl(GetSubStr(Me.TextEdit8.Text, i))
        Next

        ' The sum must stay strictly below TextEdit2 minus TextEdit3, with a further 50 taken off
        ' when CheckEdit1 is checked. Example: TextEdit2 800, TextEdit3 120, checked gives a limit
        ' of 630, so spacings totalling 630 are rejected and 629 pass.
        If Me.CheckEdit1.Checked = True Then
            If nSum >= c2dbl(Me.TextEdit2.Text) - c2dbl(Me.TextEdit3.Text) - 50 Then
                MsgBox("对拉螺栓水平间距总和必须小于梁高减去两侧楼板厚度再减去50!")
                Me.TextEdit8.Focus()
                Exit Function
            End If
        Else
            If nSum >= c2dbl(Me.TextEdit2.Text) - c2dbl(Me.TextEdit3.Text) Then
                MsgBox("对拉螺栓水平间距总和必须小于梁高减去两侧楼板厚度!")
                Me.TextEdit8.Focus()
                Exit Function
            End If
        End If
        ' Index 7 of ComboBoxEdit4 or ComboBoxEdit7 selects a section whose width field must not
        ' be smaller than its thickness field. Equal values pass.
        If Me.ComboBoxEdit4.SelectedIndex = 7 Then
            If c2dbl(Me.TextEdit10.Text) < c2dbl(Me.TextEdit12.Text) Then
                MsgBox("内龙骨方钢管的宽度必需大于厚度!")
                Me.TextEdit12.Focus()
                Exit Function
            End If
        End If
        If Me.ComboBoxEdit7.SelectedIndex = 7 Then
            If c2dbl(Me.TextEdit15.Text) < c2dbl(Me.TextEdit13.Text) Then
                MsgBox("外龙骨方钢管的宽度必需大于厚度!")
                Me.TextEdit13.Focus()
                Exit Function
            End If
        End If
        CheckData = True
    End Function

    ''' <summary>
    ''' Each combo refreshes its dependent controls through SetCombo with its own code (5, 0, 3 or
    ''' 4). These handlers do not redraw the preview themselves.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged_1(sender As Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Me.SetCombo(5)
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Me.SetCombo(0)
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        Me.SetCombo(3)
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Me.SetCombo(4)
    End Sub

    ''' <summary>
    ''' Leaving an input or changing a value redraws the preview, so the picture tracks the current
    ''' inputs.
    ''' </summary>
    Private Sub TextEdit1_Leave(sender As Object, e As System.EventArgs) Handles TextEdit1.Leave
        Me.DrawWMFPic()
    End Sub

    Private Sub TextEdit3_Leave(sender As Object, e As System.EventArgs) Handles TextEdit3.Leave
        Me.DrawWMFPic()
    End Sub

    Private Sub TextEdit4_Leave(sender As Object, e As System.EventArgs) Handles TextEdit4.Leave
        DrawWMFPic()
    End Sub

    Private Sub TextEdit5_Leave(sender As Object, e As System.EventArgs) Handles TextEdit5.Leave
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' A typed full-width comma becomes an ASCII comma as the key is pressed. DrawWMFPic repeats
    ''' the conversion for text that was pasted in.
    ''' </summary>
    Private Sub TextEdit8_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        If e.KeyChar = "，" Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub TextEdit8_Leave(sender As Object, e As System.EventArgs) Handles TextEdit8.Leave
        DrawWMFPic()
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit10_Leave(sender As Object, e As System.EventArgs) Handles TextEdit10.Leave
        DrawWMFPic()
    End Sub

    Private Sub TextEdit11_EditValueChanged(sender As Object, e As System.EventArgs) Handles TextEdit11.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit12_EditValueChanged(sender As Object, e As System.EventArgs) Handles TextEdit12.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(sender As Object, e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(sender As Object, e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit13_EditValueChanged(sender As Object, e As System.EventArgs) Handles TextEdit13.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As System.EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()
    End Sub
    ''' <summary>
    ''' Order matters here. The inputs are validated, copied by UpdateData and saved before JS.exe
    ''' starts. The old CAL_XXXX.DAT is removed first, so finding it afterwards means this run
    ''' produced it.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strTmoep As String
        Dim sProName As String
        Dim sSectionNo As String
        Dim sErrMsg As String
        sErrMsg = ""
        If Me.CheckData = False Then Exit Sub

        ' With ComboBoxEdit1 at index 0, the bolt spacing across the span must equal the outer
        ' spacing. The texts are compared as strings, so "600" and "600.0" count as different.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            If Me.TextEdit6.Text <> Me.TextEdit4.Text Then
                MsgBox("对拉螺栓断面跨度方向间距应等于外龙骨间距!")
                Me.TextEdit6.Focus()
                Exit Sub
            End If
        End If

        Call UpdateData(True, Me)
        If Me.SaveDataToFile() = True Then
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXXX.DAT")
            strTmoep = app.path() & "\JS.exe 03"
            ' Shell waits for the engine to finish. If the result file is not there after the
            ' 500 ms pause, no output is produced and no temporary files are deleted.
            Shell(strTmoep, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
                ' calType 1 with gblnTable set shows the results through ShowOut with section code
                ' "10034". Every other case writes the report with gclsOutPut.WriteBook from the
                ' bmp folder.
                If calType = 1 Then
                    If gblnTable = True Then
                        sProName = GetProInfo()
                        sSectionNo = "10034"
                        ShowOut(sProName, sSectionNo, sErrMsg)
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() + "\", 13, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() + "\", 13, Me, "")
                End If
                ' After output, the intermediate data files and metafiles are deleted, and
                ' CAL_XXXX.DAT is removed last.
                Kill(getCFGPath() + "CAL_TWall.DAT")
                If Dir(getCFGPath() + "CAL_XXX1.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXX1.DAT")
                If Dir(getCFGPath() & "CAL_XXX1.WMF") <> "" Then Kill(getCFGPath() & "CAL_XXX1.WMF")
                If Dir(getCFGPath() & "CAL_XXX2.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXX2.DAT")
                If Dir(getCFGPath() & "CAL_XXX2.WMF") <> "" Then Kill(getCFGPath() & "CAL_XXX2.WMF")

                If Dir(getCFGPath() & "CAL_XXX3.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXX3.DAT")
                If Dir(getCFGPath() & "CAL_XXX3.WMF") <> "" Then Kill(getCFGPath() & "CAL_XXX3.WMF")
                If Dir(getCFGPath() & "CA_CBEAM.WMF") <> "" Then Kill(getCFGPath() & "CA_CBEAM.WMF")
                If Dir(getCFGPath() & "CA_LBEAM.WMF") <> "" Then Kill(getCFGPath() & "CA_LBEAM.WMF")
                If Dir(getCFGPath() & "MM_CBEAM.WMF") <> "" Then Kill(getCFGPath() & "MM_CBEAM.WMF")
                If Dir(getCFGPath() & "MM_LBEAM.WMF") <> "" Then Kill(getCFGPath() & "MM_LBEAM.WMF")
                If Dir(getCFGPath() & "QQ_CBEAM.WMF") <> "" Then Kill(getCFGPath() & "QQ_CBEAM.WMF")
                If Dir(getCFGPath() & "QQ_LBEAM.WMF") <> "" Then Kill(getCFGPath() & "QQ_LBEAM.WMF")
                If Dir(getCFGPath() & "VV_CBEAM.WMF") <> "" Then Kill(getCFGPath() & "VV_CBEAM.WMF")
                If Dir(getCFGPath() & "VV_LBEAM.WMF") <> "" Then Kill(getCFGPath() & "VV_LBEAM.WMF")

                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
    End Sub

End Class
