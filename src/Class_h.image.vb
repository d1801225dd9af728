' Image helpers built on GDI+: loading a file, scaling it to a fixed size, taking a thumbnail,
' drawing a second image over a first, and putting an image on the clipboard. All members share
' the same error path. A message box is shown and Class_h.error_description is set only when
' xsilent is False, and a log entry is written only when xlog is True. Functions that fail before
' assigning an image return Nothing; otherwise the returned image belongs to the caller, who must
' dispose it.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Public Class class_h_image

    ''' <summary>
    ''' Scales the whole source image to exactly xwidth × xheight without keeping the aspect ratio;
    ''' a 400 × 200 picture resized to 100 × 100 is squeezed horizontally. It can also write the
    ''' result as PNG.
    ''' </summary>
    Public Function resize(ByVal xwidth As Integer, _
                           ByVal xheight As Integer, _
                           ByVal xsource_filename As String, _
                           ByVal xsilent As Boolean, _
                           ByVal xcaption As String, _
                           ByVal xlog As Boolean, _
                           Optional ByVal xdestination_filename As String = "") As Image

        ' ********************************************************************************
        ' grössenveränderung 
        ' der bild
        ' **********************************************************************************

        resize = Nothing

        Try

            Dim myPicture As Image = Image.FromFile(xsource_filename)
            Dim tempbmp As Bitmap = New Bitmap(xwidth, xheight)
            Dim g As Graphics

            'set to input picture resolution
            tempbmp.SetResolution(myPicture.HorizontalResolution, myPicture.VerticalResolution)
            g = Graphics.FromImage(tempbmp)

            'set InterpolationMode to "HighQualityBicubic" in order to get the best reduction
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

            'Copy and resizes myPicture
            g.DrawImage(myPicture, _
                        New Rectangle(0, 0, xwidth, xheight), _
                        New Rectangle(0, 0, myPicture.Width, myPicture.Height), _
                        GraphicsUnit.Pixel)
            g.Dispose()
            ' Disposing the source releases the lock Image.FromFile holds on the file, while the
            ' new bitmap stays independent of it.
            myPicture.Dispose()

            resize = tempbmp

            ' The result is assigned before saving, so if the save fails the caller still receives
            ' the bitmap while the error is reported.
            If xdestination_filename <> "" Then
                tempbmp.Save(xdestination_filename, System.Drawing.Imaging.ImageFormat.Png)
            End If

        Catch ex As Exception
            If Not xsilent Then
                MsgBox("Beim Ändern der Größe der Datei '" & xsource_filename & "' ist ein Fehler aufgetreten (" & Err.Description & ")", _
                    MsgBoxStyle.Critical, _
                    xcaption)
                Class_h.error_description = Err.Description
            End If
            If xlog Then
                Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "image.resize()", xsource_filename, Err.Description)
            End If
        End Try

    End Function
    ''' <summary>
    ''' Returns the image straight from Image.FromFile, which keeps the file open and locked until
    ''' the returned image is disposed.
    ''' </summary>
    Public Function load(ByVal xsource_filename As String, _
                           ByVal xsilent As Boolean, _
                           ByVal xcaption As String, _
                           ByVal xlog As Boolean) As Image

        ' ********************************************************************************
        ' laden 
        ' des bildes
        ' **********************************************************************************

        load = Nothing

        Try

            load = Image.FromFile(xsource_filename)

        Catch ex As Exception
            If Not xsilent Then
                MsgBox("Beim Laden der Datei '" & xsource_filename & "' ist ein Fehler aufgetreten (" & Err.Description & ")", _
                    MsgBoxStyle.Critical, _
                    xcaption)
                Class_h.error_description = Err.Description
            End If
            If xlog Then
                Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "image.load()", xsource_filename, Err.Description)
            End If
        End Try

    End Function
    ''' <summary>
    ''' Produces a thumbnail through GetThumbnailImage, passing Nothing for the abort callback and
    ''' IntPtr.Zero for its data as that API expects, and can save it as JPEG. GetThumbnailImage may
    ''' draw from a thumbnail embedded in the file, so large sizes can look coarse, whereas resize
    ''' scales the full image.
    ''' </summary>
    Public Function thumbnail(ByVal xwidth As Integer, _
                       ByVal xheight As Integer, _
                       ByVal xsource_filename As String, _
                       ByVal xsilent As Boolean, _
                       ByVal xcaption As String, _
                       ByVal xlog As Boolean, _
                       Optional ByVal xdestination_filename As String = "") As Image

        ' ********************************************************************************
        ' thumbnail erzeugen
        ' **********************************************************************************

        thumbnail = Nothing

        Try

            Dim myPicture As Image = Image.FromFile(xsource_filename)
            Dim myThumbnail As Image = myPicture.GetThumbnailImage(xwidth, xheight, Nothing, IntPtr.Zero)
            ' The thumbnail is a separate image, so the source can be disposed, unlocking its
            ' file, before the thumbnail is returned.
            myPicture.Dispose()

            thumbnail = myThumbnail

            If xdestination_filename <> "" Then
                myThumbnail.Save(xdestination_filename, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If

        Catch ex As Exception
            If Not xsilent Then
                MsgBox("Beim Erstellen des Thumnail der Datei '" & xsource_filename & "' ist ein Fehler aufgetreten (" & Err.Description & ")", _
                    MsgBoxStyle.Critical, _
                    xcaption)
                Class_h.error_description = Err.Description
            End If
            If xlog Then
                Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "image.thumbnail()", xsource_filename, Err.Description)
            End If
        End Try

    End Function
    ''' <summary>
    ''' Draws the second file over the first with its top-left corner at (0, 0), returns the
    ''' combined image and can save it as PNG. The first image is not disposed, so its file stays
    ''' locked while the result lives, and a destination equal to the first source path cannot be
    ''' written then.
    ''' </summary>
    Public Function overlay(ByVal xsource_filename As String, _
                    ByVal xsource_filename_2 As String, _
                    ByVal xsilent As Boolean, _
                    ByVal xcaption As String, _
                    ByVal xlog As Boolean, _
                    Optional ByVal xdestination_filename As String = "") As Image

        ' ***************************************************************
        ' überlagern eines bildes durch ein zweites bild
        ' ***************************************************************

        overlay = Nothing

        Try

            Dim myPicture As Image = Image.FromFile(xsource_filename)

            ' Graphics.FromImage throws for indexed-color images, which sends control to the error
            ' path with Nothing as result.
            Dim grafic As Graphics = Graphics.FromImage(myPicture)
            Dim logo_bitmap As Bitmap = New Bitmap(xsource_filename_2)

            grafic.DrawImage(logo_bitmap, New Point(0, 0))
            ' Graphics.Save only records the drawing state; the pixels are already in myPicture,
            ' and nothing is written to disk here.
            grafic.Save()
            grafic.Dispose()
            logo_bitmap.Dispose()

            overlay = myPicture

            If xdestination_filename <> "" Then
                myPicture.Save(xdestination_filename, System.Drawing.Imaging.ImageFormat.Png)
            End If

        Catch ex As Exception
            If Not xsilent Then
                MsgBox("Beim Overlay der Datei '" & xsource_filename & "' ist ein Fehler aufgetreten (" & Err.Description & ")", _
                    MsgBoxStyle.Critical, _
                    xcaption)
                Class_h.error_description = Err.Description
            End If
            If xlog Then
                Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "image.overlay()", xsource_filename & " / " & xsource_filename_2, Err.Description)
            End If
        End Try

    End Function
    ''' <summary>
    ''' Places the image on the Windows clipboard. A Nothing image, or a call from a thread that is
    ''' not in single-threaded apartment mode, raises an exception that goes through the usual
    ''' silent and log handling.
    ''' </summary>
    Public Sub clipboard_copy(ByVal ximg As Image, _
                    ByVal xsilent As Boolean, _
                    ByVal xcaption As String, _
                    ByVal xlog As Boolean)

        ' ***************************************************************
        ' image kopieren
        ' ***************************************************************

        Try

            System.Windows.Forms.Clipboard.SetImage(ximg)

        Catch ex As Exception
            If Not xsilent Then
                MsgBox("Beim Kopieren in die Zwischenablage ist ein Fehler aufgetreten (" & Err.Description & ")", _
                    MsgBoxStyle.Critical, _
                    xcaption)
                Class_h.error_description = Err.Description
            End If
            If xlog Then
                Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "image.clipboard_copy()", "", Err.Description)
            End If
        End Try

    End Sub

End Class
