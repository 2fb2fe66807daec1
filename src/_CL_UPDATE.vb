' Checks for a newer release by reading the first line of a remote text file and, if that version
' is higher than the running one, offers to open the download page in the default browser.
' Rechercher drives the flow and leaves the decision to CompareVersion, and both show and log any
' error they catch. The boot flag only silences the "no update" message.
Imports System.IO
Imports System.Net

Public Class _CL_UPDATE
    Public Shared Sub Rechercher(ByVal boot As Boolean)
        Try
            Dim Req = CL_CLOUD.HTTPWEBREQUEST("http://updates.example/download/version.txt")
            Using rep As WebResponse = Req.GetResponse()

            Using sr As StreamReader = New StreamReader(rep.GetResponseStream())
            ' Only the first line is read, and it goes to CompareVersion untrimmed.
            Dim newVernum As String = sr.ReadLine()
            If CompareVersion(newVernum, CL_Variables.Version) Then
                ' %%1 becomes the current version and %%2 the remote one; only Yes opens the page,
                ' while No and Cancel do nothing.
                If MsgBox(Replace(Replace(CL_LANGUAGE.MSG(5000), "%%1", CL_Variables.Version), "%%2", newVernum), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                    Try
                        System.Diagnostics.Process.Start("http://updates.example/download/")
                    Catch ex As Exception
                        MsgBox(CL_LANGUAGE.MSG(10004) & ex.Message, MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                    End Try
                End If
            Else
                If Not boot Then
                    MsgBox(CL_LANGUAGE.MSG(5001), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If
            sr.Close()
            End Using
            rep.Close()
            End Using
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    Private Shared Function CompareVersion(ByVal newVersion As String, ByVal actuelVersion As String) As Boolean
        Try
            ' Identical strings after trimming mean no update, and no parsing is done.
            If Trim(newVersion) = Trim(actuelVersion) Then Return False

            Dim splitNewVer() As String = Split(newVersion, ".")
            Dim splitActVer() As String = Split(actuelVersion, ".")

            ' Both versions need exactly three dot-separated parts; any other shape falls through
            ' to False.
            If splitNewVer.Count = 3 And splitActVer.Count = 3 Then
                Dim i As Integer

                ' Parts are compared left to right and the first difference decides; for example,
                ' 1.4.0 against 1.3.9 returns True at index 1, since 4 > 3. A pair with a
                ' non-numeric part is skipped.
                For i = 0 To 2
                    If IsNumeric(splitNewVer(i)) And IsNumeric(splitActVer(i)) Then
                        If CType(splitNewVer(i), Integer) > CType(splitActVer(i), Integer) Then
                            Return True
                        ElseIf CType(splitNewVer(i), Integer) < CType(splitActVer(i), Integer) Then
                            Return False
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

        ' Reached when every compared part ties, the shapes differ or an error was reported; for
        ' example, "1.2.03" against "1.2.3" gives False.
        Return False

    End Function
End Class
