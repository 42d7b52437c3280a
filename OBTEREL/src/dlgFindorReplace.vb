' A search dialog that writes its options onto frmTestMyControl and asks that form to search. The
' checkbox and direction handlers update bCaseMatch, bWholeWord and iDirect as they change. Find
' Next, from the button or from Enter or F3 in the search box, sets the trimmed text, direction
' and whole-file flag before calling Finding, so Finding sees the current choices. Loading refills
' the search box from a Static array.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class dlgFindorReplace
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub chkCaseMatch_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCaseMatch.CheckStateChanged
        With frmTestMyControl
            ' A value of 1 is CheckState.Checked, so an indeterminate box counts as unchecked.
            If chkCaseMatch.CheckState = 1 Then
                .bCaseMatch = True
            Else
                .bCaseMatch = False
            End If
        End With

    End Sub

    Private Sub chkWholeWord_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWholeWord.CheckStateChanged
        With frmTestMyControl
            If chkWholeWord.CheckState = 1 Then
                .bWholeWord = True
            Else
                .bWholeWord = False
            End If
        End With

    End Sub

    Private Sub cmboDirect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmboDirect.TextChanged

        With frmTestMyControl
            ' SelectedIndex is -1 when the typed text matches no list item.
            .iDirect = cmboDirect.SelectedIndex
        End With

    End Sub

    Private Sub cmboFindorReplace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmboFindorReplace.KeyDown
        Dim KeyCode As Short
        Dim sFind As String
        KeyCode = e.KeyCode
        ' Codes 13 and 114 are Keys.Enter and Keys.F3, so both act like Find Next.
        If KeyCode = 13 Or KeyCode = 114 Then '回车键
            sFind = Trim(cmboFindorReplace.Text)
            ' Blank or all-space text is ignored, so no search starts.
            If sFind <> "" Then
                cmdFindNext_Click(cmdFindNext, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub cmdFindNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFindNext.Click
        Dim sFind As String
        sFind = Trim(cmboFindorReplace.Text)
        '//判断搜索的内容是否为空
        '//如果不为空,有可能会选择搜索整个文档
        If sFind <> "" Then
            With frmTestMyControl
                .iDirect = cmboDirect.SelectedIndex
                .strFind = sFind
                ' The first option button being checked means the search covers the whole file.
                .bWholeFile = optWholeFile(0).Checked
                .Finding()
            End With
        End If

    End Sub

    Private Sub frmFindorReplace_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        Static cmbArray(100) As String
        Static arraylen As Short
        Dim I As Short

        Me.Icon = My.Resources.ico3157 ' The icon must be  file because the resouce file cannot add ico direcdly
        arraylen = 0
        If cmboFindorReplace.Items.Count > 0 Then
            arraylen = cmboFindorReplace.Items.Count
        End If

        ' The scan starts at the current item count; with 2 items it reads slots 2 onward and
        ' stops at the first empty slot.
        For I = arraylen To 99
            If cmbArray(I) <> "" Then
                cmboFindorReplace.Items.Insert(1, cmbArray(I))
                arraylen = arraylen + 1
            Else
                Exit For
            End If
        Next I
        ' The first entry is selected whenever the list holds any items.
        If (arraylen > 0) Then
            cmboFindorReplace.SelectedIndex = 0
        End If

    End Sub

    Private Sub frmFindorReplace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select

    End Sub

End Class
