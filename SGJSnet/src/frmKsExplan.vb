' Modal dialog that shows one of four explanation panels, chosen by the sign passed to ShowMe.
' ShowMe stores the sign in a field before opening the form, and the Load handler reads it to pick
' the panel. For signs 3 and 4, Load also loads a bitmap from the bmp folder under the application
' directory.
Imports DevExpress.XtraEditors

Friend Class frmKsExplan
    Inherits System.Windows.Forms.Form
    Dim mlngSign As Integer  '1抗渗,2抗冻,3含气量，4水泥实际强度
    Public Sub ShowMe(ByRef lngSign As Integer)

        ' This must be set before ShowDialog, because Load reads it.
        mlngSign = lngSign
        ShowDialog()
    End Sub

    Private Sub frmKsExplan_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim strDirect As String
        ' Every frame starts hidden, so a sign other than 1 to 4 leaves all frames hidden.
        Frame1.Visible = False
        Frame2.Visible = False
        Frame3.Visible = False
        Frame4.Visible = False
        If mlngSign = 1 Then
            Me.Text = "抗渗混凝土"
            Frame1.Visible = True
            ' This moves the frame into Frame4's slot so each panel appears in the same place.
            Frame1.Top = Frame4.Top
            Frame1.Left = Frame4.Left

        ElseIf mlngSign = 2 Then
            Me.Text = "抗冻混凝土"
            Frame2.Visible = True
            Frame2.Top = Frame4.Top
            Frame2.Left = Frame4.Left
        ElseIf mlngSign = 3 Then
            Me.Text = "混凝土含气量"
            Frame3.Visible = True
            Frame3.Top = Frame4.Top
            Frame3.Left = Frame4.Left

            strDirect = My.Application.Info.DirectoryPath
            ' This avoids a doubled separator when the directory already ends in a backslash.
            If Microsoft.VisualBasic.Right(strDirect, 1) = "\" Then
                strDirect = strDirect & "bmp\"
            Else
                strDirect = strDirect & "\bmp\"
            End If
            Using bmpFile As Image = Image.FromFile(strDirect & "19.1.15.bmp")
                ' The copy stays valid after the Using block releases the file.
                PictureEdit2.Image = New Bitmap(bmpFile)
            End Using
        ElseIf mlngSign = 4 Then
            Me.Text = "水泥实际强度"
            Frame4.Visible = True
            strDirect = My.Application.Info.DirectoryPath
            If Microsoft.VisualBasic.Right(strDirect, 1) = "\" Then
                strDirect = strDirect & "bmp\"
            Else
                strDirect = strDirect & "\bmp\"
            End If
            Using bmpFile As Image = Image.FromFile(strDirect & "19.1.16.bmp")
                PictureEdit1.Image = New Bitmap(bmpFile)
            End Using
        End If
    End Sub


End Class
