''' <summary>
''' Splits one binary file into records, each a 128-byte header followed by a variable-length body.
''' Each header is written to data\headerN.txt and each body to data\detailN.lzh under pathPC. The
''' method then makes a data\wk\wkN folder for each record and calls Unlha from UNLHA32.DLL on each
''' body with its folder. The record count fcnt lives on the instance, is never reset by ReadBynary,
''' and is the return value.
''' </summary>
Public Class clsKAITO
    Dim filename As String
    Const headerLen As Integer = 128

    Private fcnt As Integer
    Public Declare Function Unlha Lib "UNLHA32.DLL" (ByVal hWnd As Integer, ByVal szCmdLine As String, ByVal Lpstr As String, ByVal wsize As Integer) As Integer


    Public Function ReadBynary(ByVal inFile As String, ByVal pathPC As String) As Integer

        Dim sr As New System.IO.FileStream(inFile, IO.FileMode.Open, IO.FileAccess.Read)
        Dim sw As System.IO.FileStream = Nothing
        Dim byteI As Integer
        Dim cntI As Integer
        Dim VarS As String = ""
        Dim FileLenI As Integer
        Dim path As String = ""

        Dim strCommand As String = ""

        Try
        sw = New System.IO.FileStream(pathPC & "\data\header1.txt", IO.FileMode.Create, IO.FileAccess.Write)
        ' cntI counts bytes within the current record, starting from 1. Bytes 1 to 128 are header,
        ' and bytes 36 to 47 are collected as text and parsed with Val as the record's total
        ' length, header included. Example: for 1128, bytes 129 to 1128 go to the detail file and
        ' cntI resets to 0, so the next byte starts a new record.
        For i As Integer = 0 To CType(sr.Length, Integer) - 1
            cntI += 1
            If cntI <= headerLen Then
                If cntI = 1 Then
                    fcnt += 1
                    If fcnt > 1 Then
                        sw.Close()
                        path = pathPC & "\data\header" & fcnt.ToString & ".txt"
                        sw = New System.IO.FileStream(path, IO.FileMode.Create, IO.FileAccess.Write)
                        VarS = ""
                    End If
                End If
                byteI = CType(sr.ReadByte(), Integer)
                sw.WriteByte(CType(byteI, Byte))
                If cntI >= 36 And cntI <= 47 Then
                    VarS &= Chr(byteI)
                End If
            Else
                If cntI = 129 AndAlso sw IsNot Nothing Then
                    FileLenI = CInt(Val(VarS))
                    sw.Close()
                    path = pathPC & "\data\detail" & fcnt.ToString & ".lzh"
                    sw = New System.IO.FileStream(path, IO.FileMode.Create, IO.FileAccess.Write)
                End If
                byteI = CType(sr.ReadByte(), Integer)
                sw.WriteByte(CType(byteI, Byte))
                ' A length of 128 or less never matches, so all remaining bytes go to one detail
                ' file.
                If cntI = FileLenI Then cntI = 0
            End If
        Next

        Finally
            sr.Close()
            If sw IsNot Nothing Then sw.Close()
        End Try

        For i As Integer = 1 To fcnt
            path = pathPC & "\data\wk\wk" & Str(i).Trim
            IO.Directory.CreateDirectory(path)
        Next
        For i As Integer = 1 To fcnt
            ' Unlha gets e "<archive>" "<folder>\". Its return value is ignored, so a failed
            ' extraction goes unreported.
            strCommand = """" & pathPC & "\data\detail" & Str(i).Trim & ".lzh"" "
            path = pathPC & "\data\wk\wk" & Str(i).Trim & "\"
            '書庫ファイルを解凍する
            Unlha(0, "e " + strCommand + """" + path + """", Nothing, 0)
        Next

        Return fcnt
    End Function

End Class
