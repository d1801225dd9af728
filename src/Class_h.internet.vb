' Internet helpers: turning plain-text line breaks into HTML, sending a mail through an SMTP
' server, and a simple plausibility test for mail addresses. eMail_send builds a MailMessage from
' its arguments and reports success as a Boolean, leaving the error text in
' Class_h.error_description on failure. eMail_send and eMail_valid both catch their own
' exceptions, so neither throws to the caller. GoogleMaps makes the maps helper reachable as a
' nested type of this class.
Imports System.Net
Imports System.Net.Mail
Imports System.Text

Public Class Class_h_internet

    ''' <summary>
    ''' Adds nothing of its own; it exposes the members of Class_h_internet_GoogleMaps as
    ''' Class_h_internet.GoogleMaps.
    ''' </summary>
    Public Class GoogleMaps
        Inherits Class_h_internet_GoogleMaps

    End Class
    ''' <summary>
    ''' Replaces each Environment.NewLine sequence with &lt;br /&gt;, so "a" &amp; NewLine &amp; "b"
    ''' becomes "a&lt;br /&gt;b". Other characters, including a lone line feed on Windows, pass
    ''' unchanged, and a Nothing argument throws.
    ''' </summary>
    Public Shared Function convert_to_html(ByVal xtext As String) As String

        ' *******************************************************************************
        ' wandelt in html format um
        ' *******************************************************************************

        Dim result As String = xtext.Replace(Environment.NewLine, "<br />")

        Return result

    End Function
    ''' <summary>
    ''' Returns True only after SmtpClient.Send returns. Any exception, whether from a malformed
    ''' address, a non-numeric port or the server, returns False with the message in
    ''' Class_h.error_description.
    ''' </summary>
    Public Shared Function eMail_send(ByVal xsmtp_from As String, _
                                      ByVal xname_from As String, _
                                      ByVal xto As String, _
                                      ByVal xcc As String, _
                                      ByVal xbcc As String, _
                                      ByVal xsubject As String, _
                                      ByVal xhtml As Boolean, _
                                      ByVal xbody_text As String, _
                                      ByVal xbody_html As String, _
                                      ByVal ximportance As Boolean, _
                                      ByVal xsmtp_server As String, _
                                      ByVal xsmtp_server_port As String, _
                                      ByVal xsmtp_user As String, _
                                      ByVal xsmtp_pwd As String, _
                                      ByVal xembedded_image As String, _
                                      ByVal xembedded_image_id As String) As Boolean
        ' ********************************************************************************
        ' mailversand
        ' ********************************************************************************

        Dim client As SmtpClient
        Dim message As MailMessage
        Dim i As Integer

        Try

            eMail_send = False

            client = New SmtpClient

            message = New MailMessage

            ' 2016-04-13
            client.Host = xsmtp_server
            ' The port string is converted implicitly to the integer property, so "25" works and
            ' an empty or non-numeric value throws into the catch.
            client.Port = xsmtp_server_port

            ' Credentials are set only when both user and password are given; otherwise the client
            ' keeps its default credential settings.
            If xsmtp_user <> "" And xsmtp_pwd <> "" Then

                Dim nc As New Net.NetworkCredential(xsmtp_user, xsmtp_pwd)


                client.UseDefaultCredentials = False
                client.Credentials = nc
            End If

            ' 2010-12-13    
            message.BodyEncoding = System.Text.Encoding.UTF8           ' geändert um eine anpassung zu bekommen

            ' Von wem wird die Mail versendet?
            If xname_from <> "" Then

                message.From = New MailAddress(xsmtp_from, xname_from)

            Else
                message.From = New MailAddress(xsmtp_from)
            End If

            ' An wen wird die Mail versendet?
            If Not xto = "" Then
                ' Recipients are separated by semicolons and blank entries are skipped, so
                ' "a@x;;b@x;" adds two addresses. The same rule applies to CC and BCC below.
                Dim adressen() As String = Split(xto, ";")
                For i% = 0 To UBound(adressen)
                    If Not Trim(adressen(i%)) = "" Then message.To.Add(adressen(i%))
                Next
            End If
            message.Subject = xsubject

            message.IsBodyHtml = xhtml    ' Format getrennt für Text und HTML

            ' In HTML mode the content goes only into alternate views, and Body stays empty.
            If xhtml Then

                Dim htmlView = AlternateView.CreateAlternateViewFromString(xbody_html, Nothing, "text/html")

                ' http://www.codeproject.com/KB/aspnet/embeddedimageinhtmlemail.aspx
                ' http://www.4guysfromrolla.com/articles/042702-1.aspx

                If xbody_text <> "" Then

                    Dim plainView = AlternateView.CreateAlternateViewFromString(xbody_text, Nothing, "text/plain")
                    message.AlternateViews.Add(plainView)

                End If
                ' Mail clients prefer the last alternative, so the HTML view follows the plain text.
                message.AlternateViews.Add(htmlView)

                If xembedded_image <> "" Then

                    ' The image file is attached to the HTML view with xembedded_image_id as its
                    ' Content-ID. The HTML must reference it as cid: followed by that id to show
                    ' it inline.
                    Dim imageResource = New LinkedResource(xembedded_image)
                    imageResource.ContentId = xembedded_image_id
                    htmlView.LinkedResources.Add(imageResource)

                End If

            Else
                message.Body = xbody_text
            End If

            ' Wichtigkeit
            If ximportance Then message.Priority = MailPriority.High

            ' cc
            If Not xcc = "" Then
                Dim adressen() As String = Split(xcc, ";")
                For i% = 0 To UBound(adressen)
                    If Not Trim(adressen(i%)) = "" Then message.CC.Add(adressen(i%))
                Next
            End If

            ' bcc
            If Not xbcc = "" Then
                Dim adressen() As String = Split(xbcc, ";")
                For i% = 0 To UBound(adressen)
                    If Not Trim(adressen(i%)) = "" Then message.Bcc.Add(adressen(i%))
                Next
            End If


            '--------------------------------------------------------------
            ' Jetzt wird der Mailversand durchgeführt
            client.Send(message)

            eMail_send = True

        Catch ex As Exception

            Class_h.error_description = Err.Description

        End Try

    End Function
    ''' <summary>
    ''' Checks three rules: exactly one @, no space, and at least one character after the @. "a@b"
    ''' passes, "a@b@c" fails because the first and last @ differ, "a b@c" fails on the space, and
    ''' "a@" fails. A Nothing argument throws and is caught as False.
    ''' </summary>
    Public Shared Function eMail_valid(ByVal xemail As String) As Boolean

        ' **************************************************************************
        ' gültigkeit der emailadresse testen
        ' **************************************************************************

        Try

            ' 2013-10-24 anderer test
            ' Die Email-Adresse darf nur ein @ Zeichen haben
            ' After the "@" sign must be at least 1 character

            eMail_valid = False

            ' das zuerst gefundende @ holen
            Dim xpos% = 0
            xpos = xemail.IndexOf("@")

            ' darf überhaupt kein @ in der Adresse vorkommen
            If xpos = -1 Then Exit Function

            ' darf nur ein @ vorhandne sein
            If xemail.LastIndexOf("@") <> xpos Then Exit Function

            ' es darf kein Leerzeichen vorhanden sein
            xpos = xemail.IndexOf(" ")
            If xpos > -1 Then Exit Function

            ' es muss zumindest ein buchstabe folge des @ passen
            If xemail.EndsWith("@") Then Exit Function

            eMail_valid = True       ' soweit gut

        Catch

            eMail_valid = False

        End Try

    End Function

End Class
