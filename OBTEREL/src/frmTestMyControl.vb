' Hosts a TX Text Control rich-text editor inside the MDIMain parent window and wires its menus
' and toolbar to loading, saving, printing, editing, formatting and searching. When the form is
' activated, it moves its editor, rulers, status bar and Panel1 into MDIMain's layout. On
' deactivation it takes them out again and restores the main tab strip's saved visibility. Every
' Changed event goes through setDocumentDirty, which tracks unsaved edits in isRichTextDirty and a
' trailing '*' in the caption; the save paths clear that state, and FormClosing asks to save while
' it is set. The F3 handler and the find dialog share the search state in the public fields, which
' FindingAll, FindingDown and FindingUp read to wrap around the document and to report when the
' starting point has been passed.
Imports TXTextControl

Public Class frmTestMyControl
    Dim strSize(50) As String
    Dim LSIZE(50) As Integer

    ''' <summary>
    ''' Text searched for by FindingAll, FindingDown and FindingUp. In this class it is set only
    ''' from the selection on Shift+F3.
    ''' </summary>
    Public strFind As String
    ''' <summary>
    ''' Each search routine acts only while this is True. The find menu sets it False when the
    ''' selected text contains a carriage return.
    ''' </summary>
    Public bWholeFile As Boolean
    Public bWholeWord As Boolean
    Public bCaseMatch As Boolean
    ''' <summary>
    ''' Finding uses this to pick a routine: 0 runs FindingAll (forward with silent wrap), 1 runs
    ''' FindingDown (forward, asks before wrapping), and any other value runs FindingUp. It is also
    ''' the initial index of the find dialog's direction combo.
    ''' </summary>
    Public iDirect As Short
    Dim lCurrentPos As Integer
    ''' <summary>
    ''' Holds 0 until a pass has found a match, then 1. When a search fails, 0 gives the 'text not
    ''' found' message and 1 gives 'finished searching the specified area'. It returns to 0 whenever
    ''' a pass ends.
    ''' </summary>
    Public bFirstTimes As Short
    ''' <summary>
    ''' Selection start recorded when the find dialog opens. After a search wraps, reaching a match
    ''' on the far side of this position ends the pass.
    ''' </summary>
    Public lOldPosSelStart As Integer
    Public strFileName As String = ""
    ''' <summary>
    ''' True while there are unsaved edits. It is changed only through setDocumentDirty and is
    ''' checked by FormClosing.
    ''' </summary>
    Public isRichTextDirty As Boolean = False
    ''' <summary>
    ''' Margins are exchanged with dlgMargins and compared there, but this form does not apply them
    ''' to TextControl1 itself. Both start at 2 on load.
    ''' </summary>
    Public sglLeftMargins As Single
    Public sglRightMargins As Single
#Region "VARIABLES-定义变量"

    ' the page type of the document in mm
    Public iPageType As Short

    ' the constants specify the available file types
    ' of the Text Control
    Const DefaultExportTypes As StreamType = CType(2816, StreamType)

    ''' <summary>
    ''' Numeric StreamType combination offered by the file dialog of the Insert Text command.
    ''' </summary>
    Const DefaultInsertTypes As StreamType = CType(1151, StreamType)

    ''' <summary>
    ''' File-type choices offered by the control's Save As dialog.
    ''' </summary>
    Const DefaultSaveTypes As StreamType = CType(1151, StreamType)

#End Region
    ''' <summary>
    ''' Holds MDIMain.XtraTabMain's visibility as it was when this form was activated, so Deactivate
    ''' can restore it after Activated hides the tab strip.
    ''' </summary>
    Private mainTabVisible As Boolean

    ''' <summary>
    ''' ANSI Win32 call that writes the system directory into a caller-sized string buffer and
    ''' returns the number of characters written. It is used only to locate calc.exe.
    ''' </summary>
    Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer

    ''' <summary>
    ''' Each instance becomes an MDI child of MDIMain as soon as it is constructed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = MDIMain
    End Sub

    ''' <summary>
    ''' Builds the FindOptions value used by every search: it adds 2 when bWholeWord is set and 4
    ''' when bCaseMatch is set. Both flags give 6 and neither gives 0. FindingUp ORs Reverse onto
    ''' the result.
    ''' </summary>
    Private Function MyRtfFormat() As Short
        Dim iFormat As Short = 0
        If bWholeWord Then
            iFormat = iFormat + 2
        End If
        If bCaseMatch Then
            iFormat = iFormat + 4
        End If
        Return iFormat
    End Function

    ''' <summary>
    ''' Get returns the position just after the selection, start plus length; a selection starting
    ''' at 10 with length 5 gives 15. Set assigns only the selection start.
    ''' </summary>
    Private Property row() As Integer
        Get
            Return TextControl1.Selection.Start + TextControl1.Selection.Length
        End Get
        Set(ByVal value As Integer)
            TextControl1.Selection.Start = value
        End Set
    End Property

    Private Property Collumn() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)
            Collumn = value
        End Set
    End Property

    ''' <summary>
    ''' When canUndo is False, nothing remains to undo, so the document counts as clean and any '*'
    ''' is stripped from the caption, whatever isDirty says. When canUndo is True, isDirty True sets
    ''' the flag and appends a single '*'. isDirty False clears the flag but leaves the caption
    ''' unchanged. The Save button and menu item follow the final flag.
    ''' </summary>
    Public Sub setDocumentDirty(ByVal isDirty As Boolean, ByVal canUndo As Boolean)
        If Not canUndo Then
            isRichTextDirty = False
            If Me.Text.EndsWith("*") Then
                Me.Text = Me.Text.Remove(Me.Text.Length - 1, 1)
            End If
        Else
            If isDirty Then
                isRichTextDirty = True
                If Not (Me.Text.EndsWith("*")) Then
                    Me.Text = Me.Text + "*"
                End If
            Else
                isRichTextDirty = False
            End If
        End If
        ' control save button based on change/undo status
        Me.tbrFile.Items("Save").Enabled = isRichTextDirty
        Me.mnuFile.DropDownItems("mnuFileSave").Enabled = isRichTextDirty
    End Sub
    ''' <summary>
    ''' Shows the form, which runs its Load handler, before reading the file. The recorded name
    ''' makes a later plain Save write back to that same path in RTF, whatever its original
    ''' extension was.
    ''' </summary>
    Public Sub ShowMe(ByVal fileName As String)
        Me.Show()
        strFileName = fileName
        LoadFile(strFileName)
    End Sub
    ''' <summary>
    ''' Picks the stream type from the lower-cased extension; .htm and .html both load as HTML. A
    ''' name matching no branch loads nothing and raises no error. The dirty state is not touched
    ''' here.
    ''' </summary>
    Public Sub LoadFile(ByVal m_DocumentFileName As String)
        Dim loadSetting As New LoadSettings

        If m_DocumentFileName.ToLower.EndsWith(".rtf") Then
            TextControl1.Load(m_DocumentFileName, StreamType.RichTextFormat, loadSetting)
        ElseIf m_DocumentFileName.ToLower.EndsWith(".doc") Then
            TextControl1.Load(m_DocumentFileName, StreamType.MSWord, loadSetting)
        ElseIf m_DocumentFileName.ToLower.EndsWith(".docx") Then
            TextControl1.Load(m_DocumentFileName, StreamType.WordprocessingML, loadSetting)
        ElseIf m_DocumentFileName.ToLower.EndsWith(".txt") Then
            TextControl1.Load(m_DocumentFileName, StreamType.PlainText, loadSetting)
        ElseIf m_DocumentFileName.ToLower.EndsWith(".htm") OrElse m_DocumentFileName.ToLower.EndsWith(".html") Then
            TextControl1.Load(m_DocumentFileName, StreamType.HTMLFormat, loadSetting)
        ElseIf m_DocumentFileName.ToLower.EndsWith(".pdf") Then
            TextControl1.Load(m_DocumentFileName, StreamType.AdobePDF, loadSetting)
        End If

    End Sub
    ''' <summary>
    ''' Cut and Delete follow CanCopy, like Copy. The toolbar buttons and the Edit menu items are
    ''' kept in step. This runs after every change, focus gain, caret move and header/footer switch.
    ''' </summary>
    Public Sub EnableToolbarButtons()
        ' check for Copy/Cut
        ' check for paste
        Me.tbrFile.Items("Cut").Enabled = TextControl1.CanCopy
        Me.tbrFile.Items("Copy").Enabled = TextControl1.CanCopy
        Me.tbrFile.Items("Paste").Enabled = TextControl1.CanPaste
        Me.tbrFile.Items("Delete").Enabled = TextControl1.CanCopy
        Me.tbrFile.Items("ToolStripUndo").Enabled = TextControl1.CanUndo
        Me.tbrFile.Items("ToolStripRedo").Enabled = TextControl1.CanRedo
        Me.mnuEditCopy.Enabled = TextControl1.CanCopy
        Me.mnuEditCut.Enabled = TextControl1.CanCopy
        Me.mnuEditPaste.Enabled = TextControl1.CanPaste
        Me.mnuEditDelete.Enabled = TextControl1.CanCopy
        Me.mnuEditUndo.Enabled = TextControl1.CanUndo
        Me.mnuEditRedo.Enabled = TextControl1.CanRedo
    End Sub

    ''' <summary>
    ''' Lets the Text Control show its own open dialog for all formats. The caption and flags change
    ''' only when LoadedFile reports a file. Passing CanUndo means the document is marked clean only
    ''' when the control has nothing to undo.
    ''' </summary>
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        Dim lS As New LoadSettings

        ' show the common file open dialog
        TextControl1.Load(StreamType.AllFormats, lS)

        If lS.LoadedFile <> "" Then
            strFileName = lS.LoadedFile

            ' reset the dirty flags
            setDocumentDirty(False, TextControl1.CanUndo)
        End If
    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles mnuFileSave.Click
        Dim c As New WINIF
        Dim sini As String
        Dim sCfgPath As String = getCFGPath()
        ' The INI path is built two folders above the configuration path. For example, C:\A\B\cfg
        ' is cut to C:\A\B and then to C:\A, so c reads C:\A\ccfg\pkpm.ini.
        sini = sCfgPath.Substring(0, sCfgPath.LastIndexOf("\"))
        sini = sini.Substring(0, sini.LastIndexOf("\"))
        c.Fname = sini + "\ccfg\pkpm.ini"
        c.Lpname = "WorkPath"
        Dim saveSettings As New SaveSettings

        ' A known file name is overwritten directly in RTF with no prompt. Otherwise the user
        ' picks a name in a dialog limited to .rtf.
        If (strFileName <> "") Then
            TextControl1.Save(strFileName, StreamType.RichTextFormat, saveSettings)
        Else
            '直接点击保存按钮，无文件名，提供告知位置。
            Dim sInitialDir As String
            sInitialDir = ""
            ' The dialog opens in the WorkPath0 folder from the INI file. If that entry is empty,
            ' it opens in the Personal folder listed under the current user's Explorer Shell
            ' Folders registry key.
            sInitialDir = c.GetString("WorkPath0", "")
            If sInitialDir = "" Then
                sInitialDir = getRegEntry("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Personal")
            End If
            SaveFileDialog1.InitialDirectory = sInitialDir

            SaveFileDialog1.Filter = "RTF 格式(*.rtf)|*.rtf"

            ' Saving happens only on OK with a non-empty name. strFileName then takes the name the
            ' control reports as saved, so later saves go straight to that file.
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK And SaveFileDialog1.FileName.Length >= 1 Then
                TextControl1.Save(SaveFileDialog1.FileName, StreamType.RichTextFormat, saveSettings)
                strFileName = saveSettings.SavedFile
            End If
        End If

        ' Shared by both branches: the dirty state is cleared only when SavedFile reports a saved
        ' file.
        If saveSettings.SavedFile <> "" Then
            setDocumentDirty(False, TextControl1.CanUndo)
        End If
        c = Nothing
    End Sub
    ''' <summary>
    ''' Uses the control's built-in save dialog limited to DefaultSaveTypes. On success strFileName
    ''' switches to the new file, so a later plain Save rewrites that file as RTF.
    ''' </summary>
    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click
        Dim lS As New SaveSettings

        ' show the common save file dialog
        TextControl1.Save(DefaultSaveTypes, lS)
        If lS.SavedFile <> "" Then
            strFileName = lS.SavedFile
            setDocumentDirty(False, TextControl1.CanUndo)
        End If
    End Sub
    ''' <summary>
    ''' FormClosing may cancel the close, and dlgMessage is closed in either case.
    ''' </summary>
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
        dlgMessage.Close()
    End Sub
    Public Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        ' print the document
        TextControl1.Print("")
    End Sub
    Public Sub mnuEditCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditCopy.Click
        TextControl1.Copy()
    End Sub
    Public Sub mnuEditCut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditCut.Click
        TextControl1.Cut()
    End Sub
    Public Sub mnuEditDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditDelete.Click
        TextControl1.Clear()
    End Sub
    Public Sub mnuEditPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditPaste.Click
        TextControl1.Paste()
    End Sub
    ''' <summary>
    ''' The bitmap, sector and picture insert handlers run identical code: a new Image at left
    ''' alignment, position -1 and a numeric insertion mode.
    ''' </summary>
    Public Sub mnuInsertBmp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsertBmp.Click
        Dim image As New TXTextControl.Image()

        TextControl1.Images.Add(image, TXTextControl.HorizontalAlignment.Left, _
          -1, CType(3, ImageInsertionMode))
    End Sub
    ''' <summary>
    ''' dlgHyperlink edits TextControl1 directly through txMain. Afterwards every link in the
    ''' document is re-coloured. Any exception is shown in a message box instead of being passed on.
    ''' </summary>
    Public Sub mnuInsertHyperLink_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsertHyperLink.Click
        Try
            Dim dlgHyperlink1 As New dlgHyperlink()

            dlgHyperlink1.txMain = TextControl1

            dlgHyperlink1.ShowDialog()
            HighlightHyperlinks(TextControl1, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TX Text Control 超链接出错")
        End Try


    End Sub
    Public Sub mnuInsertPkpmBmp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsertPkpmBmp.Click
        Dim image As New TXTextControl.Image()

        TextControl1.Images.Add(image, TXTextControl.HorizontalAlignment.Left, _
          -1, CType(3, ImageInsertionMode))
    End Sub
    Public Sub mnuInsertPkpmSector_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsertPkpmSector.Click
        Dim image As New TXTextControl.Image()

        TextControl1.Images.Add(image, TXTextControl.HorizontalAlignment.Left, _
          -1, CType(3, ImageInsertionMode))

    End Sub
    ''' <summary>
    ''' Uses the DefaultInsertTypes mask and a numeric AppendSettings value. Any failure while
    ''' picking or reading the file is shown in a message box.
    ''' </summary>
    Public Sub mnuInsertText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsertText.Click
        Try
            Dim lS As New LoadSettings
            ' insert a file at the cursor position
            TextControl1.Append(DefaultInsertTypes, lS, CType(8, AppendSettings))
        Catch exc As Exception
            MessageBox.Show(exc.Message, "TX Text Control Words")
        End Try
    End Sub
    ''' <summary>
    ''' ShowLink styles each link by selecting its range, which moves the user's selection. Start
    ''' and length are therefore saved first and restored afterwards; without this the caret would
    ''' be left on the last link processed.
    ''' </summary>
    Private Sub HighlightHyperlinks(ByVal tx As TextControl, ByVal Highlight As Boolean)
        Dim hyp As HypertextLink
        Dim da As DocumentLink
        Dim iStart As Integer = tx.Selection.Start
        Dim iLength As Integer = tx.Selection.Length

        For Each hyp In tx.HypertextLinks
            ShowLink(tx, hyp, Highlight)
        Next

        For Each da In tx.DocumentLinks
            ShowLink(tx, da, Highlight)
        Next

        tx.Selection.Start = iStart
        tx.Selection.Length = iLength

    End Sub
    ''' <summary>
    ''' Selects from one position before Link.Start for Link.Length characters, so a link with Start
    ''' 5 and Length 3 selects positions 4 to 6. Highlighting sets blue with one numeric underline
    ''' value; otherwise it sets black with the other value. These are the same two values the
    ''' Underline menu toggles between.
    ''' </summary>
    Private Sub ShowLink(ByVal tx As TextControl, ByVal Link As TextField, _
ByVal Highlight As Boolean)

        tx.Selection.Start = Link.Start - 1
        tx.Selection.Length = Link.Length

        If (Highlight = True) Then
            tx.Selection.ForeColor = Color.Blue
            tx.Selection.Underline = CType(16912, TXTextControl.FontUnderlineStyle)
        Else
            tx.Selection.ForeColor = Color.Black
            tx.Selection.Underline = CType(20992, TXTextControl.FontUnderlineStyle)
        End If
    End Sub
#Region "MAINFORM - 主窗口"

    ''' <summary>
    ''' Gives the button bar an explicit numeric button order, then attaches the button bar, both
    ''' rulers and the status bar to TextControl1. The search defaults are whole-file search and
    ''' direction 0, so Finding runs FindingAll. Margins start at 2 and 2 and the page type at 9.
    ''' WordOpen is enabled only when HaveWord returns True.
    ''' </summary>
    Private Sub frmTestMyControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' to save memory you can specify the button locations
        Me.ButtonBar1.ButtonPositions = New TXTextControl.Button() _
         {CType(4, TXTextControl.Button), CType(1, TXTextControl.Button), CType(2, TXTextControl.Button), _
          CType(11, TXTextControl.Button), CType(12, TXTextControl.Button), CType(13, TXTextControl.Button), _
          CType(21, TXTextControl.Button), CType(22, TXTextControl.Button), CType(23, TXTextControl.Button), _
          CType(24, TXTextControl.Button), CType(32, TXTextControl.Button), CType(33, TXTextControl.Button), _
          CType(35, TXTextControl.Button), CType(3, TXTextControl.Button)}
        Me.TextControl1.ButtonBar = Me.ButtonBar1
        Me.TextControl1.RulerBar = Me.RulerBar1
        Me.TextControl1.VerticalRulerBar = Me.RulerBar2
        Me.TextControl1.StatusBar = Me.StatusBar1

        Application.DoEvents()
        ' Set Page Type 设置版面大小
        iPageType = 9
        ' Set Default Search Method 初始化搜索参数
        bWholeFile = True
        iDirect = 0
        sglLeftMargins = 2
        sglRightMargins = 2
        Me.WordOpen.Enabled = HaveWord()
    End Sub

    ''' <summary>
    ''' Saves and hides MDIMain's tab strip, shows MDIMain.Panel1 with this form's Panel1 inside it,
    ''' and reparents the editor, both rulers and the status bar into SplitContainer1.Panel2. A
    ''' control has one parent at a time, so while the form is active these controls are no longer
    ''' in its own Controls collection.
    ''' </summary>
    Private Sub frmTestMyControl_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        MDIMain.Toolbar2.Visible = False
        MDIMain.AllowDisplayRibbon = False
        MDIMain.MainMenu1.Height = 28
        mainTabVisible = MDIMain.XtraTabMain.Visible
        MDIMain.XtraTabMain.Visible = False
        MDIMain.Panel1.Visible = True
        MDIMain.Panel1.Controls.Add(Me.Panel1)
        MDIMain.SplitContainer1.Panel2.Controls.Add(Me.TextControl1)
        MDIMain.SplitContainer1.Panel2.Controls.Add(Me.RulerBar1)
        MDIMain.SplitContainer1.Panel2.Controls.Add(Me.RulerBar2)
        MDIMain.SplitContainer1.Panel2.Controls.Add(Me.StatusBar1)
    End Sub
    ''' <summary>
    ''' Reverses Activated: hides the menu by setting its height to 0, allows the ribbon again,
    ''' restores the saved tab-strip visibility and detaches the borrowed controls.
    ''' Panel1.Controls.Clear empties MDIMain.Panel1 completely, not only of this form's panel.
    ''' </summary>
    Private Sub frmTestMyControl_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        MDIMain.Toolbar2.Visible = False
        MDIMain.MainMenu1.Height = 0
        MDIMain.AllowDisplayRibbon = True
        MDIMain.XtraTabMain.Visible = mainTabVisible
        MDIMain.Panel1.Visible = False
        MDIMain.Panel1.Controls.Clear()
        MDIMain.SplitContainer1.Panel2.Controls.Remove(Me.TextControl1)
        MDIMain.SplitContainer1.Panel2.Controls.Remove(Me.RulerBar1)
        MDIMain.SplitContainer1.Panel2.Controls.Remove((Me.RulerBar2))
        MDIMain.SplitContainer1.Panel2.Controls.Remove(Me.StatusBar1)
    End Sub
    ''' <summary>
    ''' Escape closes the form, still subject to FormClosing, and closes dlgMessage.
    ''' </summary>
    Private Sub frmTestMyControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim keyCode As Short = CShort(e.KeyCode)
        Dim shift As Short = CShort((e.KeyData \ &H10000))
        Select Case keyCode
            Case System.Windows.Forms.Keys.F2

            Case System.Windows.Forms.Keys.Escape
                Me.Close()
                dlgMessage.Close()
        End Select
    End Sub
    ''' <summary>
    ''' A clean document closes at once. Otherwise a system-modal Yes/No/Cancel prompt asks whether
    ''' to save. Cancel keeps the form open. Yes replaces iMess with the result of
    ''' TextControl1.Save, and a result of 0 cancels the close. No leaves iMess at MsgBoxResult.No,
    ''' which is 7 and not 0, so the form closes without saving.
    ''' </summary>
    Private Sub frmTestMyControl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bS As Boolean
        Dim strOutRTF As String
        Dim iMess As Short
        Dim oReason As CloseReason = CType(e.CloseReason, CloseReason)
        If isRichTextDirty = False Then
            Exit Sub
        End If
        ' Brings this form to the front so the prompt appears over the document it concerns.
        Me.Activate()
        iMess = MsgBox("是否对当前进行的修改存盘？", MsgBoxStyle.SystemModal + MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Me.Text)
        If iMess = MsgBoxResult.Yes Then
            bS = True
        ElseIf iMess = MsgBoxResult.Cancel Then
            e.Cancel = True
            dlgMessage.Close()
            Exit Sub
        Else
            bS = False
        End If
        ' An error while saving shows a message and cancels the close.
        On Error GoTo cls
        dlgMessage.PleaseWait("")
        If bS Then
            iMess = TextControl1.Save
            strOutRTF = strOutRTF
        End If
        If iMess = 0 Then
            e.Cancel = True
            dlgMessage.Close()
        End If
        Exit Sub
cls:
        MsgBox("存储文件时错误。", , AppTitle)
        e.Cancel = True
        dlgMessage.Close()
    End Sub
    Private Sub frmTestMyControl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    ''' <summary>
    ''' Clears TabStop on each top-level control of the form every time the editor is entered. ctl
    ''' is late-bound, and On Error Resume Next skips any control whose TabStop cannot be set.
    ''' </summary>
    Private Sub TextControl1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextControl1.Enter
        On Error Resume Next

        ' disable the tab stop of all other controls in order
        ' to let the KeyDown event arrive the Text Control
        Dim ctl As Object
        For Each ctl In Me.Controls
            ctl.TabStop = False
        Next ctl

    End Sub
    ''' <summary>
    ''' True converts to -1, so both masks give a non-zero result whenever Shift is held; bShift and
    ''' bCtrl are then both True. Shift+F3 with a non-empty selection puts the selection at the top
    ''' of cmboFind and into strFind, then searches upward. Plain F3 searches downward with the
    ''' current strFind.
    ''' </summary>
    Private Sub TextControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextControl1.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F3 Then
            Dim bShift As Boolean = (e.Shift And &H2S) > 0
            Dim bCtrl As Boolean = (e.Shift And &H1S) > 0
            If bShift = True And bCtrl = True Then
                If Not TextControl1.Selection.Text = "" Then
                    Me.cmboFind.Items.Insert(0, TextControl1.Selection.Text)
                    Me.cmboFind.Text = TextControl1.Selection.Text
                    strFind = TextControl1.Selection.Text
                End If
            End If
            If strFind <> "" Then
                Dim iTempPos As Integer = TextControl1.Selection.Start
                If bCtrl Then
                    FindingUp()
                Else
                    FindingDown()
                End If


            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks the document dirty on every edit. Passing CanUndo means undoing back to an empty undo
    ''' stack clears the flag and the '*' again.
    ''' </summary>
    Private Sub TextControl1_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextControl1.Changed
        setDocumentDirty(True, TextControl1.CanUndo)

        ' the contents of the document have been changed
        EnableToolbarButtons()
    End Sub
    Private Sub TextControl1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextControl1.GotFocus
        EnableToolbarButtons()

    End Sub
    Private Sub TextControl1_InputPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextControl1.InputPositionChanged
        EnableToolbarButtons()
    End Sub
    Private Sub TextControl1_HeaderFooterActivated(ByVal sender As Object, ByVal e As TXTextControl.HeaderFooterEventArgs) Handles TextControl1.HeaderFooterActivated
        EnableToolbarButtons()
    End Sub
    Private Sub TextControl1_HeaderFooterDeactivated(ByVal sender As Object, ByVal e As TXTextControl.HeaderFooterEventArgs) Handles TextControl1.HeaderFooterDeactivated
        EnableToolbarButtons()
    End Sub

    Private Sub mnuEditUndo_Click(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) Handles mnuEditUndo.Click
        TextControl1.Undo()
    End Sub
    Private Sub mnuEditRedo_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles mnuEditRedo.Click
        TextControl1.Redo()
    End Sub

    ''' <summary>
    ''' Works on the dlgMargins default instance: it fills the dialog with the current values, shows
    ''' it modally, and copies its fields back whatever the user chose. The page type travels both
    ''' as a field and as combo index iPageType - 8.
    ''' </summary>
    Private Sub mnuFileSetupPageMargin_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles mnuFileSetupPageMargin.Click

        Dim iTempPageType As Short
        Dim lOldPosSelStart As Integer
        Dim OldLeftMargin As Single, OldRightMargin As Single
        Dim NewSize As Integer
        iTempPageType = iPageType
        lOldPosSelStart = TextControl1.Selection.Start

        OldLeftMargin = sglLeftMargins
        OldRightMargin = sglRightMargins
        With dlgMargins
            .txtLeft.Text = CStr(sglLeftMargins)
            .txtRight.Text = CStr(sglRightMargins)
            .cmbPageSize.SelectedIndex = iPageType - 8
            .iPageType = iPageType
            .sglLeftMargins = sglLeftMargins
            .sglRightMargins = sglRightMargins

        End With
        dlgMargins.ShowDialog()

        sglLeftMargins = dlgMargins.sglLeftMargins
        sglRightMargins = dlgMargins.sglRightMargins
        iPageType = dlgMargins.iPageType

        ' 如果边距有变化还需要重新格式化
        If OldLeftMargin <> sglLeftMargins Or OldRightMargin <> sglRightMargins Then
            ' After a margin change, the text is selected from position 1, then the caret is put
            ' back at its old start with nothing selected.
            With TextControl1
                .Selection.Start = 1
                .Selection.Length = Len(.Selection.Text)
                .Selection.Start = lOldPosSelStart
                .Selection.Length = 0
            End With
        End If
        If iTempPageType <> iPageType Then
            NewSize = 5376
            TextControl1.PageSize = New System.Drawing.Size(NewSize, iPageType)
        End If

    End Sub
    ' 查找与替换
    Private Sub mnuEditFindorReplace_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles mnuEditFindorReplace.Click
        ' Fills the find dialog from the current case and whole-word flags and direction before
        ' showing it modally. A non-empty selection goes to the top of the dialog's search combo.
        ' If the selection contains a carriage return, bWholeFile becomes False, and the search
        ' routines need it to be True. Resetting bFirstTimes and recording lOldPosSelStart starts
        ' a fresh search pass.
        Dim bCaretPositions As Integer
        Dim strSelectText As String

        With dlgFindorReplace

            If bCaseMatch = True Then
                .chkCaseMatch.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                .chkCaseMatch.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            If bWholeWord = True Then
                .chkWholeWord.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                .chkWholeWord.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            .cmboDirect.SelectedIndex = iDirect
            bWholeFile = True
            strSelectText = TextControl1.Selection.Text
            If Not strSelectText = "" Then
                dlgFindorReplace.cmboFindorReplace.Items.Insert(0, strSelectText)
                dlgFindorReplace.cmboFindorReplace.SelectedIndex = 0
                bCaretPositions = InStr(1, strSelectText, vbCr)
                If bCaretPositions <> 0 Then
                    bWholeFile = False
                Else
                    bWholeFile = True
                End If
            End If
            bFirstTimes = 0
            lOldPosSelStart = TextControl1.Selection.Start
            .ShowDialog()
        End With
    End Sub
    ''' <summary>
    ''' Dispatches on iDirect, but only while bWholeFile is True: 0 runs FindingAll, 1 runs
    ''' FindingDown, and anything else runs FindingUp.
    ''' </summary>
    Public Sub Finding()

        With TextControl1
            If bWholeFile = True Then
                If iDirect = 0 Then
                    FindingAll()
                ElseIf iDirect = 1 Then
                    FindingDown()
                Else
                    Call FindingUp()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Searches forward from the selection start plus the search length, so start 10 with 'abc'
    ''' searches from 13. When nothing lies ahead, it wraps silently to position 0. The Static flag
    ''' keeps its value between calls and records that a wrap happened. Once a match after a wrap
    ''' reaches lOldPosSelStart, the pass is reported finished and both flags reset.
    ''' </summary>
    Private Sub FindingAll()
        Static bFindUpFirstTimes As Boolean
        Dim lNewPosSel As Integer
        Dim strText As String
        strText = strFind
        With TextControl1
            lNewPosSel = .Selection.Start + Len(strText)
            If bWholeFile = True Then
                lNewPosSel = .Find(strText, lNewPosSel, CType(MyRtfFormat(), FindOptions))
                If (lNewPosSel = -1) Then
                    ' The second search starts from the beginning of the document.
                    lNewPosSel = .Find(strText, 0, CType(MyRtfFormat(), FindOptions))
                    bFindUpFirstTimes = True
                    If (lNewPosSel = -1) Then
                        ' bFirstTimes distinguishes a search that never found anything (0) from
                        ' one that found matches earlier and has now run out (1).
                        If bFirstTimes = 0 Then
                            MsgBox("未找到指定的文本", MsgBoxStyle.Exclamation, Me.Text)
                        Else
                            MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                            bFirstTimes = 0
                        End If
                        bFindUpFirstTimes = False
                    Else
                        bFirstTimes = 1 ' 第二次开始
                        If lNewPosSel >= lOldPosSelStart Then
                            MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                            bFirstTimes = 0
                            bFindUpFirstTimes = False
                        End If
                    End If
                Else
                    bFirstTimes = 1
                    If lNewPosSel >= lOldPosSelStart And bFindUpFirstTimes = True Then
                        MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                        bFirstTimes = 0
                        bFindUpFirstTimes = False
                    End If
                End If

            End If
        End With
    End Sub
    ''' <summary>
    ''' Searches backward from the selection start with Reverse added to the options. Each Do loop
    ''' exits on its first pass whether or not a match is found, so each amounts to one Find call.
    ''' When nothing lies above, it stops if a wrap already happened; otherwise it asks whether to
    ''' continue from the end. Its Static bFindUpFirstTimes is separate from the flags used by the
    ''' forward searches.
    ''' </summary>
    Private Sub FindingUp()
        Static bFindUpFirstTimes As Boolean
        Dim RePosSelFound As Integer
        Dim iRet As Short
        Dim strText As String
        Dim lNewPosSel As Integer
        Dim lPosSelection As Integer
        Dim iPosSelStart As Integer
        Dim iLastPosFound As Integer
        Dim iTempPosSelStart As Integer
        strText = strFind
        With TextControl1
            lPosSelection = .Selection.Start
            lNewPosSel = lPosSelection
            If bWholeFile = True Then
                iLastPosFound = -1
                RePosSelFound = -1
                If bFindUpFirstTimes = True Then
                    iPosSelStart = lOldPosSelStart
                    iTempPosSelStart = lNewPosSel
                Else
                    iPosSelStart = 1
                    iTempPosSelStart = lPosSelection
                End If
                Do
                    lNewPosSel = .Find(strText, 0, lPosSelection, CType(MyRtfFormat(), FindOptions) Or FindOptions.Reverse)
                    If lNewPosSel <> -1 Then
                        iLastPosFound = lNewPosSel
                        iPosSelStart = lNewPosSel + Len(strText)
                        Exit Do
                    End If
                Loop Until lNewPosSel = -1

                If iLastPosFound = -1 Then
                    If bFindUpFirstTimes = True Then
                        If bFirstTimes = 0 Then
                            MsgBox("未找到指定的文本", MsgBoxStyle.Exclamation, Me.Text)
                        Else
                            MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                            bFirstTimes = 0
                        End If
                        bFindUpFirstTimes = False
                        Exit Sub
                    End If
                    ' On a fresh pass that has reached the top, the user decides whether to wrap
                    ' to the end. No ends the pass and clears both flags.
                    iRet = MsgBox("已搜索完指定区域的头部，是否从尾部开始？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text)
                    If iRet = MsgBoxResult.Yes Then
                        iLastPosFound = -1
                        RePosSelFound = -1
                        iPosSelStart = lPosSelection
                        iTempPosSelStart = -1
                        Do
                            lNewPosSel = .Find(strText, CType(MyRtfFormat(), FindOptions) Or FindOptions.Reverse)
                            If lNewPosSel <> -1 Then
                                iLastPosFound = lNewPosSel
                                iPosSelStart = lNewPosSel + Len(strText)
                                Exit Do
                            End If

                        Loop Until lNewPosSel = -1
                        bFindUpFirstTimes = True
                        If iLastPosFound = -1 Then
                            If bFirstTimes = 0 Then
                                MsgBox("未找到指定的文本", MsgBoxStyle.Exclamation, Me.Text)
                            Else
                                MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                                bFirstTimes = 0
                            End If
                            bFindUpFirstTimes = False
                        Else
                            bFirstTimes = 1
                            iPosSelStart = iLastPosFound
                            iTempPosSelStart = -1
                            lNewPosSel = .Find(strText, iPosSelStart, CType(MyRtfFormat(), FindOptions))
                            ' After a wrap, a forward Find from the reverse hit decides
                            ' completion: a result at or before lOldPosSelStart means the whole
                            ' document has been covered.
                            If lNewPosSel <= lOldPosSelStart And bFindUpFirstTimes = True Then
                                MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                                bFirstTimes = 0
                                bFindUpFirstTimes = False
                            End If
                        End If
                    Else
                        bFirstTimes = 0
                        bFindUpFirstTimes = False
                    End If
                Else
                    bFirstTimes = 1
                    If bFindUpFirstTimes = True Then
                        iPosSelStart = iLastPosFound
                        iTempPosSelStart = -1
                    Else
                        iPosSelStart = iLastPosFound
                        iTempPosSelStart = lPosSelection
                    End If
                    lNewPosSel = .Find(strText, iPosSelStart, CType(MyRtfFormat(), FindOptions))

                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Works like FindingAll but asks before wrapping to the start. The search begins at the
    ''' selection start plus the search length, so a caret at 20 with 'ab' searches from 22. Its
    ''' Static bFindDownFirstTimes records that a wrap happened.
    ''' </summary>
    Private Sub FindingDown()
        Static bFindDownFirstTimes As Boolean
        Dim iRet As Short
        Dim strText As String
        Dim lPosSelection As Integer
        strText = strFind
        With TextControl1
            lPosSelection = .Selection.Start + Len(strText)

            If bWholeFile = True Then
                lPosSelection = .Find(strText, lPosSelection, CType(MyRtfFormat(), FindOptions))
                If lPosSelection = -1 Then
                    iRet = MsgBox("已搜索完指定区域的尾部，是否从头开始？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text)
                    If iRet = MsgBoxResult.Yes Then
                        lPosSelection = .Find(strText, 0, CType(MyRtfFormat(), FindOptions))
                        bFindDownFirstTimes = True
                        If lPosSelection = -1 Then
                            If bFirstTimes = 0 Then
                                MsgBox("未找到指定的文本", MsgBoxStyle.Exclamation, Me.Text)
                            Else
                                MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                                bFirstTimes = 0
                            End If
                            bFindDownFirstTimes = False
                        Else
                            bFirstTimes = 1
                            ' After wrapping, the first match at or past the starting point means
                            ' the whole document has been covered, so the pass ends.
                            If lPosSelection >= lOldPosSelStart Then
                                MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                                bFirstTimes = 0
                                bFindDownFirstTimes = False
                            End If
                        End If
                    Else
                        bFirstTimes = 0
                        bFindDownFirstTimes = False
                    End If
                Else
                    bFirstTimes = 1
                    If lPosSelection >= lOldPosSelStart And bFindDownFirstTimes = True Then
                        MsgBox("已搜索完指定区域", MsgBoxStyle.Exclamation, Me.Text)
                        bFirstTimes = 0
                        bFindDownFirstTimes = False
                    End If
                End If
            End If
        End With

    End Sub

    Private Sub mnuStyleColor_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles mnuStyleColor.Click
        setStyleColor()
    End Sub
    ''' <summary>
    ''' Each call replaces ColorDialog1 with a new dialog seeded with the selection's colour. The
    ''' colour is applied only when the user confirms with OK.
    ''' </summary>
    Public Sub setStyleColor()
        ColorDialog1 = New ColorDialog
        ColorDialog1.Color = TextControl1.Selection.ForeColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            TextControl1.Selection.ForeColor = ColorDialog1.Color
        End If

    End Sub
    ''' <summary>
    ''' Halves the selection's font size with integer division, then sets the baseline to the new
    ''' size; 24 becomes 12 with a baseline of 12.
    ''' </summary>
    Private Sub mnuStyleUp_Click()

        With TextControl1
            .Selection.FontSize = .Selection.FontSize \ 2
            .Selection.Baseline = .Selection.FontSize
        End With

    End Sub
    ''' <summary>
    ''' Halves the font size with integer division, so 25 becomes 12. On Error Resume Next
    ''' suppresses any error from the assignment.
    ''' </summary>
    Private Sub mnuStyleDown_Click()
        On Error Resume Next
        With TextControl1
            .Selection.FontSize = .Selection.FontSize \ 2
        End With

    End Sub


    ''' <summary>
    ''' Sends toolbar clicks, by item Name, to the matching menu handler with a new EventArgs. Names
    ''' not listed do nothing. On Error Resume Next suppresses the cast error raised by items that
    ''' are not ToolStripButtons.
    ''' </summary>
    Private Sub tbrFile_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tbrFile.ItemClicked
        On Error Resume Next
        Dim menu As ToolStripButton
        menu = CType(e.ClickedItem, ToolStripButton)
        Select Case menu.Name

            Case "Open"
                Call mnuFileOpen_Click(mnuFileOpen, New System.EventArgs())
            Case "Save"
                Call mnuFileSave_Click(mnuFileSave, New System.EventArgs())
            Case "Print"
                Call mnuFilePrint_Click(mnuFilePrint, New System.EventArgs())
            Case "Copy"
                Call mnuEditCopy_Click(mnuEditCopy, New System.EventArgs())
            Case "Cut"
                mnuEditCut_Click(mnuEditCut, New System.EventArgs())
            Case "Paste"
                mnuEditPaste_Click(mnuEditPaste, New System.EventArgs())
            Case "Delete"
                mnuEditDelete_Click(mnuEditDelete, New System.EventArgs())
            Case "ToolStripUndo"
                mnuEditUndo_Click(mnuEditUndo, New System.EventArgs())
            Case "ToolStripRedo"
                mnuEditRedo_Click(mnuEditRedo, New System.EventArgs())
            Case "InsertPKPMSector"
                mnuInsertPkpmSector_Click(mnuInsertPkpmSector, New System.EventArgs())
            Case "InsertPKPMBmp"
                mnuInsertPkpmBmp_Click(mnuInsertPkpmBmp, New System.EventArgs())
            Case "InsertBmp"
                mnuInsertBmp_Click(mnuInsertBmp, New System.EventArgs())
            Case "InsertTxt"
                mnuInsertText_Click(mnuInsertText, New System.EventArgs())
            Case "InsertHyperLink"
                mnuInsertHyperLink_Click(mnuInsertHyperLink, New System.EventArgs())
            Case "cmdColor"
                mnuStyleColor_Click(mnuStyleColor, New System.EventArgs())


            Case "Up"

                mnuStyleUp_Click()

            Case "Down"

                mnuStyleDown_Click()
            Case "cmdBack"
                mnuFileExit_Click(mnuFileExit, New System.EventArgs())

        End Select

    End Sub

    ''' <summary>
    ''' Bold and Italic flip the current state. Underline and StrikeThru each toggle between their
    ''' own numeric underline value and 20992, the value ShowLink uses for links that are not
    ''' highlighted. The alignment items set the current paragraph's alignment.
    ''' </summary>
    Private Sub mnuStyle_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuStyle.DropDownItemClicked
        Const nLength As Integer = 255
        Dim Buffer As String
        Dim retVal As Integer

        With TextControl1
            ' do the TextControl formatting
            Select Case e.ClickedItem.Name
                Case "mnuStyleBold"
                    .Selection.Bold = Not (.Selection.Bold)
                Case "mnuStyleIntalic"
                    .Selection.Italic = Not (.Selection.Italic)
                Case "mnuStyleUnderLine"
                    If .Selection.Underline = 16912 Then
                        .Selection.Underline = CType(20992, TXTextControl.FontUnderlineStyle)
                    Else
                        .Selection.Underline = CType(16912, TXTextControl.FontUnderlineStyle)
                    End If
                Case "mnuStyleStrikeThru"
                    If .Selection.Underline = 4672 Then
                        .Selection.Underline = CType(20992, TXTextControl.FontUnderlineStyle)
                    Else
                        .Selection.Underline = CType(4672, TXTextControl.FontUnderlineStyle)
                    End If
                Case "mnuStyleAlignLeft"

                    .ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
                Case "mnuStyleAlignCenter"

                    .ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
                Case "mnuStyleAlignRight"

                    .ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right

                Case "mnuStyleUp"
                    mnuStyleUp_Click()
                Case "mnuStyleDown"
                    mnuStyleDown_Click()
                Case "Calcu"
                    Buffer = Space(nLength)
                    ' retVal is the length actually written, so the 255-space buffer is trimmed to
                    ' it; a 19-character path keeps 19 characters. Calc.exe then starts minimised
                    ' with focus.
                    retVal = GetSystemDirectory(Buffer, nLength)
                    Buffer = Strings.Left(Buffer, retVal)
                    Shell(Buffer + "\calc.exe", AppWinStyle.MinimizedFocus)

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Opens the control's own font or paragraph dialog for the current selection.
    ''' </summary>
    Private Sub mnuStyleTX_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuStyleTX.DropDownItemClicked
        With TextControl1

            Select Case e.ClickedItem.Name

                Case "mnuStyleTXChar"
                    .FontDialog()
                Case "mnuStyleTXPara"
                    .ParagraphFormatDialog()
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Opens strFileName, or sCur_RTF_Name when no name is set, through clsWordApp and makes its
    ''' WordApp visible. Unsaved edits in TextControl1 are not written out first.
    ''' </summary>
    Private Sub WordOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordOpen.Click
        Dim sFname As String
        If strFileName = "" Then
            sFname = sCur_RTF_Name
        Else
            sFname = strFileName
        End If

        Dim word As New clsWordApp(sFname)
        word.WordApp.Visible = True
    End Sub
#End Region
End Class
