' Drives a pole/column calculation dialog: it fills and enables the section and dimension inputs
' according to the selected type, runs the external JS.exe calculator and turns its result file
' into output. BimShowMe and the Load handler both set the shared sign and live-load factor and
' join control texts into the comma-separated mstrParamB/mstrParamH strings. SetCombo refills the
' section list for a chosen type, and setContrlEnable then sets the final enabled state of the
' inputs. Calc validates and saves the inputs, deletes any old CAL_XXXX.DAT, waits for JS.exe, and
' writes output only if a new result file appears, then removes the working files.
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Devices

Partial Public Class frmPoleNoCal
    Inherits BaseForm

    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses elsewhere in the partial class
    ''' can bind to their events.
    ''' </summary>
    Public WithEvents Combo_Load As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TDeadLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents TLiveLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit

    '造型
    Public Function BimShowMe(Optional Len As Double = -1, Optional Lwide As Double = -1, Optional Lhigh As Double = -1) As Boolean
        UpdateData(False, Me)
        ' The arguments are in metres and the text boxes hold millimetres, so the value is
        ' multiplied by 1000. Str adds a leading space to positive numbers, so 0.4 becomes " 400".
        ' Zero, negative values and the default -1 leave the box with whatever UpdateData put
        ' there.
        If Lwide > 0 Then
            TextEdit1.Text = Str(Lwide * 1000)
        End If
        If Lhigh > 0 Then
            TextEdit4.Text = Str(Lhigh * 1000)
        End If

        ' Hides two buttons of the shared OK/Cancel strip when the dialog is opened through this
        ' entry point.
        Me.OkCancel_H1.SimpleButton2.Visible = False
        Me.OkCancel_H1.SimpleButton5.Visible = False
        ' glngSign and the live-load factor are also set in the Load handler, so they hold the
        ' same values whether the form is opened here or shown directly.
        glngSign = 8
        m_fLiveL_XiShu = 1.4
        '传参变量
        If mstrDisB Is Nothing Then mstrDisB = ""
        If mstrDisH Is Nothing Then mstrDisH = ""
        If mstrParamB Is Nothing Then mstrParamB = ""
        If mstrParamH Is Nothing Then mstrParamH = ""

        ' Each string joins three control texts with commas. For example, "A", "2" and " 400" give
        ' "A,2, 400", keeping the space that Str added.
        mstrParamB = ButtonEdit3.Text & "," & SpinEdit1.Text & "," & TextEdit1.Text
        mstrParamH = ButtonEdit5.Text & "," & SpinEdit4.Text & "," & TextEdit4.Text
        ' ShowDialog blocks until the form closes. Load fires inside this call and rebuilds both
        ' parameter strings from the same controls.
        Me.ShowDialog()
    End Function

    '载入
    Private Sub frmPoleKCal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '传参变量
        glngSign = 8
        m_fLiveL_XiShu = 1.4

        If mstrDisB Is Nothing Then mstrDisB = ""
        If mstrDisH Is Nothing Then mstrDisH = ""
        If mstrParamB Is Nothing Then mstrParamB = ""
        If mstrParamH Is Nothing Then mstrParamH = ""

        mstrParamB = ButtonEdit3.Text & "," & SpinEdit1.Text & "," & TextEdit1.Text
        mstrParamH = ButtonEdit5.Text & "," & SpinEdit4.Text & "," & TextEdit4.Text

    End Sub

    ''' <summary>
    ''' Only index 0 (ComboBoxEdit4 changed) and index 5 (ComboBoxEdit2 changed) do their own work;
    ''' every call then recomputes enabling and redraws the picture.
    ''' </summary>
    Private Sub SetCombo(ByVal index As Integer)


        If index = 0 Then
            ' This enabling is provisional: setContrlEnable runs at the end and decides the final
            ' state. For example, with selection 9 this code disables TextEdit12, but
            ' setContrlEnable enables it again.
            If Me.ComboBoxEdit4.SelectedIndex = 7 Then   ' 环形圈梁
                Me.Label20.Enabled = True
                Me.TextEdit12.Enabled = True
            Else
                Me.Label20.Enabled = False
                Me.TextEdit12.Enabled = False
            End If
            ' Maps the type to a section list: 1, 4 and 5 give channels; 2 and 6 give tubes; 3
            ' gives I-beams; 8 gives bar diameters; 9 gives clamps. Selection 0 empties the list,
            ' while 7 and other values keep the previous list.
            Select Case Me.ComboBoxEdit4.SelectedIndex
                Case 0
                    Me.ComboBoxEdit5.Properties.Items.Clear()
                Case 1, 4, 5
                    With Me.ComboBoxEdit5.Properties.Items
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
                    End With
                    ' Selecting the first entry after each refill ensures the combo never shows
                    ' text from the list it just replaced.
                    Me.ComboBoxEdit5.SelectedIndex = 0
                Case 2, 6
                    With Me.ComboBoxEdit5.Properties.Items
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
                    End With
                    Me.ComboBoxEdit5.SelectedIndex = 0
                Case 3
                    With Me.ComboBoxEdit5.Properties.Items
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
                    End With
                    Me.ComboBoxEdit5.SelectedIndex = 0
                Case 8
                    With Me.ComboBoxEdit5.Properties.Items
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
                    End With
                    Me.ComboBoxEdit5.SelectedIndex = 0

                Case 9
                    With Me.ComboBoxEdit5.Properties.Items
                        .Clear()
                        .Add("8号18mm厚柱箍")
                        .Add("10号25mm厚柱箍")
                    End With
                    Me.ComboBoxEdit5.SelectedIndex = 0
            End Select
        End If

        If index = 5 Then

            ' The popup editor is usable only when ComboBoxEdit2 is not on its first entry;
            ' setContrlEnable applies the same rule again.
            If Me.ComboBoxEdit2.SelectedIndex = 0 Then
                Me.PopupContainerEdit2.Enabled = False
            Else
                Me.PopupContainerEdit2.Enabled = True

            End If

        End If
        ' The lists must be filled before the enabled state is set, and the picture is redrawn
        ' last so that it reflects the final state.
        Call setContrlEnable()
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to ComboBoxEdit3, so changing that combo recomputes
    ''' the enabled state without refilling any list.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Call setContrlEnable()
    End Sub

    ''' <summary>
    ''' First enables every managed control, then disables some according to two independent
    ''' selections. This gives the same result regardless of the earlier state.
    ''' </summary>
    Private Sub setContrlEnable()

        Me.Label4.Enabled = True
        Me.Label30.Enabled = True
        Me.SpinEdit2.Enabled = True
        Me.SpinEdit3.Enabled = True
        Me.Label18.Enabled = True
        Me.Label19.Enabled = True
        Me.Label20.Enabled = True
        Me.TextEdit10.Enabled = True
        Me.TextEdit11.Enabled = True
        Me.TextEdit12.Enabled = True

        Me.Label27.Enabled = True
        Me.ComboBoxEdit3.Enabled = True
        Me.Label17.Enabled = True
        Me.ComboBoxEdit5.Enabled = True

        ' On entry 0 of ComboBoxEdit2, the spin inputs and the popup are disabled. On any other
        ' entry, ComboBoxEdit3 is disabled instead.
        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 0
                Me.Label4.Enabled = False
                Me.Label30.Enabled = False
                Me.SpinEdit2.Enabled = False
                Me.SpinEdit3.Enabled = False
                Me.PopupContainerEdit2.Enabled = False
            Case Else
                Me.Label27.Enabled = False
                Me.ComboBoxEdit3.Enabled = False
                Me.PopupContainerEdit2.Enabled = True
        End Select

        '不同柱形的不同选择///////////////////////////////////////////////////
        Select Case Me.ComboBoxEdit4.SelectedIndex
            ' For example, with type 3 (I-beams) the section combo stays enabled and TextEdit10–12
            ' are disabled. Types 7 and 9 do the reverse.
            Case 0
                Me.Label17.Enabled = False '槽钢
                Me.ComboBoxEdit5.Enabled = False
                Me.TextEdit12.Enabled = False
                Me.Label20.Enabled = False
            Case 7
                Me.Label17.Enabled = False
                Me.ComboBoxEdit5.Enabled = False
            Case 9
                Me.Label17.Enabled = False
                Me.ComboBoxEdit5.Enabled = False

                ' Type 9 overwrites TextEdit10 with "20" every time the state is recomputed,
                ' discarding any value the user typed.
                Me.TextEdit10.Text = "20"
            Case Else
                Me.Label18.Enabled = False
                Me.Label19.Enabled = False
                Me.TextEdit10.Enabled = False
                Me.TextEdit11.Enabled = False
                Me.TextEdit12.Enabled = False
                Me.Label20.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Stops before any file work if CheckData fails. The calculation runs only when SaveDataToFile
    ''' succeeds.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)

        Dim tmpFsql As String = ""
        Dim shareMsg As String = ""
        If Not CheckData() Then
            Exit Sub
        End If
        UpdateData(True, Me)

        If SaveDataToFile() Then

            ' Removing the old result first means the file's presence after JS.exe finishes shows
            ' that this run produced it.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")

            tmpFsql = app.path & "\JS.exe 01"
            ' Shell waits for JS.exe to exit, and the result is used only if CAL_XXXX.DAT exists
            ' by then.
            Shell(tmpFsql, AppWinStyle.MinimizedFocus, True)
            ' Waits half a second more after JS.exe exits before checking for the result file.
            System.Threading.Thread.Sleep(500)

            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' ShowOut is used only when calType is 1 and gblnTable is set. Every other case
                ' writes the output through gclsOutPut.WriteBook with code 111.
                If calType = 1 Then
                    If gblnTable Then
                        ShowOut(GetProInfo(), "10016", shareMsg)
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 111, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 111, Me, "")
                End If

                ' Kill raises an error when no file matches. Unlike the checked deletions that
                ' follow, this line therefore depends on CAL_TCol.dat being present after a
                ' successful run.
                Kill(getCFGPath() & "CAL_TCol.dat")
                If Dir(getCFGPath() & "CA_CBEAM.WMF") <> "" Then Kill(getCFGPath() & "CA_CBEAM.WMF")
                If Dir(getCFGPath() & "CA_LBEAM.WMF") <> "" Then Kill(getCFGPath() & "CA_LBEAM.WMF")
                If Dir(getCFGPath() & "CAL_XXX1.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXX1.DAT")
                If Dir(getCFGPath() & "CAL_XXX1.WMF") <> "" Then Kill(getCFGPath() & "CAL_XXX1.WMF")
                If Dir(getCFGPath() & "CAL_XXX2.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXX2.DAT")
                If Dir(getCFGPath() & "CAL_XXX2.WMF") <> "" Then Kill(getCFGPath() & "CAL_XXX2.WMF")

                ' No existence check is needed here because the branch is entered only after the
                ' check above found this file. Deleting it keeps a later run from reusing this
                ' result.
                Kill(getCFGPath() & "CAL_XXXX.DAT")

                If Dir(getCFGPath() & "MM_CBEAM.WMF") <> "" Then Kill(getCFGPath() & "MM_CBEAM.WMF")
                If Dir(getCFGPath() & "MM_LBEAM.WMF") <> "" Then Kill(getCFGPath() & "MM_LBEAM.WMF")
                If Dir(getCFGPath() & "QQ_CBEAM.WMF") <> "" Then Kill(getCFGPath() & "QQ_CBEAM.WMF")
                If Dir(getCFGPath() & "QQ_LBEAM.WMF") <> "" Then Kill(getCFGPath() & "QQ_LBEAM.WMF")

            End If
        End If

    End Sub


End Class
