' Collects inputs for a scaffold calculation and writes the calculation report. ShowMe sets the
' caption and the global glngSign mode, then opens the form as an MDI child. Load sets glngModSign
' and hides a check box inside the embedded Wind_JSJ1 control. Two section-type combos refill
' their paired size combos through SetCombo, so the size list always matches the chosen steel
' family. Calc copies editor values out with UpdateData, then hands the form to
' gclsOutPut.WriteBook unless IsTableJSS returns true. SetD packs four of the inputs into the
' global gstrJSJdata.
Imports DevExpress.XtraEditors

Partial Public Class frmClingJSJ
    Inherits BaseForm

    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Only the selected index of this combo, not its text, is written into gstrJSJdata by SetD.
    ''' </summary>
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SpinEdit4 As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' Its selected index picks the section family used to fill ComboBoxEdit9.
    ''' </summary>
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Filled by SetCombo for any intT other than 0, which is the ComboBoxEdit8 path.
    ''' </summary>
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Its selected index picks the section family used to fill ComboBoxEdit7.
    ''' </summary>
    Public WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Filled by SetCombo only when intT is 0, which is the ComboBoxEdit6 path.
    ''' </summary>
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents SpinEdit6 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit5 As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' Embedded control whose CheckEdit1 is hidden when the form loads.
    ''' </summary>
    Public WithEvents Wind_JSJ1 As Wind_JSJ
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' lngSign 1 gives mode 33 with the attached lifting scaffold caption, and 2 gives mode 34 with
    ''' the climbing frame caption. Any other value leaves both glngSign and the caption as they
    ''' were, but the form is still parented and shown.
    ''' </summary>
    Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean
        If lngSign = 1 Then
            glngSign = 33
            Me.Text = "附着式升降脚手架计算"

        ElseIf lngSign = 2 Then
            Me.Text = "爬架计算"
            glngSign = 34
        End If
        ' The parent is set before Show so the form opens inside the main MDI window.
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Function

    Private Sub frmClingJSJ_Activated(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Sets the global module flag to 1 and hides Wind_JSJ1's CheckEdit1, so that option is not
    ''' offered on this form.
    ''' </summary>
    Private Sub frmClingJSJ_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        glngModSign = 1

        Wind_JSJ1.CheckEdit1.Visible = False

    End Sub

    ''' <summary>
    ''' UpdateData runs first so that both the IsTableJSS check and the report read the current
    ''' editor values. If IsTableJSS returns true for calType, the method ends without calling
    ''' WriteBook.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        UpdateData(True, Me)
        If IsTableJSS(calType) Then
            Exit Sub
        End If

        '打印计算书
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 39, Me, "")
    End Sub

    ''' <summary>
    ''' Index 0 is I-beam, 1 is channel and 2 is angle. The size list goes to ComboBoxEdit9 because
    ''' intT is 0.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        SetCombo(0, CShort(ComboBoxEdit6.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Same as the ComboBoxEdit6 handler, but intT 1 sends the size list to ComboBoxEdit7.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        SetCombo(1, CShort(ComboBoxEdit8.SelectedIndex))
    End Sub


    ''' <summary>
    ''' Produces TextEdit2, TextEdit7 and TextEdit4 in that order, then the ComboBoxEdit5 index,
    ''' separated by commas. For example, texts "1.05", "1.8" and "1.5" with index 2 give
    ''' "1.05,1.8,1.5,2". Text is not escaped, so a comma typed into a box adds a field for anything
    ''' that splits the string.
    ''' </summary>
    Private Sub SetD()
        '立杆横距,步距,纵距,外伸长度,构架柱距,外伸加压杆

        gstrJSJdata = Me.TextEdit2.Text & "," & Me.TextEdit7.Text & "," & Me.TextEdit4.Text & "," & Me.ComboBoxEdit5.SelectedIndex
    End Sub


    ''' <summary>
    ''' intT 0 targets ComboBoxEdit9, and any other value targets ComboBoxEdit7. SelIndex chooses
    ''' which fixed size list is loaded.
    ''' </summary>
    Private Sub SetCombo(ByVal intT As Short, ByVal SelIndex As Short)
        Dim Cob As DevExpress.XtraEditors.ComboBoxEdit = ComboBoxEdit7
        If intT = 0 Then Cob = ComboBoxEdit9

        ' This clear happens before the Select. If SelIndex is not 0, 1 or 2 (for example -1 when
        ' nothing is selected), the target is left empty and its selection is not set.
        Cob.Properties.Items.Clear()
        Select Case SelIndex
            ' 34 I-beam sizes, from No. 10 up to 63c. The default selection is the first entry.
            Case 0 '工字钢
                With Cob.Properties.Items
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

                    ' The default is a position in the list just built, so reordering the entries
                    ' changes which size is preselected.
                    Cob.SelectedIndex = 0

                End With
            ' 30 channel sizes, from [5 to [40c.
            Case 1 '槽钢
                With Cob.Properties.Items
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

                    ' Index 3 preselects the fourth entry, "[10槽钢".
                    Cob.SelectedIndex = 3
                End With
            ' 82 angle sizes, each labelled with leg width b, thickness d and radius r in
            ' millimetres.
            Case 2 '角钢
                With Cob.Properties.Items
                    .Clear()
                    .Add("2号角钢b×d×r=20×3×3.5mm")
                    .Add("2号角钢b×d×r=20×4×3.5mm")
                    .Add("2.5号角钢b×d×r=25×3×3.5mm")
                    .Add("2.5号角钢b×d×r=25×4×3.5mm")
                    .Add("3号角钢b×d×r=30×3×4.5mm")
                    .Add("3号角钢b×d×r=30×4×4.5mm")
                    .Add("3.6号角钢b×d×r=36×3×4.5mm")
                    .Add("3.6号角钢b×d×r=36×4×4.5mm")
                    .Add("3.6号角钢b×d×r=36×5×4.5mm")
                    .Add("4号角钢b×d×r=40×3×5mm")
                    .Add("4号角钢b×d×r=40×4×5mm")
                    .Add("4号角钢b×d×r=40×5×5mm")
                    .Add("4.5号角钢b×d×r=45×3×5mm")
                    .Add("4.5号角钢b×d×r=45×4×5mm")
                    .Add("4.5号角钢b×d×r=45×5×5mm")
                    .Add("4.5号角钢b×d×r=45×6×5mm")
                    .Add("5号角钢b×d×r=50×3×5.5mm")
                    .Add("5号角钢b×d×r=50×4×5.5mm")
                    .Add("5号角钢b×d×r=50×5×5.5mm")
                    .Add("5号角钢b×d×r=50×6×5.5mm")
                    .Add("5.6号角钢b×d×r=56×3×6mm")
                    .Add("5.6号角钢b×d×r=56×4×6mm")
                    .Add("5.6号角钢b×d×r=56×5×6mm")
                    .Add("5.6号角钢b×d×r=56×8×6mm")
                    .Add("6.3号角钢b×d×r=63×4×7mm")
                    .Add("6.3号角钢b×d×r=63×5×7mm")
                    .Add("6.3号角钢b×d×r=63×6×7mm")
                    .Add("6.3号角钢b×d×r=63×8×7mm")
                    .Add("6.3号角钢b×d×r=63×10×7mm")
                    .Add("7号角钢b×d×r=70×4×8mm")
                    .Add("7号角钢b×d×r=70×5×8mm")
                    .Add("7号角钢b×d×r=70×6×8mm")
                    .Add("7号角钢b×d×r=70×7×8mm")
                    .Add("7号角钢b×d×r=70×8×8mm")
                    .Add("7.5号角钢b×d×r=75×5×9mm")
                    .Add("7.5号角钢b×d×r=75×6×9mm")
                    .Add("7.5号角钢b×d×r=75×7×9mm")
                    .Add("7.5号角钢b×d×r=75×8×9mm")
                    .Add("7.5号角钢b×d×r=75×10×9mm")
                    .Add("8号角钢b×d×r=80×5×9mm")
                    .Add("8号角钢b×d×r=80×6×9mm")
                    .Add("8号角钢b×d×r=80×7×9mm")
                    .Add("8号角钢b×d×r=80×8×9mm")
                    .Add("8号角钢b×d×r=80×10×9mm")
                    .Add("9号角钢b×d×r=90×6×10mm")
                    .Add("9号角钢b×d×r=90×7×10mm")
                    .Add("9号角钢b×d×r=90×8×10mm")
                    .Add("9号角钢b×d×r=90×10×10mm")
                    .Add("9号角钢b×d×r=90×12×10mm")
                    .Add("10号角钢b×d×r=100×6×12mm")
                    .Add("10号角钢b×d×r=100×7×12mm")
                    .Add("10号角钢b×d×r=100×8×12mm")
                    .Add("10号角钢b×d×r=100×10×12mm")
                    .Add("10号角钢b×d×r=100×12×12mm")
                    .Add("10号角钢b×d×r=100×14×12mm")
                    .Add("10号角钢b×d×r=100×16×12mm")
                    .Add("11号角钢b×d×r=110×7×12mm")
                    .Add("11号角钢b×d×r=110×8×12mm")
                    .Add("11号角钢b×d×r=110×10×12mm")
                    .Add("11号角钢b×d×r=110×12×12mm")
                    .Add("11号角钢b×d×r=110×14×12mm")
                    .Add("12.5号角钢b×d×r=125×8×14mm")
                    .Add("12.5号角钢b×d×r=125×10×14mm")
                    .Add("12.5号角钢b×d×r=125×12×14mm")
                    .Add("12.5号角钢b×d×r=125×14×14mm")
                    .Add("14号角钢b×d×r=140×10×14mm")
                    .Add("14号角钢b×d×r=140×12×14mm")
                    .Add("14号角钢b×d×r=140×14×14mm")
                    .Add("14号角钢b×d×r=140×16×14mm")
                    .Add("16号角钢b×d×r=160×10×16mm")
                    .Add("16号角钢b×d×r=160×12×16mm")
                    .Add("16号角钢b×d×r=160×14×16mm")
                    .Add("16号角钢b×d×r=160×16×16mm")
                    .Add("18号角钢b×d×r=180×12×16mm")
                    .Add("18号角钢b×d×r=180×14×16mm")
                    .Add("18号角钢b×d×r=180×16×16mm")
                    .Add("18号角钢b×d×r=180×18×16mm")
                    .Add("20号角钢b×d×r=200×14×18mm")
                    .Add("20号角钢b×d×r=200×16×18mm")
                    .Add("20号角钢b×d×r=200×18×18mm")
                    .Add("20号角钢b×d×r=200×20×18mm")
                    .Add("20号角钢b×d×r=200×24×18mm")

                    ' Index 2 preselects the third entry, the 25×3×3.5mm angle.
                    Cob.SelectedIndex = 2
                End With
        End Select

    End Sub

End Class
