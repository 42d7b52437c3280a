' Button handlers for a control placed on a parent form that runs the parent's calculation in one
' of three modes or closes the parent. Before each calculation, test accounts get a Yes/No prompt
' that limits them to a few features, and the handler stops there. The global flags blnWordBook
' and gblnSigleCalc are set before Calc passes a mode number to the parent BaseForm. In the Word
' mode, Tmp\Tmp.rtf under the startup folder is deleted, the parent calculates, and any resulting
' file is copied into a new Word document.
Partial Public Class OkCancel_H
    Private Sub SimpleButton5_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton5.Click
        ' Test accounts exit here whatever they answer; only Yes opens the purchase page.
        If gblnTestUser = True Then
            Dim iAns As Integer
            iAns = MsgBox("此用户账号为测试账号，只提供落地式脚手架、中小断面柱模板、天然基础等功能！是否需要购买正式版软件？", MsgBoxStyle.YesNo)

            If iAns = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start("https://store.example/index.html")
            End If
            Exit Sub
        End If
        ' The constructor already disables this button when Word is missing, so this check repeats
        ' that guard at click time.
        If gblnInstWord = False Then
            MsgBox("本机未安装Word,安装之后才能使用本功能!")
            Exit Sub
        End If
        ' Both flags are set before Calc so the parent's calculation can tell that Word output is
        ' wanted rather than a single calculation.
        blnWordBook = True
        gblnSigleCalc = False
        ' Deleting first means a stale RTF from an earlier run is not reopened if Calc(2) writes
        ' no new file.
        DelFileWord()
        Calc(2)
        OpenFileByWord()
    End Sub
    Sub OpenFileByWord()
        Dim BasePath As String = Application.StartupPath
        Dim TempPath As String
        TempPath = BasePath & "\Tmp\"
        Dim strWord As String
        strWord = TempPath & "Tmp.rtf"
        ' If no file exists, nothing opens and no message is shown.
        If System.IO.File.Exists(strWord) = True Then
            OpenWord(strWord)
        End If
    End Sub

    Sub DelFileWord()
        Dim BasePath As String = Application.StartupPath
        Dim TempPath As String
        TempPath = BasePath & "\Tmp\"
        Dim strWord As String
        strWord = TempPath & "Tmp.rtf"
        If System.IO.File.Exists(strWord) = True Then
            If Dir$(strWord, FileAttribute.Hidden) <> "" Then
            End If
            System.IO.File.Delete(strWord)
        End If
    End Sub


    ''' <summary>
    ''' Copies the whole of the read-only file through the clipboard into a new, unsaved document,
    ''' so the user edits a copy instead of the temp file.
    ''' </summary>
    Private Sub OpenWord(ByVal strFileName As String)
        Dim objWord As Object
        Dim objWordD As Object
        Dim objDoc As Object
        Dim strName As String

        '确定WORD是否已打开
        If FindAppProcess("WINWORD") Then
            objDoc = CreateObject("Word.Document")
            objWord = objDoc.application
            strName = objWord.version
            objWordD = objWord.documents.open(strFileName, readonly:=True)
            objWordD.Select()

            objWordD.Application.Selection.WholeStory()
            objWordD.application.Selection.Copy()
            objWordD.close(SaveChanges:=-1)
            objWordD = Nothing

            objDoc.Select()
            objDoc.Application.Selection.Paste()
            ' Typing a space and then cutting it leaves the pasted content unchanged, and the
            ' clipboard then holds only that space.
            objDoc.Application.Selection.Text = " "
            objDoc.Application.Selection.Cut()

            objWord.visible = True
            objWord.activate()

        Else
            objWord = CreateObject("Word.Application")
            System.Windows.Forms.Application.DoEvents()
            strName = objWord.version
            objWord.documents.open(strFileName, readonly:=True)

            objWord.Selection.WholeStory()
            objWord.selection.copy()
            objWord.ActiveDocument.Close()
            objWord.WordBasic.FileNew()
            objWord.selection.paste()
            objWord.selection.text = " "
            objWord.selection.cut()
        End If
        objWord.visible = 1
    End Sub
    Private Sub Calc(calType As Integer)
        Dim strName As String = Me.ParentForm.Name
        Dim CalSGJS As BaseForm = Me.ParentForm
        ' Any exception from the parent's calculation is shown to the user here; the parent must still be a
        ' BaseForm, since the cast above is outside the Try.
        Try
            CalSGJS.Calc(calType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SimpleButton6_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton6.Click
        If gblnTestUser = True Then
            Dim iAns As Integer
            iAns = MsgBox("此用户账号为测试账号，只提供落地式脚手架、中小断面柱模板、天然基础等功能！是否需要购买正式版软件？", MsgBoxStyle.YesNo)

            If iAns = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start("https://store.example/index.html")
            End If
            Exit Sub
        End If
        ' This mode clears both flags, so Calc(1) runs with neither Word output nor single
        ' calculation.
        blnWordBook = False
        gblnSigleCalc = False
        Calc(1)
    End Sub
    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Dim strName As String = Me.ParentForm.Name
        ' The parent is closed through late binding, so the whole host form is closed, not just
        ' this control.
        Dim m As Object = Me.ParentForm
        m.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Word availability is checked only once, when the control is built.
        If gblnInstWord = False Then
            SimpleButton5.Enabled = False
        Else
            SimpleButton5.Enabled = True
        End If
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If gblnTestUser = True Then
            Dim iAns As Integer
            iAns = MsgBox("此用户账号为测试账号，只提供落地式脚手架、中小断面柱模板、天然基础等功能！是否需要购买正式版软件？", MsgBoxStyle.YesNo)

            If iAns = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start("https://store.example/index.html")
            End If
            Exit Sub
        End If
        ' In single-calculation mode the fast-calculation dock is shown and its text is cleared
        ' before Calc(0), so the dock is empty when the calculation starts.
        gblnSigleCalc = True
        blnWordBook = False

        MdiMain.frmM.DockFastCal.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
        MdiMain.frmM.BookFast.ClearText()

        Me.Calc(0)

    End Sub
End Class
