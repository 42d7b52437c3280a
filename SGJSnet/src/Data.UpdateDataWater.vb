' Copies the input fields of six calculation forms to and from a shared keyed value store, one
' direction per call. UpdateDataWater picks the direction from its flag, selects the form by its
' upper-cased Name, and walks a fixed list of that form's controls. Writing calls SetValue for
' each control; reading calls FindValue and then getdata. When a key is not found on the way in, a
' hard-coded default string, or index 0 for combo boxes, is put into the control. Keys carry a
' suffix 1, 2 or 3 per form, but FRMYONGWATER and FRMCALCUR use unsuffixed keys and share two of
' them, with Option Strict Off allowing the late-bound control access.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Data

    ''' <summary>
    ''' True writes control contents into the store and False fills controls from the store. The
    ''' form is typed Object, so members such as ComboBoxEdit1 or TextEdit5 are resolved at run
    ''' time. If a form's Name matches a case but it lacks a listed control, that line raises a
    ''' run-time error, and controls handled before it keep what was already written.
    ''' </summary>
    Private Sub UpdateDataWater(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Write direction: each control's current content is saved without validation, so empty or
        ' non-numeric text is stored as it is.
        If blnToData Then
            ' UCase makes the match ignore case. A name that matches none of the six cases falls
            ' through, and nothing is read or written. Matches are whole strings, so FRMCALCUR and
            ' FRMCALCURO are separate forms.
            Select Case UCase(clsForm.Name)
                Case "FRMWATERDOWNLONG"
                    ' Combo boxes are saved by SelectedIndex, a number, while the other controls
                    ' are saved by their Text. The read branch turns the index back with Val, so
                    ' both branches must agree on which controls are index-based.
                    SetValue("井点类型2", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("降水影响半径2", clsForm.ButtonEdit1.text, "")
                    SetValue("基坑等效半径2", clsForm.ButtonEdit2.text, "")
                    SetValue("潜水含水层厚度2", clsForm.TextEdit2.text, "")
                    SetValue("承压含水层厚度2", clsForm.TextEdit3.text, "")
                    SetValue("渗透系数2", clsForm.TextEdit4.text, "")
                    ' The spin editor is saved through its Text, so the stored entry is the text
                    ' shown in the control rather than a typed number.
                    SetValue("降水井数量2", clsForm.SpinEdit1.text, "")
                    SetValue("基坑涌水量2", clsForm.TextEdit5.text, "")
                    SetValue("各井距基坑中点的距离2", clsForm.TextEdit6.text, "")
                ' Keys for this form end in 1. Lookup is by exact key string, so renaming any key
                ' here means changing the matching FindValue call in the read branch as well.
                Case "FRMFILTERLONGCALCU"
                    SetValue("井点类型1", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("降水影响半径1", clsForm.ButtonEdit1.Text, "")
                    SetValue("基坑等效半径1", clsForm.ButtonEdit2.Text, "")
                    SetValue("管井半径1", clsForm.TextEdit1.Text, "")
                    SetValue("潜水含水层厚度1", clsForm.TextEdit2.Text, "")
                    SetValue("底板的距离1", clsForm.TextEdit6.Text, "")
                    SetValue("承压含水层厚度1", clsForm.TextEdit3.Text, "")
                    SetValue("渗透系数1", clsForm.TextEdit4.Text, "")
                    SetValue("降水井数量1", clsForm.SpinEdit1.Text, "")
                    SetValue("基坑涌水量1", clsForm.TextEdit5.Text, "")
                ' This form has two index-based combo boxes, and both are saved by SelectedIndex.
                Case "FRMWELLNUMBER"
                    SetValue("井点类型3", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("喷射井型号3", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("一般井点出水量3", clsForm.TextEdit5.Text, "")
                    SetValue("喷射井点出水量3", clsForm.TextEdit6.Text, "")
                    SetValue("过滤器半径3", clsForm.TextEdit2.Text, "")
                    SetValue("过滤器进水部分长度3", clsForm.TextEdit3.Text, "")
                    SetValue("含水层渗透系数3", clsForm.TextEdit4.Text, "")
                    SetValue("基坑总涌水量3", clsForm.TextEdit1.Text, "")
                Case "FRMYONGWATER"
                    SetValue("基坑类型", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    ' These unsuffixed keys for permeability and drawdown are also written by the
                    ' FRMCALCUR case. Saving either form therefore overwrites the value the other
                    ' form will load.
                    SetValue("渗透系数", clsForm.TextEdit8.Text, "")
                    SetValue("潜水含水层厚度", clsForm.TextEdit6.Text, "")
                    SetValue("基坑水位降深", clsForm.TextEdit7.Text, "")
                    SetValue("降水影响半径", clsForm.ButtonEdit1.Text, "")
                    SetValue("基坑等效半径", clsForm.ButtonEdit2.Text, "")
                    SetValue("底面到过滤器中点的长度", clsForm.TextEdit1.Text, "")
                    SetValue("底板到过滤器低点的长度", clsForm.TextEdit2.Text, "")
                    SetValue("底板到过滤器中点的长度", clsForm.TextEdit3.Text, "")
                ' This form shares the keys 基坑水位降深 and 渗透系数 with FRMYONGWATER but maps them to
                ' TextEdit1 and TextEdit2 instead of TextEdit7 and TextEdit8. The controls differ
                ' per form, but the stored value is the same.
                Case "FRMCALCUR"
                    SetValue("含水层情况", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("基坑水位降深", clsForm.TextEdit1.Text, "")
                    SetValue("渗透系数", clsForm.TextEdit2.Text, "")
                    SetValue("含水层厚度", clsForm.TextEdit3.Text, "")
                ' Shape index, two side lengths, area and radius are stored as separate entries.
                ' Nothing here keeps the area consistent with the sides; each value is saved as
                ' typed.
                Case "FRMCALCURO"
                    SetValue("基坑形状", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("基坑长边", clsForm.TextEdit1.Text, "")
                    SetValue("基坑短边", clsForm.TextEdit2.Text, "")
                    SetValue("基坑面积", clsForm.TextEdit3.Text, "")
                    SetValue("基坑半径", clsForm.TextEdit4.Text, "")
            End Select
        Else
            ' Read direction: for each control the key is looked up, and a result of -1 is treated
            ' as not found, which leads to that control's default. Each key is looked up on its
            ' own, so a store holding only some keys gives a mix of saved and default values.
            Select Case UCase(clsForm.Name)
                Case "FRMWATERDOWNLONG"
                    ' Each Case declares its own intValue. A Case body is its own block scope, so
                    ' the repeated declarations do not clash. The variable is reused for every
                    ' lookup in the branch, holding the position from FindValue that is then
                    ' passed to getdata.
                    Dim intValue As Integer
                    intValue = FindValue("井点类型2", "")
                    If intValue <> -1 Then
                        ' Val turns the stored text into a number before it becomes the index. A
                        ' stored "2" selects the third item, while empty or non-numeric text gives
                        ' 0 and selects the first item, the same as the not-found default.
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intValue))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    intValue = FindValue("降水影响半径2", "")
                    If intValue <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(intValue)
                    Else
                        ' Defaults are literal strings with two decimals. They are only what the
                        ' control shows until the user edits it, and they reach the store only if
                        ' a later call is made with True.
                        clsForm.ButtonEdit1.Text = "55.00"
                    End If
                    intValue = FindValue("基坑等效半径2", "")
                    If intValue <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(intValue)
                    Else
                        clsForm.ButtonEdit2.Text = "30.00"
                    End If
                    intValue = FindValue("潜水含水层厚度2", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit2.Text = "30.00"
                    End If
                    intValue = FindValue("承压含水层厚度2", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit3.Text = "50.00"
                    End If
                    intValue = FindValue("渗透系数2", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit4.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit4.Text = "3.00"
                    End If
                    intValue = FindValue("降水井数量2", "")
                    If intValue <> -1 Then
                        clsForm.SpinEdit1.Text = getdata(intValue)
                    Else
                        clsForm.SpinEdit1.Text = "20.00"
                    End If
                    intValue = FindValue("基坑涌水量2", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit5.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit5.Text = "1200.00"
                    End If
                    intValue = FindValue("各井距基坑中点的距离2", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit6.Text = getdata(intValue)
                    Else
                        ' This default is the text "1.8*20", an expression rather than a plain
                        ' number. It is placed in the field as literal text, so whatever later
                        ' reads TextEdit6 receives those characters unchanged.
                        clsForm.TextEdit6.Text = "1.8*20"
                    End If
                Case "FRMFILTERLONGCALCU"
                    ' Follows the same lookup pattern as the previous form but with keys ending in
                    ' 1, and the defaults differ. For example, the equivalent radius defaults to
                    ' 50.00 here against 30.00 in FRMWATERDOWNLONG, so similar fields start from
                    ' different values when the store is empty.
                    Dim intValue As Integer
                    intValue = FindValue("井点类型1", "")
                    If intValue <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intValue))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    intValue = FindValue("降水影响半径1", "")
                    If intValue <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(intValue)
                    Else
                        clsForm.ButtonEdit1.Text = "55.00"
                    End If
                    intValue = FindValue("基坑等效半径1", "")
                    If intValue <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(intValue)
                    Else
                        clsForm.ButtonEdit2.Text = "50.00"
                    End If
                    intValue = FindValue("管井半径1", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit1.Text = "0.40"
                    End If
                    intValue = FindValue("潜水含水层厚度1", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit2.Text = "20.00"
                    End If
                    intValue = FindValue("底板的距离1", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit6.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit6.Text = "10.00"
                    End If
                    intValue = FindValue("承压含水层厚度1", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit3.Text = "50.00"
                    End If
                    intValue = FindValue("渗透系数1", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit4.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit4.Text = "2.00"
                    End If
                    intValue = FindValue("降水井数量1", "")
                    If intValue <> -1 Then
                        clsForm.SpinEdit1.Text = getdata(intValue)
                    Else
                        clsForm.SpinEdit1.Text = "40"
                    End If
                    intValue = FindValue("基坑涌水量1", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit5.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit5.Text = "1800.00"
                    End If
                Case "FRMWELLNUMBER"
                    Dim intValue As Integer
                    intValue = FindValue("井点类型3", "")
                    If intValue <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intValue))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    intValue = FindValue("喷射井型号3", "")
                    If intValue <> -1 Then
                        ' ComboBoxEdit2 is restored independently of ComboBoxEdit1, so a saved
                        ' model index survives even when the first combo falls back to 0.
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(intValue))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 0
                    End If
                    intValue = FindValue("一般井点出水量3", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit5.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit5.Text = "48.00"
                    End If
                    intValue = FindValue("喷射井点出水量3", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit6.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit6.Text = "120.00"
                    End If
                    intValue = FindValue("过滤器半径3", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit2.Text = "0.15"
                    End If
                    intValue = FindValue("过滤器进水部分长度3", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit3.Text = "6.00"
                    End If
                    intValue = FindValue("含水层渗透系数3", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit4.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit4.Text = "2.00"
                    End If
                    intValue = FindValue("基坑总涌水量3", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit1.Text = "1800.00"
                    End If
                ' Keys here are unsuffixed. If FRMCALCUR has been saved since, 渗透系数 and 基坑水位降深
                ' come back with the values typed there.
                Case "FRMYONGWATER"
                    Dim intValue As Integer
                    intValue = FindValue("基坑类型", "")
                    If intValue <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intValue))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    ' Both forms default this key to "0.50" and 基坑水位降深 to "6.00", so the two forms
                    ' agree when the store is empty.
                    intValue = FindValue("渗透系数", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit8.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit8.Text = "0.50"
                    End If
                    intValue = FindValue("潜水含水层厚度", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit6.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit6.Text = "15.00"
                    End If
                    intValue = FindValue("基坑水位降深", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit7.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit7.Text = "6.00"
                    End If
                    intValue = FindValue("降水影响半径", "")
                    If intValue <> -1 Then
                        clsForm.ButtonEdit1.Text = getdata(intValue)
                    Else
                        clsForm.ButtonEdit1.Text = "10.00"
                    End If
                    intValue = FindValue("基坑等效半径", "")
                    If intValue <> -1 Then
                        clsForm.ButtonEdit2.Text = getdata(intValue)
                    Else
                        clsForm.ButtonEdit2.Text = "6.00"
                    End If
                    intValue = FindValue("底面到过滤器中点的长度", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit1.Text = "3.00"
                    End If
                    intValue = FindValue("底板到过滤器低点的长度", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit2.Text = "5.00"
                    End If
                    intValue = FindValue("底板到过滤器中点的长度", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit3.Text = "8.00"
                    End If
                ' 含水层厚度 here is a different key from the 潜水含水层厚度 used by FRMYONGWATER, so
                ' thickness is not shared between the two forms even though drawdown and
                ' permeability are.
                Case "FRMCALCUR"
                    Dim intValue As Integer
                    intValue = FindValue("含水层情况", "")
                    If intValue <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intValue))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    intValue = FindValue("基坑水位降深", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit1.Text = "6.00"
                    End If
                    intValue = FindValue("渗透系数", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit2.Text = "0.50"
                    End If
                    intValue = FindValue("含水层厚度", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit3.Text = "15.00"
                    End If
                ' The defaults fit together as a rectangle: 10.00 times 8.00 gives the default
                ' area 80.00. Each field is still read on its own, so a stored area need not match
                ' the stored sides.
                Case "FRMCALCURO"
                    Dim intValue As Integer
                    intValue = FindValue("基坑形状", "")
                    If intValue <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intValue))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    intValue = FindValue("基坑长边", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit1.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit1.Text = "10.00"
                    End If
                    intValue = FindValue("基坑短边", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit2.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit2.Text = "8.00"
                    End If
                    intValue = FindValue("基坑面积", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit3.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit3.Text = "80.00"
                    End If
                    intValue = FindValue("基坑半径", "")
                    If intValue <> -1 Then
                        clsForm.TextEdit4.Text = getdata(intValue)
                    Else
                        clsForm.TextEdit4.Text = "9.00"
                    End If
            End Select
        End If
        ' clsForm is a ByVal parameter, so setting it to Nothing clears only this procedure's copy
        ' of the reference. The caller's form object and its controls are untouched.
        clsForm = Nothing
    End Sub

End Module
