' Builds the three-span continuous-beam part of a thin-plate calculation report in the rich text
' control of frmTestMyControl, and every number comes from an already open file read with Input.
' Nothing is calculated here; each formula line is assembled from values the file supplies in a
' fixed sequence. The reads must therefore match the order in which the file was written, and one
' extra or missing read shifts every later value. A code read from the file chooses between
' bending, shear and deflection checks (span/250) and bending and deflection only (span/400); any
' failed check clears gblnOpt.
Imports System.Data.SQLite
Imports VBIDE = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.FileIO
Imports System.Math


Partial Public Class AppSlabJH
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must already be open for sequential input. strPath is joined directly to "BMP\…",
    ''' so it has to end in a path separator.
    ''' </summary>
    Private Sub WriteTuoL_SanKua(ByVal nFileNum As Int32, ByVal strWork As String, ByVal strPath As String)
        ' These Singles are reused as scratch slots, and their names do not track their contents;
        ' in the shear check, for example, Bm is Q, bl is b and Mmax is h.
        Dim Bm As Single, bl As Single, Mu As Single, Mmax As Single, Fmax As Single
        Dim SauBL As Integer
        Dim npx As Int32
        Dim nkk As Integer
        ''薄板
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("")
            WriteSpace(32)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\15.0.1.BMP", 100, 100, True)
            SetDefault()
            .InsertLineString("")
            .InsertString("按照三跨连续梁计算，计算公式如下:")
            .InsertLineString("")


            ' The next three reads overwrite these values before anything is shown, so this first
            ' triple only moves the file position past them.
            Input(nFileNum, Bm)
            Input(nFileNum, bl)
            Input(nFileNum, Mmax)
            Input(nFileNum, Bm)
            Input(nFileNum, bl)
            Input(nFileNum, Mmax)

            .InsertString("最大弯矩 M = 0.1ql")
            WriteUpNote("2")
            ' In M = 0.1ql² the load q is bl and the span l is Bm, printed twice. With bl = 2.5
            ' and Bm = 0.3 this reads =0.1×2.500×0.30×0.30=, followed by Mmax taken from the file
            ' rather than a product computed here.
            .InsertString("=0.1×" & Format(bl, "###0.000"))
            .InsertString("×" & Format(Bm, "###0.00"))
            .InsertString("×" & Format(Bm, "###0.00"))
            .InsertString("=" & Format(Mmax, "###0.000") & "kN.m")

            .InsertLineString("")


            ' This new triple feeds 0.6ql: Bm and bl are printed in that order, and Mmax is reused
            ' for the shear in kN.
            Input(nFileNum, Bm)
            Input(nFileNum, bl)
            Input(nFileNum, Mmax)


            .InsertString("最大剪力 Q=0.6ql = 0.6×")
            .InsertString(Format(Bm, "###0.000") & "×")
            .InsertString(Format(bl, "###0.000") & "=")
            .InsertString(Format(Mmax, "###0.000") & "kN")

            .InsertLineString("")

            Input(nFileNum, Bm)
            Input(nFileNum, bl)
            Input(nFileNum, Mmax)


            .InsertString("最大支座力 N=1.1ql = 1.1×")
            .InsertString(Format(Bm, "###0.000") & "×")
            .InsertString(Format(bl, "###0.000") & "=")
            .InsertString(Format(Mmax, "###0.000") & "kN")

            .InsertLineString("")
            If nkk = 100 Then
                SauBL = 1
            Else
                SauBL = 0
            End If

            ' nkk selects the layout below: 100 gives the three-check report, and any other value
            ' gives the two-check one.
            Input(nFileNum, nkk)

            If nkk = 100 Then
                .InsertLineString("")
                .InsertString("截面力学参数为")
                .InsertLineString("")
                ' WritePlateSect receives the same file number, so whatever it consumes sits
                ' between nkk and the bending values in the file.
                WritePlateSect(nFileNum)
                .InsertLineString("")
                .InsertString("(1)抗弯强度计算")
                .InsertLineString("")

                Input(nFileNum, Bm)
                Input(nFileNum, bl)
                Input(nFileNum, Fmax)
                Input(nFileNum, Mmax)

                ' Bln decides whether the γ0 factor appears; when True, the formula goes through
                ' WriteZW_U_D and fXisu is printed as a multiplier.
                If Bln = False Then
                    .InsertString("抗弯计算强度 f = M/W = ")
                Else
                    WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(fXisu, "###0.00") & "×")
                End If

                ' Bm is the moment, printed with a ×10⁶ factor, and bl is the section modulus.
                ' Fmax is the resulting stress, and Mmax is the strength quoted in the verdict.
                .InsertString(Format(Bm, "###0.000") & "×10")
                WriteUpNote("6")
                .InsertString("/" & Format(bl, "###0.0"))
                .InsertString("=" & Format(Fmax, "###0.00") & "N/mm")
                WriteUpNote("2")
                .InsertLineString("")

                Input(nFileNum, npx)

                ' npx is the pass flag from the file: exactly 1 passes, and 0 or any other value
                ' takes the failure branch.
                If npx = 1 Then
                    WriteW("抗弯计算强度小于" & Format(Mmax, "###0.0") & "N/mm#2#,满足要求!", True)
                Else
                    WriteW("抗弯计算强度大于" & Format(Mmax, "###0.0") & "N/mm#2#,不满足要求!", False, , True)
                    ' This method only ever clears gblnOpt and never sets it back to True, so one
                    ' failed check leaves it False.
                    gblnOpt = False
                End If

                .InsertLineString("")
                SetDefault()

                .InsertString("(2)抗剪计算")
                .InsertLineString("")
                .InsertString("最大剪力的计算公式如下:")
                .InsertLineString("")
                WriteSpace(32)
                .InsertString("Q = 0.6ql")

                .InsertLineString("")

                .InsertString("截面抗剪强度必须满足:")
                .InsertLineString("")
                WriteSpace(32)

                ' For T = 3Q/2bh, Bm is Q, bl is b, Mmax is h and Mu is the resulting stress.
                Input(nFileNum, Bm)
                Input(nFileNum, bl)
                Input(nFileNum, Mmax)

                Input(nFileNum, Mu)

                If Bln = False Then
                    .InsertString("T = 3Q/2bh < [T]")
                    .InsertLineString("")
                    .InsertString("截面抗剪强度计算值 T=3×")
                Else
                    WriteZW_U_D("T = 3γ&0&Q/2bh < [T]")
                    .InsertLineString("")
                    .InsertString("截面抗剪强度计算值 T=3×" & Format(fXisu, "###0.00") & "×")
                End If

                ' "###0" rounds Q, b and h to whole numbers for display only, so 1234.6 prints as
                ' 1235; the stress Mu keeps three decimals.
                .InsertString(Format(Bm, "###0") & "/(2×")
                .InsertString(Format(bl, "###0") & "×")
                .InsertString(Format(Mmax, "###0") & ")=")
                .InsertString(Format(Mu, "###0.000") & "N/mm")
                WriteUpNote("2")
                .InsertLineString("")
                ' Bm is reused here for the design shear strength [T].
                Input(nFileNum, Bm)
                .InsertString("截面抗剪强度设计值 [T]=")
                .InsertString(Format(Bm, "###0.00") & "N/mm")
                WriteUpNote("2")
                .InsertLineString("")
                Input(nFileNum, npx)
                If npx = 1 Then
                    WriteW("抗剪强度计算满足要求!", True)
                Else
                    WriteW("抗剪强度计算不满足要求!", False, , True)
                    gblnOpt = False
                End If
                .InsertLineString("")
                SetDefault()

                .InsertString("(3)挠度计算")
                .InsertLineString("")
                Input(nFileNum, Bm)
                Input(nFileNum, bl)
                Input(nFileNum, Mmax)
                Input(nFileNum, Mu)
                Input(nFileNum, Fmax)
                WriteZW_U_D("最大变形 v=0.677ql#4#/100EI=0.677×")
                .InsertString(Format(Bm, "###0.000") & "×")
                .InsertString(Format(bl, "###0.0"))
                WriteUpNote("4")
                .InsertString("/(100×" & Format(Mmax, "###0.00"))
                .InsertString("×" & Format(Mu, "###0.0") & ")")
                .InsertString("=" & Format(Fmax, "###0.000") & "mm")
                .InsertLineString("")
                ' Bm now holds the span whose 1/250 is quoted in the verdict, and npx is the pass
                ' flag.
                Input(nFileNum, Bm)
                Input(nFileNum, npx)
                If npx = 1 Then
                    WriteW("最大挠度小于" & Format(Bm, "###0.0") & "/250,满足要求!", True)
                Else
                    WriteW("最大挠度大于" & Format(Bm, "###0.0") & "/250,不满足要求!", False, , True)
                    gblnOpt = False
                End If
                .InsertLineString("")
                SetDefault()
            Else
                .InsertLineString("")
                .InsertString("截面力学参数为")
                .InsertLineString("")
                WritePlateSect(nFileNum)
                .InsertLineString("")
                .InsertString("(1)抗弯强度计算")
                .InsertLineString("")

                Input(nFileNum, Bm)
                Input(nFileNum, bl)
                Input(nFileNum, Fmax)
                Input(nFileNum, Mmax)

                If Bln = False Then
                    .InsertString("抗弯计算强度 f = M/W = ")
                Else
                    WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(fXisu, "###0.00") & "×")
                End If
                .InsertString(Format(Bm, "###0.000") & "×10")
                WriteUpNote("6")
                ' SauBL only changes the printed expression, adding a /1.05 divisor when it is 0;
                ' Fmax is read from the file in both cases.
                If SauBL = 0 Then
                    .InsertString("/1.05/" & Format(bl, "###0.0"))
                Else
                    .InsertString("/" & Format(bl, "###0.0"))
                End If
                .InsertString("=" & Format(Fmax, "###0.00") & "N/mm")
                WriteUpNote("2")
                .InsertLineString("")

                Input(nFileNum, npx)

                If npx = 1 Then
                    WriteW("抗弯计算强度小于" & Format(Mmax, "###0.0") & "N/mm#2#,满足要求!", True)
                Else
                    WriteW("抗弯计算强度大于" & Format(Mmax, "###0.0") & "N/mm#2#,不满足要求!", False, , True)
                    gblnOpt = False
                End If

                .InsertLineString("")
                SetDefault()

                ' This check is numbered (2) because this branch has no shear check.
                .InsertString("(2)挠度计算")
                .InsertLineString("")

                Input(nFileNum, Bm)
                Input(nFileNum, bl)
                Input(nFileNum, Mmax)
                Input(nFileNum, Mu)
                Input(nFileNum, Fmax)
                WriteZW_U_D("最大变形 v = 0.677ql#4#/100EI = 0.677×")
                .InsertString(Format(Bm, "###0.000") & "×")
                .InsertString(Format(bl, "###0.0"))
                WriteUpNote("4")
                .InsertString("/(100×" & Format(Mmax, "###0.00"))
                .InsertString("×" & Format(Mu, "###0.0") & ")")
                .InsertString("=" & Format(Fmax, "###0.000") & "mm")
                .InsertLineString("")
                Input(nFileNum, Bm)
                Input(nFileNum, npx)
                If npx = 1 Then
                    ' The reads follow the first branch's pattern, but the verdict quotes the span
                    ' over 400.
                    WriteW("最大挠度小于" & Format(Bm, "###0.0") & "/400,满足要求!", True)
                Else
                    WriteW("最大挠度大于" & Format(Bm, "###0.0") & "/400,不满足要求!", False, , True)
                    gblnOpt = False
                End If
                .InsertLineString("")
                SetDefault()
            End If
        End With

    End Sub

End Class
