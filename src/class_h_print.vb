''' <summary>
''' Reads the default printer's name, makes a named printer the default, and lists all printer names
''' in a one-column table, each by querying local WMI Win32_Printer objects through late-bound
''' GetObject. Each method opens its own connection, so no state is shared; a separate helper
''' estimates the height of wrapped text.
''' </summary>
Public Class Class_h_print
    Public Shared Function printer_get_default() As String
        Dim x As String = ""
        Dim c As String = "."
        ' If several printers report default, the last one wins; if none match, the empty string
        ' is returned.
        For Each drucker As Object In GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & c & "\root\cimv2").ExecQuery("Select * from Win32_Printer where default = true")
            x = drucker.name
        Next
        Return x
    End Function
    Public Shared Sub printer_set_default(xdruckername As String)
        Try
            Dim c As String = ".", itemx As Object
            ' Escapes backslashes and single quotes so the name fits inside the quoted WQL
            ' literal.
            Dim safeName As String = Replace(Replace(xdruckername, "\", "\\"), "'", "\'")
            ' An unmatched name yields no rows and changes nothing, and any exception is
            ' discarded.
            For Each itemx In GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & c & "\root\cimv2").ExecQuery("Select * from Win32_Printer where name = '" & safeName & "'")
                itemx.SetDefaultPrinter()
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Shared Function printer_list() As DataTable
        Dim rCode As DataTable = Nothing
        Dim t As DataRow
        Dim ds As New DataTable
        ds.TableName = "Drucker"
        Dim dc As New DataColumn
        dc.ColumnName = "Drucker"
        dc.DataType = System.Type.GetType("System.String")
        dc.AllowDBNull = True
        dc.MaxLength = 250
        ds.Columns.Add(dc)
        Try
            Dim c As String = "."
            Dim moSearcher As Object, drucker As Object
            moSearcher = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & c & "\root\cimv2").ExecQuery("Select * from Win32_Printer")
            ' With no printers, or on failure, Nothing is returned rather than an empty table.
            If (moSearcher.count) > 0 Then
                For Each drucker In moSearcher
                    t = ds.NewRow
                    ' The key "drucker" still finds column "Drucker" because DataRow name lookup
                    ' falls back to a case-insensitive match.
                    t.Item("drucker") = drucker.name
                    ds.Rows.Add(t)
                Next
                rCode = ds
            End If
        Catch ex As Exception
            rCode = Nothing
        End Try
        Return rCode
    End Function
    Public Shared Function textbox_height(S As SizeF, B As Double) As Double
        ' Scales the height by the width ratio without rounding up, e.g. width 300, B 100, height
        ' 12 gives 36.
        If S.Width > B Then
            Return (S.Width / B) * S.Height
        Else
            Return S.Height
        End If
    End Function
End Class
