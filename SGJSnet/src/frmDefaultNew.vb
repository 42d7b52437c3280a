' A start page form with clickable tiles. On load it places the logo and labels inside
' TileControl1, shows TileGroup1 only when gPublicType is 4, and makes itself an MDI child of
' frmM. Clicking a tile maps its Id to a menu id string and expands that menu on frmM. The id is
' then cleared or kept according to gVersion, and the result is passed to frmSel, which is shown
' over frmM when LoadForm returns True.
Partial Public Class frmDefaultNew
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Reparenting puts these controls inside TileControl1, so they sit on top of the tiles.
        picLogo.Parent = TileControl1
        lblTip.Parent = TileControl1
        lblTel.Parent = TileControl1
        If gPublicType = 4 Then
            TileGroup1.Visible = True
        Else
            TileGroup1.Visible = False
        End If
        Me.MdiParent() = frmM
    End Sub

    Private Sub TileControl1_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileControl1.ItemClick
        Dim menuid As String = ""
        Select Case e.Item.Id
            Case 0 ' 脚手架工程
                menuid = "0,13"
                frmM.MenuExpCol("0,13")
            Case 1 '模板工程
                menuid = "1"
                frmM.MenuExpCol("1")
            Case 2 '吊装工程
                menuid = "3"
                frmM.MenuExpCol("3")
            Case 3 '降排水工程
                menuid = "27"
                frmM.MenuExpCol("27")
            Case 4 '塔吊工程
                menuid = "2"
                frmM.MenuExpCol("2")
            Case 5 ' 混凝土工程
                menuid = "4,5"
                frmM.MenuExpCol("4,5")
            Case 6 '市政工程
                menuid = "23"
                frmM.MenuExpCol("23")
            Case 7 '临时设施
                menuid = "7"
                frmM.MenuExpCol("7")
        End Select

        ' Versions 0 to 2 keep the mapped id. For example, in version 3, tile 5 clears it, while
        ' tile 4 keeps "2".
        If gVersion = 0 Or gVersion = 1 Or gVersion = 2 Then
        ElseIf gVersion = 3 Then
            If (e.Item.Id > 4 Or e.Item.Id = 3) Then
                menuid = Nothing
            End If
        ElseIf gVersion = 4 Then
            ' Version 4 keeps only tiles 2 and 4. Any other tile expands menu "2" instead.
            If Not (e.Item.Id = 2 Or e.Item.Id = 4) Then
                menuid = Nothing
                frmM.MenuExpCol("2")
            End If
        ElseIf gVersion = 5 Then
            menuid = Nothing
            frmM.MenuExpCol("12")
        Else
            menuid = Nothing
        End If

        ' When no id remains, frmSel is closed before its MenuId is set to Nothing.
        If menuid = Nothing Then
            frmSel.Close()
        End If
        frmSel.MenuId = menuid
        ' frmSel is shown only when LoadForm succeeds and it is not already visible.
        If frmSel.LoadForm Then
            If frmSel.Visible = False Then
                frmSel.Show(frmM)
            End If
        End If
    End Sub

    Private Sub lblTel_HyperlinkClick(sender As Object, e As DevExpress.Utils.HyperlinkClickEventArgs) Handles lblTel.HyperlinkClick
        ' Opens the clicked link with the system's default handler.
        System.Diagnostics.Process.Start(e.Link)
    End Sub
End Class
