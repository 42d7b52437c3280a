' ClsTest builds a sample calculation book through inherited writer helpers: three heading levels,
' body text with subscript and superscript markers, four images from fixed paths, and a table.
' clsWriteJSS is the entry object. Its show method stores its arguments in shared globals, then
' opens frmBook. With the Word flag set, the form is shown modeless and Word is opened. Otherwise
' the form is shown modally and disposed once it closes.
Imports System.Drawing
Imports DevExpress.Utils

Public Class ClsTest
    Inherits ReportWriterBase

    Public Sub New()
        MyBase.New()

    End Sub

    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String, Optional ByVal blnWord As Boolean = False)

        Dim strTemp As String = "生活费打开合法化打卡话费哈萨克话费收到话费炉壳考核分开连环肺力咳撒谎管理凯撒华联卡个撒谎管理凯撒惠工联合国，可视化三口话费孔老师距离开发动画时离开符合"
        Dim nTable As Integer

        WriteT1("塔吊计算书-")
        WriteT2("塔吊计算书-标题二")
        WriteT3("塔吊计算书-标题三")

        WriteZW("asdfsd塔吊计算书", True) ''右对齐大小五号

        WriteZW("asdfasdfasdf&dd&", True) ''右对齐大小五号用&括起来表下标，

        WriteZW_U_D("asdfasdfasdf&dd&dddd#aa#sd", True) ''右对齐大小五号用&括起来表下标，#括起来表上标，

        WriteW("通过", True, False)  '' 小五号
        WriteW("没通过", False, False)    '' 小五号

        WriteZW("", True)         '' 小五号

        '写图片 
        InsertImg("D:\SouceCode\BookOut\BookOut\BookOut\bin\Release\bmp\31.0.10.bmp", 1.0, 1.0, True)
        InsertImg("D:\SouceCode\BookOut\BookOut\BookOut\bin\Release\bmp\MM_LBEAM.WMF", 1.0, 1.0, True)
        InsertImg("D:\SouceCode\BookOut\BookOut\BookOut\bin\Release\bmp\m1.bmp", 1.0, 1.0, True)
        InsertImg("D:\SouceCode\BookOut\BookOut\BookOut\bin\Release\bmp\M2.gif", 1.0, 1.0, True)

        '写表格 
        Call setFont(False, Color.Black, 12, False, 3, 0, True)
        ' Table number 10 is the handle that every later table call uses to refer to this table.
        nTable = 10

        Call InsertTable(nTable, 7, 3)
        Call SetTabPos(nTable, 800)
        ' Columns 1 to 3 each get width 1600, but only the first row's three cells are filled
        ' below.
        Call SetTabColWidth(nTable, 1, 1600)
        Call SetTabColWidth(nTable, 2, 1600)
        Call SetTabColWidth(nTable, 3, 1600)

        Call WriteCellS(nTable, 1, 1, "表格")
        Call WriteCellS(nTable, 1, 2, "asdfsdf")
        ' Cell (1,3) gets the long strTemp text.
        Call WriteCellS(nTable, 1, 3, strTemp)

        Call setFont(True, Color.Black, -1, False, 0, 0, False)

    End Sub


    Private Sub XLS_test()

    End Sub
End Class

Public Class clsWriteJSS


    Public Sub New()
    End Sub

    Public Sub InitWord()
        ' frmBk is assigned a new frmBook before BKword.InitWord runs, and that form is disposed
        ' afterwards.
        Dim BKword As New ClsTest
        frmBk = New frmBook
        BKword.InitWord()
        frmBk.Dispose()
    End Sub

    Public Sub ShowBookSet()
        Dim bfm As New frmBKSet
        bfm.ShowDialog()
        bfm.Dispose()
    End Sub

    ''' <summary>
    ''' Arguments are copied into the shared globals before any form is shown. The function always
    ''' returns Nothing.
    ''' </summary>
    Public Function show(ByVal strPath As String, ByVal strWork As String, ByVal nType As Integer, Optional ByVal blnWord As Boolean = False) As Object
        frmBk = New frmBook
        gstrPath = strPath
        gstrWork = strWork
        blnWordBook = blnWord
        gnType = nType

        If blnWordBook = True Then
            frmBk.Show()
            OpenWord()
        Else
            ' Without Word, ShowDialog blocks until the form closes, so the Dispose call runs only
            ' after the user has finished.
            frmBk.ShowDialog()
            frmBk.Dispose()
        End If
        Return Nothing
    End Function

End Class
