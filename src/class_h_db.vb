' Wraps OLE DB access through one shared connection, Allgemein.v_db. db_open builds a connection
' string from the Allgemein settings and opens it. Each query helper opens the connection, runs
' one SQL text, closes it again and falls back to a fixed default on failure, storing the message
' in Class_h.error_description and logging it through Class_h_log. dt_to_db turns each DataTable
' row into an UPDATE run by db_execute. The sql_ functions format the literals these SQL texts are
' built from.
Imports System.IO.TextReader
Imports System.Data.OleDb
Imports System.Data.SqlClient
''' <summary>
''' The database kind in Allgemein.v_db_typ: ADM an Access file, SQL a SQL Server.
''' </summary>
Public Enum enum_x_db_typ
    ADM = 1
    SQL = 2
End Enum
Public Class class_h_db

#Region "Query, Commandos"

    ''' <summary>
    ''' Returns True once the connection is open, and False with the message in
    ''' Class_h.error_description on any failure. A new OleDbConnection is created only when none
    ''' exists yet. If v_db_typ is neither enum value, the connection string stays empty.
    ''' </summary>
    Public Shared Function db_open() As Boolean

        Dim vconstr As String

        vconstr = ""
        If Allgemein.v_db_typ = enum_x_db_typ.ADM Then

            vconstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data source=" + Allgemein.v_db_name

        ElseIf Allgemein.v_db_typ = enum_x_db_typ.SQL Then

            ' With no user name Windows authentication is used; with a user but no password the
            ' Password key is left out.
            If Allgemein.v_db_user = "" Then
                vconstr = "Provider=SQLOLEDB;Data Source=" + Allgemein.v_db_server + ";Initial Catalog=" + Allgemein.v_db_name + ";Integrated Security=SSPI"
            ElseIf Allgemein.v_db_pwd = "" Then
                vconstr = "Provider=SQLOLEDB;Data Source=" + Allgemein.v_db_server + ";Initial Catalog=" + Allgemein.v_db_name + ";User Id=" + Allgemein.v_db_user

            Else
                vconstr = "Provider=SQLOLEDB;Data Source=" + Allgemein.v_db_server + ";Initial Catalog=" + Allgemein.v_db_name + ";User Id=" + Allgemein.v_db_user + ";Password=" + Allgemein.v_db_pwd
            End If

        End If

        Try
            If IsNothing(Allgemein.v_db) Then Allgemein.v_db = New OleDbConnection
            Allgemein.v_db.ConnectionString = vconstr
            If Allgemein.v_db.State <> ConnectionState.Open Then

                Allgemein.v_db.Open()

            End If
            Return True
        Catch ex As Exception
            Class_h.error_description = Err.Description
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Closes only when State converts to True, that is, when it is not Closed. The Finally block
    ''' runs last, so the result is True in every case, including when v_db is Nothing.
    ''' </summary>
    Public Shared Function db_close() As Boolean

        Try

            If Allgemein.v_db.State Then Allgemein.v_db.Close()
        Catch ex As Exception
            db_close = False
        Finally
            db_close = True
        End Try

    End Function

    ''' <summary>
    ''' Returns the first column of the first row. DBNull gives 0 and any error gives -1, so a
    ''' stored -1 looks the same as a failure.
    ''' </summary>
    Public Shared Function get_double(ByVal xsql As String) As Double

        Dim get_cmd As OleDbCommand
        Dim vrückgabewert As Double

        vrückgabewert = -1
        Try


            db_open()

            get_cmd = New OleDbCommand

            get_cmd.CommandText = xsql

            get_cmd.Connection = Allgemein.v_db

            ' A query that returns no row makes ExecuteScalar give Nothing, which is not DBNull,
            ' and converting Nothing to Double then yields 0.
            If IsDBNull(get_cmd.ExecuteScalar) Then

                vrückgabewert = 0
            Else
                vrückgabewert = get_cmd.ExecuteScalar
            End If

            db_close()

        Catch ex As Exception
            Class_h.error_description = Err.Description

            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "get_double()", xsql, Err.Description)
            db_close()

        End Try

        Return vrückgabewert

    End Function

    ''' <summary>
    ''' Follows the get_double pattern, with False for DBNull, no row and errors. A numeric result
    ''' converts by VB rules, so any nonzero value gives True.
    ''' </summary>
    Public Shared Function get_boolean(ByVal xsql As String) As Boolean

        Dim get_cmd As OleDbCommand
        Dim vrückgabewert As Boolean

        vrückgabewert = False
        Try


            db_open()

            get_cmd = New OleDbCommand

            get_cmd.CommandText = xsql

            get_cmd.Connection = Allgemein.v_db

            If IsDBNull(get_cmd.ExecuteScalar) Then

                vrückgabewert = False
            Else
                vrückgabewert = get_cmd.ExecuteScalar
            End If

            db_close()

        Catch ex As Exception
            Class_h.error_description = Err.Description

            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "get_boolean()", xsql, Err.Description)
            db_close()

        End Try

        Return vrückgabewert

    End Function


    Public Shared Function get_date(ByVal xsql As String) As Date

        Dim get_cmd As OleDbCommand
        Dim vrückgabewert As Date

        ' The midnight of 1 January 1900 is returned for DBNull, no row and errors alike, so a
        ' stored value equal to it cannot be told apart from no value.
        vrückgabewert = New Date(1900, 1, 1, 0, 0, 0)
        Try


            db_open()

            get_cmd = New OleDbCommand

            get_cmd.CommandText = xsql

            get_cmd.Connection = Allgemein.v_db

            ' No row gives Nothing, which keeps the default as DBNull does.
            Dim xwert As Object = get_cmd.ExecuteScalar
            If Not IsDBNull(xwert) AndAlso Not IsNothing(xwert) Then

                ' The object converts to Date by VB rules, so a string result is parsed with the
                ' current culture.
                vrückgabewert = xwert
            End If

            db_close()

        Catch ex As Exception
            Class_h.error_description = Err.Description

            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "get_date()", xsql, Err.Description)
            db_close()

        End Try

        Return vrückgabewert

    End Function

    Public Shared Function get_string(ByVal xsql As String) As String

        Dim get_cmd As OleDbCommand
        Dim vrückgabewert As String

        ' Leading and trailing spaces are removed from the result. DBNull and errors give an empty
        ' string, and so does no row, since Trim of Nothing returns an empty string.
        vrückgabewert = ""
        Try


            db_open()

            get_cmd = New OleDbCommand

            get_cmd.CommandText = xsql

            get_cmd.Connection = Allgemein.v_db

            If IsDBNull(get_cmd.ExecuteScalar) Then

                vrückgabewert = ""
            Else
                vrückgabewert = Trim(get_cmd.ExecuteScalar)
            End If

            db_close()

        Catch ex As Exception

            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "get_sring()", xsql, Err.Description)
            db_close()

        End Try

        Return vrückgabewert

    End Function


    ''' <summary>
    ''' Returns a new DataTable holding the query result, or Nothing on any error. FillSchema runs
    ''' before Fill, so the table carries the source's column types, key and constraints, and
    ''' dt_to_db relies on those types. With xsilent False a message box shows the SQL and the error
    ''' under xcaption.
    ''' </summary>
    Public Shared Function db_to_dt(ByVal xsql As String, ByVal xsilent As Boolean, ByVal xcaption As String) As DataTable

        Dim get_cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim vrückgabewert As DataTable
        Dim dt As DataTable

        vrückgabewert = Nothing
        Try


            db_open()

            da = New OleDbDataAdapter
            get_cmd = New OleDbCommand

            get_cmd.Connection = Allgemein.v_db
            get_cmd.CommandText = xsql

            da.SelectCommand = get_cmd
            dt = New DataTable
            da.FillSchema(dt, SchemaType.Source)
            da.Fill(dt)

            vrückgabewert = dt
            db_close()

        Catch ex As Exception
            Class_h.error_description = Err.Description
            If xsilent = False Then MsgBox("Function db_to_dt():" & vbCrLf & "SQL: " + xsql + vbCrLf + " Err: " + Err.Description, MsgBoxStyle.Critical, xcaption)
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "db_to_dt()", xsql, Err.Description)
            db_close()

        End Try
        Return vrückgabewert

    End Function

    ''' <summary>
    ''' Reads one cell and returns xnullvalue for DBNull. A Nothing table, a row index out of range
    ''' or an unknown column also ends in xnullvalue, with the message kept in
    ''' Class_h.error_description.
    ''' </summary>
    Public Shared Function nz(ByVal dt As DataTable, ByVal xrow As Integer, ByVal xcolumn As String, ByVal xnullvalue As Object) As Object

        Dim xreturnwert As Object = xnullvalue

        Try

            If IsDBNull(dt.Rows(xrow).Item(xcolumn)) Then

                xreturnwert = xnullvalue

            Else

                xreturnwert = dt.Rows(xrow).Item(xcolumn)

            End If

        Catch ex As Exception
            Class_h.error_description = Err.Description
        End Try

        Return xreturnwert

    End Function
#End Region


    ''' <summary>
    ''' Runs a statement that returns no rows and gives the affected row count, or -1 on error. With
    ''' xopen False it opens and closes the shared connection itself; with xopen True the caller
    ''' must already have opened it.
    ''' </summary>
    Public Shared Function db_execute(ByVal xsql As String, ByVal xopen As Boolean) As Integer

        Dim cmd As OleDbCommand
        Dim viserfolgreich As Integer = -1

        Try
            If xopen = False Then db_open()
            cmd = New OleDbCommand
            cmd.Connection = Allgemein.v_db
            cmd.CommandText = xsql
            ' A statement still running after 6 seconds fails and so yields -1.
            cmd.CommandTimeout = 6 'sec
            viserfolgreich = cmd.ExecuteNonQuery


        Catch ex As Exception
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "dv_execute()", "SQL: " + xsql, Err.Description)
            Class_h.error_description = Err.Description
            viserfolgreich = -1
            ' A connection the caller opened (xopen True) stays open for the caller.
            If xopen = False Then db_close()

        Finally
            If xopen = False Then db_close()
        End Try
        Return viserfolgreich

    End Function

    ''' <summary>
    ''' Writes each row of dt back as one UPDATE keyed by xid_feld, so it changes existing records
    ''' and inserts none. The first statement returning -1 exits with False, and rows before it stay
    ''' updated, since no transaction spans the loop. An empty table runs no statement and returns
    ''' True.
    ''' </summary>
    Public Shared Function dt_to_db(ByVal dt As DataTable, ByVal xtabelle As String, ByVal xid_feld As String) As Boolean
        Dim visok As Boolean = False
        Dim vfeld, vsqlupdate As String
        Dim vinsert_wert As String
        Dim row_index, col_index As Integer

        Try

            vsqlupdate = ""

            For row_index = 0 To dt.Rows.Count - 1

                vfeld = ""
                vinsert_wert = ""
                ' Each row starts from an empty SET list, so assignments from one row never carry
                ' into the next.
                vsqlupdate = ""

                For col_index = 0 To dt.Columns.Count - 1

                    vfeld = dt.Columns(col_index).ColumnName

                    'Primärschlüssel in case nicht berücksichtigen, sonst Aktionsquery siehe viserfolgreich
                    If LCase(vfeld) <> LCase(xid_feld) Then

                        ' DateTime columns get a date literal and String columns a quoted text.
                        ' A Boolean goes through sql_zahl with 2 decimals, so True becomes -1.00;
                        ' every other type is written in full with a decimal point.
                        Select Case dt.Columns(col_index).DataType.Name

                            Case "DateTime"
                                If IsDBNull(dt.Rows(row_index).Item(col_index)) Then
                                    vinsert_wert = " Null,"
                                Else
                                    ' With False, sql_datum keeps the time part of the value.
                                    vinsert_wert = sql_datum(dt.Rows(row_index).Item(col_index), False) + ","
                                End If

                            Case "String"
                                If IsDBNull(dt.Rows(row_index).Item(col_index)) Then
                                    vinsert_wert = " Null,"
                                Else
                                    ' An empty string also becomes Null through sql_string, the
                                    ' same as DBNull.
                                    vinsert_wert = sql_string(dt.Rows(row_index).Item(col_index).ToString) + ","
                                End If

                            Case Else

                                If IsDBNull(dt.Rows(row_index).Item(col_index)) Then
                                    vinsert_wert = " Null,"
                                ElseIf dt.Columns(col_index).DataType.Name = "Boolean" Then
                                    vinsert_wert = sql_zahl(dt.Rows(row_index).Item(col_index), 2) + ","
                                Else
                                    vinsert_wert = Convert.ToString(dt.Rows(row_index).Item(col_index), System.Globalization.CultureInfo.InvariantCulture) + ","
                                End If


                        End Select

                        vsqlupdate = vsqlupdate + vfeld + " = " + vinsert_wert


                    End If

                Next

                ' Drops the trailing comma. If the key is the only column, the list is empty and
                ' Left gets length -1. That raises an error, which the outer Catch logs before
                ' returning False.
                vsqlupdate = Left(vsqlupdate, Len(vsqlupdate) - 1)


                ' The key value is appended unquoted, so it must be numeric. Example: id 7, name
                ' Abc and amount 3.5 give: UPDATE t SET name = 'Abc',amount = 3.5 WHERE id = 7.
                If db_execute("UPDATE " & xtabelle & " SET " & vsqlupdate & " WHERE " & xid_feld & " = " & dt.Rows(row_index).Item(xid_feld), False) = -1 Then Exit Function

            Next

            visok = True

        Catch ex As Exception
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "dt_to_db()", xtabelle, Err.Description)
        End Try


        Return visok

    End Function
#Region "Formatierung"

    ''' <summary>
    ''' Quotes text for SQL, and an empty or Nothing string gives the keyword Null. A single quote
    ''' becomes an acute accent and a percent sign a space, so it's 10% becomes 'it´s 10 '.
    ''' </summary>
    Public Shared Function sql_string(ByVal xstring As String) As String

        Dim visql As String

        If Len(xstring) = 0 Then
            visql = "Null"
        Else
            xstring = Replace(xstring, "'", "´")
            xstring = Replace(xstring, "%", " ")
            visql = "'" & xstring & "'"
        End If

        Return visql

    End Function

    Public Shared Function sql_boolean(ByVal xboolean As Boolean) As String

        Dim visql As String

        If xboolean = True Then
            ' Gives 1 or 0 padded with spaces; sql_boolean_int gives -1 for True instead.
            visql = " 1 "
        Else
            visql = " 0 "

        End If

        Return visql

    End Function

    Public Shared Function sql_boolean_int(ByVal xboolean As Boolean) As String

        Dim visql As String

        If xboolean = True Then
            ' True becomes -1, the integer value VB gives True.
            visql = " -1 "
        Else
            visql = " 0 "

        End If

        Return visql

    End Function

    ''' <summary>
    ''' Always writes a decimal point, whatever the culture: 1234.5 with 2 places gives 1234.50.
    ''' Only 0 to 5 places map to a fixed pattern.
    ''' </summary>
    Public Shared Function sql_zahl(ByVal xzahl As Double, ByVal xkommastellen As Byte) As String

        Dim visql, vformat As String

        vformat = ""

        ' Any other count leaves the format empty, and ToString then uses the general format, so
        ' 1.5 with 7 places gives 1.5.
        Select Case xkommastellen

            Case 0
                vformat = "0"

            Case 1
                vformat = "0.0"

            Case 2
                vformat = "0.00"

            Case 3
                vformat = "0.000"

            Case 4
                vformat = "0.0000"

            Case 5
                vformat = "0.00000"

        End Select

        visql = xzahl.ToString(vformat, System.Globalization.CultureInfo.InvariantCulture)

        Return visql

    End Function

    ''' <summary>
    ''' Builds a quoted day-month-year literal, dd-MM-yyyy followed by a 24-hour HH:mm:ss. With
    ''' xnull_uhr True the time is always written as 00:00:00.
    ''' </summary>
    Public Shared Function sql_datum(ByVal xdate As Date, ByVal xnull_uhr As Boolean) As String

        Dim visql As String


        visql = ""

        If xnull_uhr = False Then

            visql = "'" & Format(xdate, "dd") & "-" & Format(xdate, "MM") & "-" & Format(xdate, "yyyy") & " " & Format(xdate, "HH") & ":" & Format(xdate, "mm") & ":" & Format(xdate, "ss") & "'"

        Else

            visql = "'" & Format(xdate, "dd") & "-" & Format(xdate, "MM") & "-" & Format(xdate, "yyyy") & " " & "00:00:00" & "'"

        End If
        Return visql

    End Function

    ''' <summary>
    ''' The start carries 00:00:00, but the end carries only the date, unlike sql_datum_am, which
    ''' closes the range at 23:59:59.
    ''' </summary>
    Public Shared Function sql_datum_von_bis(ByVal xvon As Date, ByVal xbis As Date) As String

        Dim visql As String

        visql = " BETWEEN '" & Format(xvon, "dd") & "-" & Format(xvon, "MM") & "-" & Format(xvon, "yyyy") & " " & "00:00:00" & "'"
        visql = visql & " AND '" & Format(xbis, "dd") & "-" & Format(xbis, "MM") & "-" & Format(xbis, "yyyy") & "' "

        Return visql

    End Function

    Public Shared Function sql_datum_am(ByVal xam As Date) As String

        Dim visql As String

        ' Covers the whole day of xam, from 00:00:00 to 23:59:59, in the same day-month-year
        ' layout as sql_datum.
        visql = " BETWEEN '" & Format(xam, "dd") & "-" & Format(xam, "MM") & "-" & Format(xam, "yyyy") & " " & "00:00:00" & "'"
        visql = visql & " AND '" & Format(xam, "dd") & "-" & Format(xam, "MM") & "-" & Format(xam, "yyyy") & " " & "23:59:59" & "' "

        Return visql

    End Function

#End Region

End Class
