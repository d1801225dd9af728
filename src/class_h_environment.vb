''' <summary>
''' Reads facts about the running machine: the computer name and the user name, each returned as an
''' Object holding a String that is empty when the lookup throws. Process_is_running counts running
''' processes whose name matches case-insensitively; ProcessName carries no extension, so a name
''' ending in .exe counts nothing.
''' </summary>
Public Class Class_h_environment

    Public Shared Function computer() As Object
        Dim vcomputer As String
        Try
            vcomputer = My.Computer.Name
        Catch ex As Exception
            vcomputer = ""
        End Try

        Return vcomputer

    End Function

    Public Shared Function User() As Object
        Dim vuser As String
        Try
            vuser = My.User.Name

        Catch ex As Exception
            vuser = ""
        End Try

        Return vuser

    End Function

    Public Shared Function Process_is_running(ByVal xprocess_name As String) As Integer

        Dim p() As Process = Process.GetProcesses
        Dim vanzahl As Integer

        vanzahl = 0
        For i As Integer = 0 To UBound(p)
            If LCase(xprocess_name) = LCase(p(i).ProcessName) Then
                vanzahl = vanzahl + 1
            End If
        Next

        Return vanzahl

    End Function

End Class
