' Moves the input values of five calculation forms between the controls on each form and a shared
' keyed value store. The store is written through SetValue and read through FindValue and getdata.
' A single procedure handles both directions. The direction flag picks save or load, and the
' form's name picks which group of keys and controls is used. Each key is a fixed label that must
' be spelled the same in the save block and the load block. When the load block cannot find a key,
' it writes a literal default into the control instead, so a store that lacks some keys still
' produces a fully filled form.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports System.Data.SQLite
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.IO.File
Imports Xceed.Document.NET
Imports Xceed.Words.NET


Partial Module Data

#Region "			数据操作"

    ''' <summary> 操作数据告诉数据库 </summary>
    Private Sub UpdateDataSteel(ByVal blnToData As Boolean, ByVal clsForm As Object)
        ' Reused for every lookup in the load branch to hold the position returned by FindValue. A
        ' value of -1 means the key is not in the store, and every lookup below tests for that
        ' value before calling getdata.
        Dim intData As Integer
        ' Declared as Object, so every control access below is late bound and resolved at run
        ' time. If a control on a form is renamed or removed, the mistake does not appear at
        ' compile time. It shows up as a missing-member exception when that branch runs.
        Dim tmpForm As Object = clsForm
        ' True copies the form's current control values into the store. False fills the controls
        ' from the store, using defaults where keys are missing.
        If blnToData = True Then

            ' UCase makes the match on the form name case-insensitive. A form whose name is not
            ' one of the five listed falls through the Select and nothing is saved.
            Select Case UCase(tmpForm.Name)
                ' Saves the steel member calculation inputs. Each key written here is read back by
                ' the matching FRMSTEELCALCU case in the load branch, so any key renamed here must
                ' be renamed there as well.
                Case "FRMSTEELCALCU"
                    ' The text is saved exactly as shown. Values that the load branch has already
                    ' formatted with thousands separators are therefore stored with commas, which
                    ' is why that branch removes commas before calling Val.
                    SetValue("钢结构构件的轴心拉力或轴心压力", tmpForm.TextEdit1.Text, "")
                    SetValue("钢结构构件净截面面积", tmpForm.TextEdit2.Text, "")
                    SetValue("钢结构构件毛截面面积", tmpForm.TextEdit3.Text, "")
                    ' The spin editors' Text is stored rather than a number. On load this count is
                    ' reformatted with three decimals.
                    SetValue("钢结构构件一端连接的高强螺栓数目", tmpForm.SpinEdit1.Text, "")
                    SetValue("钢结构计算截面上高强螺栓数目", tmpForm.SpinEdit2.Text, "")
                    SetValue("钢结构钢材的抗拉强度设计值", tmpForm.TextEdit4.Text, "")
                    ' This key ends in 0 and is separate from the key without the suffix saved
                    ' later from TextEdit24. The two keys belong to two different controls, so
                    ' neither may be merged into the other.
                    SetValue("钢结构钢材的抗剪强度设计值0", tmpForm.TextEdit8.Text, "")
                    SetValue("钢结构构件的计算长度", tmpForm.TextEdit5.Text, "")
                    SetValue("钢结构构件的回转半径", tmpForm.TextEdit6.Text, "")
                    SetValue("钢结构钢材的屈服强度", tmpForm.TextEdit7.Text, "")
                    SetValue("钢结构绕x轴的弯矩", tmpForm.TextEdit9.Text, "")
                    SetValue("钢结构绕y轴的弯矩", tmpForm.TextEdit10.Text, "")
                    SetValue("钢结构计算截面沿腹板平面作用的剪力", tmpForm.TextEdit11.Text, "")
                    SetValue("钢结构对x轴的净截面抵抗矩", tmpForm.TextEdit12.Text, "")
                    SetValue("钢结构对y轴的净截面抵抗矩", tmpForm.TextEdit13.Text, "")
                    SetValue("钢结构对x轴的毛截面抵抗矩", tmpForm.TextEdit14.Text, "")
                    SetValue("钢结构对y轴的毛截面抵抗矩", tmpForm.TextEdit15.Text, "")
                    SetValue("钢结构对x轴的截面发展系数", tmpForm.TextEdit16.Text, "")
                    SetValue("钢结构对y轴的截面发展系数", tmpForm.TextEdit17.Text, "")
                    SetValue("钢结构毛截面对中和轴的面积矩", tmpForm.TextEdit18.Text, "")
                    SetValue("钢结构毛截面惯性矩", tmpForm.TextEdit19.Text, "")
                    SetValue("钢结构腹板厚度", tmpForm.TextEdit20.Text, "")
                    SetValue("钢结构构件的计算长度1", tmpForm.TextEdit21.Text, "")
                    SetValue("钢结构钢构件的回转半径1", tmpForm.TextEdit22.Text, "")
                    SetValue("钢结构钢材的抗拉强度设计值1", tmpForm.TextEdit23.Text, "")
                    SetValue("钢结构钢材的抗剪强度设计值", tmpForm.TextEdit24.Text, "")
                    SetValue("钢结构动力系数", tmpForm.TextEdit25.Text, "")
                    SetValue("钢结构集中荷载增大系数", tmpForm.TextEdit26.Text, "")
                    SetValue("钢结构集中荷载的假定分布长度", tmpForm.TextEdit27.Text, "")
                    ' The checkbox state is stored as 1 or 0. The load branch treats only a value
                    ' of 1 as checked.
                    SetValue("钢结构是否计算局部承压强度", IIf(tmpForm.CheckBox1.Checked, 1, 0), "")
                    ' The position of the selected item is stored, not its text. Reordering or
                    ' inserting items in this combo would make saved positions point at different
                    ' choices.
                    SetValue("钢结构构件受力类别", tmpForm.ComboBox1.SelectedIndex, "")
                    SetValue("钢结构钢材的抗剪截面面积", tmpForm.TextEdit28.Text, "")


                ' Saves the connection calculation inputs. The controls are not written in number
                ' order; each one pairs with its own key, and the load case uses the same pairs.
                Case "FRMJOINERCALCU"
                    SetValue("钢结构连接计算构件轴心拉力或压力", tmpForm.TextEdit1.Text, "")
                    SetValue("钢结构连接计算力与焊缝的角度", tmpForm.TextEdit2.Text, "")
                    SetValue("钢结构连接计算对接焊缝或角焊缝的计算长度", tmpForm.TextEdit3.Text, "")
                    SetValue("钢结构连接计算形接头中腹板的厚度", tmpForm.TextEdit4.Text, "")
                    SetValue("钢结构连接计算对接焊缝的抗拉强度设计值", tmpForm.TextEdit5.Text, "")
                    SetValue("钢结构连接计算正面角焊缝的强度设计值增大系数", tmpForm.TextEdit7.Text, "")
                    SetValue("钢结构连接计算斜角角焊缝两焊脚边的夹角", tmpForm.TextEdit8.Text, "")
                    SetValue("钢结构连接计算较小焊脚尺寸", tmpForm.TextEdit6.Text, "")
                    SetValue("钢结构连接计算坡口根部至焊缝表面的最短距离", tmpForm.TextEdit9.Text, "")
                    SetValue("钢结构连接受剪面数目", tmpForm.SpinEdit2.Text, "")
                    SetValue("钢结构连接杆件的直径", tmpForm.TextEdit11.Text, "")
                    SetValue("钢结构连接杆件在螺纹处的有效直径", tmpForm.TextEdit12.Text, "")
                    SetValue("钢结构连接同一受力方向承压构件的较小总厚度", tmpForm.TextEdit13.Text, "")
                    SetValue("钢结构连接杆件的抗剪强度设计值", tmpForm.TextEdit14.Text, "")
                    SetValue("钢结构连接杆件的抗压强度设计值", tmpForm.TextEdit15.Text, "")
                    SetValue("钢结构连接杆件的抗拉强度设计值", tmpForm.TextEdit16.Text, "")
                    SetValue("钢结构连接杆件所承受的剪力", tmpForm.TextEdit17.Text, "")
                    SetValue("钢结构连接杆件所承受的拉力", tmpForm.TextEdit18.Text, "")
                    ' These three combo positions are restored as indexes in the load branch. The
                    ' item lists must keep their order for saved data to keep its meaning.
                    SetValue("钢结构连接计算焊缝连接类别", tmpForm.ComboBox1.SelectedIndex, "")
                    SetValue("钢结构连接计算坡口类型", tmpForm.ComboBox2.SelectedIndex, "")
                    SetValue("钢结构连接连接构件", tmpForm.ComboBox3.SelectedIndex, "")

                ' Saves the rebar support frame inputs. These include two section choices, each
                ' stored both by position and by display text further down.
                Case "FRMSTEELSUPPORT"
                    SetValue("钢筋支架上层钢筋自重荷载标准值", tmpForm.TextEdit1.Text, "")
                    SetValue("钢筋支架施工设备荷载标准值", tmpForm.TextEdit2.Text, "")
                    SetValue("钢筋支架施工人员荷载标准值", tmpForm.TextEdit3.Text, "")
                    ' The joint type combo is saved as an index and restored as an index. Its item
                    ' order is part of the stored format.
                    SetValue("钢筋支架横梁与立柱节点类型", tmpForm.ComboBoxEdit5.SelectedIndex, "")
                    SetValue("钢筋支架扣件顶托支撑力", tmpForm.TextEdit20.Text, "")
                    SetValue("钢筋支架荷载折减系数", tmpForm.TextEdit18.Text, "")
                    SetValue("钢筋支架钢材强度设计值", tmpForm.TextEdit5.Text, "")
                    SetValue("钢筋支架立柱钢材强度设计值", tmpForm.TextEdit17.Text, "")
                    SetValue("钢筋支架立柱允许长细比", tmpForm.TextEdit19.Text, "")
                    SetValue("钢筋支架截面抵抗矩", tmpForm.TextEdit13.Text, "")
                    SetValue("钢筋支架立柱的高度", tmpForm.TextEdit8.Text, "")
                    SetValue("钢筋支架截面惯性矩", tmpForm.TextEdit12.Text, "")
                    SetValue("钢筋支架立柱的间距", tmpForm.TextEdit9.Text, "")
                    SetValue("钢筋支架截面特征", tmpForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("钢筋支架工字钢型号", tmpForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("钢筋支架立柱截面特征", tmpForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("钢筋支架立柱工字钢型号", tmpForm.ComboBoxEdit4.SelectedIndex, "")
                    SetValue("钢筋支架支架立柱的截面积", tmpForm.TextEdit14.Text, "")
                    SetValue("钢筋支架截面回转半径", tmpForm.TextEdit16.Text, "")
                    SetValue("钢筋支架立柱的截面抵抗矩", tmpForm.TextEdit15.Text, "")
                    SetValue("钢筋支架支架横梁间距", tmpForm.TextEdit4.Text, "")
                    ' The tube diameter and wall thickness come from separately named editors for
                    ' the beam (matTube) and the column (LmatTube). They are saved and restored as
                    ' raw text.
                    SetValue("钢筋支架钢管直径", tmpForm.matTubeD.Text, "")
                    SetValue("钢筋支架钢管壁厚", tmpForm.matTubeT.Text, "")
                    SetValue("钢筋支架立柱钢管直径", tmpForm.LmatTubeD.Text, "")
                    SetValue("钢筋支架立柱钢管壁厚", tmpForm.LmatTubeT.Text, "")
                    ' The same four combos are saved a second time under keys ending in s, this
                    ' time holding the visible item text. The load branch of this procedure
                    ' restores these combos by index only.
                    SetValue("钢筋支架截面特征s", tmpForm.ComboBoxEdit1.Text, "")
                    SetValue("钢筋支架工字钢型号s", tmpForm.ComboBoxEdit2.Text, "")
                    SetValue("钢筋支架立柱截面特征s", tmpForm.ComboBoxEdit3.Text, "")
                    SetValue("钢筋支架立柱工字钢型号s", tmpForm.ComboBoxEdit4.Text, "")

                ' Saves the local compression inputs. The picture shown on this form is not
                ' stored; the load branch rebuilds it from the parameter string kept in
                ' TextEdit11.
                Case "FRMJUBU"
                    SetValue("局部局部压力设计值", tmpForm.TextEdit9.Text, "")
                    SetValue("局部孔道凹槽部分面积", tmpForm.TextEdit10.Text, "")
                    SetValue("局部螺旋式配筋以内混凝土直径", tmpForm.TextEdit6.Text, "")
                    SetValue("局部螺旋式间接钢筋直径", tmpForm.TextEdit7.Text, "")
                    SetValue("局部螺旋式间接钢筋间距", tmpForm.TextEdit8.Text, "")
                    SetValue("局部方格网沿L1方向的钢筋根数", tmpForm.SpinEdit1.Text, "")
                    SetValue("局部方格网沿L1方向的钢筋直径", tmpForm.TextEdit2.Text, "")
                    SetValue("局部方格网沿L1方向的长度", tmpForm.TextEdit1.Text, "")
                    SetValue("局部方格网沿L2方向的钢筋根数", tmpForm.SpinEdit2.Text, "")
                    SetValue("局部方格网沿L2方向的钢筋直径", tmpForm.TextEdit3.Text, "")
                    SetValue("局部方格网沿L2方向的长度", tmpForm.TextEdit4.Text, "")
                    SetValue("局部方格网网片间距", tmpForm.TextEdit5.Text, "")
                    ' TextEdit11 holds a comma-separated parameter string. On load, one
                    ' comma-separated piece of it is used as the file name of the section picture.
                    SetValue("局部截面参数", tmpForm.TextEdit11.Text, "")
                    SetValue("局部截面说明", tmpForm.TextEdit12.Text, "")
                    SetValue("局部混凝土强度等级", tmpForm.ComboBoxEdit3.SelectedIndex, "")
                    SetValue("局部螺旋式钢筋级别", tmpForm.ComboBoxEdit1.SelectedIndex, "")
                    ' Stored as 1 or 0, the same as the steel form's checkbox.
                    SetValue("局部是否考虑间接钢筋", IIf(tmpForm.CheckEdit1.Checked, 1, 0), "")

                ' Saves the punching shear inputs. It writes six text fields and three combo
                ' positions.
                Case "FRMCHONGQIE"
                    SetValue("冲切局部荷载设计值Fl", tmpForm.TextEdit1.Text, "")
                    SetValue("冲切楼板截面高度h", tmpForm.TextEdit2.Text, "")
                    SetValue("冲切局部荷载边长a", tmpForm.TextEdit3.Text, "")
                    SetValue("冲切局部荷载边长b", tmpForm.TextEdit4.Text, "")
                    SetValue("冲切混凝土有效预压力加权平均值", tmpForm.TextEdit5.Text, "")
                    SetValue("冲切楼板混凝土保护层厚度", tmpForm.TextEdit6.Text, "")
                    ' The three combos are stored as positions. The load branch uses position 5 as
                    ' the default for the concrete grade combo and 0 for the other two.
                    SetValue("冲切冲切类型", tmpForm.ComboBoxEdit1.SelectedIndex, "")
                    SetValue("冲切混凝土强度等级", tmpForm.ComboBoxEdit2.SelectedIndex, "")
                    SetValue("冲切柱类型", tmpForm.ComboBoxEdit3.SelectedIndex, "")
            End Select
        Else
            ' Load branch. Each key is looked up and applied on its own. If the store has only
            ' some of the keys, the form ends up with a mix of saved values and the literal
            ' defaults written below.
            Select Case UCase(tmpForm.Name)
                Case "FRMSTEELCALCU"
                    ' Every block follows the same pattern: FindValue gives the position, getdata
                    ' at that position gives the stored text, and -1 selects the default.
                    intData = FindValue("钢结构构件的轴心拉力或轴心压力", "")
                    If intData <> -1 Then
                        ' Commas are removed before Val, because Val stops reading at the first
                        ' comma. Without this, "1,234.5" would read as 1. After removal it reads
                        ' as 1234.5, and the format "##,##0.000" shows it as "1,234.500". A value
                        ' of 0.5 shows as "0.500".
                        tmpForm.TextEdit1.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        ' The default is written as plain text and does not pass through the
                        ' three-decimal format. A fresh form therefore shows "100.00" until a
                        ' saved value replaces it.
                        tmpForm.TextEdit1.Text = "100.00"
                    End If

                    intData = FindValue("钢结构构件净截面面积", "")
                    If intData <> -1 Then
                        ' This field is copied as stored, with no comma removal or reformatting,
                        ' unlike the gross area field just below.
                        tmpForm.TextEdit2.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit2.Text = "1000.00"
                    End If

                    intData = FindValue("钢结构构件毛截面面积", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit3.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit3.Text = "1100.00"
                    End If

                    intData = FindValue("钢结构构件一端连接的高强螺栓数目", "")
                    If intData <> -1 Then
                        ' The count is passed through the three-decimal format, so a saved 5 comes
                        ' back as "5.000" in the spin editor.
                        tmpForm.SpinEdit1.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.SpinEdit1.Text = "0"
                    End If

                    intData = FindValue("钢结构计算截面上高强螺栓数目", "")
                    If intData <> -1 Then
                        tmpForm.SpinEdit2.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.SpinEdit2.Text = "0"
                    End If

                    intData = FindValue("钢结构钢材的抗拉强度设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit4.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit4.Text = "215"
                    End If

                    ' This reads the key with the 0 suffix into TextEdit8. The key without the
                    ' suffix goes into TextEdit24 further down.
                    intData = FindValue("钢结构钢材的抗剪强度设计值0", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit8.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit8.Text = "215"
                    End If

                    intData = FindValue("钢结构构件的计算长度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit5.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit5.Text = "1000"
                    End If

                    intData = FindValue("钢结构构件的回转半径", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit6.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit6.Text = "30"
                    End If

                    intData = FindValue("钢结构钢材的屈服强度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit7.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit7.Text = "215.00"
                    End If

                    intData = FindValue("钢结构绕x轴的弯矩", "")
                    If intData <> -1 Then
                        ' The x-axis moment is copied raw, while the y-axis moment in the next
                        ' block is reformatted. Both are saved the same way.
                        tmpForm.TextEdit9.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit9.Text = "150.00"
                    End If

                    intData = FindValue("钢结构绕y轴的弯矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit10.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit10.Text = "80.00"
                    End If

                    intData = FindValue("钢结构计算截面沿腹板平面作用的剪力", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit11.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit11.Text = "80.00"
                    End If

                    intData = FindValue("钢结构对x轴的净截面抵抗矩", "")
                    If intData <> -1 Then
                        ' The four section modulus fields and most fields after them are copied as
                        ' stored text, with no reformatting.
                        tmpForm.TextEdit12.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit12.Text = "30.00"
                    End If

                    intData = FindValue("钢结构对y轴的净截面抵抗矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit13.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit13.Text = "30.00"
                    End If

                    intData = FindValue("钢结构对x轴的毛截面抵抗矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit14.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit14.Text = "40.00"
                    End If

                    intData = FindValue("钢结构对y轴的毛截面抵抗矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit15.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit15.Text = "40.00"
                    End If

                    intData = FindValue("钢结构对x轴的截面发展系数", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit16.Text = getdata(intData)
                    Else
                        ' The x-axis and y-axis defaults differ: 1.05 for x and 1.20 for y.
                        tmpForm.TextEdit16.Text = "1.05"
                    End If

                    intData = FindValue("钢结构对y轴的截面发展系数", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit17.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit17.Text = "1.20"
                    End If

                    intData = FindValue("钢结构毛截面对中和轴的面积矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit18.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit18.Text = "80.00"
                    End If

                    intData = FindValue("钢结构毛截面惯性矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit19.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit19.Text = "80.00"
                    End If

                    intData = FindValue("钢结构腹板厚度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit20.Text = getdata(intData)
                    Else
                        ' The defaults apply only when the key is absent. A key that is present
                        ' but holds unusual text is still copied into the control unchanged.
                        tmpForm.TextEdit20.Text = "25"
                    End If

                    intData = FindValue("钢结构构件的计算长度1", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit21.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit21.Text = "1000"
                    End If

                    intData = FindValue("钢结构钢构件的回转半径1", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit22.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit22.Text = "80.00"
                    End If

                    intData = FindValue("钢结构钢材的抗拉强度设计值1", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit23.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit23.Text = "192.00"
                    End If

                    intData = FindValue("钢结构钢材的抗剪强度设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit24.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit24.Text = "50.00"
                    End If

                    intData = FindValue("钢结构动力系数", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit25.Text = getdata(intData)
                    Else
                        ' The defaults for the dynamic factor and the next factor are both "1.0".
                        tmpForm.TextEdit25.Text = "1.0"
                    End If

                    intData = FindValue("钢结构集中荷载增大系数", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit26.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit26.Text = "1.0"
                    End If

                    intData = FindValue("钢结构集中荷载的假定分布长度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit27.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit27.Text = "100"
                    End If

                    intData = FindValue("钢结构是否计算局部承压强度", "")
                    If intData <> -1 Then
                        ' Only a stored value whose Val equals 1 checks the box. A stored 0, or
                        ' any text that does not evaluate to 1, leaves it unchecked.
                        tmpForm.CheckBox1.Checked = IIf(Val(getdata(intData)) = 1, True, False)
                    Else
                        tmpForm.CheckBox1.Checked = False
                    End If

                    intData = FindValue("钢结构构件受力类别", "")
                    If intData <> -1 Then
                        ' Val returns a Double, and late binding converts it when assigning to
                        ' SelectedIndex. A stored "2" selects the third item.
                        tmpForm.ComboBox1.SelectedIndex = Val(getdata(intData))
                    Else
                        ' With no saved value, the first item is selected.
                        tmpForm.ComboBox1.SelectedIndex = 0
                    End If

                    intData = FindValue("钢结构钢材的抗剪截面面积", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit28.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit28.Text = "2500.00"
                    End If

                ' Load branch for the connection form. It uses the same keys as its save block but
                ' a different set of defaults.
                Case "FRMJOINERCALCU"
                    intData = FindValue("钢结构连接计算构件轴心拉力或压力", "")
                    If intData <> -1 Then
                        ' Only some fields here are normalised with comma removal and the
                        ' three-decimal format. The angle in the next block, for example, is
                        ' copied raw.
                        tmpForm.TextEdit1.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit1.Text = "100.00"
                    End If

                    intData = FindValue("钢结构连接计算力与焊缝的角度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit2.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit2.Text = "90"
                    End If

                    intData = FindValue("钢结构连接计算对接焊缝或角焊缝的计算长度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit3.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit3.Text = "50"
                    End If

                    intData = FindValue("钢结构连接计算形接头中腹板的厚度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit4.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit4.Text = "15"
                    End If

                    intData = FindValue("钢结构连接计算对接焊缝的抗拉强度设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit5.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit5.Text = "185"
                    End If

                    ' TextEdit7 and TextEdit8 are filled before TextEdit6. The blocks do not
                    ' depend on one another, so their order does not change the result.
                    intData = FindValue("钢结构连接计算正面角焊缝的强度设计值增大系数", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit7.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit7.Text = "1.00"
                    End If

                    intData = FindValue("钢结构连接计算斜角角焊缝两焊脚边的夹角", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit8.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit8.Text = "45"
                    End If

                    intData = FindValue("钢结构连接计算较小焊脚尺寸", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit6.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit6.Text = "4"
                    End If

                    intData = FindValue("钢结构连接计算坡口根部至焊缝表面的最短距离", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit9.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit9.Text = "15"
                    End If

                    intData = FindValue("钢结构连接受剪面数目", "")
                    If intData <> -1 Then
                        ' The number of shear planes is copied raw into the spin editor, with a
                        ' default of 5.
                        tmpForm.SpinEdit2.Text = getdata(intData)
                    Else
                        tmpForm.SpinEdit2.Text = "5"
                    End If

                    intData = FindValue("钢结构连接杆件的直径", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit11.Text = Format(Val(getdata(intData).Replace(",", "")), "##,##0.000")
                    Else
                        tmpForm.TextEdit11.Text = "18"
                    End If

                    intData = FindValue("钢结构连接杆件在螺纹处的有效直径", "")
                    If intData <> -1 Then
                        ' From this field through TextEdit18, values are copied as stored text.
                        tmpForm.TextEdit12.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit12.Text = "16"
                    End If

                    intData = FindValue("钢结构连接同一受力方向承压构件的较小总厚度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit13.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit13.Text = "200"
                    End If

                    intData = FindValue("钢结构连接杆件的抗剪强度设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit14.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit14.Text = "130"
                    End If

                    intData = FindValue("钢结构连接杆件的抗压强度设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit15.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit15.Text = "170"
                    End If

                    intData = FindValue("钢结构连接杆件的抗拉强度设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit16.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit16.Text = "170"
                    End If

                    intData = FindValue("钢结构连接杆件所承受的剪力", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit17.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit17.Text = "40"
                    End If

                    intData = FindValue("钢结构连接杆件所承受的拉力", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit18.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit18.Text = "50"
                    End If

                    intData = FindValue("钢结构连接计算焊缝连接类别", "")
                    If intData <> -1 Then
                        ' All three combos of this form are restored as positions, and each
                        ' defaults to the first item when its key is missing.
                        tmpForm.ComboBox1.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBox1.SelectedIndex = 0
                    End If

                    intData = FindValue("钢结构连接计算坡口类型", "")
                    If intData <> -1 Then
                        tmpForm.ComboBox2.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBox2.SelectedIndex = 0
                    End If

                    intData = FindValue("钢结构连接连接构件", "")
                    If intData <> -1 Then
                        tmpForm.ComboBox3.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBox3.SelectedIndex = 0
                    End If

                ' Load branch for the support form. Most numeric fields go through c2dbl and then
                ' the format "0.00", which gives exactly two decimals and no grouping. A numeric
                ' 1.2 shows as "1.20".
                Case "FRMSTEELSUPPORT"
                    intData = FindValue("钢筋支架上层钢筋自重荷载标准值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit1.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit1.Text = "1.20"
                    End If

                    intData = FindValue("钢筋支架施工设备荷载标准值", "")
                    If intData <> -1 Then
                        ' The equipment load is copied as stored text, unlike the neighbouring
                        ' load fields, which are reformatted.
                        tmpForm.TextEdit2.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit2.Text = "1.50"
                    End If

                    intData = FindValue("钢筋支架施工人员荷载标准值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit3.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit3.Text = "1.00"
                    End If

                    intData = FindValue("钢筋支架横梁与立柱节点类型", "")
                    If intData <> -1 Then
                        ' The joint type is restored by position, with the first item as the
                        ' default.
                        tmpForm.ComboBoxEdit5.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBoxEdit5.SelectedIndex = 0
                    End If

                    intData = FindValue("钢筋支架扣件顶托支撑力", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit20.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        ' The default is written as "8.0", while saved values come back with two
                        ' decimals.
                        tmpForm.TextEdit20.Text = "8.0"
                    End If

                    intData = FindValue("钢筋支架荷载折减系数", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit18.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit18.Text = "0.90"
                    End If

                    intData = FindValue("钢筋支架钢材强度设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit5.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit5.Text = "205.00"
                    End If

                    intData = FindValue("钢筋支架立柱钢材强度设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit17.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit17.Text = "205.00"
                    End If

                    intData = FindValue("钢筋支架立柱允许长细比", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit19.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit19.Text = "150.00"
                    End If

                    intData = FindValue("钢筋支架截面抵抗矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit13.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit13.Text = "49"
                    End If

                    intData = FindValue("钢筋支架截面特征", "")
                    If intData <> -1 Then
                        ' The four section combos are restored by position only, from the keys
                        ' without the s suffix.
                        tmpForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBoxEdit1.SelectedIndex = 0
                    End If

                    intData = FindValue("钢筋支架工字钢型号", "")
                    If intData <> -1 Then
                        tmpForm.ComboBoxEdit2.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBoxEdit2.SelectedIndex = 0
                    End If

                    intData = FindValue("钢筋支架立柱截面特征", "")
                    If intData <> -1 Then
                        tmpForm.ComboBoxEdit3.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBoxEdit3.SelectedIndex = 0
                    End If

                    intData = FindValue("钢筋支架立柱工字钢型号", "")
                    If intData <> -1 Then
                        tmpForm.ComboBoxEdit4.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBoxEdit4.SelectedIndex = 0
                    End If

                    intData = FindValue("钢筋支架立柱的高度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit8.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        ' Column height and the spacings default to the two-decimal texts "1.50"
                        ' and "1.20".
                        tmpForm.TextEdit8.Text = "1.50"
                    End If

                    intData = FindValue("钢筋支架截面惯性矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit12.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit12.Text = "245"
                    End If

                    intData = FindValue("钢筋支架立柱的间距", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit9.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit9.Text = "1.20"
                    End If

                    intData = FindValue("钢筋支架支架立柱的截面积", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit14.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit14.Text = "14.3"
                    End If

                    intData = FindValue("钢筋支架截面回转半径", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit16.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit16.Text = "4.14"
                    End If

                    intData = FindValue("钢筋支架立柱的截面抵抗矩", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit15.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit15.Text = "49"
                    End If

                    intData = FindValue("钢筋支架支架横梁间距", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit4.Text = Format(c2dbl(getdata(intData)), "0.00")
                    Else
                        tmpForm.TextEdit4.Text = "1.20"
                    End If

                    intData = FindValue("钢筋支架钢管直径", "")
                    If intData <> -1 Then
                        ' The tube dimensions are copied as stored text. Both the beam tube and
                        ' the column tube default to the same diameter and wall thickness.
                        tmpForm.matTubeD.Text = getdata(intData)
                    Else
                        tmpForm.matTubeD.Text = "48.3"
                    End If

                    intData = FindValue("钢筋支架钢管壁厚", "")
                    If intData <> -1 Then
                        tmpForm.matTubeT.Text = getdata(intData)
                    Else
                        tmpForm.matTubeT.Text = "3.6"
                    End If
                    intData = FindValue("钢筋支架立柱钢管直径", "")
                    If intData <> -1 Then
                        tmpForm.LmatTubeD.Text = getdata(intData)
                    Else
                        tmpForm.LmatTubeD.Text = "48.3"
                    End If

                    intData = FindValue("钢筋支架立柱钢管壁厚", "")
                    If intData <> -1 Then
                        tmpForm.LmatTubeT.Text = getdata(intData)
                    Else
                        tmpForm.LmatTubeT.Text = "3.6"
                    End If
                ' Load branch for the local compression form. The section parameter string must be
                ' restored before the picture is loaded, because the picture's file name is taken
                ' from it.
                Case "FRMJUBU"
                    intData = FindValue("局部局部压力设计值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit9.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit9.Text = "500"
                    End If

                    intData = FindValue("局部截面参数", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit11.Text = getdata(intData)
                    Else
                        ' With no saved value, this default string supplies the picture name as
                        ' its first comma-separated piece. The remaining pieces are numeric
                        ' section parameters.
                        tmpForm.TextEdit11.Text = "ImgJbSy0,300,450,135000,135000"
                    End If
                    ' The current image is held so it can be disposed after the replacement is in
                    ' place, which releases its resources without the control ever showing a
                    ' disposed image.
                    Dim oldImage As System.Drawing.Image = tmpForm.PictureEdit1.Image
                    ' The file path is the application folder, then a bmp subfolder, then the
                    ' piece of TextEdit11 that GetSubStr picks with a comma separator and position
                    ' 1, then ".wmf". Image.FromFile throws if that file does not exist, and the
                    ' old image is then kept and not disposed.
                    tmpForm.PictureEdit1.Image = System.Drawing.Image.FromFile(app.path() & "\bmp\" & GetSubStr(tmpForm.TextEdit11.Text, 1, ",") & ".wmf")
                    ' The old image is disposed only after the new one has been assigned, and only
                    ' if there was one. On the first load the control may have no image.
                    If oldImage IsNot Nothing Then oldImage.Dispose()
                    intData = FindValue("局部截面说明", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit12.Text = getdata(intData)
                    Else
                        ' The default description text goes with the default parameter string
                        ' above. A maintainer who changes one default should change the other to
                        ' match.
                        tmpForm.TextEdit12.Text = "a=350mm,b=250mm,Al=135000m㎡,Ab=135000m㎡"
                    End If

                    intData = FindValue("局部孔道凹槽部分面积", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit10.Text = getdata(intData)
                    Else
                        ' With no saved value, the duct groove area is 0.
                        tmpForm.TextEdit10.Text = "0"
                    End If
                    intData = FindValue("局部螺旋式配筋以内混凝土直径", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit6.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit6.Text = "450"
                    End If

                    intData = FindValue("局部螺旋式间接钢筋直径", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit7.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit7.Text = "6"
                    End If

                    intData = FindValue("局部螺旋式间接钢筋间距", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit8.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit8.Text = "80"
                    End If

                    intData = FindValue("局部方格网沿L1方向的钢筋根数", "")
                    If intData <> -1 Then
                        tmpForm.SpinEdit1.Text = getdata(intData)
                    Else
                        ' The mesh bar counts go into the spin editors as raw text, with defaults
                        ' of 5 along L1 and 6 along L2.
                        tmpForm.SpinEdit1.Text = "5"
                    End If

                    intData = FindValue("局部方格网沿L1方向的钢筋直径", "")

                    If intData <> -1 Then
                        tmpForm.TextEdit2.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit2.Text = "6"
                    End If

                    intData = FindValue("局部方格网沿L1方向的长度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit1.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit1.Text = "400"
                    End If

                    intData = FindValue("局部方格网沿L2方向的钢筋根数", "")
                    If intData <> -1 Then
                        tmpForm.SpinEdit2.Text = getdata(intData)
                    Else
                        tmpForm.SpinEdit2.Text = "6"
                    End If

                    intData = FindValue("局部方格网沿L2方向的钢筋直径", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit3.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit3.Text = "6"
                    End If

                    intData = FindValue("局部方格网沿L2方向的长度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit4.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit4.Text = "500"
                    End If

                    intData = FindValue("局部方格网网片间距", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit5.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit5.Text = "80"
                    End If

                    intData = FindValue("局部混凝土强度等级", "")
                    If intData <> -1 Then
                        tmpForm.ComboBoxEdit3.SelectedIndex = Val(getdata(intData))
                    Else
                        ' The default concrete grade is the item at position 5. The punching form
                        ' uses the same default position for its concrete grade combo.
                        tmpForm.ComboBoxEdit3.SelectedIndex = 5
                    End If

                    intData = FindValue("局部螺旋式钢筋级别", "")
                    If intData <> -1 Then
                        tmpForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intData))
                    Else
                        ' The spiral bar grade defaults to the second item.
                        tmpForm.ComboBoxEdit1.SelectedIndex = 1
                    End If

                    intData = FindValue("局部是否考虑间接钢筋", "")
                    If intData <> -1 Then
                        ' Same 1-or-0 rule as the steel form. Any stored value other than 1 leaves
                        ' indirect reinforcement unchecked.
                        tmpForm.CheckEdit1.Checked = IIf(Val(getdata(intData)) = 1, True, False)
                    Else
                        tmpForm.CheckEdit1.Checked = False
                    End If

                ' Load branch for the punching shear form. Every text field here is copied as
                ' stored, with no reformatting.
                Case "FRMCHONGQIE"
                    intData = FindValue("冲切局部荷载设计值Fl", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit1.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit1.Text = "100"
                    End If

                    intData = FindValue("冲切楼板截面高度h", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit2.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit2.Text = "350"
                    End If

                    intData = FindValue("冲切局部荷载边长a", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit3.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit3.Text = "300"
                    End If

                    intData = FindValue("冲切局部荷载边长b", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit4.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit4.Text = "300"
                    End If

                    intData = FindValue("冲切混凝土有效预压力加权平均值", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit5.Text = getdata(intData)
                    Else
                        ' The effective prestress defaults to "0.0".
                        tmpForm.TextEdit5.Text = "0.0"
                    End If

                    intData = FindValue("冲切楼板混凝土保护层厚度", "")
                    If intData <> -1 Then
                        tmpForm.TextEdit6.Text = getdata(intData)
                    Else
                        tmpForm.TextEdit6.Text = "15"
                    End If

                    intData = FindValue("冲切冲切类型", "")
                    If intData <> -1 Then
                        tmpForm.ComboBoxEdit1.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBoxEdit1.SelectedIndex = 0
                    End If

                    intData = FindValue("冲切混凝土强度等级", "")
                    If intData <> -1 Then
                        tmpForm.ComboBoxEdit2.SelectedIndex = Val(getdata(intData))
                    Else
                        ' The concrete grade defaults to position 5, while the punching type and
                        ' column type combos default to position 0.
                        tmpForm.ComboBoxEdit2.SelectedIndex = 5
                    End If

                    intData = FindValue("冲切柱类型", "")
                    If intData <> -1 Then
                        tmpForm.ComboBoxEdit3.SelectedIndex = Val(getdata(intData))
                    Else
                        tmpForm.ComboBoxEdit3.SelectedIndex = 0
                    End If

            End Select
        End If
        ' Clears only this local reference. The form passed in by the caller, and its controls,
        ' are not affected.
        tmpForm = Nothing
    End Sub

#End Region
End Module
