''' <summary>
''' Provides two form helpers. The shared one checks whether an open form has a given Name. The
''' other runs at Paint time, clips a form to a rounded rectangle and paints gradient strips along
''' its bottom and right edges. rounded needs the PaintEventArgs of that form's Paint event, because
''' it draws through e.Graphics, and it builds a new Region on every call. The nested controls class
''' only inherits Class_h_form_controls.
''' </summary>
Public Class Class_h_Form

    ''' <summary>
    ''' Matches the Name property exactly and case-sensitively, not the caption, and the scan stops
    ''' at the first hit.
    ''' </summary>
    Public Shared Function isloaded(ByVal xform As String) As Boolean

        Dim lform As System.Windows.Forms.Form

        Dim visloaded As Boolean = False

        visloaded = False

        For Each lform In Application.OpenForms()

            If lform.Name = xform Then

                visloaded = True
                Exit For

            End If
        Next lform

        Return visloaded

    End Function

    ''' <summary>
    ''' r is the corner radius in pixels, and each corner arc sits in an r*2 square. Any exception
    ''' ends the method without a message.
    ''' </summary>
    Public Sub rounded(ByVal f As Form, ByVal r As Integer, ByVal e As PaintEventArgs)

        Try
            Dim rec As Rectangle = New Rectangle(0, 0, f.Width, f.Height - 70)
            Dim gp As New System.Drawing.Drawing2D.GraphicsPath
            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality


            ' Now, we will start the method for rounding the corners.

            Dim height As Integer = f.Height,
    width As Integer = f.Width,
    r_w As Integer = r * 2

            ' The outline runs clockwise from the top edge: each edge stops r short of a corner
            ' and a 90-degree arc joins it. With width 300 and r 10, the top line runs from x 10
            ' to 290.
            gp.AddLine(r, 0, width - r, 0)
            gp.AddArc(width - r_w, 0, r_w, r_w, 270, 90)
            gp.AddLine(width, r, width, height - r)
            gp.AddArc(width - r_w, height - r_w, r_w, r_w, 0, 90)
            gp.AddLine(width - r, height, r, height)
            gp.AddArc(0, height - r_w, r_w, r_w, 90, 90)
            gp.AddLine(0, height - r, 0, r)
            gp.AddArc(0, 0, r_w, r_w, 180, 90)

            f.Region = New Region(gp)
            gp.Dispose()
            ' Pixels painted WhiteSmoke turn transparent, so the light end of each gradient strip
            ' below fades into what lies behind the form.
            f.TransparencyKey = Color.WhiteSmoke


            'Einfach hierdurch den Hintergrund kontrollieren, manuell!

            rec = New Rectangle(0, f.Height - Allgemein.voffset_schatten, Allgemein.voffset_schatten, f.Height)
            e.Graphics.FillRectangle(Brushes.WhiteSmoke, rec)

            rec = New Rectangle(f.Width - Allgemein.voffset_schatten, 0, f.Width, Allgemein.voffset_schatten)
            e.Graphics.FillRectangle(Brushes.WhiteSmoke, rec)


            'OK Blöcke unten identifizieren

            rec = New Rectangle(Allgemein.voffset_schatten, f.Height - Allgemein.voffset_schatten, f.Width, f.Height)
            Dim lgradb As New System.Drawing.Drawing2D.LinearGradientBrush(rec, Color.DarkGray, Color.WhiteSmoke, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
            ' The bottom and right strips, starting voffset_schatten in, are painted with a
            ' DarkGray to WhiteSmoke gradient as the shadow.
            e.Graphics.FillRectangle(lgradb, rec)
            lgradb.Dispose()

            rec = New Rectangle(f.Width - Allgemein.voffset_schatten, Allgemein.voffset_schatten, f.Width, f.Height)
            Dim lgradbg As New System.Drawing.Drawing2D.LinearGradientBrush(rec, Color.DarkGray, Color.WhiteSmoke, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(lgradbg, rec)
            lgradbg.Dispose()

        Catch ex As Exception
        End Try


    End Sub

    Public Class controls
        Inherits Class_h_form_controls

    End Class

End Class
