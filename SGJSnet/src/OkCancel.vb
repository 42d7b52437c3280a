' Drives the calculation buttons on a parent form. Every button except SimpleButton1 shows test
' accounts only a purchase prompt; for other accounts it sets the global flags blnWordBook and
' gblnSigleCalc, then calls Calc with a mode that is passed on to the parent BaseForm. The two
' report buttons need Word. They delete the old Tmp.rtf in the Tmp folder and run mode 2. If
' mblnCalcFailed stays False, they either open that file in Word or hand it to UniteText.frmMain.
Imports DevExpress.XtraBars.Docking
Imports System.IO
Imports UniteText
Partial Public Class OkCancel
    ''' <summary>
    ''' SimpleButton5 is enabled from gblnInstWord only here, at construction; its click handler
    ''' checks the flag again anyway.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        '检查是否安装WORD 控制CMD5的可操作性
        If gblnInstWord = False Then
            SimpleButton5.Enabled = False
        Else
            SimpleButton5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Holds the Word application object used by OpenWord; both of its branches assign it.
    ''' </summary>
    Private msworda As Object
    ''' <summary>
    ''' Set by Calc when the parent's calculation throws, so the report buttons stop before opening
    ''' a missing or old Tmp.rtf.
    ''' </summary>
    Private mblnCalcFailed As Boolean

    ''' <summary>
    ''' Word report path: delete the old file, calculate in mode 2, then copy the generated Tmp.rtf
    ''' into Word.
    ''' </summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        If gblnTestUser Then
            Dim MsgResult As Integer
            MsgResult = MsgBox("此用户账号为测试账号，只提供落地式脚手架、中小断面柱模板、天然基础等功能！是否需要购买正式版软件？", vbYesNo)

            If MsgResult = vbYes Then
                Dim strHrefPath As String = "https://shop.example/index.html"
                Process.Start(strHrefPath)
            End If
        Else
            If gblnInstWord = False Then
                MsgBox("本机未安装Word,安装之后才能使用本功能!")
                Exit Sub
            End If
            blnWordBook = True
            gblnSigleCalc = False
            '先删除可能已经存在的计算书
            Call DelFileWord()
            '执行计算
            Call Calc(2)
            If mblnCalcFailed Then Exit Sub

            '把在temp文件夹生成的方案计算书，复制到新建的word文件中
            Call OpenFileByWord()
        End If
    End Sub


    ''' <summary>
    ''' Same sequence as SimpleButton5_Click, including the Word check, but the file goes to
    ''' UniteText.frmMain through WriteBookF.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        If gblnTestUser Then
            Dim MsgResult As Integer
            MsgResult = MsgBox("此用户账号为测试账号，只提供落地式脚手架、中小断面柱模板、天然基础等功能！是否需要购买正式版软件？", vbYesNo)

            If MsgResult = vbYes Then
                Dim strHrefPath As String = "https://shop.example/index.html"
                Process.Start(strHrefPath)
            End If
        Else
            If gblnInstWord = False Then
                MsgBox("本机未安装Word,安装之后才能使用本功能!")
                Exit Sub
            End If
            blnWordBook = True
            gblnSigleCalc = False
            '先删除可能已经存在的计算书
            Call DelFileWord()
            '执行计算
            Call Calc(2)
            If mblnCalcFailed Then Exit Sub

            Call WriteBookF()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the calculation wrote no Tmp.rtf.
    ''' </summary>
    Public Sub OpenFileByWord()
        Dim strDir As String = Application.StartupPath & "\Tmp\"
        Dim strFil As String = strDir & "Tmp.rtf"

        If File.Exists(strFil) Then
            Call OpenWord(strFil)
        End If
    End Sub


    ''' <summary>
    ''' Deleting first means a file found after Calc must come from this run, not an earlier one.
    ''' </summary>
    Public Sub DelFileWord()
        Dim strDir As String = Application.StartupPath & "\Tmp\"
        Dim strFil As String = strDir & "Tmp.rtf"

        If File.Exists(strFil) Then
            File.Delete(strFil)
        End If

    End Sub

    ''' <summary>
    ''' Passes the title, the temp file path and a key as a three-element array to UniteText.frmMain
    ''' and shows it modally. The lower-case tmp.rtf still matches Tmp.rtf because Windows paths
    ''' ignore case.
    ''' </summary>
    Private Function WriteBookF() As Boolean
        Dim dr As DialogResult
        Dim sr(2) As String
        Dim frm As UniteText.frmMain
        sr(0) = "大模板施工专项方案"
        sr(1) = Application.StartupPath & "\Tmp\tmp.rtf"
        sr(2) = "bigM"
        frm = New UniteText.frmMain(sr)
        dr = frm.ShowDialog()
        frm.Dispose()

    End Function

    Private Sub OpenWord(strFileName As String)
        '当前多实例运行，有一个实例退出会影响到其他实例

        If FindAppProcess("WINWORD") Then
            ' A new Word document is created through COM, and its Application object is kept. The
            ' source file's whole content is copied into that document and the source is closed,
            ' so the user edits an unsaved copy rather than Tmp.rtf itself.
            Dim msword As Object = CreateObject("Word.Document")
            msworda = msword.application
            Dim strWordVer As String = msworda.version
            Dim docTmp As Object = msworda.documents.open(strFileName, readonly:=True)

            docTmp.Select()
            docTmp.Application.Selection.WholeStory()
            docTmp.application.Selection.Copy()
            docTmp.close(SaveChanges:=-1)
            docTmp = Nothing
            '清除剪贴板
            msword.Select()
            msword.Application.Selection.Paste()

            msword.Application.Selection.Text = " "
            msword.Application.Selection.Cut()

            msworda.visible = True
            msworda.activate()

        Else

            ' When no Word process is found, a new Word instance is started. The file is opened,
            ' copied and closed, and WordBasic.FileNew creates the blank document that receives
            ' the paste.
            msworda = CreateObject("Word.Application")
            Application.DoEvents()

            Dim strWordVer As String = msworda.version

            msworda.documents.open(strFileName, readonly:=True)

            msworda.Selection.WholeStory()
            msworda.selection.copy()

            msworda.ActiveDocument.Close()
            msworda.WordBasic.FileNew()
            msworda.selection.paste()
            ' Typing one space over the selection and cutting it leaves only that space on the
            ' clipboard.
            msworda.selection.text = " "
            msworda.selection.cut()

        End If

        ' Both branches end with Word made visible.
        msworda.visible = 1
    End Sub
    Private Sub Calc(calType As Integer)
        Dim strFrmName As String = Me.ParentForm.Name
        Dim ofrm As BaseForm = CType(Me.ParentForm, BaseForm)
        ' Reset on every run so that an earlier failure cannot block a later successful click.
        mblnCalcFailed = False
        Try
            ' Any exception from the parent's calculation is shown in a message box and recorded,
            ' and does not reach the click handler.
            ofrm.Calc(calType)
        Catch ex As Exception
            mblnCalcFailed = True
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        If gblnTestUser Then
            Dim MsgResult As Integer
            MsgResult = MsgBox("此用户账号为测试账号，只提供落地式脚手架、中小断面柱模板、天然基础等功能！是否需要购买正式版软件？", vbYesNo)

            If MsgResult = vbYes Then
                Dim strHrefPath As String = "https://shop.example/index.html"
                Process.Start(strHrefPath)
            End If
        Else
            ' Mode 1 produces no book, so no Word check is made.
            blnWordBook = False
            gblnSigleCalc = False
            Call Calc(1)
        End If
    End Sub
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click

        Dim strFrmName As String = Me.ParentForm.Name
        Dim ofrm As Object = Me.ParentForm


        ' Close is called late-bound, so the parent form can be of any type.
        ofrm.Close()

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If gblnTestUser Then
            Dim MsgResult As Integer
            MsgResult = MsgBox("此用户账号为测试账号，只提供落地式脚手架、中小断面柱模板、天然基础等功能！是否需要购买正式版软件？", vbYesNo)

            If MsgResult = vbYes Then
                Dim strHrefPath As String = "https://shop.example/index.html"
                Process.Start(strHrefPath)
            End If
        Else
            ' Before mode 0 runs, the fast-calc dock panel is shown and its BookFast text is
            ' cleared, so the panel starts empty.
            gblnSigleCalc = True
            blnWordBook = False
            '激活快速查询窗体
            MdiMain.frmM.DockFastCal.Visibility = DockVisibility.Visible
            MdiMain.frmM.BookFast.ClearText()
            Call Calc(0)
        End If
    End Sub


End Class
