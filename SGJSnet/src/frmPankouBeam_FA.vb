' Dialog code for a beam formwork option. Edits on the form rebuild a semicolon-separated
' parameter string and pass it to DRAWOUT, which leaves a WMF preview file that is loaded and then
' deleted. The spacing of the extra supports under the beam is either picked in frmSuportDisAdjust
' or computed by CalcuDis from stored values. The picked spacing comes back through the shared
' gstrReturnVal and gstrReturnVal1 globals. The output button stores the spacing with SetValue
' before it hands the form to gclsOutPut.WriteBook.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Partial Public Class frmPankouBeam_FA
    ''' <summary>
    ''' Comma list of the adjustment mode, the SpinEdit3 count, the TextEdit1 width and a trailing
    ''' 0. It is rebuilt before the adjust dialog opens and when the count changes, and the dialog's
    ''' answer replaces it whole.
    ''' </summary>
    Public mstrParam As String
    ''' <summary>
    ''' Spacing list returned by the adjust dialog. It goes into the preview parameters and is
    ''' written out when automatic adjustment is not selected.
    ''' </summary>
    Public mstrDis As String
    Public mlngDrawType As Integer
    ''' <summary>
    ''' Second return value kept when the TuoLangMatter popup result arrives; strTemp1 does the same
    ''' for SecondBeamMatter.
    ''' </summary>
    Public strTemp0 As String = ""
    Public strTemp1 As String = ""

    Dim mblnWK As Boolean
    Dim strPath As String
    Private Sub frmPankouBeam_FA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strPath = getWorkPath()
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' The current values go to the dialog so it opens on the present mode, count and width.
        ' Its answer arrives in the globals, not as a return value.
        mstrParam = ButtonEdit1.Text & "," & SpinEdit3.Text & "," & TextEdit1.Text & ",0"
        UpdateData(True, Me)
        frmSuportDisAdjust.ShowMe(c2dbl(TextEdit1.Text), mstrDis, mstrParam, mblnWK, 0)

        ' An empty gstrReturnVal keeps the current settings. The count field is copied back only
        ' for a manual choice; with the automatic option SpinEdit3 is left as it was.
        If gstrReturnVal <> "" Then
            ButtonEdit1.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If
            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If
    End Sub

    Public Overrides Sub TuoLangMatter()
        ' Both this override and SecondBeamMatter read the same globals. The IsPopupOpen check
        ' means only the editor whose popup is showing takes the value.
        If gstrReturnVal <> "" Then
            If PopupContainerEdit1.IsPopupOpen Then
                PopupContainerEdit1.Text = gstrReturnVal

                strTemp0 = gstrReturnVal1
                PopupContainerEdit1.ClosePopup()
            End If
        End If
    End Sub
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            If PopupContainerEdit5.IsPopupOpen Then
                PopupContainerEdit5.Text = gstrReturnVal

                strTemp1 = gstrReturnVal1
                PopupContainerEdit5.ClosePopup()
            End If
        End If
    End Sub
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DrawWMFPic()
    End Sub


    Private Sub DrawWMFPic()
        Dim num As Long
        Dim strTmp As String = ""
        Dim strParam As String
        Dim strExeName As String, getpath As String
        Dim strModel As String = ""
        ' A failed conversion, a failing DRAWOUT or a missing file does not raise an error, and
        ' the previous preview stays in place.
        On Error Resume Next
        num = 0
        getpath = app.path
        If Microsoft.VisualBasic.Right(getpath, 1) <> "\" Then
            getpath = getpath & "\"
        End If
        ' Fields are positional, so adding or moving one shifts every later field DRAWOUT reads.
        strParam = ButtonEdit3.Text
        strParam = strParam & ";" & TextEdit30.Text
        strParam = strParam & ";" & TextEdit1.Text
        strParam = strParam & ";" & ComboBoxEdit7.SelectedIndex
        strParam = strParam & ";" & TextEdit2.Text
        strParam = strParam & ";" & TextEdit9.Text
        strParam = strParam & ";" & TextEdit14.Text
        strParam = strParam & ";" & TextEdit15.Text
        strParam = strParam & ";" & "60"
        strParam = strParam & ";" & "80"
        strParam = strParam & ";" & SpinEdit3.Text
        strParam = strParam & ";" & SpinEdit4.Text

        ' Flag 0 marks automatic spacing and 1 manual; mstrDis is appended in both cases.
        If ButtonEdit1.Text = "软件自动调整" Then
            strParam = strParam & ";" & "0"
        Else
            strParam = strParam & ";" & "1"
        End If
        strParam = strParam & ";" & mstrDis
        strParam = strParam & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
        strParam = strParam & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex
        strExeName = getpath

        DRAWOUT(4, strParam, strExeName)
        If System.IO.File.Exists(getpath & "yCAL_BEAM_H.WMF") Then
            ' Reading the bytes into a MemoryStream leaves the file closed, so the Delete that
            ' follows can succeed. Deleting it keeps a stale picture from being loaded if a later
            ' DRAWOUT call writes nothing.
            PictureEdit2.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(getpath & "yCAL_BEAM_H.WMF")))
            System.IO.File.Delete(getpath & "yCAL_BEAM_H.WMF")
        End If
    End Sub

    ''' <summary>
    ''' Builds a comma-separated list of support spacings across the beam width, keyed by the mode
    ''' stored in 梁底是否增加承重立杆2. Modes other than 2, 3, 6, 7 or 8 return an empty string.
    ''' </summary>
    Private Function CalcuDis() As String
        Dim i As Integer
        Dim dblSum As Double, dblKua As Double, tmp1 As Double
        Dim tmp2 As Integer
        Dim str As String = "", strValue As String

        dblKua = CDbl(getdata(FindValue("大梁侧模断面宽度", "")))
        tmp2 = getdata(FindValue("梁底增加承重立杆根数", ""))
        strValue = getdata(FindValue("梁底是否增加承重立杆2", ""))

        ' Splits the width into tmp2+1 truncated equal bays, and the last bay takes the remainder.
        ' For example, width 1000 with tmp2 3 gives 250 three times (sum 750), then 1000-750, so
        ' the result is "250,250,250,250".
        If strValue = "2" OrElse strValue = "3" Then
            dblSum = 0
            str = ""
            For i = 1 To tmp2
                If str = "" Then
                    str = Int(dblKua / (tmp2 + 1))
                    dblSum = Int(dblKua / (tmp2 + 1))
                Else
                    str = str & "," & Int(dblKua / (tmp2 + 1))
                    dblSum = dblSum + Int(dblKua / (tmp2 + 1))
                End If
            Next
            ' Arithmetic binds tighter than &, so the subtraction is done before the
            ' concatenation.
            str = str & "," & dblKua - dblSum
            dblSum = 0
        ElseIf strValue = "6" Then
            dblSum = 0
            str = ""
            If getNumStr(str, ",") = 2 Then
                str = 0 & "," & dblKua
            Else
                str = 0
                For i = 1 To tmp2 - 2
                    str = str & "," & Int(dblKua / (tmp2 - 1))
                    dblSum = dblSum + Int(dblKua / (tmp2 - 1))
                Next
                str = str & "," & dblKua - dblSum
            End If

            dblSum = 0
        ElseIf strValue = "7" Then
            ' The side pole spacing is scaled by 1000, and half of its excess over the width
            ' becomes a negative starting offset. For example, spacing 1.2 and width 600 give an
            ' offset of 300. Two bays of Int(1200/3)=400 follow, then 600-800+600=400, giving
            ' "-300,400,400,400".
            tmp1 = c2dbl(getdata(FindValue("梁两侧立杆间距", ""))) * 1000
            tmp1 = (tmp1 - dblKua) / 2
            dblSum = 0
            str = ""
            If getNumStr(str, ",") = 2 Then
                str = -1 * tmp1 & "," & dblKua + tmp1
            Else
                str = -1 * tmp1
                For i = 1 To tmp2 - 2
                    str = str & "," & Int((dblKua + 2 * tmp1) / (tmp2 - 1))
                    dblSum = dblSum + Int((dblKua + 2 * tmp1) / (tmp2 - 1))
                Next
                str = str & "," & dblKua - dblSum + 2 * tmp1
            End If

            dblSum = 0
        ElseIf strValue = "8" Then
            ' Same steps and result as mode 7.
            tmp1 = c2dbl(getdata(FindValue("梁两侧立杆间距", ""))) * 1000
            tmp1 = (tmp1 - dblKua) / 2
            dblSum = 0
            str = ""
            If getNumStr(str, ",") = 2 Then
                str = -1 * tmp1 & "," & dblKua + tmp1
            Else
                str = -1 * tmp1
                For i = 1 To tmp2 - 2
                    str = str & "," & Int((dblKua + 2 * tmp1) / (tmp2 - 1))
                    dblSum = dblSum + Int((dblKua + 2 * tmp1) / (tmp2 - 1))
                Next
                str = str & "," & dblKua - dblSum + 2 * tmp1
            End If

            dblSum = 0
        End If
        Return str
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim thewinif As WINIF
        Dim p As String
        thewinif = New WINIF
        p = getCFGPath()
        ' An empty CFG path stops here with a message, before anything is deleted or stored.
        If p = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")

            Exit Sub
        End If
        ' Removes any earlier TowFA_Size.ini before output runs.
        If System.IO.File.Exists(p & "\TowFA_Size.ini") Then
            System.IO.File.Delete(p & "\TowFA_Size.ini")
        End If

        thewinif.Fname = p & "\TowFA_Size.ini"
        thewinif.Lpname = "W1H"
        gblnWordBookOut = True
        gblnUnload = False
        UpdateData(True, Me)
        ' The spacing is stored right before WriteBook so the output sees the current choice.
        ' Automatic mode uses CalcuDis; otherwise the list from the adjust dialog is used.
        If getdata(FindValue("梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            SetValue("梁高梁底增加承重杆间距", CalcuDis(), "")
        Else
            SetValue("梁高梁底增加承重杆间距", mstrDis, "")
        End If
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 30, Me, "")
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Disposes the form at once; no values are stored first.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps mstrParam in step with the count so the adjust dialog later opens on it, then redraws.
    ''' </summary>
    Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        mstrParam = ButtonEdit1.Text & "," & SpinEdit3.Text & "," & TextEdit1.Text & ",0"
        DrawWMFPic()
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mstrParam = ButtonEdit1.Text & "," & SpinEdit3.Text & "," & TextEdit1.Text & ",0"
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' This handler and the similar ones below only redraw the preview from the current control
    ''' values.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()
    End Sub

    Private Sub SpinEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DrawWMFPic()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()
    End Sub

    Private Sub TextEdit19_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DrawWMFPic()
    End Sub

    Private Sub TextEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()
    End Sub

    Private Sub TextEdit22_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()
    End Sub

    Private Sub TextEdit13_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' A new mode text changes the 0/1 flag in the preview parameters, so the picture is redrawn.
    ''' </summary>
    Private Sub ButtonEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit1.EditValueChanged
        DrawWMFPic()
    End Sub
End Class
