Imports System.IO
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class frmSWF_JSJ
    Dim mstrFileName As String
    Public Sub ShowMe(ByVal strFileName As String)
        mstrFileName = strFileName
        OpenWMFFile(mstrFileName)
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Sub

    Private Sub OpenWMFFile(ByVal strFileName As String)
        '查找对应的记录
        Dim DT As DataTable = GetSQLiteData(MdiMain.sysConn, "select * from Template where strFileName='" & Replace(strFileName, "'", "''") & "'", "Table")
        If DT.Rows.Count = 0 Then
            MessageBox.Show("插入文件出错，请重新处理数据库!")
            Exit Sub
        Else
            If AxShockwaveFlash1.Movie <> "" Then
                ' Points the player away from the previous movie before tmp.doc is rewritten
                ' below.
                AxShockwaveFlash1.Movie = "http://"
            End If
            Dim FileNumber As Integer = FreeFile()
            ' Every animation goes to the same tmp.doc beside the program, so only one can be
            ' loaded at a time.
            If File.Exists(app.path() & "\tmp.doc") Then File.Delete(app.path() & "\tmp.doc")
            FileOpen(FileNumber, app.path() & "\tmp.doc", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
            Try
                ' The strText column must hold the animation bytes; a null value cannot convert to a
                ' byte array.
                Dim ByteArray As Byte() = DT.Rows(0).Item("strText")
                DT.Dispose()
                FilePut(FileNumber, ByteArray)
            Finally
                Dim ary() As Integer
                ReDim ary(0)
                ary(0) = FileNumber
                FileClose(ary)
            End Try
            AxShockwaveFlash1.Movie = app.path() & "\tmp.doc"
            AxShockwaveFlash1.ScaleMode = 0
        End If
    End Sub

    Private Sub AxShockwaveFlash1_OnReadyStateChange(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_OnReadyStateChangeEvent) Handles AxShockwaveFlash1.OnReadyStateChange
        TrackBarControl1.Properties.Minimum = 0
        ' TotalFrames is read only once loading completes.
        If AxShockwaveFlash1.ReadyState = 4 Then ' if the ReadState =4 meanns it is completed return the value of  total frames
            TrackBarControl1.Properties.Maximum = AxShockwaveFlash1.TotalFrames ' this the main logic that map the frame value to the track var and ajust the track bar to go with the frames of the movie
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' here we update the track bar control value to be same as movie flash frame counter,so the position of track control change as the movie changes
        If AxShockwaveFlash1.FrameNum = -1 Then Exit Sub
        TrackBarControl1.Value = AxShockwaveFlash1.FrameNum

    End Sub

    Private Sub TrackBarControl1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBarControl1.MouseClick
        'when the user click on track control ,the respectivley the movie flash go to the frame and play form this frame
        AxShockwaveFlash1.GotoFrame(TrackBarControl1.Value)
        ' The timer is only ever enabled here, so the slider does not follow playback until the
        ' first click on it.
        AxShockwaveFlash1.Play()
        ' then we have to run the timer that update the track control value
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Stopping the timer keeps a tick from overwriting the slider value while the user drags it.
    ''' </summary>
    Private Sub TrackBarControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBarControl1.MouseDown
        'when the user Active this event we should deactive the timer , because the movie is driven by by the track control interaction here
        Timer1.Enabled = False
    End Sub


    Public Sub New()
        ' 此调用是Windows窗体设计器所必需的。
        InitializeComponent()
        Control.CheckForIllegalCrossThreadCalls = False
        '在 InitializeComponent() 调用之后添加任何初始化。
    End Sub
End Class
