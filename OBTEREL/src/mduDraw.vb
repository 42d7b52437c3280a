' Turns each ZPX entry, then each FPX entry whose GX points to it, into a .dat file and passes
' that file to the native OnWmf routine with a matching .wmf name. fDef_WMF_Type chooses which
' .dat writer is used.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices

Partial Module mduDraw

    ''' <summary>
    ''' Native cdecl export; DrawWmf calls it with nPicLen and each .dat/.wmf path pair.
    ''' </summary>
    <DllImport("OBTERELOnWmf.dll", EntryPoint:="OnWmf", CallingConvention:=CallingConvention.Cdecl)>
    Public Sub DatToWmf(ByVal nLength As Integer, ByVal FNamemeDat As String, ByVal FNameWmf As String)
    End Sub

    Sub DrawWmf()
        ' A failure in any writer or native call is skipped and the loop carries on.
        On Error Resume Next
        Dim m As Short

        m = 0

        For m = 0 To mduData.ZPX.Count - 1

            mduData.sCur_DAT_Name1 = mduData.sCur_File_Name + CStr(m + 1) + ".dat"
            mduData.sCur_WMF_Name1 = mduData.sCur_File_Name + CStr(m + 1) + ".wmf"
            ' A value of 1 selects CreateZPXDat; any other value selects CreateZPXDatNew.
            If mduData.fDef_WMF_Type = 1 Then
                CreateZPXDat(m, mduData.sCur_DAT_Name1)
            Else
                CreateZPXDatNew(m, mduData.sCur_DAT_Name1)
            End If
            DatToWmf(mduData.nPicLen, mduData.sCur_DAT_Name1, mduData.sCur_WMF_Name1)

            Dim i As Short
            For i = 0 To mduData.iCur_Num_FPX - 1
                ' Keeps only the FPX entries whose GX belongs to ZPX m.
                If mduData.GX(mduData.FPX(i).GXID).ZPXID = m Then
                    mduData.sCur_DAT_Name2 = mduData.sCur_File_Name + CStr(m) + "-" + CStr(i) + ".dat"
                    mduData.sCur_WMF_Name2 = mduData.sCur_File_Name + CStr(m) + "-" + CStr(i) + ".wmf"
                    If mduData.fDef_WMF_Type = 1 Then
                        CreateFPXDat(i, mduData.sCur_DAT_Name2, m)
                    Else
                        CreateFPXDatNew(i, mduData.sCur_DAT_Name2, m)
                    End If
                    DatToWmf(mduData.nPicLen, mduData.sCur_DAT_Name2, mduData.sCur_WMF_Name2)
                End If
            Next i
        Next m
    End Sub


End Module
