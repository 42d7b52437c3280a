' Builds a temporary site water-supply calculation report in the shared rich-text control
' frmTestMyControl.MyRechTxt1, using values already stored in CAL_XXXX.DAT in the work folder.
' WriteJiSuanShu writes the title, then Write_Jing_Book opens the data file and calls the six
' section writers in a fixed order, passing each one the same file number. Each section writer
' pulls its values with sequential Input calls. The section order, and the read order inside each
' section, must therefore match the order in which the file was written; one misplaced read shifts
' every later value. Formula bitmaps come from the BMP folder under strPath, and no figure is
' calculated here, only formatted.
Imports TXTextControl

Public Class GongDi_Water
    Inherits ClsBK

	''' <summary>
	''' Helper that inserts the formula bitmaps for sections one to four and six; all those section
	''' writers share it.
	''' </summary>
	Private PowerBmp As New InsertBmp()
	''' <summary>
	''' strPath is the folder that holds the BMP subfolder, and strWork is the folder that holds
	''' CAL_XXXX.DAT. Both are joined to file names with plain concatenation, so each must end in a
	''' path separator. Two blank lines go in before the title.
	''' </summary>
	Public Sub WriteJiSuanShu(strPath As String, strWork As String)
		frmTestMyControl.MyRechTxt1.InsertLineString("")
		frmTestMyControl.MyRechTxt1.InsertLineString("")
		JSS_Title()
		Write_Jing_Book(strPath, strWork)
		' Releases the bitmap helper after the last section has used it.
		PowerBmp = Nothing
	End Sub
	''' <summary>
	''' Writes the report title, then strTestVersionBookTitle after SetGreen_Color(False), and calls
	''' SetDefault so the body starts with default formatting.
	''' </summary>
	Private Sub JSS_Title()
		WriteT1("工地临时供水计算书")
		SetGreen_Color(False)
		WriteS_U_D(strTestVersionBookTitle, True)
		SetDefault()
	End Sub
	Sub Write_Jing_Book(strPath As String, strWork As String)
		Dim n As Integer
		' The folder is prefixed directly: "work\" gives "work\CAL_XXXX.DAT". Without the trailing
		' backslash the file name would be fused onto the folder name.
		Dim strTmp As String = strWork & "CAL_XXXX.DAT"
		' FreeFile returns an unused file number, so this handle cannot collide with other files
		' already open through the VB file functions.
		n = FreeFile()
		FileOpen(n, strTmp, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		With frmTestMyControl.MyRechTxt1
			.InsertLineString("")
			.InsertString("建筑工地临时供水主要包括:生产用水、生活用水和消防用水三种。")
			.InsertLineString("")
			.InsertString("生产用水包括工程施工用水、施工机械用水。")
			.InsertLineString("")
			.InsertString("生活用水包括施工现场生活用水和生活区生活用水。")
			.InsertLineString("")
			.InsertLineString("")
			' Each section follows the same pattern: SetHead_2, the numbered heading line,
			' SetDefault, then the writer that consumes that section's slice of the data file.
			SetHead_2()
			.InsertLineString("一、工程用水量计算:")
			SetDefault()
			Write11Value(n, strPath)
			.InsertLineString("")
			SetHead_2()
			.InsertLineString("二、施工机械用水量计算:")
			SetDefault()
			Write22Value(n, strPath)
			.InsertLineString("")
			SetHead_2()
			.InsertLineString("三、工地生活用水量计算:")
			SetDefault()
			Write33Value(n, strPath)
			.InsertLineString("")
			SetHead_2()
			.InsertLineString("四、生活区生活用水量计算:")
			SetDefault()
			Write44Value(n, strPath)
			.InsertLineString("")
			SetHead_2()
			.InsertLineString("五、消防用水量计算:")
			SetDefault()
			Write55Value(n, strPath)
			.InsertLineString("")
			SetHead_2()
			.InsertLineString("六、施工工地总用水量计算:")
			SetDefault()
			Write66Value(n, strPath)
		End With
		' Closes the handle only after all six writers have finished reading from it.
		FileClose(n)
	End Sub
	''' <summary>
	''' Section one reads K1, T, b and K2, then a row count, that many five-value table rows, and
	''' finally the result q1. Each Input sits just before the legend line that prints its value, so
	''' the printed order mirrors the file order.
	''' </summary>
	Private Sub Write11Value(nFileNum As Integer, strPath As String)
		Dim strR1 As String, knt As Integer, lenB1 As Integer, leg As Integer, nMaxParam As Integer
        Dim f1 As Single, f2 As Single, Q As Single, n1 As Integer
        Dim strUnit1 As String = "", strUnit2 As String = "", strUnit3 As String = ""
		With frmTestMyControl.MyRechTxt1
			.InsertLineString("")
			.InsertString("工地施工工程用水量计算公式：")
			.InsertLineString("")
			WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WATER_E0.bmp")
			SetDefault()
			.InsertString("其中 q")
			' The index passed after each symbol pairs it with its section: q takes 1 here, 2 for
			' machinery, 3 for the site and 4 for the living area.
			WriteDownNote(1)
			.InsertString(" ── 施工工程用水量 (L/s)；")
			.InsertLineString("")
			' "###0.00" keeps at least one integer digit and exactly two decimals: 1.1 prints as
			' "1.10" and 0.5 as "0.50".
			Input(nFileNum, f1)
			.InsertString("     K")
			WriteDownNote(1)
			.InsertString(" ── 未预见的施工用水系数，取" & Format(f1, "###0.00") & "；")
			.InsertLineString("")
			.InsertString("     Q")
			WriteDownNote(1)
			.InsertString(" ── 年（季）度工程量 (以实物计量单位表示)，取值列下表；")
			.InsertLineString("")
			.InsertString("     N")
			WriteDownNote(1)
			.InsertString(" ── 施工用水定额，取值列下表；")
			.InsertLineString("")
			Input(nFileNum, f1)
			.InsertString("     T")
			WriteDownNote(1)
			' "###0" prints whole numbers only, so 250.6 days would appear as "251".
			.InsertString(" ── 年(季)度有效工作日(d)，取" & Format(f1, "###0") & "天；")
			.InsertLineString("")
			Input(nFileNum, f1)
			.InsertString("     b ── 每天工作班数(班)，取" & Format(f1, "###0") & "；")
			.InsertLineString("")
			Input(nFileNum, f1)
			.InsertString("     K")
			WriteDownNote(2)
			.InsertString(" ── 用水不均匀系数，取" & Format(f1, "###0.00") & "。")
			.InsertLineString("")
			.InsertString(" 工程施工用水定额列表如下:")
			.InsertLineString("")
            ' n1 is the number of table rows. When it is zero or less, the loop below never runs,
            ' and only the header and rules are printed.
            Input(nFileNum, n1)
            .InsertString("──-------------------──────────────────—")
            .InsertLineString("")
            .InsertString("序号    用水额定N1     工程量Q1       用水名称")
            .InsertLineString("")
            For knt = 1 To n1
                ' Each row is stored as name, unit for N1, unit for Q1, N1 value, Q1 value. The
                ' name is read first but printed in the last column.
                Input(nFileNum, strUnit1)
                Input(nFileNum, strUnit2)
                Input(nFileNum, strUnit3)
                Input(nFileNum, f1)
                Input(nFileNum, f2)
                ' Builds four cells per row. The first is padded to width 8 and the next two to
                ' width 14, by writing the width minus LenB of the text. For example, row 3 gives
                ' "3"; if LenB reports 1, seven spaces follow it.
                For leg = 0 To 3
                    If leg = 0 Then
                        strR1 = Format(knt, "###0")
                        lenB1 = 8
                    ElseIf leg = 1 Then
                        strR1 = Format(f1, "###0.0") & strUnit2
                        lenB1 = 14
                    ElseIf leg = 2 Then
                        strR1 = Format(f2, "###0.0") & strUnit3
                        lenB1 = 14
                    Else
                        strR1 = strUnit1
                    End If
                    nMaxParam = LenB(strR1)
                    .InsertString(strR1)
                    ' The last column gets no padding because nothing follows it on the line.
                    If leg <> 3 Then WriteSpace(lenB1 - nMaxParam)
                Next
                .InsertLineString("")
            Next knt
            .InsertString("────────────────────────────—")
			.InsertLineString("")
			.InsertLineString("")
			' The result q1 comes after the last table row in the file, so it can only be read
			' once the loop has consumed every row.
			Input(nFileNum, Q)
			.InsertString("经过计算得到 q")
			WriteDownNote(1)
			.InsertString(" = " & Format(Q, "###0.000000") & "L/S。")
			.InsertLineString("")
			.InsertLineString("")
		End With
	End Sub
	''' <summary>
	''' Section two uses the same layout as section one, with the same five-value table rows. Only
	''' two scalars, K1 and K3, come before the row count, so the file must hold exactly two values
	''' ahead of it here.
	''' </summary>
	Private Sub Write22Value(nFileNum As Integer, strPath As String)
        Dim strR1 As String, knt As Integer, lenB1 As Integer, leg As Integer, nMaxParam As Integer
        Dim f1 As Single, f2 As Single, Q As Single, n1 As Integer
        Dim strUnit1 As String = "", strUnit2 As String = "", strUnit3 As String = ""
		With frmTestMyControl.MyRechTxt1
			.InsertLineString("")
			.InsertString("施工机械用水量计算公式：")
			.InsertLineString("")
			WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WATER_E1.bmp")
			SetDefault()
			.InsertString("其中 q")
			WriteDownNote(2)
			.InsertString(" ── 施工机械用水量 (L/s)；")
			.InsertLineString("")
			Input(nFileNum, f1)
			.InsertString("     K")
			WriteDownNote(1)
			.InsertString(" ── 未预见的施工用水系数，取" & Format(f1, "###0.00") & "；")
			.InsertLineString("")
			.InsertString("     Q")
			WriteDownNote(2)
			.InsertString(" ──  同一种机械台数(台)，取值列下表；")
			.InsertLineString("")
			.InsertString("     N")
			WriteDownNote(2)
			.InsertString(" ── 施工机械台班用水定额，取值列下表；")
			.InsertLineString("")
			Input(nFileNum, f1)
			.InsertString("     K")
			WriteDownNote(3)
			.InsertString(" ── 施工机械用水不均匀系数，取" & Format(f1, "###0.00") & "。")
            .InsertLineString("")
            .InsertString(" 施工机械用水定额列表如下:")
            .InsertLineString("")
            ' Row count for the machinery table; it follows the same zero-or-negative rule as the
            ' count in section one.
            Input(nFileNum, n1)
            .InsertString("──-------------------──────────────────—")
            .InsertLineString("")
            .InsertString("序号    用水额定N1     机械台数Q2      机械名称")
            .InsertLineString("")
            For knt = 1 To n1
                Input(nFileNum, strUnit1)
                Input(nFileNum, strUnit2)
                Input(nFileNum, strUnit3)
                Input(nFileNum, f1)
                Input(nFileNum, f2)
                For leg = 0 To 3
                    If leg = 0 Then
                        strR1 = Format(knt, "###0")
                        lenB1 = 8
                    ElseIf leg = 1 Then
                        strR1 = Format(f1, "###0.0") & strUnit2
                        lenB1 = 14
                    ElseIf leg = 2 Then
                        strR1 = Format(f2, "###0.0") & strUnit3
                        lenB1 = 14
                    Else
                        strR1 = strUnit1
                    End If
                    nMaxParam = LenB(strR1)
                    .InsertString(strR1)
                    If leg <> 3 Then WriteSpace(lenB1 - nMaxParam)
                Next
                .InsertLineString("")
            Next knt
            .InsertString("──-------------------──────────────────—")
			.InsertLineString("")
			.InsertLineString("")
			' The machinery result q2 is read after the table, in the same way as q1.
			Input(nFileNum, Q)
			.InsertString("经过计算得到 q")
			WriteDownNote(2)
			.InsertString(" = " & Format(Q, "###0.000000") & "L/S。")
			.InsertLineString("")
			.InsertLineString("")
		End With
	End Sub
	''' <summary>
	''' Section three has no table. It reads five values in order (P1, N3, K4, b, then q3) and
	''' reuses the single variable f for each one as soon as the previous value has been printed.
	''' </summary>
	Private Sub Write33Value(nFileNum As Integer, strPath As String)
		Dim f As Single
		With frmTestMyControl.MyRechTxt1
			.InsertLineString("")
			.InsertString("施工工地用水量计算公式：")
			.InsertLineString("")
			WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WATER_E2.bmp")
			SetDefault()
			.InsertString("其中 q")
			WriteDownNote(3)
			.InsertString(" ── 施工工地生活用水量 (L/s)；")
			.InsertLineString("")
            Input(nFileNum, f)
			.InsertString("     P")
			WriteDownNote(1)
			.InsertString(" ── 施工现场高峰期生活人数，取" & Format(f, "###0") & "人；")
			.InsertLineString("")
            Input(nFileNum, f)
			.InsertString("     N")
			WriteDownNote(3)
			.InsertString(" ── 施工工地生活用水定额，取" & Format(f, "###0") & "L/人；")
			.InsertLineString("")
			Input(nFileNum, f)
			.InsertString("     K")
			WriteDownNote(4)
			.InsertString(" ── 施工工地生活用水不均匀系数，取" & Format(f, "###0.00") & "；")
			.InsertLineString("")
			Input(nFileNum, f)
			.InsertString("     b ── 每天工作班数(班)，取" & Format(f, "###0") & "。")
			.InsertLineString("")
			.InsertLineString("")
            Input(nFileNum, f)
			.InsertString("经过计算得到 q")
			WriteDownNote(3)
			.InsertString(" = " & Format(f, "###0.000000") & "L/S。")
			.InsertLineString("")
			.InsertLineString("")
		End With
	End Sub
	''' <summary>
	''' Section four reads four values in order: P2, N4, K5, then q4, again reusing f.
	''' </summary>
	Private Sub Write44Value(nFileNum As Integer, strPath As String)
		Dim f As Single
		With frmTestMyControl.MyRechTxt1
			.InsertLineString("")
			.InsertString("生活区生活用水量计算公式：")
			.InsertLineString("")
			WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WATER_E3.bmp")
			SetDefault()
			.InsertString("其中 q")
			WriteDownNote(4)
			.InsertString(" ── 生活区生活用水量 (L/s)；")
			.InsertLineString("")
            Input(nFileNum, f)
			.InsertString("     P")
			WriteDownNote(2)
			.InsertString(" ── 生活区居住人数，取" & Format(f, "###0") & "人；")
			.InsertLineString("")
            Input(nFileNum, f)
			.InsertString("     N")
			WriteDownNote(4)
			.InsertString(" ── 生活区昼夜全部生活用水定额，取" & Format(f, "###0") & "L/人；")
			.InsertLineString("")
			Input(nFileNum, f)
			.InsertString("     K")
			WriteDownNote(5)
			.InsertString(" ── 生活区生活用水不均匀系数，取" & Format(f, "###0.00") & "；")
			.InsertLineString("")
			.InsertLineString("")
            Input(nFileNum, f)
			.InsertString("经过计算得到 q")
			WriteDownNote(4)
			.InsertString(" = " & Format(f, "###0.000000") & "L/S。")
			.InsertLineString("")
			.InsertLineString("")
		End With
	End Sub
	''' <summary>
	''' The fire-water section reads one value, q5, and prints it without a formula image.
	''' </summary>
	Private Sub Write55Value(nFileNum As Integer, strPath As String)
		Dim f As Single
		With frmTestMyControl.MyRechTxt1
			.InsertLineString("")
			.InsertLineString("")
            Input(nFileNum, f)
			.InsertString("根据消防范围确定消防用水量 q")
			WriteDownNote(5)
			.InsertString(" = " & Format(f, "###0.000000") & "L/S。")
			.InsertLineString("")
			.InsertLineString("")
		End With
	End Sub
	''' <summary>
	''' Reads the four partial flows q1 to q4 and their combined sum, then one further value that is
	''' shown as the total Q.
	''' </summary>
	Private Sub Write66Value(nFileNum As Integer, strPath As String)
		Dim f1 As Single, f2 As Single, f3 As Single, f4 As Single, Q As Single
		With frmTestMyControl.MyRechTxt1
			.InsertLineString("")
			.InsertLineString("")
			.InsertString("施工工地总用水量Q按照下面组合")
			.InsertLineString("")
			WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WATER_E4.bmp")
			SetDefault()
            ' All five values are read before any output because the line prints the symbols first
            ' and the numbers after them. With q1=1.2, q2=0.3, q3=0.5 and q4=0.4, it reads as the
            ' symbol sum, then "=1.200000+0.300000+0.500000+0.400000", then the sum from the file.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            Input(nFileNum, f4)
			Input(nFileNum, Q)
			.InsertString("本例中 q")
			WriteDownNote(1)
			.InsertString("+q")
			WriteDownNote(2)
			.InsertString("+q")
			WriteDownNote(3)
			.InsertString("+q")
			WriteDownNote(4)
			.InsertString("=" & Format(f1, "###0.000000"))
			.InsertString("+" & Format(f2, "###0.000000"))
			.InsertString("+" & Format(f3, "###0.000000"))
			.InsertString("+" & Format(f4, "###0.000000"))
			.InsertString("=" & Format(Q, "###0.000000") & "L/S")
			.InsertLineString("")
			.InsertLineString("")
            ' f1 is reused for the final total after its first value has already been printed;
            ' this is the sixth value of the section.
            Input(nFileNum, f1)
			.InsertString("经过计算得到")
			.InsertString("总用水量Q = " & Format(f1, "###0.000000") & "L/S。", True)
			.InsertLineString("")
			' The 10% leak allowance appears only in the text. Nothing here adds it, so any
			' allowance must already be included in the total read from the file.
			.InsertString("计算的总用水量还应增加10%，以补偿不可避免的水管漏水损失。")
			.InsertLineString("")
			.InsertLineString("")
		End With
	End Sub
End Class
