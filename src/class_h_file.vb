''' <summary>
''' Wraps System.IO file and path calls so that failures come back as False, 0 or an empty string
''' instead of exceptions. copy can also report errors in a message box and the log. directory_get
''' yields a folder path ending in a backslash, and size_get_to_text turns the byte count from
''' size_get into a kB or MB text. These two size members are instance methods, so they need an
''' object, while the rest are shared.
''' </summary>
Public Class class_h_file

    Public Shared Function exists(ByVal xdatei As String) As Boolean

        Dim visok As Boolean = False

        Try
            If IO.File.Exists(xdatei) Then
                visok = True
            End If

        Catch ex As Exception
            visok = False
        End Try
        Return visok

    End Function

    ''' <summary>
    ''' With xoverwrite False the copy fails when the target exists. The error text goes to
    ''' Class_h.error_description, to a message box unless xsilent, and to the log when xlog is
    ''' True.
    ''' </summary>
    Public Shared Function copy(ByVal xdatei_source As String, ByVal xdatei_destination As String, _
                               ByVal xoverwrite As Boolean, _
                               ByVal xsilent As Boolean, _
                               ByVal xcaption As String, ByVal xlog As Boolean) As Boolean

        Dim visok As Boolean = False


        Try
            System.IO.File.Copy(xdatei_source, xdatei_destination, xoverwrite)
            visok = True
        Catch ex As Exception
            visok = False
            Class_h.error_description = Err.Description

            If xsilent = False Then MsgBox("Beim Kopieren der Datei '" + xdatei_source + "' nach '" + xdatei_destination + "' ist ein Fehler aufgetreten (" + Err.Description + ").", MsgBoxStyle.Critical, xcaption)
            If xlog = True Then Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "file.copy()", xdatei_source + " -> " + xdatei_destination, Err.Description)

        End Try

        Return visok


    End Function

    'abhänig von parameter wird verzeichnis bzw datei verarbeitet!!
    Public Shared Function directory_get(ByVal xdatei As String) As String

        ' An existing folder is returned with a trailing backslash. Any other path yields its
        ' parent folder, so C:\a\b.txt gives C:\a\, and so does a missing folder C:\a\x.
        Dim vverzeichnis As String = ""

        Try
            If class_h_directory.exists(xdatei) Then

                vverzeichnis = xdatei

                If Right(vverzeichnis, 1) <> "\" Then vverzeichnis = vverzeichnis + "\"

                Return vverzeichnis

            End If

        Catch ex As Exception
        End Try
        Try

            vverzeichnis = System.IO.Path.GetDirectoryName(xdatei)

            If Right(vverzeichnis, 1) <> "\" Then vverzeichnis = vverzeichnis + "\"

        Catch ex As Exception
        End Try


        Return vverzeichnis

    End Function

    Public Function size_get_to_text(ByVal xdatei As String) As String

        Dim vdatei_size As Long

        ' CLng rounds halves to even, so 1536 bytes gives 2 kB. 512 bytes or fewer give 0 and thus
        ' an empty text. 1,572,864 bytes gives 1536 kB, which is written as 1.5 MB using the
        ' current culture's decimal separator.
        vdatei_size = CLng(size_get(xdatei) / 1024)

        If vdatei_size < 1024 Then

            If vdatei_size = 0 Then

                size_get_to_text = ""

            Else

                size_get_to_text = CStr(vdatei_size) + " kB"

            End If

        Else
            size_get_to_text = Format(vdatei_size / 1024, "0.0") + " MB"
        End If

    End Function

    ''' <summary>
    ''' Returns the length in bytes, or 0 when the file is missing or the path is invalid, since
    ''' FileInfo.Length throws for a missing file.
    ''' </summary>
    Public Function size_get(ByVal xdatei As String) As Long

        Dim vdatei_size As Long

        Try
            Dim fi As New System.IO.FileInfo(xdatei)
            vdatei_size = fi.Length

            Return vdatei_size

        Catch ex As Exception
            Return 0
        End Try

    End Function

    Public Shared Function extension_get(ByVal xdatei As String) As String

        Dim vext As String = ""

        'Returns the extension of the specified path string.
        Try
            ' The result keeps its leading dot, as in .txt, and is empty when the path has no
            ' extension.
            vext = System.IO.Path.GetExtension(xdatei)
        Catch ex As Exception
            Return ""
        End Try
        Return vext


    End Function

    Public Shared Function filename_get(ByVal xdatei As String) As String

        Dim vname As String = ""

        Try
            vname = System.IO.Path.GetFileName(xdatei)
        Catch ex As Exception
            Return ""
        End Try
        Return vname


    End Function

    Public Shared Function filename_without_extension_get(ByVal xdatei As String) As String

        Dim vname As String = ""

        Try
            vname = System.IO.Path.GetFileNameWithoutExtension(xdatei)
        Catch ex As Exception
            Return ""
        End Try
        Return vname


    End Function


End Class
