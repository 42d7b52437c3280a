' Hosts child windows inside the MdiMain.frmM container. ShowMe attaches a form to that container
' and shows it, and closing any such form clears frmM.BookFast. The many empty Overridable methods
' are hooks for subclasses and do nothing unless overridden.
Partial Public Class BaseForm

    Public Sub ShowMe()
        ' Setting MdiParent before Show makes the form open as a child inside frmM.
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Sub

    Private Sub BaseForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Derived forms inherit this handler, so text in BookFast must be read before any of them
        ' closes.
        MdiMain.frmM.BookFast.ClearText()
    End Sub

    Private Sub BaseForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Base versions are empty, so calling one on a form that doesn't override it does nothing.
    ''' </summary>
    Public Overridable Sub Calc(calType As Integer)

    End Sub
    Public Overridable Sub SetWind(dlbT As Double)


    End Sub
    Public Overridable Sub InitData()

    End Sub
    Public Overridable Sub InitData1()

    End Sub

    Public Overridable Sub InitData2()

    End Sub
    Public Overridable Sub InitData3()

    End Sub
    ''' <summary>
    ''' Rows defaults to 1 when omitted, though the base version ignores it.
    ''' </summary>
    Public Overridable Sub SetGridRows(Optional ByVal Rows As Integer = 1)

    End Sub

    Public Overridable Sub SetGridRows1(Optional ByVal Rows As Integer = 1)

    End Sub
    Public Overridable Sub SetGridRows2(Optional ByVal Rows As Integer = 1)

    End Sub
    Public Overridable Sub SetGridRows3(Optional ByVal Rows As Integer = 1)

    End Sub
    Public Overridable Sub MuFangSel()

    End Sub
    '托梁箍筋选择    
    Public Overridable Sub TuoLangMatter()

    End Sub

    '第二根梁
    Public Overridable Sub SecondBeamMatter()

    End Sub
    '计算序列框架
    Public Overridable Sub CalSPFrame()

    End Sub

    Public Overridable Sub FinishSelJM()

    End Sub
    Public Overridable Sub FinishSelDraw()

    End Sub
    '易用性用户界面
    Public Overridable Sub InitInterfaceData()

    End Sub
End Class
