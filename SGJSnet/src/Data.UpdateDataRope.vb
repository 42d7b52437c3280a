' Copies the input fields of five engineering calculation forms (the main, buckle, lifting and
' traction cable forms, and a gantry frame form) into a keyed value store and back again. A single
' routine picks the form by its name and a direction flag. When saving, each control's text or
' list index goes to SetValue under a fixed key. When loading, FindValue looks the key up, getdata
' supplies the stored text, and a hard-coded default fills the control when the lookup returns -1.
' The store is the only shared state: each form reads back the keys it wrote, except the
' tensile-strength key, which four of the five forms both write and read; the buckle-cable grid is
' flattened into one comma-joined string per column and split back into rows on load.
Option Strict Off
Option Explicit On


Imports DevExpress.Tutorials
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Partial Module Data

    ''' <summary>
    ''' When blnToData is True the form's controls are written to the store; when False the store
    ''' fills the controls. Because clsForm is typed Object, every member such as TextEdit1 or dt is
    ''' bound at runtime, which Option Strict Off allows. A form lacking any control named here
    ''' throws at that line, and the fields after it are then neither saved nor loaded.
    ''' </summary>
    Private Sub UpdateDataRope(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' i and j are used only by the grid loops in the buckle-cable branch.
        Dim i, j As Integer
        ' UCase makes the match ignore the letter case of the form's Name. A name that is not
        ' listed matches no Case, and since there is no Case Else, nothing is saved or loaded for
        ' it.
        Select Case UCase(clsForm.Name)
            Case "FRMMAINROPE"      '主索计算	
                ' Nothing is parsed or validated on save. Text boxes are stored verbatim, and
                ' combo boxes are stored by SelectedIndex, so a stored index only keeps its
                ' meaning while the combo's item order stays the same.
                If blnToData Then
                    SetValue("主索跨度", clsForm.TextEdit1.Text, "")
                    SetValue("主索左边跨", clsForm.TextEdit2.Text, "")
                    SetValue("主索右边跨", clsForm.TextEdit3.Text, "")
                    SetValue("A点标高", clsForm.TextEdit4.Text, "")
                    ' The elevation fields are not in control order: D goes to TextEdit6 and B to
                    ' TextEdit5. The load branch uses the same pairs, so any change here must be
                    ' mirrored there.
                    SetValue("D点标高", clsForm.TextEdit6.Text, "")
                    SetValue("B点标高", clsForm.TextEdit5.Text, "")
                    SetValue("C点标高", clsForm.TextEdit7.Text, "")
                    SetValue("主索钢丝类型", clsForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("主索钢丝型号", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("主索钢丝选用数目", clsForm.TextEdit8.Text, "")
                    ' The same key is written by the buckle, lifting and traction forms as well,
                    ' so whichever of the four saved last decides the index that each of them
                    ' loads.
                    SetValue("公称抗拉强度", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("吊具跑车重", clsForm.TextEdit9.Text, "")
                    SetValue("吊运块件重", clsForm.TextEdit10.Text, "")
                    SetValue("吊运块件荷载位置", clsForm.TextEdit11.Text, "")
                    SetValue("主索吊点个数", clsForm.ComboBoxEdit5.SelectedIndex, "")
                    SetValue("两吊点间距", clsForm.TextEdit12.Text, "")
                    SetValue("单根主索行车轮数", clsForm.TextEdit13.Text, "")
                    SetValue("平滚最小直径", clsForm.TextEdit14.Text, "")
                    SetValue("温度影响", clsForm.ComboBoxEdit6.SelectedIndex, "")
                    SetValue("最大温度差", clsForm.TextEdit15.Text, "")
                    SetValue("线膨胀系数", clsForm.TextEdit16.Text, "")
                    SetValue("工作条件", clsForm.ComboBoxEdit4.SelectedIndex, "")
                Else
                    ' MyIndex takes FindValue's result. Only -1 is treated as "not stored"; any
                    ' other value is passed straight to getdata.
                    Dim MyIndex As Long
                    ' Each field follows the same pattern: look up, copy the stored text,
                    ' otherwise use a default. The key must match the save branch character for
                    ' character, or the field silently gets its default on every load.
                    MyIndex = FindValue("主索跨度", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit1.Text = getdata(MyIndex)
                    Else
                        ' Defaults are literal strings placed into the text box as they are, so
                        ' their decimal places are what the user sees.
                        clsForm.TextEdit1.Text = "150.00"
                    End If

                    MyIndex = FindValue("主索左边跨", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit2.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit2.Text = "50.00"
                    End If

                    MyIndex = FindValue("主索右边跨", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit3.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit3.Text = "50.00"
                    End If

                    MyIndex = FindValue("A点标高", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit4.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit4.Text = "30.00"
                    End If

                    MyIndex = FindValue("D点标高", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit6.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit6.Text = "30.00"
                    End If

                    MyIndex = FindValue("B点标高", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit5.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit5.Text = "40.00"
                    End If

                    MyIndex = FindValue("C点标高", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit7.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit7.Text = "36.00"
                    End If

                    MyIndex = FindValue("主索钢丝类型", "")
                    If MyIndex <> -1 Then
                        ' Val reads the leading number of the stored text. Text with no leading
                        ' digits yields 0, which selects the first list item, and the Double that
                        ' Val returns is converted to the integer index through late binding.
                        clsForm.ComboBoxEdit3.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        ' This default is a position in the combo's item list, not a value, so it
                        ' relies on the order in which the form fills that list.
                        clsForm.ComboBoxEdit3.SelectedIndex = 2
                    End If

                    MyIndex = FindValue("主索钢丝型号", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 19
                    End If

                    MyIndex = FindValue("主索钢丝选用数目", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit8.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit8.Text = "4"
                    End If

                    ' This key is shared with three other forms, so a value saved from any of them
                    ' is loaded here.
                    MyIndex = FindValue("公称抗拉强度", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 0
                    End If

                    MyIndex = FindValue("吊具跑车重", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit9.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit9.Text = "18.00"
                    End If

                    MyIndex = FindValue("吊运块件重", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit10.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit10.Text = "260.00"
                    End If

                    MyIndex = FindValue("吊运块件荷载位置", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit11.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit11.Text = "75.00"
                    End If

                    MyIndex = FindValue("主索吊点个数", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit5.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit5.SelectedIndex = 0
                    End If

                    MyIndex = FindValue("两吊点间距", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit12.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit12.Text = "12.00"
                    End If

                    MyIndex = FindValue("单根主索行车轮数", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit13.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit13.Text = "8"
                    End If

                    MyIndex = FindValue("平滚最小直径", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit14.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit14.Text = "600"
                    End If

                    MyIndex = FindValue("温度影响", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit6.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit6.SelectedIndex = 0
                    End If

                    MyIndex = FindValue("最大温度差", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit15.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit15.Text = "1.00"
                    End If

                    MyIndex = FindValue("线膨胀系数", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit16.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit16.Text = "1.20"
                    End If

                    MyIndex = FindValue("工作条件", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit4.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 0
                    End If

                End If

            ' Besides the scalar fields, this form has a grid whose backing table dt is saved and
            ' restored column by column.
            Case "FRMKOUROPE"       '扣索计算	
                If blnToData Then
                    SetValue("计算跨度", clsForm.TextEdit1.Text, "")
                    SetValue("计算矢高", clsForm.TextEdit2.Text, "")
                    SetValue("拱轴系数", clsForm.TextEdit3.Text, "")
                    SetValue("预拱度值", clsForm.TextEdit4.Text, "")
                    SetValue("预拱度设置方法", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("扣索钢丝类型", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("扣索钢丝型号", clsForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("扣索钢丝选用数目", clsForm.TextEdit5.Text, "")
                    SetValue("公称抗拉强度", clsForm.ComboBoxEdit4.SelectedIndex, "")
                    SetValue("合拢段重量", clsForm.TextEdit6.Text, "")
                    SetValue("合拢段重量权重系数", clsForm.TextEdit7.Text, "")
                    ' The spin editor's count is saved as its Text and later restored as Text, not
                    ' as a numeric value.
                    SetValue("扣索数", clsForm.SpinEdit1.Text, "")

                    ' Titles 0 to 4 name the grid columns by position; the other 16 slots of the
                    ' 21-element array are never set. mydata accumulates one column at a time.
                    Dim DataTableTitle(20), mydata As String
                    DataTableTitle(0) = "序号"
                    DataTableTitle(1) = "节段水平投影"
                    DataTableTitle(2) = "扣点水平投影"
                    DataTableTitle(3) = "节段与塔轴夹角"
                    DataTableTitle(4) = "节段重量"
                    ' Column i is saved under DataTableTitle(i), so the column order of dt must
                    ' match this list. The array's bounds allow at most 21 columns. Example: a
                    ' column holding "36.0", "" and "31.5" builds "36.0", then "36.0,", then
                    ' "36.0,,31.5".
                    For i = 0 To clsForm.dt.Columns.Count - 1
                        mydata = ""
                        ' Every row after the first adds exactly one comma, whether or not its
                        ' cell is blank, so a column of n rows always yields n-1 commas. A blank
                        ' first cell adds nothing, and three blank rows give ",,". A table with no
                        ' rows stores an empty string.
                        For j = 0 To clsForm.dt.Rows.Count - 1
                            ' Blank cells are kept as empty slots, so every later value keeps its
                            ' row when loaded back.
                            If Trim(clsForm.dt.Rows(j).Item(i).ToString) <> "" Then
                                ' The first row starts the string without a separator. A later
                                ' non-blank cell after a blank first row still gets its leading
                                ' comma; for example, "" then "80.0" gives ",80.0".
                                If j = 0 Then
                                    mydata = clsForm.dt.Rows(j).Item(i).ToString
                                Else
                                    ' A cell value that itself contains a comma would be split
                                    ' into two pieces on load, shifting every later row in that
                                    ' column.
                                    mydata = mydata + "," + clsForm.dt.Rows(j).Item(i).ToString
                                End If

                            ElseIf j > 0 Then
                                mydata = mydata + ","
                            End If

                        Next
                        ' Each column ends up under its own key, so the five keys together hold
                        ' the whole grid.
                        SetValue(DataTableTitle(i), mydata, "")
                    Next

                Else
                    ' The scalar fields are restored first, and then the grid is restored column
                    ' by column.
                    Dim MyIndex As Long
                    MyIndex = FindValue("计算跨度", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit1.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit1.Text = "312.00"
                    End If

                    MyIndex = FindValue("计算矢高", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit2.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit2.Text = "52.00"
                    End If

                    MyIndex = FindValue("拱轴系数", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit3.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit3.Text = "1.35"
                    End If

                    MyIndex = FindValue("预拱度值", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit4.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit4.Text = "0.72"
                    End If


                    MyIndex = FindValue("预拱度设置方法", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 2
                    End If

                    MyIndex = FindValue("扣索钢丝类型", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 2
                    End If

                    MyIndex = FindValue("扣索钢丝型号", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit3.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit3.SelectedIndex = 19
                    End If

                    MyIndex = FindValue("扣索钢丝选用数目", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit5.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit5.Text = "4"
                    End If

                    MyIndex = FindValue("公称抗拉强度", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit4.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 2
                    End If

                    MyIndex = FindValue("合拢段重量", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit6.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit6.Text = "420.00"
                    End If

                    MyIndex = FindValue("合拢段重量权重系数", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit7.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit7.Text = "0.25"
                    End If

                    ' The count is restored as text, in the same way it was saved.
                    MyIndex = FindValue("扣索数", "")
                    If MyIndex <> -1 Then
                        clsForm.SpinEdit1.Text = getdata(MyIndex)
                    Else
                        clsForm.SpinEdit1.Text = "4"
                    End If

                    ' These titles must stay identical to the list in the save branch, because a
                    ' column is found only by its title.
                    Dim DataTableTitle(20) As String
                    DataTableTitle(0) = "序号"
                    DataTableTitle(1) = "节段水平投影"
                    DataTableTitle(2) = "扣点水平投影"
                    DataTableTitle(3) = "节段与塔轴夹角"
                    DataTableTitle(4) = "节段重量"

                    ' Loading walks the columns the grid currently has and writes only into rows
                    ' that already exist; no row is added here.
                    For i = 0 To clsForm.dt.Columns.Count - 1
                        ' If a column's key is missing, that column alone gets its defaults, while
                        ' the other columns can still come from the store.
                        MyIndex = FindValue(DataTableTitle(i), "")
                        If MyIndex <> -1 Then
                            Dim mydata As String
                            mydata = getdata(MyIndex)
                            Dim mystr As Integer
                            ' The result is used as the number of pieces to copy. Piece j, counted
                            ' from 1, is written to row j - 1, which is zero-based.
                            mystr = getNumStr(mydata, ",")
                            ' The piece count must not exceed dt.Rows.Count, because Rows(j - 1)
                            ' is indexed directly. Rows past the count keep whatever they held
                            ' before.
                            For j = 1 To mystr
                                clsForm.dt.Rows(j - 1).Item(i) = GetSubStr(mydata, j, ",")
                            Next
                        Else
                            ' When no data is stored, every existing row is filled. For example,
                            ' with 4 rows, column 0 becomes 1, 2, 3, 4, and columns 1 to 4 each
                            ' get one constant. Columns beyond 4 are left untouched.
                            For j = 0 To clsForm.dt.Rows.Count - 1
                                If (i = 0) Then
                                    ' The sequence number is stored as an Integer, unlike the
                                    ' string defaults of the other columns.
                                    clsForm.dt.Rows(j).Item(i) = j + 1
                                End If
                                If (i = 1) Then
                                    ' Columns 1 to 4 get the same constant in every row, so a grid
                                    ' with no stored data starts with identical rows.
                                    clsForm.dt.Rows(j).Item(i) = "36.0"
                                End If
                                If (i = 2) Then
                                    clsForm.dt.Rows(j).Item(i) = "31.5"
                                End If
                                If (i = 3) Then
                                    clsForm.dt.Rows(j).Item(i) = "80.0"
                                End If
                                If (i = 4) Then
                                    clsForm.dt.Rows(j).Item(i) = "480.0"
                                End If
                            Next
                        End If

                    Next


                End If

            ' This form has only scalar fields, and these are stored and restored with the same
            ' key-per-control pattern.
            Case "FRMQIZHONGROPE"       '起重索计算	
                If blnToData Then
                    SetValue("起重索钢丝类型", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("起重索钢丝型号", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("转向滑轮轮数", clsForm.TextEdit1.Text, "")
                    SetValue("滑轮组滑轮的转轮数", clsForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("滑轮直径", clsForm.TextEdit2.Text, "")
                    SetValue("起吊总重", clsForm.TextEdit3.Text, "")
                    SetValue("起重索吊点个数", clsForm.ComboBoxEdit5.SelectedIndex, "")
                    ' The shared tensile-strength key has a different default on each form (0 on
                    ' the main and traction forms, 2 on the buckle form, 1 here). A default
                    ' applies only when none of the four forms has saved the key.
                    SetValue("公称抗拉强度", clsForm.ComboBoxEdit4.SelectedIndex, "")
                Else
                    ' Only the pieces of text and the combo indexes differ from the other
                    ' branches; the lookup pattern is the same.
                    Dim MyIndex As Long
                    MyIndex = FindValue("起重索钢丝类型", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If

                    MyIndex = FindValue("起重索钢丝型号", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 6
                    End If

                    MyIndex = FindValue("转向滑轮轮数", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit1.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit1.Text = "2"
                    End If

                    MyIndex = FindValue("滑轮组滑轮的转轮数", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit3.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit3.SelectedIndex = 3
                    End If

                    MyIndex = FindValue("滑轮直径", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit2.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit2.Text = "200"
                    End If

                    MyIndex = FindValue("起吊总重", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit3.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit3.Text = "79.90"
                    End If

                    MyIndex = FindValue("起重索吊点个数", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit5.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit5.SelectedIndex = 1
                    End If

                    MyIndex = FindValue("公称抗拉强度", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit4.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 1
                    End If

                End If

            ' Only scalar fields again; four of them are combo indexes restored through Val.
            Case "FRMQIANYINROPE"       '牵引索计算	
                If blnToData Then
                    SetValue("牵引索两岸定滑车距离", clsForm.TextEdit1.Text, "")
                    ' This key differs from the main-cable form's span key, so this field is not
                    ' filled from the value saved there.
                    SetValue("主索跨度值", clsForm.TextEdit2.Text, "")
                    SetValue("后引索跨度", clsForm.TextEdit3.Text, "")
                    SetValue("后引索两端高差", clsForm.TextEdit4.Text, "")
                    SetValue("牵引索钢丝类型", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("牵引索钢丝型号", clsForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("牵引索钢丝选用数目", clsForm.TextEdit5.Text, "")
                    SetValue("吊运块总重", clsForm.TextEdit6.Text, "")
                    SetValue("滑车组起重索总重", clsForm.TextEdit7.Text, "")
                    SetValue("牵引索穿过滑车数量", clsForm.TextEdit8.Text, "")
                    SetValue("起重索穿过滑车效率", clsForm.ComboBoxEdit3.SelectedIndex, "")
                    ' Another writer of the shared tensile-strength key; its default when loading
                    ' is index 0.
                    SetValue("公称抗拉强度", clsForm.ComboBoxEdit4.SelectedIndex, "")
                    SetValue("滑轮直径大小", clsForm.TextEdit9.Text, "")
                Else
                    Dim MyIndex As Long
                    MyIndex = FindValue("牵引索两岸定滑车距离", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit1.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit1.Text = "8.00"
                    End If

                    ' Restored from this form's own key only; the main-cable span never reaches
                    ' this box.
                    MyIndex = FindValue("主索跨度值", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit2.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit2.Text = "6.00"
                    End If

                    MyIndex = FindValue("后引索跨度", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit3.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit3.Text = "5.00"
                    End If

                    MyIndex = FindValue("后引索两端高差", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit4.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit4.Text = "1.00"
                    End If

                    MyIndex = FindValue("牵引索钢丝类型", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 2
                    End If

                    MyIndex = FindValue("牵引索钢丝型号", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit2.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit2.SelectedIndex = 6
                    End If

                    MyIndex = FindValue("牵引索钢丝选用数目", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit5.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit5.Text = "1"
                    End If
                    MyIndex = FindValue("吊运块总重", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit6.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit6.Text = "20.00"
                    End If

                    MyIndex = FindValue("滑车组起重索总重", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit7.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit7.Text = "5.00"
                    End If

                    MyIndex = FindValue("牵引索穿过滑车数量", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit8.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit8.Text = "3"
                    End If

                    MyIndex = FindValue("起重索穿过滑车效率", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit3.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit3.SelectedIndex = 0
                    End If

                    MyIndex = FindValue("公称抗拉强度", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit4.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 0
                    End If

                    MyIndex = FindValue("滑轮直径大小", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit9.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit9.Text = "200"
                    End If


                End If

            ' The gantry form mixes text boxes, popup editors, a spin editor and combo boxes. Two
            ' of the combos are stored by text instead of by index.
            Case "FRMLONGMENJS"       '龙门架计算	
                If blnToData Then
                    ' Most keys in this branch carry the same leading prefix, which keeps them
                    ' apart from similarly named keys of the other forms.
                    SetValue("龙门架龙门架自重", clsForm.TextEdit4.Text, "")
                    SetValue("龙门架最大起重荷载", clsForm.TextEdit5.Text, "")
                    SetValue("龙门架吊篮自重", clsForm.TextEdit6.Text, "")
                    SetValue("龙门架架设高度", clsForm.TextEdit7.Text, "")
                    SetValue("龙门架龙门架步距", clsForm.TextEdit8.Text, "")
                    ' The popup editor's displayed text is stored verbatim, in the same way as a
                    ' plain text box.
                    SetValue("龙门架三角形边长", clsForm.PopupContainerEdit2.Text, "")
                    SetValue("龙门架吊篮尺寸长", clsForm.TextEdit9.Text, "")
                    SetValue("龙门架吊篮尺寸宽", clsForm.TextEdit10.Text, "")
                    SetValue("龙门架滑轮组引出绳拉力系数", clsForm.TextEdit11.Text, "")
                    SetValue("龙门架风荷载", clsForm.TextEdit12.Text, "")
                    SetValue("龙门架缆风绳之间的荷载不均匀系数", clsForm.PopupContainerEdit1.Text, "")
                    SetValue("龙门架揽风绳与井架夹角", clsForm.TextEdit1.Text, "")
                    SetValue("龙门架缆风绳道数", clsForm.SpinEdit1.Text, "")
                    SetValue("龙门架缆风绳的高度", clsForm.TextEdit2.Text, "")
                    SetValue("龙门架缆风绳试用安全系数", clsForm.TextEdit3.Text, "")
                    SetValue("龙门架立杆截面特征", clsForm.ComboBoxEdit1.SelectedIndex, "")
                    ' Here the steel section combos (ComboBoxEdit2 and ComboBoxEdit4) are saved by
                    ' Text, so the stored value does not depend on item order. The other combos
                    ' still use SelectedIndex.
                    SetValue("龙门架立杆工字钢型号", clsForm.ComboBoxEdit2.Text, "")
                    SetValue("龙门架缀条方案", clsForm.ComboBoxEdit7.SelectedIndex, "")
                    SetValue("龙门架缀条截面特征", clsForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("龙门架缀条工字钢型号", clsForm.ComboBoxEdit4.Text, "")
                    SetValue("龙门架钢材", clsForm.ComboBoxEdit5.SelectedIndex, "")
                    SetValue("格构柱截面形式", clsForm.ComboBoxEdit6.SelectedIndex, "")
                Else
                    ' Besides the usual Text and SelectedIndex loads, this branch also restores
                    ' two combo boxes by text.
                    Dim MyIndex As Long
                    MyIndex = FindValue("龙门架龙门架自重", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit4.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit4.Text = "9.00"
                    End If

                    MyIndex = FindValue("龙门架最大起重荷载", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit5.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit5.Text = "8.00"
                    End If
                    MyIndex = FindValue("龙门架吊篮自重", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit6.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit6.Text = "0.50"
                    End If
                    MyIndex = FindValue("龙门架架设高度", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit7.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit7.Text = "25"
                    End If
                    MyIndex = FindValue("龙门架龙门架步距", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit8.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit8.Text = "0.50"
                    End If
                    ' The popup editor is restored by assigning its Text directly.
                    MyIndex = FindValue("龙门架三角形边长", "")
                    If MyIndex <> -1 Then
                        clsForm.PopupContainerEdit2.Text = getdata(MyIndex)
                    Else
                        clsForm.PopupContainerEdit2.Text = "0.50"
                    End If

                    MyIndex = FindValue("龙门架吊篮尺寸长", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit9.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit9.Text = "2.40"
                    End If
                    MyIndex = FindValue("龙门架吊篮尺寸宽", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit10.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit10.Text = "1.33"
                    End If
                    MyIndex = FindValue("龙门架滑轮组引出绳拉力系数", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit11.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit11.Text = "0.52"
                    End If
                    MyIndex = FindValue("龙门架风荷载", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit12.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit12.Text = "0.45"
                    End If
                    MyIndex = FindValue("龙门架缆风绳之间的荷载不均匀系数", "")
                    If MyIndex <> -1 Then
                        clsForm.PopupContainerEdit1.Text = getdata(MyIndex)
                    Else
                        clsForm.PopupContainerEdit1.Text = "0.82"
                    End If
                    MyIndex = FindValue("龙门架揽风绳与井架夹角", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit1.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit1.Text = "45"
                    End If

                    MyIndex = FindValue("龙门架缆风绳道数", "")
                    If MyIndex <> -1 Then
                        clsForm.SpinEdit1.Text = getdata(MyIndex)
                    Else
                        clsForm.SpinEdit1.Text = "2"
                    End If
                    MyIndex = FindValue("龙门架缆风绳的高度", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit2.Text = getdata(MyIndex)
                    Else
                        ' The default holds two comma-separated heights, matching the default
                        ' count of 2 in SpinEdit1. The stored text is copied as it is and is not
                        ' checked against that count.
                        clsForm.TextEdit2.Text = "20.00,40.00"
                    End If
                    MyIndex = FindValue("龙门架缆风绳试用安全系数", "")
                    If MyIndex <> -1 Then
                        clsForm.TextEdit3.Text = getdata(MyIndex)
                    Else
                        clsForm.TextEdit3.Text = "0.55"
                    End If
                    MyIndex = FindValue("龙门架立杆截面特征", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit1.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit1.SelectedIndex = 0
                    End If
                    MyIndex = FindValue("龙门架立杆工字钢型号", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit2.Text = getdata(MyIndex)
                    Else
                        ' With no stored text, the fallback selects by position instead, so the
                        ' first item in the list becomes the default.
                        clsForm.ComboBoxEdit2.SelectedIndex = 0
                    End If
                    MyIndex = FindValue("龙门架缀条方案", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit7.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit7.SelectedIndex = 0
                    End If
                    MyIndex = FindValue("龙门架缀条截面特征", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit3.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit3.SelectedIndex = 0
                    End If
                    ' The same text-based restore as ComboBoxEdit2, with an index-based fallback.
                    MyIndex = FindValue("龙门架缀条工字钢型号", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit4.Text = getdata(MyIndex)
                    Else
                        clsForm.ComboBoxEdit4.SelectedIndex = 0
                    End If
                    MyIndex = FindValue("龙门架钢材", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit5.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit5.SelectedIndex = 0
                    End If
                    MyIndex = FindValue("格构柱截面形式", "")
                    If MyIndex <> -1 Then
                        clsForm.ComboBoxEdit6.SelectedIndex = Val(getdata(MyIndex))
                    Else
                        clsForm.ComboBoxEdit6.SelectedIndex = 0
                    End If

                End If

        End Select
    End Sub

End Module
