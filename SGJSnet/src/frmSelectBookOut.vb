' Lets the user pick which saved calculation-book documents go into a generated scheme. ShowMe
' calls gclsOutPut.SaveBookToXML, then loadBookFromXML reads BookSetting.xml into mBookItem,
' keeping only entries whose file exists and whose key matches the current project and module
' type. If nothing matches, a message box asks whether to continue without books. Otherwise the
' modal dialog opens: setItemList fills lstSelect, the move buttons shuttle entries between
' lstSelect and lstSelected, and the OK handler joins the chosen paths into strSelectResult.
' ShowMe then copies that into gstrSelected, where "-00" is set on every cancel path.
Imports System.Xml

Partial Public Class frmSelectBookOut
    Private lngTemplateID As Long
    Private strSelectResult As String
    ''' <summary>
    ''' Raw attribute strings: the first 100 characters hold a file path, the last 90 a
    ''' comma-separated key. After loading, the array always ends with one unused slot, because it
    ''' is grown after each accepted entry.
    ''' </summary>
    Private mBookItem() As String
    Public Overloads Sub ShowMe()
        gstrSelected = ""

        gclsOutPut.SaveBookToXML()
        '自动继续
        If Not loadBookFromXML() Then
            Dim msgRes As Int32
            msgRes = MsgBox("未检测到保存为docx格式的计算书，方案中将没有计算书内容；或返回将计算书保存为docx格式后再生成方案。", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "方案生成")
            ' OK leaves gstrSelected empty, so generation goes on with no books; any other answer
            ' sets "-00".
            If msgRes <> MsgBoxResult.Ok Then gstrSelected = "-00"
        Else
            ' Closing the window without either button counts as cancel.
            strSelectResult = "-00"
            ' ShowDialog blocks until a button handler disposes the form, so strSelectResult is
            ' final when it returns.
            Me.ShowDialog(MdiMain.frmM)
            gstrSelected = strSelectResult
        End If
    End Sub
    Private Sub frmSelectBookOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setItemList()
    End Sub
    Private Sub setItemList()
        Dim bTmp As Boolean = False
        Me.lstSelect.Items.Clear()

        Dim iCount As Integer
        Dim sModType As String
        Dim strStruType As String, strTemp As String


        ' Stops at UBound - 1 to skip the empty trailing slot; with two accepted entries the array
        ' has three elements, UBound is 2, and the loop runs 0 to 1.
        For iCount = 0 To UBound(mBookItem) - 1
            strTemp = Trim(Microsoft.VisualBasic.Right(mBookItem(iCount), 90))
            sModType = GetSubStr(gstrModType, 1, ",")
            strStruType = GetSubStr(strTemp, 2, ",")

            ' Repeats the load filter: key field 1 must equal gstrCurPro joined with the first
            ' field of gstrModType, and key field 2 must not start with "A".
            If gstrCurPro & sModType = GetSubStr(strTemp, 1, ",") And strStruType.Substring(0, 1) <> "A" Then
                strTemp = Trim((mBookItem(iCount)).Substring(0, 100))
                ' Each item is the getFile result, then 100 spaces, then the path, so Right(item,
                ' 100) plus Trim recovers the path. A 30-character path gives 70 spaces plus the
                ' path in those last 100 characters.
                Me.lstSelect.Items.Add(getFile(strTemp) + Space(100) + strTemp)
            End If
        Next

        If Me.lstSelect.Items.Count > 0 Then
            Me.lstSelect.SelectedIndex = 0
        End If
        If Me.lstSelected.Items.Count > 0 Then
            Me.lstSelected.SelectedIndex = 0
        End If
        RefreshSelectButton()
    End Sub

    Private Function loadBookFromXML() As Boolean
        loadBookFromXML = False
        ' With no settings file the function returns False, and ShowMe offers to continue without
        ' books.
        If Not System.IO.File.Exists(app.path() & "\BookSetting.xml") Then
            Exit Function
        End If
        Dim xmlDoc As New XmlDocument()
        xmlDoc.Load(app.path() & "\BookSetting.xml")

        Dim rootNode As XmlElement = xmlDoc.DocumentElement
        If rootNode Is Nothing Then
            Exit Function
        End If
        Dim childNode As XmlNode
        Dim iBookNum As Long
        Dim tmpString As String
        Dim tName As String
        Dim strPrjType As String
        Dim strStruType As String
        Dim bOK As Boolean = False
        ReDim mBookItem(0)
        iBookNum = 0
        If rootNode.HasChildNodes Then
            For Each childNode In rootNode.ChildNodes
                ' Reads only the first attribute of each child node; its leading 100 characters
                ' are the padded path.
                tName = Trim(childNode.Attributes.Item(0).Value.Substring(0, 100))
                ' Dir returns an empty string when the path does not exist, so missing documents
                ' are skipped.
                If (Dir(tName) <> "") And tName <> "" Then
                    tmpString = (childNode.Attributes.Item(0).Value)
                    tName = Trim(Microsoft.VisualBasic.Right(tmpString, 90))
                    strPrjType = GetSubStr(gstrModType, 1, ",")
                    strStruType = GetSubStr(tName, 2, ",")
                    If gstrCurPro & strPrjType = GetSubStr(tName, 1, ",") And strStruType.Substring(0, 1) <> "A" Then

                        mBookItem(iBookNum) = tmpString
                        iBookNum = iBookNum + 1
                        ' Growing by one after each accepted entry keeps the next index valid for
                        ' the following match.
                        ReDim Preserve mBookItem(UBound(mBookItem) + 1)
                    End If
                End If
            Next
        End If
        ' True only when at least one entry passed both the existence check and the key filter.
        If iBookNum > 0 Then
            loadBookFromXML = True
        Else
            loadBookFromXML = False
        End If
        xmlDoc = Nothing
        rootNode = Nothing
        childNode = Nothing
    End Function

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        setItemList()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim i As Integer
        With Me.lstSelected
            Dim iCount As Integer
            iCount = .Items.Count

            If iCount > 0 Then
                ' Builds a comma-separated list of paths in lstSelected order; an empty selection
                ' gives "", which differs from the "-00" of cancel.
                strSelectResult = .Items.Item(0).ToString()
                strSelectResult = Trim(Microsoft.VisualBasic.Right(strSelectResult, 100))
                For i = 1 To iCount - 1
                    strSelectResult = strSelectResult + "," + Trim(Microsoft.VisualBasic.Right(.Items.Item(i).ToString(), 100))
                Next
            Else
                strSelectResult = ""
            End If
        End With
        ' Disposing the form ends ShowDialog and hands control back to ShowMe.
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        strSelectResult = "-00"
        Me.Dispose()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim idx As Integer
        With Me.lstSelect
            idx = .SelectedIndex
            If idx < 0 Then Exit Sub
            Me.lstSelected.Items.Add(.Text)
            Me.lstSelected.Text = .Text
            .Items.RemoveAt(idx)
            ' Keeps the selection at the same position, or on the last item if the removed one was
            ' last; removing index 2 of 3 items selects index 1.
            If .Items.Count > 0 Then .SelectedIndex = IIf(idx < .Items.Count, idx, .Items.Count - 1)
        End With
        RefreshSelectButton()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Dim i As Integer
        With Me.lstSelect
            Dim iCount As Integer
            iCount = .Items.Count
            ' Always takes item 0, since each removal shifts the remaining items up.
            For i = 0 To iCount - 1
                Me.lstSelected.Items.Add(.Items.Item(0).ToString())
                .Items.RemoveAt(0)
            Next
        End With
        Me.lstSelected.SelectedIndex = 0
        RefreshSelectButton()
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Dim idx As Integer
        With Me.lstSelected
            idx = .SelectedIndex
            If idx < 0 Then Exit Sub
            Me.lstSelect.Items.Add(.Text)
            Me.lstSelect.Text = .Text
            .Items.RemoveAt(idx)
            If .Items.Count > 0 Then .SelectedIndex = IIf(idx < .Items.Count, idx, .Items.Count - 1)
        End With
        RefreshSelectButton()

    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim i As Integer
        With Me.lstSelected
            Dim iCount As Integer
            iCount = .Items.Count
            For i = 0 To iCount - 1
                Me.lstSelect.Items.Add(.Items.Item(0).ToString())
                .Items.RemoveAt(0)
            Next
        End With
        Me.lstSelect.SelectedIndex = 0
        RefreshSelectButton()
    End Sub
    ''' <summary>
    ''' Single-move buttons need a selected item and move-all buttons need a non-empty list; this
    ''' runs after every move and click so button states match the lists.
    ''' </summary>
    Private Sub RefreshSelectButton()
        If Me.lstSelect.SelectedIndex = -1 Then
            Me.SimpleButton3.Enabled = False
        Else
            Me.SimpleButton3.Enabled = True
        End If

        If (Me.lstSelect.Items.Count = 0) Then
            Me.SimpleButton4.Enabled = False
        Else
            Me.SimpleButton4.Enabled = True
        End If

        If Me.lstSelected.SelectedIndex = -1 Then
            Me.SimpleButton5.Enabled = False
        Else
            Me.SimpleButton5.Enabled = True
        End If

        If (Me.lstSelected.Items.Count = 0) Then
            Me.SimpleButton6.Enabled = False
        Else
            Me.SimpleButton6.Enabled = True
        End If
    End Sub

    Private Sub lstSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelect.Click
        RefreshSelectButton()
    End Sub

    Private Sub lstSelect_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelect.DoubleClick
        ' A double-click moves the clicked entry, the same as the single-move button.
        SimpleButton3_Click(sender, e)
    End Sub

    Private Sub lstSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelected.Click
        RefreshSelectButton()
    End Sub

    Private Sub lstSelected_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelected.DoubleClick
        SimpleButton5_Click(sender, e)
    End Sub

End Class
