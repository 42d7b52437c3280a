Imports System.IO
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports TXTextControl 'The Imaging functionality is only present in the Server Edition.



''' <summary>
''' Holds per-document state: file name, stream type, dirty flag, CSS and PDF options, plus the
''' recent-files list shared through settings.
''' </summary>
Public Class FileHandler
    'create a new file handler. one for each document.


#Region " Instance variables "

    'Which types of file will you support loading and saving?
    'Replace TX.StreamType.XXX with TX.StreamType.XXX1 | TX.StreamType.XXX2 etc. to support more than one type of file.
    Private Const DefaultExportTypes As StreamType = StreamType.AdobePDFA Or StreamType.AdobePDF Or StreamType.CascadingStyleSheet
    Private Const DefaultSaveTypes As StreamType = CType(1151, StreamType)
    Private Const DefaultInsertTypes As StreamType = CType(1151, StreamType)
    Private Const DefaultLoadTypes As StreamType = CType(3711, StreamType)

    'Save the full document name in order to be able to know the type of document it is (base the type of loading to be carried out on it.
    Dim m_DocumentFileName As String = ""
    'Save the stream type so that we can next save () the document with the correct format the next time that the file is saved
    Dim m_DocumentStreamType As StreamType

    Dim m_TextControl As TextControl 'The text control that this document is attached to
    Dim m_mainForm As frmBook 'The Form that the text control is on. Also needed to tell the Form/Specify the caption on the main form. E.g. when saving having to specify the file name.
    Dim m_DocumentDirty As Boolean 'Save whether the document contains changes or not
    Dim m_CanUndo As Boolean 'Save whether the document contains undoable changes
    Dim m_CSSFileName As String = ""
    Dim m_CSSSaveMode As CssSaveMode

    ' PDF settings    
    Dim m_PDFMasterPassword As String = ""
    Dim m_PDFUserPassword As String = ""
    Dim m_PDFDocumentAccessPermissions As DocumentAccessPermissions = CType(255, DocumentAccessPermissions)
    Dim m_PDFImportSettings As PDFImportSettings = CType(4, PDFImportSettings)
    Dim m_PDFEmbeddableFontsOnly As Boolean
#End Region


#Region " Construct "

    'The text control must always be specified (cannot add a new document with a default blank text control)
    Public Sub New(ByVal mainForm As frmBook, _
                   ByVal textControl As TextControl)
        MyBase.New()

        m_mainForm = mainForm

        'MRU List stuff added
        'REASON - fully implementing the MRU list that is present in my example.
        'get the list of files
        FileList = My.MySettings.Default.MRUFiles

        maxFiles = My.MySettings.Default.MRUMaxFiles

        m_TextControl = textControl

        ' Seeded from the control so the PDF/A check in Export matches the control's font setting
        ' from the start.
        Me.m_PDFEmbeddableFontsOnly = Me.m_TextControl.FontSettings.EmbeddableFontsOnly
    End Sub

#End Region

#Region " Properties "

    Public WriteOnly Property mainForm() As frmBook
        Set(ByVal Value As frmBook)
            m_mainForm = Value
        End Set
    End Property

    Public WriteOnly Property TextControl() As TextControl
        Set(ByVal Value As TextControl)
            m_TextControl = Value
        End Set
    End Property

    Public Property DocumentFileName() As String
        Get
            Return m_DocumentFileName
        End Get
        Set(ByVal NewFileName As String)
            m_DocumentFileName = NewFileName
        End Set
    End Property

    Public ReadOnly Property DocumentTitle() As String
        Get
            ' An empty name means the document has never been opened from or saved to a file.
            If m_DocumentFileName <> "" Then
                Return m_DocumentFileName
            Else
                Return ("[untitled]")
            End If
        End Get
    End Property

    Public WriteOnly Property RecentFilesMenuItem() As DevExpress.XtraBars.BarSubItem
        Set(ByVal Value As DevExpress.XtraBars.BarSubItem)
            m_ClientMenu = Value
        End Set
    End Property

    Public Property DocumentDirty() As Boolean
        Get
            Return m_DocumentDirty
        End Get
        Set(ByVal isModified As Boolean)
            m_DocumentDirty = isModified
        End Set
    End Property

    Public Property CSSFileName() As String
        Get
            Return Me.m_CSSFileName
        End Get
        Set(ByVal value As String)
            Me.m_CSSFileName = value
        End Set
    End Property

    Public Property CSSSaveMode() As CssSaveMode
        Get
            Return Me.m_CSSSaveMode
        End Get
        Set(ByVal value As CssSaveMode)
            Me.m_CSSSaveMode = value
        End Set
    End Property

    Public Property PDFMasterPassword() As String
        Get
            Return Me.m_PDFMasterPassword
        End Get
        Set(ByVal value As String)
            Me.m_PDFMasterPassword = value
        End Set
    End Property

    Public Property PDFUserPassword() As String
        Get
            Return Me.m_PDFUserPassword
        End Get
        Set(ByVal value As String)
            Me.m_PDFUserPassword = value
        End Set
    End Property

    Public Property PDFDocumentAccessPermissions() As DocumentAccessPermissions
        Get
            Return Me.m_PDFDocumentAccessPermissions
        End Get
        Set(ByVal value As DocumentAccessPermissions)
            Me.m_PDFDocumentAccessPermissions = value
        End Set
    End Property

    Public Property PDFImportSettings() As PDFImportSettings
        Get
            Return Me.m_PDFImportSettings
        End Get
        Set(ByVal value As PDFImportSettings)
            Me.m_PDFImportSettings = value
        End Set
    End Property

    Public Property PDFEmbeddableFontsOnly() As Boolean
        Get
            Return Me.m_PDFEmbeddableFontsOnly
        End Get
        Set(ByVal value As Boolean)
            Me.m_PDFEmbeddableFontsOnly = value
            ' Kept in step with the control, because Export tests only the field while the control
            ' applies the setting.
            Me.m_TextControl.FontSettings.EmbeddableFontsOnly = Me.m_PDFEmbeddableFontsOnly
        End Set
    End Property

    Public WriteOnly Property CanUndo() As Boolean
        Set(ByVal value As Boolean)
            m_CanUndo = value
        End Set
    End Property
#End Region

#Region " Global functions"

    'Set a document to be dirty or not dirty
    Public Sub setDocumentDirty(ByVal isDirty As Boolean, ByVal canUndo As Boolean)
        'NOTE. To use the canUndo, ENSURE THAT thextc.UndoRedoDepth = xxxx (normally 10000)
        'There may be occurrences where the content of the document is altered but the produced action is not added to the list of undoable actions
        'so in such cases, cannot undo will not work. However, if the method is called with canUndo specified as true then the document is dirty.


        If canUndo = False Then
            'Not possible to append to the undo list, so document is not dirty
            m_DocumentDirty = False
            ' Only one trailing "*" is removed, matching the single "*" that setDocumentDirty ever
            ' appends.
            If m_mainForm.Text.EndsWith("*") Then
                'Remove one (*) character from the end of the string
                m_mainForm.Text = m_mainForm.Text.Remove(m_mainForm.Text.Length - 1, 1)
            End If
        Else
            If isDirty Then
                'Document is dirty and doesn't end with '*'
                m_DocumentDirty = True
                If Not m_mainForm.Text.EndsWith("*") Then
                    'then add the * symbol
                    m_mainForm.Text = m_mainForm.Text & "*"
                End If
            Else
                'Document is not dirty (although could have been able to return to an earlier state) so keep base form text as it is without any *
                m_DocumentDirty = False
            End If
        End If
    End Sub

#End Region

#Region " Subs and Functions "

    Public Function FileOpen() As Boolean

        Dim FileOpened As Boolean = False

        Dim LoadSettings As New LoadSettings

        LoadSettings.PDFImportSettings = m_PDFImportSettings

        Try

            'the document has no name
            If m_DocumentFileName = "" Then
                ' load the text
                m_TextControl.Load(DefaultLoadTypes, LoadSettings)

            ElseIf m_DocumentFileName.ToLower.EndsWith(".rtf") Then
                ' load the text
                m_TextControl.Load(m_DocumentFileName, StreamType.RichTextFormat, LoadSettings)
            ElseIf m_DocumentFileName.ToLower.EndsWith(".doc") Then
                ' load the text
                m_TextControl.Load(m_DocumentFileName, StreamType.MSWord, LoadSettings)
            ElseIf m_DocumentFileName.ToLower.EndsWith(".docx") Then
                ' load the text
                m_TextControl.Load(m_DocumentFileName, StreamType.WordprocessingML, LoadSettings)
            ElseIf m_DocumentFileName.ToLower.EndsWith(".txt") Then
                ' load the text
                m_TextControl.Load(m_DocumentFileName, StreamType.PlainText, LoadSettings)
            ElseIf m_DocumentFileName.ToLower.EndsWith(".htm") OrElse _
                  m_DocumentFileName.ToLower.EndsWith(".html") Then
                ' load the text
                m_TextControl.Load(m_DocumentFileName, StreamType.HTMLFormat, LoadSettings)
            ElseIf m_DocumentFileName.ToLower.EndsWith(".pdf") Then

                ' load the text
                m_TextControl.Load(m_DocumentFileName, StreamType.AdobePDF, LoadSettings)

            End If

            ' State, caption and the recent list only change when the load reports a file name. An
            ' unrecognised extension loads nothing, so FileOpen returns False.
            If LoadSettings.LoadedFile <> "" Then
                m_DocumentFileName = LoadSettings.LoadedFile
                m_DocumentStreamType = LoadSettings.LoadedStreamType
                m_DocumentDirty = False
                m_CSSFileName = LoadSettings.CssFileName
                ' Each open takes the CSS file name from the load and resets the CSS save mode, so
                ' a later save does not reuse the previous document's CSS options.
                m_CSSSaveMode = CType(0, CssSaveMode)
                AddRecentFile(m_DocumentFileName)
                FileOpened = True
                ' set the caption using the main window's text property as a base
                m_mainForm.Text = m_mainForm.ProductName.ToString & " - " & _
                m_DocumentFileName
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error when loading document", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            FileOpened = False
        End Try

        Return FileOpened


    End Function

    Public Sub FileSave()

        Dim SaveSettings As New SaveSettings
        SaveSettings.CssFileName = Me.m_CSSFileName
        SaveSettings.CssSaveMode = Me.m_CSSSaveMode

        ' The document must be saved using the stream type it was 
        ' loaded with before.
        If Not (DocumentFileName = Nothing) AndAlso Not (DocumentFileName = "") Then
            ' This must be the stream type recorded by the last successful open or save, so the
            ' file is rewritten in the format it already has.
            m_TextControl.Save(DocumentFileName, m_DocumentStreamType, SaveSettings)
        Else
            ' With no name yet, the control shows its save dialog, and the results are read back
            ' from SaveSettings below.
            m_TextControl.Save(DefaultSaveTypes, SaveSettings)
        End If

        If SaveSettings.SavedFile <> "" Then
            m_DocumentFileName = SaveSettings.SavedFile
            m_DocumentStreamType = SaveSettings.SavedStreamType
            m_DocumentDirty = False
            ' set the caption using the main window's text property as a base
            m_mainForm.Text = m_mainForm.ProductName.ToString() & " - " & m_DocumentFileName
            AddRecentFile(m_DocumentFileName)

        End If
    End Sub

    Public Sub FileSaveAs()

        Dim SaveSettings As New SaveSettings

        SaveSettings.CssFileName = Me.m_CSSFileName
        SaveSettings.CssSaveMode = Me.m_CSSSaveMode
        ' Save As always shows the dialog. Only a change of format leads into the reload path
        ' below.
        m_TextControl.Save(DefaultSaveTypes, SaveSettings)

        If SaveSettings.SavedFile <> "" Then

            If m_DocumentStreamType <> SaveSettings.SavedStreamType Then

                Dim askReload As DialogResult = DialogResult.OK

                ' For these formats the user may cancel the reload. The file has already been
                ' written by then, but the name, stream type and dirty flag stay as they were.
                If (SaveSettings.SavedStreamType = StreamType.HTMLFormat OrElse SaveSettings.SavedStreamType = StreamType.PlainText OrElse SaveSettings.SavedStreamType = CType(1, StreamType)) Then
                    askReload = MessageBox.Show(
                    "Some formatting features are possibly not supported by the used save format." _
                 + vbLf + "These features may be lost or degraded when you reload this document." _
                 + vbLf + "Click OK to reload the document anyway." + vbLf + "To keep all formatting features, click Cancel, and then save the file in another file format.",
                    "Warning",
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                End If


                If (askReload = DialogResult.OK) Then

                    ' Reloading from the saved file makes the editor show what the new format
                    ' actually kept.
                    m_TextControl.ResetContents()
                    m_TextControl.Load(SaveSettings.SavedFile, SaveSettings.SavedStreamType)

                    m_DocumentFileName = SaveSettings.SavedFile
                    m_DocumentStreamType = SaveSettings.SavedStreamType
                    m_DocumentDirty = False
                    ' set the caption using the main window's text property as a base
                    m_mainForm.Text = m_mainForm.ProductName.ToString() & " - " & _
                    m_DocumentFileName
                    AddRecentFile(m_DocumentFileName)

                End If


            Else
                m_DocumentFileName = SaveSettings.SavedFile
                m_DocumentStreamType = SaveSettings.SavedStreamType
                m_DocumentDirty = False
                ' set the caption using the main window's text property as a base
                m_mainForm.Text = m_mainForm.ProductName.ToString() & " - " & m_DocumentFileName
                AddRecentFile(m_DocumentFileName)
            End If
        End If
    End Sub

    Public Sub Export()

        Dim ex As Exception

        Dim SaveSettings As New SaveSettings

        Dim exportPDFAMessage As String = "Exporting to PDF/A is currently not possible because " + _
            "the PDF/A-Setting has not been enabled." + _
            Environment.NewLine + "The PDF/A-Setting can be enabled at 'Options' → 'PDF Settings' → 'Export Settings'" + _
             Environment.NewLine + _
            "The export process will now be canceled."

        ' The passwords and permissions only reach the two PDF cases. The CSS case saves without
        ' SaveSettings.
        SaveSettings.UserPassword = Me.m_PDFUserPassword
        SaveSettings.MasterPassword = Me.m_PDFMasterPassword
        SaveSettings.DocumentAccessPermissions = Me.m_PDFDocumentAccessPermissions

        Dim openDialog As New SaveFileDialog()

        openDialog.InitialDirectory = _
        Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        openDialog.CheckPathExists = True
        openDialog.DefaultExt = "pdf"
        openDialog.FileName = ""
        openDialog.Filter = "Adobe PDF Files(*.pdf)|*.pdf|" _
            & "Adobe PDF/A (*.pdf)|*.pdf|" _
            & "Cascading Style Sheet (*.css)|*.css"
        openDialog.FilterIndex = 1

        Try

            If (openDialog.ShowDialog() = _
            DialogResult.OK) And (openDialog.FileName.Length >= 1) Then

                Dim image As TXTextControl.Image
                ' Every image gets the same export filter and quality 100 before any of the three
                ' exports. These values stay set on the images afterwards.
                For Each image In Me.m_TextControl.Images
                    image.ExportFilterIndex = 4
                    image.ExportCompressionQuality = 100
                Next

                Select Case openDialog.FilterIndex

                    Case 1
                        ' save the PDF document
                        m_TextControl.Save(openDialog.FileName, StreamType.AdobePDF, SaveSettings)
                    Case 2
                        ' PDF/A export is refused unless embeddable-fonts-only is set. The Return
                        ' leaves without writing any file.
                        If Me.m_PDFEmbeddableFontsOnly = False Then
                            MessageBox.Show(exportPDFAMessage, "Exporting to PDF/A not possible", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return
                        Else
                            ' save the PDF/A document
                            m_TextControl.Save(openDialog.FileName, StreamType.AdobePDFA, SaveSettings)
                        End If

                    Case 3
                        ' save the CSS document
                        m_TextControl.Save(openDialog.FileName, StreamType.CascadingStyleSheet)
                End Select

            End If

        Catch ex

            Console.WriteLine(ex.ToString)
            MessageBox.Show(ex.Message, "Error when exporting document", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            openDialog.Dispose()
        End Try


    End Sub

    Public Sub Insert()

        Dim LoadSettings As New LoadSettings
        ' The dirty flag is raised only when the append reports a loaded file, and the caption is
        ' not changed here.
        m_TextControl.Append(DefaultInsertTypes, LoadSettings, CType(8, AppendSettings))
        'Only set the document to be dirty if there are changes
        'LoadSettings must be initialised so if it is empty there are no changes so the document is not dirty
        'This avoids a problem where if you open and exit the load dialog without actually picking a file it sets the MDI to be dirty where no changes occured causing the save complete option not to appear when closing the document.
        If (LoadSettings IsNot Nothing) Then
            'Changes were made. So set the document to be dirty.
            If LoadSettings.LoadedFile <> "" Then
                m_DocumentDirty = True
            End If
        End If

    End Sub

    Public Sub UpdateMenu()
        'NOTE: This sub is called when the file list is changed
        'from within the Recent File List functions.  You could
        'alternatively check for changes here and call the update
        'functions to alter the UI to for this instance of the 
        'recent file list.
    End Sub

    'The following two are only called from the RecentFiles menu items so they pick up whether the document is dirty, whether to save, what document to open etc.
    Private Sub clearListItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FileList.Clear()
        UpdateMenu()
    End Sub


    Private Sub mnuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Provide a user with the option of saving changes before the document is replaced with a recently opened document
        If m_DocumentDirty Then
            ' Only Yes triggers a save. Cancel stops here, and No goes on to open the chosen file with the
            ' unsaved changes dropped.
            Dim result As DialogResult = MessageBox.Show("Save changes to " & m_DocumentFileName & "?", "Question", MessageBoxButtons.YesNoCancel)
            If result = DialogResult.Yes Then
                ' call the save function
                FileSave()
            ElseIf result = DialogResult.Cancel Then
                Return
            End If
        End If
        Dim mnuItm As System.Windows.Forms.ToolStripMenuItem = CType(sender, System.Windows.Forms.ToolStripMenuItem)

        ' The clicked item's position is only checked against the list bounds. The file that opens
        ' comes from the item's Tag, not from FileList at that index.
        Dim io As Integer = mnuItm.GetCurrentParent().Items.IndexOf(mnuItm)

        If io >= 0 AndAlso io < FileList.Count Then
            Dim previousFileName As String = m_DocumentFileName
            m_DocumentFileName = mnuItm.Tag.ToString()
            If Not FileOpen() Then
                m_DocumentFileName = previousFileName
            End If
        End If
    End Sub

    Private Function GetFileName(ByVal path As String) As String
        Dim slashIndex As Integer = path.LastIndexOf("\")
        Dim backslashIndex As Integer = path.LastIndexOf("/")
        ' Both separator styles are accepted, and whichever comes last marks the start of the
        ' name.
        slashIndex = Math.Max(slashIndex, backslashIndex)
        Dim extIndex As Integer = path.LastIndexOf(".")
        ' The dot only counts as an extension when it comes after the last separator. Example:
        ' "C:\dir\doc.rtf" gives "doc", while "C:\a.b\file" gives "file". With no separator the
        ' index is -1, so the substring starts at 0.
        If extIndex > slashIndex Then
            Return path.Substring(slashIndex + 1, extIndex - slashIndex - 1)
        End If
        Return path.Substring(slashIndex + 1)
    End Function

#End Region

#Region " Global recent file item functionality "

    Dim FileList As System.Collections.Specialized.StringCollection
    Dim m_ClientMenu As DevExpress.XtraBars.BarSubItem
    Dim maxFiles As Integer

    Private Sub AddRecentFile(ByVal filePath As String)
        'Insert at position 0
        FileList.Insert(0, filePath)
        ' Walks from the end and drops any entry that matches an earlier one, so the copy nearer
        ' the top is kept. Example: inserting "a" into ["b","a"] gives ["a","b","a"], and index 2
        ' matches index 0, so the result is ["a","b"]. Removing at i while counting down does not
        ' shift the lower indices that are still to be compared.
        For i As Integer = FileList.Count - 1 To 1 Step -1
            For j As Integer = 0 To i - 1
                If FileList(i) = FileList(j) Then
                    FileList.RemoveAt(i)
                    Exit For
                End If
            Next
        Next

        TrimList()
        UpdateMenu()
    End Sub

    Private Sub TrimList()
        ' Removes from the end down to index maxFiles, so at most maxFiles entries remain.
        ' Example: with Count 7 and maxFiles 5, indices 6 and 5 are removed. A maxFiles of 0
        ' empties the list.
        For i As Integer = FileList.Count - 1 To maxFiles Step -1
            FileList.RemoveAt(i)
        Next
    End Sub

    Public Sub InitRecentFiles()
        FileList = My.Settings.MRUFiles
        maxFiles = My.Settings.MRUMaxFiles
        UpdateMenu()
    End Sub

    Private Sub CheckFiles()
        ' Make sure the file exits 
        ' If not, remove it from our list
        For i As Integer = FileList.Count - 1 To 0 Step -1
            If Not System.IO.File.Exists(FileList.Item(i)) Then
                FileList.Remove(FileList.Item(i))
            End If
        Next
    End Sub

#End Region

End Class
