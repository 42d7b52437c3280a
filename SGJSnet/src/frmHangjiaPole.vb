' A form that gathers inputs for a truss-and-column calculation, shows matching cross-section
' diagrams and runs an external solver. Selection handlers for ComboBoxEdit1, 3, 4 and 7 drive
' three helpers: setCtrEnable/setPoleEnable toggle which inputs are editable, setGangCombo1
' refills profile lists, and loadPic swaps diagrams. ComboBoxEdit3 (column type) and ComboBoxEdit7
' (diagram variant) are read together, so changing either one re-applies both. Calc must run
' Data.UpdateData before SaveDataToFile writes CAL_TCol.DAT. It then launches JSSZ.exe and treats
' the appearance of CAL_XXXX.DAT as success before writing the report and deleting both files.
Imports DevExpress.XtraEditors

Partial Public Class frmHangjiaPole
    Inherits BaseForm

    ''' <summary>加载截面图片</summary>
    ''' <param name="strT">截面类型</param>
    ''' <remarks>加载截面图片</remarks>
    Private Sub loadPic(ByVal strT As String)
        ' Builds the bmp folder path from the application path, then maps a key to one bitmap.
        Dim Path As String

        Path = app.path()
        ' Adds only the missing separator. For example, "C:\App\" becomes "C:\App\bmp\", while
        ' "C:\App" becomes "C:\App/bmp/" with forward slashes.
        If Microsoft.VisualBasic.Right(Path, 1) = "\" Then
            Path = Path + "bmp\"
        Else
            Path = Path + "/bmp/"
        End If

        ' The four column keys put the column diagram into PictureEdit2. The four lacing/batten
        ' keys put the connection diagram into PictureEdit1. An unmatched key changes neither
        ' picture.
        Select Case strT
            Case "普1"
                setPic(PictureEdit2, Path + "HangJiaA.bmp")
            Case "普2"
                setPic(PictureEdit2, Path + "HangJiaB.bmp")
            Case "格1"
                setPic(PictureEdit2, Path + "HangJiaC.bmp")
            Case "格2"
                setPic(PictureEdit2, Path + "HangJiaD.bmp")
            Case "角钢缀条"
                setPic(PictureEdit1, Path + "X_Bmp_JT.bmp")
            Case "槽钢缀条"
                setPic(PictureEdit1, Path + "X_Bmp_CT.bmp")
            Case "角钢缀板"
                setPic(PictureEdit1, Path + "X_Bmp_JB.bmp")
            Case "槽钢缀板"
                setPic(PictureEdit1, Path + "X_Bmp_CB.bmp")
        End Select
    End Sub

    ''' <summary>
    ''' Swaps a picture and releases the previous one. The new image is assigned before the old one
    ''' is disposed, so the control never holds a disposed image. If Image.FromFile throws (for
    ''' example, on a missing bitmap), the exception leaves setPic before the swap, so the old image
    ''' stays shown and is not disposed.
    ''' </summary>
    Private Sub setPic(ByVal pe As PictureEdit, ByVal file As String)
        Dim old As Image = pe.Image
        pe.Image = Image.FromFile(file)
        ' Image.FromFile keeps the bitmap file open until the image is disposed, so disposing the
        ' replaced image also releases its file.
        If old IsNot Nothing Then old.Dispose()
    End Sub

    ''' <summary>
    ''' 设置控件是否可用
    ''' </summary>
    Private Sub setCtrEnable(ByVal strT As String)
        ' "y"/"n" toggle the limb-size combo (ComboBoxEdit2) with Label8. "缀条" enables the lacing
        ' combo and disables the batten width/height inputs; "缀板" does the reverse. Any other key
        ' changes nothing, and ComboBoxEdit5 is never touched here.
        Select Case strT
            Case "y"
                Label8.Enabled = True
                Me.ComboBoxEdit2.Enabled = True
            Case "n"
                Label8.Enabled = False
                Me.ComboBoxEdit2.Enabled = False
            Case "缀条"
                Label14.Enabled = True
                Me.ComboBoxEdit6.Enabled = True

                Label15.Enabled = False
                Me.TextEdit9.Enabled = False
                Label20.Enabled = False
                Me.TextEdit14.Enabled = False

            Case "缀板"
                Label15.Enabled = True
                Me.TextEdit9.Enabled = True
                Label20.Enabled = True
                Me.TextEdit14.Enabled = True

                Label14.Enabled = False
                Me.ComboBoxEdit6.Enabled = False
        End Select
    End Sub
    ''' <summary>设置立柱控件是否可编辑</summary>
    ''' <param name="strT">普通立柱 or 格构柱</param>
    ''' <remarks>设置立柱控件是否可编辑</remarks>
    Private Sub setPoleEnable(ByVal strT As String)
        ' "普通立柱" (ordinary column) disables every lattice-column input. "格构柱" (lattice column)
        ' re-enables them except the batten fields. Any other string leaves all states as they
        ' are.
        If strT = "普通立柱" Then
            Me.Label12.Enabled = False
            Me.Label13.Enabled = False
            Me.Label14.Enabled = False
            Me.Label15.Enabled = False
            Me.Label16.Enabled = False
            Me.Label17.Enabled = False
            Me.Label18.Enabled = False
            Me.Label19.Enabled = False
            Me.Label20.Enabled = False
            Me.ComboBoxEdit4.Enabled = False
            Me.ComboBoxEdit5.Enabled = False
            Me.ComboBoxEdit6.Enabled = False
            Me.TextEdit9.Enabled = False
            Me.TextEdit10.Enabled = False
            Me.TextEdit11.Enabled = False
            Me.TextEdit12.Enabled = False
            Me.TextEdit13.Enabled = False
            Me.TextEdit14.Enabled = False
        ElseIf strT = "格构柱" Then
            ' Batten width and height (Label15/TextEdit9, Label20/TextEdit14) are enabled here
            ' only through setCtrEnable, when ComboBoxEdit4 selects battens.
            Me.Label12.Enabled = True
            Me.Label13.Enabled = True
            Me.Label14.Enabled = True
            Me.Label16.Enabled = True
            Me.Label17.Enabled = True
            Me.Label18.Enabled = True
            Me.Label19.Enabled = True
            Me.ComboBoxEdit4.Enabled = True
            Me.ComboBoxEdit5.Enabled = True
            Me.ComboBoxEdit6.Enabled = True
            Me.TextEdit10.Enabled = True
            Me.TextEdit11.Enabled = True
            Me.TextEdit12.Enabled = True
            Me.TextEdit13.Enabled = True
            ' This call must come after ComboBoxEdit6 is enabled above. For batten choices (index
            ' 2 or 3), it turns the batten fields on and switches ComboBoxEdit6 back off. With a
            ' lacing choice (index 0 or 1), the batten fields keep whatever state they had, which
            ' after an ordinary-column pass is disabled.
            If ComboBoxEdit4.SelectedIndex = 2 Or ComboBoxEdit4.SelectedIndex = 3 Then setCtrEnable("缀板")
        End If
    End Sub

    ''' <summary>设置Combo1中的值</summary>
    ''' <param name="str">参数值：角钢 or 槽钢 or 工字钢</param>
    ''' <param name="cmb">控件名</param>
    ''' <remarks>设置Combo1中的值</remarks>
    Private Sub setGangCombo1(ByVal str As String, ByVal cmb As ComboBoxEdit)

        ' Replaces a combo's whole list with one steel family and selects the first entry, so any
        ' earlier selection is lost. An unrecognised family string leaves the list and selection
        ' untouched. Item order defines the indices, so index 0 is always the smallest listed
        ' profile.
        With cmb
            ' The angle list has 82 entries whose text carries leg width b, thickness d and root
            ' radius r in mm. For example, "4号角钢b×d×r=40×4×5mm" is b=40, d=4, r=5.
            If str = "角钢" Then
                .Properties.Items.Clear()
                .Properties.Items.Add("2号角钢b×d×r=20×3×3.5mm")
                .Properties.Items.Add("2号角钢b×d×r=20×4×3.5mm")
                .Properties.Items.Add("2.5号角钢b×d×r=25×3×3.5mm")
                .Properties.Items.Add("2.5号角钢b×d×r=25×4×3.5mm")
                .Properties.Items.Add("3号角钢b×d×r=30×3×4.5mm")
                .Properties.Items.Add("3号角钢b×d×r=30×4×4.5mm")
                .Properties.Items.Add("3.6号角钢b×d×r=36×3×4.5mm")
                .Properties.Items.Add("3.6号角钢b×d×r=36×4×4.5mm")
                .Properties.Items.Add("3.6号角钢b×d×r=36×5×4.5mm")
                .Properties.Items.Add("4号角钢b×d×r=40×3×5mm")
                .Properties.Items.Add("4号角钢b×d×r=40×4×5mm")
                .Properties.Items.Add("4号角钢b×d×r=40×5×5mm")
                .Properties.Items.Add("4.5号角钢b×d×r=45×3×5mm")
                .Properties.Items.Add("4.5号角钢b×d×r=45×4×5mm")
                .Properties.Items.Add("4.5号角钢b×d×r=45×5×5mm")
                .Properties.Items.Add("4.5号角钢b×d×r=45×6×5mm")
                .Properties.Items.Add("5号角钢b×d×r=50×3×5.5mm")
                .Properties.Items.Add("5号角钢b×d×r=50×4×5.5mm")
                .Properties.Items.Add("5号角钢b×d×r=50×5×5.5mm")
                .Properties.Items.Add("5号角钢b×d×r=50×6×5.5mm")
                .Properties.Items.Add("5.6号角钢b×d×r=56×3×6mm")
                .Properties.Items.Add("5.6号角钢b×d×r=56×4×6mm")
                .Properties.Items.Add("5.6号角钢b×d×r=56×5×6mm")
                .Properties.Items.Add("5.6号角钢b×d×r=56×8×6mm")
                .Properties.Items.Add("6.3号角钢b×d×r=63×4×7mm")
                .Properties.Items.Add("6.3号角钢b×d×r=63×5×7mm")
                .Properties.Items.Add("6.3号角钢b×d×r=63×6×7mm")
                .Properties.Items.Add("6.3号角钢b×d×r=63×8×7mm")
                .Properties.Items.Add("6.3号角钢b×d×r=63×10×7mm")
                .Properties.Items.Add("7号角钢b×d×r=70×4×8mm")
                .Properties.Items.Add("7号角钢b×d×r=70×5×8mm")
                .Properties.Items.Add("7号角钢b×d×r=70×6×8mm")
                .Properties.Items.Add("7号角钢b×d×r=70×7×8mm")
                .Properties.Items.Add("7号角钢b×d×r=70×8×8mm")
                .Properties.Items.Add("7.5号角钢b×d×r=75×5×9mm")
                .Properties.Items.Add("7.5号角钢b×d×r=75×6×9mm")
                .Properties.Items.Add("7.5号角钢b×d×r=75×7×9mm")
                .Properties.Items.Add("7.5号角钢b×d×r=75×8×9mm")
                .Properties.Items.Add("7.5号角钢b×d×r=75×10×9mm")
                .Properties.Items.Add("8号角钢b×d×r=80×5×9mm")
                .Properties.Items.Add("8号角钢b×d×r=80×6×9mm")
                .Properties.Items.Add("8号角钢b×d×r=80×7×9mm")
                .Properties.Items.Add("8号角钢b×d×r=80×8×9mm")
                .Properties.Items.Add("8号角钢b×d×r=80×10×9mm")
                .Properties.Items.Add("9号角钢b×d×r=90×6×10mm")
                .Properties.Items.Add("9号角钢b×d×r=90×7×10mm")
                .Properties.Items.Add("9号角钢b×d×r=90×8×10mm")
                .Properties.Items.Add("9号角钢b×d×r=90×10×10mm")
                .Properties.Items.Add("9号角钢b×d×r=90×12×10mm")
                .Properties.Items.Add("10号角钢b×d×r=100×6×12mm")
                .Properties.Items.Add("10号角钢b×d×r=100×7×12mm")
                .Properties.Items.Add("10号角钢b×d×r=100×8×12mm")
                .Properties.Items.Add("10号角钢b×d×r=100×10×12mm")
                .Properties.Items.Add("10号角钢b×d×r=100×12×12mm")
                .Properties.Items.Add("10号角钢b×d×r=100×14×12mm")
                .Properties.Items.Add("10号角钢b×d×r=100×16×12mm")
                .Properties.Items.Add("11号角钢b×d×r=110×7×12mm")
                .Properties.Items.Add("11号角钢b×d×r=110×8×12mm")
                .Properties.Items.Add("11号角钢b×d×r=110×10×12mm")
                .Properties.Items.Add("11号角钢b×d×r=110×12×12mm")
                .Properties.Items.Add("11号角钢b×d×r=110×14×12mm")
                .Properties.Items.Add("12.5号角钢b×d×r=125×8×14mm")
                .Properties.Items.Add("12.5号角钢b×d×r=125×10×14mm")
                .Properties.Items.Add("12.5号角钢b×d×r=125×12×14mm")
                .Properties.Items.Add("12.5号角钢b×d×r=125×14×14mm")
                .Properties.Items.Add("14号角钢b×d×r=140×10×14mm")
                .Properties.Items.Add("14号角钢b×d×r=140×12×14mm")
                .Properties.Items.Add("14号角钢b×d×r=140×14×14mm")
                .Properties.Items.Add("14号角钢b×d×r=140×16×14mm")
                .Properties.Items.Add("16号角钢b×d×r=160×10×16mm")
                .Properties.Items.Add("16号角钢b×d×r=160×12×16mm")
                .Properties.Items.Add("16号角钢b×d×r=160×14×16mm")
                .Properties.Items.Add("16号角钢b×d×r=160×16×16mm")
                .Properties.Items.Add("18号角钢b×d×r=180×12×16mm")
                .Properties.Items.Add("18号角钢b×d×r=180×14×16mm")
                .Properties.Items.Add("18号角钢b×d×r=180×16×16mm")
                .Properties.Items.Add("18号角钢b×d×r=180×18×16mm")
                .Properties.Items.Add("20号角钢b×d×r=200×14×18mm")
                .Properties.Items.Add("20号角钢b×d×r=200×16×18mm")
                .Properties.Items.Add("20号角钢b×d×r=200×18×18mm")
                .Properties.Items.Add("20号角钢b×d×r=200×20×18mm")
                .Properties.Items.Add("20号角钢b×d×r=200×24×18mm")
                .SelectedIndex = 0
            ElseIf str = "槽钢" Then
                .Properties.Items.Clear()
                .Properties.Items.Add("[5   槽钢")
                .Properties.Items.Add("[6.3 槽钢")
                .Properties.Items.Add("[8   槽钢")
                .Properties.Items.Add("[10  槽钢")
                .Properties.Items.Add("[12.6槽钢")
                .Properties.Items.Add("[14a 槽钢")
                .Properties.Items.Add("[14b 槽钢")
                .Properties.Items.Add("[16a 槽钢")
                .Properties.Items.Add("[16b 槽钢")
                .Properties.Items.Add("[18a 槽钢")
                .Properties.Items.Add("[18b 槽钢")
                .Properties.Items.Add("[20a 槽钢")
                .Properties.Items.Add("[20b 槽钢")
                .Properties.Items.Add("[22a 槽钢")
                .Properties.Items.Add("[22b 槽钢")
                .Properties.Items.Add("[25a 槽钢")
                .Properties.Items.Add("[25b 槽钢")
                .Properties.Items.Add("[25c 槽钢")
                .Properties.Items.Add("[28a 槽钢")
                .Properties.Items.Add("[28b 槽钢")
                .Properties.Items.Add("[28c 槽钢")
                .Properties.Items.Add("[32a 槽钢")
                .Properties.Items.Add("[32b 槽钢")
                .Properties.Items.Add("[32c 槽钢")
                .Properties.Items.Add("[36a 槽钢")
                .Properties.Items.Add("[36b 槽钢")
                .Properties.Items.Add("[36c 槽钢")
                .Properties.Items.Add("[40a 槽钢")
                .Properties.Items.Add("[40b 槽钢")
                .Properties.Items.Add("[40c 槽钢")
                .SelectedIndex = 0
            ElseIf str = "工字钢" Then
                .Properties.Items.Clear()
                .Properties.Items.Add("10  工字钢")
                .Properties.Items.Add("12.6工字钢")
                .Properties.Items.Add("14  工字钢")
                .Properties.Items.Add("16  工字钢")
                .Properties.Items.Add("18  工字钢")
                .Properties.Items.Add("20a 工字钢")
                .Properties.Items.Add("20b 工字钢")
                .Properties.Items.Add("22a 工字钢")
                .Properties.Items.Add("22b 工字钢")
                .Properties.Items.Add("25a 工字钢")
                .Properties.Items.Add("25b 工字钢")
                .Properties.Items.Add("28a 工字钢")
                .Properties.Items.Add("28b 工字钢")
                .Properties.Items.Add("32a 工字钢")
                .Properties.Items.Add("32b 工字钢")
                .Properties.Items.Add("32c 工字钢")
                .Properties.Items.Add("36a 工字钢")
                .Properties.Items.Add("36b 工字钢")
                .Properties.Items.Add("36c 工字钢")
                .Properties.Items.Add("40a 工字钢")
                .Properties.Items.Add("40b 工字钢")
                .Properties.Items.Add("40c 工字钢")
                .Properties.Items.Add("45a 工字钢")
                .Properties.Items.Add("45b 工字钢")
                .Properties.Items.Add("45c 工字钢")
                .Properties.Items.Add("50a 工字钢")
                .Properties.Items.Add("50b 工字钢")
                .Properties.Items.Add("50c 工字钢")
                .Properties.Items.Add("56a 工字钢")
                .Properties.Items.Add("56b 工字钢")
                .Properties.Items.Add("56c 工字钢")
                .Properties.Items.Add("63a 工字钢")
                .Properties.Items.Add("63b 工字钢")
                .Properties.Items.Add("63c 工字钢")
                .SelectedIndex = 0
            End If
        End With


    End Sub

    ''' <summary>
    ''' Index 0 (angle steel) enables the limb-size combo and reloads it with angle profiles,
    ''' resetting its selection. Index 1 (custom) only disables it and keeps the old list. No
    ''' selection (-1) does nothing.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0 '角钢
                setCtrEnable("y")
                setGangCombo1("角钢", ComboBoxEdit2)
            Case 1 '自定义
                setCtrEnable("n")
        End Select
    End Sub

    ''' <summary>
    ''' Every choice resets ComboBoxEdit5 to the first profile of its family: angle for options 0
    ''' and 2, channel for 1 and 3. Both lacing options fill ComboBoxEdit6 with angle profiles, even
    ''' the channel one. The batten options leave ComboBoxEdit6's list as it was and only disable
    ''' it.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0 '角钢缀条
                setCtrEnable("缀条")
                setGangCombo1("角钢", ComboBoxEdit6)
                ' The diagram is loaded between the two list refills. A missing bitmap therefore
                ' raises before ComboBoxEdit5 is refilled.
                loadPic("角钢缀条")
                setGangCombo1("角钢", ComboBoxEdit5)
            Case 1 '槽钢缀条
                setCtrEnable("缀条")
                setGangCombo1("角钢", ComboBoxEdit6)
                loadPic("槽钢缀条")
                setGangCombo1("槽钢", ComboBoxEdit5)
            Case 2 '角钢缀板
                setCtrEnable("缀板")
                loadPic("角钢缀板")
                setGangCombo1("角钢", ComboBoxEdit5)
            Case 3 '槽钢缀板
                setCtrEnable("缀板")
                loadPic("槽钢缀板")
                setGangCombo1("槽钢", ComboBoxEdit5)
        End Select
    End Sub


    ''' <summary>
    ''' Shares its logic with the ComboBoxEdit7 handler, so both orders of user choice end in the
    ''' same state. For example, ComboBoxEdit3=1 and ComboBoxEdit7=0 enable the lattice inputs and
    ''' load "格1", which shows HangJiaC.bmp in PictureEdit2.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Select Case ComboBoxEdit3.SelectedIndex
            Case 0 '普通立柱
                setPoleEnable("普通立柱")

                ' If ComboBoxEdit7 has no selection, the enable states still update but the column
                ' diagram is left unchanged.
                Select Case ComboBoxEdit7.SelectedIndex
                    Case 0
                        loadPic("普1")
                    Case 1
                        loadPic("普2")
                End Select
            Case 1 '格构柱
                setPoleEnable("格构柱")

                Select Case ComboBoxEdit7.SelectedIndex
                    Case 0
                        loadPic("格1")
                    Case 1
                        loadPic("格2")
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Re-runs the column-type logic so the diagram variant and the enable states stay in step. If
    ''' ComboBoxEdit3 has no selection, nothing changes, even the picture.
    ''' </summary>
    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        Select Case ComboBoxEdit3.SelectedIndex
            Case 0 '普通立柱
                setPoleEnable("普通立柱")

                Select Case ComboBoxEdit7.SelectedIndex
                    Case 0
                        loadPic("普1")
                    Case 1
                        loadPic("普2")
                End Select
            Case 1 '格构柱
                setPoleEnable("格构柱")

                Select Case ComboBoxEdit7.SelectedIndex
                    Case 0
                        loadPic("格1")
                    Case 1
                        loadPic("格2")
                End Select
        End Select
    End Sub

    ''' <summary>执行计算</summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Runs the external calculation in a fixed sequence: refresh Data, write the input file,
        ' clear the old result, run the solver, then report and clean up. calType only decides
        ' whether the report is written.
        Dim ret As Boolean
        ' Runs first because SaveDataToFile reads every value back through Data.FindValue/getdata.
        Data.UpdateData(True, Me)

        ' Cleared before each run, so a value left by an earlier calculation is not carried into
        ' this one.
        gstrReturnVal = ""
        ' A False result, for example from a missing CFG path or a write error, skips the solver
        ' and all later file handling.
        ret = SaveDataToFile()
        If ret Then
            ' Removes any earlier result file. The existence check after the run can then only
            ' succeed if this run produced CAL_XXXX.DAT.
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXXX.DAT")
            Dim strePath As String

            ' The solver path assumes app.path() has no trailing separator. The argument 81 is
            ' passed through exactly as given.
            strePath = app.path() + "\JSSZ.exe 81"

            ' Runs the solver in a minimized window that takes focus.
            Call Shell(strePath, AppWinStyle.MinimizedFocus, True)

            ' Shell waits for JSSZ.exe to exit, so CAL_XXXX.DAT is complete before this fixed
            ' 500 ms pause and the result check.
            System.Threading.Thread.Sleep(500)

            ' The result file's presence is the only success signal checked. When it is absent, no
            ' report is written and CAL_TCol.DAT is left in place. When IsTableJSS(calType) is
            ' true, the report is skipped but both files are still deleted.
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
                '输出计算书
                If Not IsTableJSS(calType) Then gclsOutPut.WriteBook(app.path() + "\bmp\", app.path() + "\", 999, Me, "")
                ' The input file is deleted only if it still exists. The result file is then
                ' deleted unconditionally, since its presence was just checked.
                If Dir(getCFGPath() + "CAL_TCol.DAT") <> "" Then Kill(getCFGPath() + "CAL_TCol.DAT")
                Kill(getCFGPath() + "CAL_XXXX.DAT")
            End If

        End If

    End Sub

    ''' <summary>保存数据到文件 CFG\CAL_TCol.DAT</summary>
    ''' <returns>返回True or False</returns>
    ''' <remarks>保存数据到文件 CFG\CAL_TCol.DAT</remarks>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error from here on jumps to ErrorHandler, which reports it and returns
        ' False. The second identical On Error statement has the same effect.
        On Error GoTo ErrorHandler

        Dim CFGPath As String
        Dim m_temp As String = ""
        Dim m_data(20) As String

        On Error GoTo ErrorHandler
        CFGPath = getCFGPath()
        ' An empty CFG path stops before any file is opened, so Calc never starts the solver.
        If CFGPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If


        Dim ret As Boolean = True

        ' FreeFile supplies an unused file number for the legacy VB file functions that follow.
        Dim tmpFile As Integer = FreeFile()
        ' OpenMode.Output creates the file or overwrites an existing one, so each call writes a
        ' complete new input set.
        FileOpen(tmpFile, CFGPath + "CAL_TCol.DAT", OpenMode.Output)
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("模板自重1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("混凝土和钢筋自重1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("桥梁计算宽度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("桥梁计算高度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("倾倒混凝土荷载标准值1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("施工均布荷载标准值1", "")), 15, "#", True))

        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("桁架类型1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("型钢类型1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("型钢型号1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("桁架总跨度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("桁架单元宽度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("桁架单元高度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("强度设计值1", "")), 15, "#", True))

        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("立柱类型1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("立柱的高度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("立柱的强度设计值1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("立柱主肢类型1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("立柱缀条类型1", "")), 15, "#", True))
        ' Batten width and height are written from Data whether or not their inputs are currently
        ' enabled.
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("缀板宽度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("缀板高度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("立柱截面宽度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("立柱截面高度1", "")), 15, "#", True))
        PrintLine(tmpFile, formatStr(Data.getdata(Data.FindValue("普通立柱或格构柱1", "")), 15, "#", True))

        ' The file is closed before returning, so it is complete on disk before Calc runs the
        ' solver. ret is never changed from True on this path.
        FileClose(tmpFile)
        Return ret
ErrorHandler:
        ' Shows the runtime error text, sets the result to False and closes the file number. Calc
        ' then skips the solver run.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(tmpFile)
    End Function

End Class
