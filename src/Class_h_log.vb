''' <summary>
''' Appends one semicolon-separated line per call to the file named in Allgemein.vlog_file_name,
''' holding time, computer, user, Error or Info, source, action and description. Of the three target
''' flags, only xLogFile is acted on here.
''' </summary>
Public Class Class_h_log
    Public Shared Sub write_log(ByVal xEventlog As Boolean, ByVal xLogFile As Boolean, ByVal xTable As Boolean, ByVal xerror As Boolean, ByVal xsource As String, ByVal xaktion As String, ByVal xdescription As String)
        If xLogFile Then
            Try
                Dim avisu_zeile As String
                ' The timestamp uses the pattern ddMMyyyy HH:mm:ss, and every field, the last one
                ' included, ends with a semicolon.
                avisu_zeile = Format(Now(), "ddMMyyyy HH:mm:ss") & ";"
                avisu_zeile = avisu_zeile & Class_h_environment.computer() & ";"
                avisu_zeile = avisu_zeile & Class_h_environment.User() & ";"
                If xerror = True Then
                    avisu_zeile = avisu_zeile & "Error;"
                Else
                    avisu_zeile = avisu_zeile & "Info;"
                End If
                avisu_zeile = avisu_zeile & xsource & ";"
                avisu_zeile = avisu_zeile & xaktion & ";"

                avisu_zeile = avisu_zeile & xdescription & ";"


                Dim avisu_fs As System.IO.FileStream
                ' Append mode creates the file when it is missing and writes at its end.
                ' FileShare.Write lets other writers open the file at the same time.
                avisu_fs = New System.IO.FileStream(Allgemein.vlog_file_name, System.IO.FileMode.Append, System.IO.FileAccess.Write, System.IO.FileShare.Write)

                Dim avisu_stream_writer As System.IO.StreamWriter
                avisu_stream_writer = New System.IO.StreamWriter(avisu_fs, System.Text.Encoding.Default)
                avisu_stream_writer.WriteLine(avisu_zeile)
                ' Any failure while building or writing the line is swallowed, so logging never
                ' raises an error to its caller.
                avisu_stream_writer.Close()
                avisu_fs.Close()

            Catch ex As Exception

            Finally


            End Try

        End If
    End Sub
End Class
