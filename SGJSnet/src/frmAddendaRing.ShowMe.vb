' Shows read-only reference tables for a category code: ShowMe stores the code in lType, SetCombo
' fills Combo1 with that category's titles, and the Shown handler selects the first entry. That
' selection raises Combo1_SelectedIndexChanged, which maps category and index to a pSN key and
' calls ShowRef. ShowRef reads the matching ParamTable row, loads its rich-text blob into refBook
' and shows the row title as the caption. lType must be set before SetCombo runs and before the
' dialog opens, because both the item list and the key mapping depend on it.
Partial Public Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        refBook.ViewMode = TXTextControl.ViewMode.PageView
        refBook.CreateControl()
    End Sub
    Public Function ShowMe(ByVal pType As Integer) As Boolean
        refBook.ViewMode = TXTextControl.ViewMode.PageView
        ' Read-only, so the loaded tables are shown but cannot be edited.
        refBook.EditMode = TXTextControl.EditMode.ReadOnly

        lType = pType

        SetCombo()
        ' Blocks until the dialog closes, and the first table is loaded by the Shown handler
        ' rather than here.
        Me.ShowDialog(frmM)
    End Function
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        Dim SelectIndex As Integer

        Dim SN As String = ""
        Select Case lType
            Case 0
                ' Index order follows the item order added in SetCombo, so category 0 with index 2
                ' gives key "2072".
                Select Case Combo1.SelectedIndex
                    Case 0
                        SN = "2068"
                    Case 1
                        SN = "2070"
                    Case 2
                        SN = "2072"
                    Case 3
                        SN = "2074"
                End Select
            Case 1

            Case 2
                Select Case Combo1.SelectedIndex
                    Case 0
                        SN = "2076"
                    Case 1
                        SN = "2078"
                    Case 2
                        SN = "2080"
                End Select

        End Select

        ' An empty key, for example when index is -1 after Items.Clear, leaves the current view
        ' unchanged.
        If SN <> "" Then ShowRef(SN)

    End Sub
    Private Sub SetCombo()
        Dim SelectIndex As Integer

        Select Case lType
            Case 0
                With Combo1
                    .Items.Clear()
                    .Items.Add("钢丝绳容许拉力及安全系数")
                    .Items.Add("6×19+1钢丝绳容许拉力")
                    .Items.Add("6×37+1钢丝绳容许拉力")
                    .Items.Add("6×61+1钢丝绳容许拉力")
                End With
                ' This caption is replaced by the row title once ShowRef finds a record.
                Me.Text = "钢丝绳参数表"
            Case 1
            Case 2
                With Combo1
                    .Items.Clear()
                    .Items.Add("钢材的强度设计值")
                    .Items.Add("焊缝的强度设计值")
                    .Items.Add("螺栓连接的强度设计值")
                End With
                Me.Text = "钢结构计算参数表"

        End Select

    End Sub
    Public Sub ShowRef(ByVal SN As String)
        Dim dTable As DataTable
        Dim eBytes As Byte() = Nothing

        ' Single quotes in the key are doubled so the value stays inside the SQL string literal.
        dTable = GetSQLiteData(sysConn, "select pID,pSN,pTitle,pType,pFile,pRemark from ParamTable where pSN='" + Replace(SN, "'", "''") + "'", "Table")

        ' Only the first matching row is used, and with no match the caption is cleared while
        ' refBook keeps its earlier content.
        If dTable.Rows.Count > 0 Then
            ' A null blob leaves eBytes as Nothing, so the text is cleared and nothing is loaded.
            If Not IsDBNull(dTable.Rows(0)("pFile")) Then eBytes = DirectCast(dTable.Rows(0)("pFile"), Byte())

            refBook.Text = ""

            If eBytes Is Nothing Then
            Else
                If refBook.Selection Is Nothing Then refBook.Select()
                refBook.Load(eBytes, TXTextControl.BinaryStreamType.RichTextFormat)
            End If

            Me.Text = dTable.Rows(0)("pTitle")

        Else
            Me.Text = ""

        End If
        dTable.Dispose()
        eBytes = Nothing


    End Sub
    Private Sub frmAddendaRing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub


    Private Sub frmAddendaRing_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Setting the index raises SelectedIndexChanged, which loads the first table, and a
        ' category with no items shows nothing.
        If Combo1.Items.Count > 0 Then Combo1.SelectedIndex = 0
    End Sub
End Class
