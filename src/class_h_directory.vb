''' <summary>
''' Wraps System.IO.Directory calls so each returns a Boolean instead of throwing. exists reports
''' False for a missing path, and create also returns True when the folder already exists. delete
''' with xrecursive False fails, and returns False, on a folder that still has contents.
''' </summary>
Public Class class_h_directory

    Public Shared Function exists(ByVal xverz As String) As Boolean

        Dim visok As Boolean = False

        Try
            If System.IO.Directory.Exists(xverz) Then
                visok = True
            End If

        Catch ex As Exception
            visok = False
        End Try
        Return visok

    End Function

    Public Shared Function create(ByVal xverz As String) As Boolean

        Dim visok As Boolean = False

        Try
            System.IO.Directory.CreateDirectory(xverz)
            visok = True
        Catch ex As Exception
            visok = False
        End Try
        Return visok

    End Function

    Public Shared Function delete(ByVal xverz As String, ByVal xrecursive As Boolean) As Boolean

        Dim visok As Boolean = False

        Try
            System.IO.Directory.Delete(xverz, xrecursive)
            visok = True
        Catch ex As Exception
            visok = False
        End Try
        Return visok

    End Function

End Class
