' Helpers for Windows Forms controls: reading a text box with a fallback value, building month and
' week tables that can be bound to a combo box, and painting borders or rounded shapes. The
' painting subs take the PaintEventArgs of the caller's Paint handler and draw with its Graphics,
' so they only take effect when called from such a handler. Control positions (Left, Top) are used
' as they stand, which places the drawing correctly on the control's parent surface. The border
' subs use typ_get to pick out text boxes, and both border subs swallow any exception.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class Class_h_form_controls

    ''' <summary>
    ''' Returns the text box's text, or xnullvalue when the text is empty. A missing text box raises
    ''' an exception inside the Try, so it also yields xnullvalue and records the error description
    ''' and a log entry.
    ''' </summary>
    Public Shared Function textbox_nz(ByVal xtextbox As Windows.Forms.TextBox, ByVal xnullvalue As Object) As Object

        Dim result As Object = xnullvalue

        Try

            If Len(xtextbox.Text) = 0 Then
                result = xnullvalue
            Else
                result = xtextbox.Text
            End If

        Catch ex As Exception
            result = xnullvalue
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "class_h_form_controls()", "textbox_nz()", Err.Description)
        End Try

        Return result

    End Function
    ''' <summary>
    ''' Builds a two-column table (ID 1 to 12, German month name) and, if a combo box is passed,
    ''' binds it so the selected value is the month number. It is not Shared, so it needs an
    ''' instance of the class.
    ''' </summary>
    Public Function combo_dt_monat(ByVal xcombobox As Windows.Forms.ComboBox) As DataTable

        Dim result As New DataTable
        result.TableName = "Monat"

        Dim column As New DataColumn
        column.ColumnName = "ID"
        column.DataType = System.Type.GetType("System.Int32")
        result.Columns.Add(column)

        column = New DataColumn
        column.ColumnName = "Monat"
        column.DataType = System.Type.GetType("System.String")
        result.Columns.Add(column)

        ' The loop below reads only slots 0 to 11, so month i+1 gets name i; for example, ID 3
        ' shows März.
        Dim monat(12) As String
        monat(0) = "Jänner"
        monat(1) = "Februar"
        monat(2) = "März"
        monat(3) = "April"
        monat(4) = "Mai"
        monat(5) = "Juni"
        monat(6) = "Juli"
        monat(7) = "August"
        monat(8) = "September"
        monat(9) = "Oktober"
        monat(10) = "November"
        monat(11) = "Dezember"

        For i% = 0 To 11
            Dim row As DataRow = result.NewRow
            ' Column lookups by name are case-insensitive in a DataTable, so "id" and "monat"
            ' reach the ID and Monat columns.
            row.Item("id") = i% + 1
            row.Item("monat") = monat(i%)
            result.Rows.Add(row)
        Next

        ' The table is returned whether or not a combo box is passed; binding is optional.
        combo_dt_monat = result

        If Not IsNothing(xcombobox) Then
            xcombobox.DataSource = result
            xcombobox.ValueMember = "ID"
            xcombobox.DisplayMember = "Monat"
        End If

    End Function
    ''' <summary>
    ''' Returns the runtime type name without namespace, such as "TextBox". Any exception, for
    ''' example from a Nothing control, leaves the empty string.
    ''' </summary>
    Public Shared Function typ_get(ByVal xcontrol As Windows.Forms.Control) As String

        Typ_get = ""

        Try

            Typ_get = xcontrol.GetType().Name

        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Draws a border around every TextBox reached by the form's tab-order walk, onto the paint
    ''' event's Graphics. The rectangle uses each box's Left and Top, which are relative to its
    ''' parent. So the lines land in the right place only for text boxes whose parent is the surface
    ''' being painted.
    ''' </summary>
    Public Shared Sub textbox_all_bordercolor(ByVal xf As Windows.Forms.Form, ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal xwidth As Single, ByVal xcolor As System.Drawing.Color)

        Try

            Dim graphics As Graphics = e.Graphics
            ' A width of 1 is widened to 2; any other width is used as given.
            If xwidth = 1 Then xwidth = 2
            Dim p As Pen = New Pen(xcolor, xwidth)                                          ' 2014-06-17

            Dim t As TextBox
            Dim xcontrol As Control

            ' GetNextControl with forward True, starting at the form, steps through its descendant
            ' controls in tab order. It returns Nothing after the last one, which ends the loop.
            xcontrol = xf.GetNextControl(xf, True)
            While Not xcontrol Is Nothing

                ' The exact type name is compared, so classes derived from TextBox carry another
                ' name and are skipped.
                If typ_get(xcontrol) = "TextBox" Then

                    t = xcontrol

                    ' eher ohne border
                    t.BorderStyle = BorderStyle.FixedSingle

                    ' Daten entnehmen
                    Dim seitlich_innen_versetzt As Integer = 0
                    Dim oben_unten_versetzt As Integer = 0

                    ' The rectangle sits one pixel outside the text box. A box at (10, 20) sized
                    ' 100 x 20 gives (9, 19, 101, 21), whose edges run at x 9 and 110 and y 19 and
                    ' 40, just around pixels 10..109 and 20..39.
                    graphics.DrawRectangle(p, New Rectangle( _
                        (t.Left + seitlich_innen_versetzt) - 1, _
                        (t.Top + oben_unten_versetzt) - 1, _
                        t.Width + 1, _
                        t.Height + 1))

                End If

                xcontrol = xf.GetNextControl(xcontrol, True)

            End While

            p.Dispose()

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Draws the same border as the loop above, but for one given text box and without widening a
    ''' width of 1.
    ''' </summary>
    Public Shared Sub textbox_bordercolor(ByVal xtextbox As Windows.Forms.TextBox, ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs, _
        ByVal xwidth As Single, ByVal xcolor As System.Drawing.Color)

        Try

            Dim graphics As Graphics = e.Graphics
            Dim p As Pen = New Pen(xcolor, xwidth)                                          ' 2014-06-17
            Dim t As TextBox = xtextbox

            ' eher ohne border
            t.BorderStyle = BorderStyle.FixedSingle

            ' Daten entnehmen
            Dim seitlich_innen_versetzt As Integer = 0
            Dim oben_unten_versetzt As Integer = 0

            graphics.DrawRectangle(p, New Rectangle( _
                  (t.Left + seitlich_innen_versetzt) - 1, _
                  (t.Top + oben_unten_versetzt) - 1, _
                  t.Width + 1, _
                  t.Height + 1))

            p.Dispose()

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Clips the control to a rounded rectangle by giving it a Region built from a path in the
    ''' control's own coordinates. The corners outside the arcs are then no longer painted or
    ''' hit-tested. x, y and xmargin play no part in the path.
    ''' </summary>
    Public Shared Sub rounded(ByVal c As Control, ByVal sender As Object, ByVal e As PaintEventArgs, _
                   Optional ByVal xradius% = 3, Optional ByVal xmargin As Integer = 0)

        Dim x% ' The Leftmost Pixel of our Rectangle
        Dim y% ' The Topmost Pixel of our Rectangle
        Dim w% ' The Width of our Rectangle
        Dim h% ' The Height of our Rectangle

        h = c.Height
        w = c.Width
        x = c.Left - xmargin
        y = c.Top - xmargin

        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        ' Doubled because AddArc takes the arc's bounding square: the default radius 3 gives 6 x 6
        ' squares at each corner.
        xradius = xradius * 2

        Dim gp As New GraphicsPath

        gp.StartFigure()
        ' Arcs go clockwise from the top-left corner (start 180°, sweep 90°) with straight lines
        ' between them. CloseFigure joins the last arc back to the start.
        gp.AddArc(New Rectangle(0, 0, xradius, xradius), 180, 90)
        gp.AddLine(xradius, 0, w - xradius, 0)
        gp.AddArc(New Rectangle(w - xradius, 0, xradius, xradius), -90, 90)
        gp.AddLine(w, xradius, w, h - xradius)
        gp.AddArc(New Rectangle(w - xradius, h - xradius, xradius, xradius), 0, 90)
        gp.AddLine(w - xradius, h, xradius, h)
        gp.AddArc(New Rectangle(0, h - xradius, xradius, xradius), 90, 90)
        gp.CloseFigure()

        ' Setting Region replaces any earlier one, so repeated calls from Paint rebuild the same
        ' shape each time.
        c.Region = New Region(gp)
        c.BackColor = c.BackColor

        gp.Dispose()

    End Sub
    ''' <summary>
    ''' Outlines a rounded rectangle around the control on the event's Graphics, using the control's
    ''' Left and Top, so it is meant for the parent's Paint. xmargin grows the outline on every
    ''' side: with margin 2, a control at (10, 10) sized 50 x 20 gets an outline from (8, 8) to (62,
    ''' 32).
    ''' </summary>
    Public Shared Sub rounded_rectangle(ByVal c As Windows.Forms.Control, ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal xborder_color As Color, Optional ByVal xborder_width As Integer = 1, Optional ByVal xradius As Integer = 3, Optional ByVal xmargin As Integer = 0)

        Try

            Dim x%
            Dim y%
            Dim height%
            Dim width%

            ' Any exception, such as a control that rejects a transparent back color, is swallowed
            ' before anything is drawn.
            c.BackColor = Color.Transparent

            x = c.Left - xmargin
            y = c.Top - xmargin
            width = c.Width + xmargin * 2
            height = c.Height + xmargin * 2

            Dim borderPen As New Pen(xborder_color, xborder_width)

            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.HighQuality

            ' The four straight edges stop xradius short of each corner, where the arcs below fill
            ' in; each arc's bounding square is 2 × xradius wide.
            g.DrawLine(borderPen, x + xradius, y, x + width - xradius, y)
            g.DrawLine(borderPen, x + xradius, y + height, x + width - xradius, y + height)
            g.DrawLine(borderPen, x, y + xradius, x, y + height - xradius)
            g.DrawLine(borderPen, x + width, y + xradius, x + width, y + height - xradius)

            g.DrawArc(borderPen, x, y, xradius * 2, xradius * 2, 180, 90)
            g.DrawArc(borderPen, x + width - 2 * xradius, y, xradius * 2, xradius * 2, 270, 90)
            g.DrawArc(borderPen, x, y + height - 2 * xradius, xradius * 2, xradius * 2, 90, 90)
            g.DrawArc(borderPen, x + width - 2 * xradius, y + height - 2 * xradius, xradius * 2, xradius * 2, 0, 90)
            borderPen.Dispose()

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Builds one row per week of xjahr, taking the week count and each week's Monday from h_datum.
    ''' Each label shows the week number followed by the Monday and the date six days later, both
    ''' formatted as dd.MM.
    ''' </summary>
    Public Function combo_dt_woche(ByVal xjahr As Integer, ByVal xcombobox As Windows.Forms.ComboBox) As DataTable

        Dim result As New DataTable
        result.TableName = "Woche"

        Dim column As New DataColumn
        column.ColumnName = "ID"
        column.DataType = System.Type.GetType("System.Int32")
        result.Columns.Add(column)

        column = New DataColumn
        column.ColumnName = "Woche"
        column.DataType = System.Type.GetType("System.String")
        result.Columns.Add(column)

        ' Runs from 0 to count-1, so IDs run from 1 to the week count.
        For i% = 0 To h_datum.Woche_anz(xjahr) - 1
            Dim row As DataRow = result.NewRow
            row.Item("id") = i% + 1
            row.Item("Woche") = i% + 1 & " (" & Format(h_datum.woche_montag_datum(i% + 1, xjahr), "dd.MM.") & " - " & Format(DateAdd(DateInterval.Day, 6, h_datum.woche_montag_datum(i% + 1, xjahr)), "dd.MM.") & ")"
            result.Rows.Add(row)
        Next

        combo_dt_woche = result

        If Not IsNothing(xcombobox) Then
            xcombobox.DataSource = result
            xcombobox.ValueMember = "ID"
            xcombobox.DisplayMember = "Woche"
        End If

    End Function


End Class
