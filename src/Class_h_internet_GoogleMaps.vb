' Builds request URLs for the Google Maps geocoding and directions XML services, loads the replies
' into an XmlDocument, and reads single values out of that document. A caller first runs one of
' the xml_load functions, which fills the caller's XmlDocument and passes back the reply's status
' text. The caller then hands the same document to the geocode_ or direction_ readers. Those
' readers look up elements by tag name anywhere in the document and rely on fixed child positions,
' so a change in element order turns their result into an empty string or zero. Some methods
' record failures through Class_h.error_description and Class_h_log.write_log, while the others
' swallow them and return a default. url_map builds a browser link rather than a service request.
Imports System.Xml
Public Class Class_h_internet_GoogleMaps

    ''' <summary>
    ''' Returns the text of the first child of the first formatted_address element, so when the
    ''' reply holds several results only the first one counts. Without such an element the result
    ''' stays an empty string.
    ''' </summary>
    Public Shared Function geocode_formatted_adress(ByVal xdoc As XmlDocument) As String
        geocode_formatted_adress = ""
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("formatted_address")
            If Node.Count > 0 Then
                geocode_formatted_adress = Node(0).ChildNodes.Item(0).InnerText
            End If

        Catch ex As Exception
            geocode_formatted_adress = ""
            ' The error is logged under source "GoogleMaps" with this method's name, and the
            ' message is kept in Class_h.error_description so the caller can read it after getting
            ' the empty result.
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "geocode_formatted_adress()", Err.Description)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Scans every address_component and keeps overwriting the result instead of returning on the
    ''' first hit, as the readers below do. So the last component whose checked type is route wins,
    ''' for example the route of a later result in the same reply.
    ''' </summary>
    Public Shared Function geocode_street_get(ByVal xdoc As XmlDocument) As String
        geocode_street_get = ""
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("address_component")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    ' Each component must have at least three children, with the third named type.
                    ' For a shorter component Item(2) is Nothing, so the .Name access throws and
                    ' the whole search ends in the Catch with an empty result. Only this one type
                    ' child is compared, so any further type child of the same component is
                    ' ignored.
                    If Node(i).ChildNodes.Item(2).Name = "type" Then
                        If Node(i).ChildNodes.Item(2).InnerText = "route" Then
                            ' The component's first child supplies the returned text.
                            geocode_street_get = Node(i).ChildNodes.Item(0).InnerText
                        End If
                    End If

                Next
            End If
        Catch ex As Exception
            geocode_street_get = ""
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "geocode_street_get()", Err.Description)
        Finally


        End Try
    End Function

    ''' <summary>
    ''' Same search as geocode_street_get, for type postal_code, but it returns the first match and
    ''' discards errors without logging them.
    ''' </summary>
    Public Shared Function geocode_postal_cod_get(ByVal xdoc As XmlDocument) As String

        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("address_component")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ChildNodes.Item(2).Name = "type" Then
                        If Node(i).ChildNodes.Item(2).InnerText = "postal_code" Then
                            Return Node(i).ChildNodes.Item(0).InnerText
                        End If
                    End If

                Next
            End If
            ' Reached when the document has no address_component or none of them matched.
            Return ""
        Catch ex As Exception
            Return ""
        Finally


        End Try
    End Function

    ''' <summary>
    ''' Returns the first component whose checked type is locality. Errors give an empty string and
    ''' are not logged.
    ''' </summary>
    Public Shared Function geocode_city_get(ByVal xdoc As XmlDocument) As String

        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("address_component")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ChildNodes.Item(2).Name = "type" Then
                        If Node(i).ChildNodes.Item(2).InnerText = "locality" Then
                            Return Node(i).ChildNodes.Item(0).InnerText
                        End If
                    End If

                Next
            End If
            Return ""
        Catch ex As Exception
            Return ""
        Finally


        End Try
    End Function

    ''' <summary>
    ''' Returns the first component whose checked type is country, using the same child positions as
    ''' the other address readers.
    ''' </summary>
    Public Shared Function geocode_country_get(ByVal xdoc As XmlDocument) As String

        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("address_component")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ChildNodes.Item(2).Name = "type" Then
                        If Node(i).ChildNodes.Item(2).InnerText = "country" Then
                            Return Node(i).ChildNodes.Item(0).InnerText
                        End If
                    End If

                Next
            End If
            Return ""
        Catch ex As Exception
            Return ""
        Finally


        End Try
    End Function

    ''' <summary>
    ''' Returns the first component whose checked type is administrative_area_level_1. A component
    ''' listing this type only in a later type child is not found.
    ''' </summary>
    Public Shared Function geocode_administrative_area_level_1_get(ByVal xdoc As XmlDocument) As String

        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("address_component")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ChildNodes.Item(2).Name = "type" Then
                        If Node(i).ChildNodes.Item(2).InnerText = "administrative_area_level_1" Then
                            Return Node(i).ChildNodes.Item(0).InnerText
                        End If
                    End If

                Next
            End If
            Return ""
        Catch ex As Exception
            Return ""
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Returns the first component whose checked type is administrative_area_level_2. Failures give
    ''' an empty string without logging.
    ''' </summary>
    Public Shared Function geocode_administrative_area_level_2_get(ByVal xdoc As XmlDocument) As String

        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("address_component")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ChildNodes.Item(2).Name = "type" Then
                        If Node(i).ChildNodes.Item(2).InnerText = "administrative_area_level_2" Then
                            Return Node(i).ChildNodes.Item(0).InnerText
                        End If
                    End If

                Next
            End If
            Return ""
        Catch ex As Exception
            Return ""
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Reads the first southwest element in document order, even if the reply holds several. Its
    ''' first child is returned only when that child is named lat.
    ''' </summary>
    Public Shared Function geocode_lat_southwest(ByVal xdoc As XmlDocument) As String
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("southwest")
            If Node.Count > 0 Then
                If Node.Count > 0 Then
                    If Node(0).ChildNodes.Item(0).Name = "lat" Then
                        Return Node(0).ChildNodes.Item(0).InnerText
                    End If
                End If
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' lng is expected as the second child of the first northeast element. If the children come in
    ''' another order, the result is an empty string.
    ''' </summary>
    Public Shared Function geocode_lng_northeast(ByVal xdoc As XmlDocument) As String
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("northeast")
            If Node.Count > 0 Then
                If Node.Count > 0 Then
                    If Node(0).ChildNodes.Item(1).Name = "lng" Then
                        Return Node(0).ChildNodes.Item(1).InnerText
                    End If
                End If
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the second child of the first southwest element, and only when it is named lng.
    ''' </summary>
    Public Shared Function geocode_lng_southwest(ByVal xdoc As XmlDocument) As String
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("southwest")
            If Node.Count > 0 Then
                If Node.Count > 0 Then
                    If Node(0).ChildNodes.Item(1).Name = "lng" Then
                        Return Node(0).ChildNodes.Item(1).InnerText
                    End If
                End If
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the first child of the first northeast element, and only when it is named lat.
    ''' </summary>
    Public Shared Function geocode_lat_northeast(ByVal xdoc As XmlDocument) As String
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("northeast")
            If Node.Count > 0 Then
                If Node.Count > 0 Then
                    If Node(0).ChildNodes.Item(0).Name = "lat" Then
                        Return Node(0).ChildNodes.Item(0).InnerText
                    End If
                End If
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the first component whose checked type is sublocality. Errors give an empty string
    ''' and are not logged.
    ''' </summary>
    Public Shared Function geocode_sublocality_get(ByVal xdoc As XmlDocument) As String

        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("address_component")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ChildNodes.Item(2).Name = "type" Then
                        If Node(i).ChildNodes.Item(2).InnerText = "sublocality" Then
                            Return Node(i).ChildNodes.Item(0).InnerText
                        End If
                    End If

                Next
            End If
            Return ""
        Catch ex As Exception
            Return ""
        Finally


        End Try
    End Function

    ''' <summary>
    ''' Works like geocode_street_get: the last component whose checked type is street_number wins,
    ''' and errors are logged.
    ''' </summary>
    Public Shared Function geocode_street_number_get(ByVal xdoc As XmlDocument) As String
        geocode_street_number_get = ""
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("address_component")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ChildNodes.Item(2).Name = "type" Then
                        If Node(i).ChildNodes.Item(2).InnerText = "street_number" Then
                            geocode_street_number_get = Node(i).ChildNodes.Item(0).InnerText
                        End If
                    End If

                Next
            End If
        Catch ex As Exception
            geocode_street_number_get = ""
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "geocode_street_number_get()", Err.Description)
        Finally


        End Try
    End Function

    ''' <summary>
    ''' Takes the first location element, which belongs to the first result when there are several.
    ''' Its first child must be named lat, otherwise the result is an empty string.
    ''' </summary>
    Public Shared Function geocode_lat(ByVal xdoc As XmlDocument) As String
        geocode_lat = ""
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("location")
            If Node.Count > 0 Then
                If Node(0).ChildNodes.Item(0).Name = "lat" Then
                    geocode_lat = Node(0).ChildNodes.Item(0).InnerText
                End If
            End If
        Catch ex As Exception
            geocode_lat = ""
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "geocode_lat()", Err.Description)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Adds up the value of each distance element that sits directly under a leg and leaves out
    ''' those under steps, so the total covers the whole route once. Example: legs with values 1200
    ''' and 800 give 2000.
    ''' </summary>
    Public Shared Function direction_distance(ByVal xdoc As XmlDocument) As Integer
        Dim Node As XmlNodeList
        Dim retu As Integer = 0

        Try

            Node = xdoc.GetElementsByTagName("distance")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1

                    If Node(i).ParentNode.Name = "leg" Then
                        If Node(i).ChildNodes.Item(0).Name = "value" Then
                            ' A value that CInt cannot convert, or a sum beyond the Integer range,
                            ' throws and makes the method return 0 instead of a partial total.
                            retu = retu + CInt(Node(i).ChildNodes.Item(0).InnerText)
                        End If
                    End If
                Next
            End If
            Return retu
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Sums the leg durations in the same way as direction_distance. Example: leg values 600 and
    ''' 900 return 1500.
    ''' </summary>
    Public Shared Function direction_duration(ByVal xdoc As XmlDocument) As Integer
        Dim Node As XmlNodeList
        Dim retu As Integer = 0

        Try

            Node = xdoc.GetElementsByTagName("duration")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ParentNode.Name = "leg" Then
                        If Node(i).ChildNodes.Item(0).Name = "value" Then
                            ' CDbl parses the text, and the Double sum is converted back to the
                            ' Integer total on assignment.
                            retu = retu + CDbl(Node(i).ChildNodes.Item(0).InnerText)
                        End If
                    End If
                Next
            End If
            Return retu
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' gibt zurück wieviele Legs innerhalb der Direction-Abfrage gefunden wurden
    ''' </summary>
    ''' <param name="xdoc"></param>
    ''' <returns></returns>
    Public Shared Function direction_legs(ByVal xdoc As XmlDocument) As Integer


        Try
            ' Counts every leg element in the document. A reply with no route gives 0, and so does
            ' a failure.
            Return xdoc.GetElementsByTagName("leg").Count

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' gibt als Liste zurück, wo von und wo nach die Legs gingen
    ''' </summary>
    ''' <param name="xdoc"></param>
    ''' <returns></returns>
    Public Shared Function direction_legs_list(ByVal xdoc As XmlDocument) As String
        ' For each leg, appends its start_address text, " <-> ", its end_address text and a line
        ' break. Example: a route A to B to C gives the lines "A <-> B" and "B <-> C".
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("start_address")
            If Node.Count > 0 Then
                For i As Integer = 0 To Node.Count - 1
                    If Node(i).ParentNode.Name = "leg" Then
                        direction_legs_list = direction_legs_list & Node(i).InnerText
                        ' Searches the siblings of start_address for end_address, so its position
                        ' inside the leg does not matter.
                        For ii As Integer = 0 To Node(i).ParentNode.ChildNodes.Count - 1
                            If Node(i).ParentNode.ChildNodes(ii).Name = "end_address" Then
                                direction_legs_list = direction_legs_list & " <-> " & Node(i).ParentNode.ChildNodes(ii).InnerText & vbNewLine
                            End If
                        Next

                    End If
                Next
            End If

        Catch ex As Exception
            ' Any failure discards the text gathered so far and returns an empty string.
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns the second child of the first location element, and only when it is named lng.
    ''' Errors are logged.
    ''' </summary>
    Public Shared Function geocode_lng(ByVal xdoc As XmlDocument) As String
        Dim Node As XmlNodeList

        geocode_lng = ""
        Try
            Node = xdoc.GetElementsByTagName("location")
            If Node.Count > 0 Then
                If Node(0).ChildNodes.Item(1).Name = "lng" Then
                    geocode_lng = Node(0).ChildNodes.Item(1).InnerText
                End If
            End If
        Catch ex As Exception
            geocode_lng = ""
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "geocode_lng()", Err.Description)
        Finally


        End Try
    End Function

    ''' <summary>
    ''' Builds a Google Maps browser link. It is a plain search for one address, or a route link
    ''' when xadr holds several addresses split by xtrennzeichen. xanzeige_typ 1 selects t=m and any
    ''' other value selects t=k.
    ''' </summary>
    Public Shared Function url_map(ByVal xanzeige_typ As Integer, ByVal xmode As String, ByVal xadr As String, ByVal xtrennzeichen As String) As String
        Dim retu As String
        Dim anzeigetyp_option As String
        Dim tz_pos As Integer

        Select Case xanzeige_typ
            Case 1
                anzeigetyp_option = " &t=m"
            Case Else
                anzeigetyp_option = " &t=k"
        End Select

        ' InStr is 1-based and returns 0 when the separator is missing. The 0 is turned into 1, so
        ' a missing separator and a separator at the very start both take the single-address
        ' branch below.
        tz_pos = InStr(xadr, xtrennzeichen)
        If tz_pos = 0 Then
            tz_pos = 1
        End If

        If tz_pos > 1 Then
            retu = "http://maps.google.com/maps?f=d&saddr="
            Dim xx As String()
            Dim i As Integer
            ' Example: "A;B;C" with separator ";" gives saddr=A&daddr=B+to:C, and each further
            ' part adds another "+to:" stop.
            xx = Split(xadr, xtrennzeichen)
            For i = 0 To UBound(xx)
                Select Case i
                    Case 0
                        retu = retu & Replace(xx(i), xtrennzeichen, "")
                    Case 1
                        retu = retu & "&daddr=" & Replace(xx(i), xtrennzeichen, "")
                    Case Else
                        ' Empty parts after the second, such as those from a trailing separator,
                        ' are skipped. The first two parts are added even when empty.
                        If xx(i) <> "" Then
                            retu = retu & "+to:" & Replace(xx(i), xtrennzeichen, "")
                        End If
                End Select
            Next

            ' Only "walking" adds a flag. Any other mode leaves the link at its default travel
            ' mode.
            Select Case xmode
                Case "walking"
                    retu = retu & "&dirflg=w"
                Case Else

            End Select
        Else
            ' The whole address goes into the link unchanged, without escaping.
            retu = "http://maps.google.com/maps?q=" & xadr
        End If
        ' The map type option is appended in both branches.
        retu = retu & anzeigetyp_option
        Return retu
    End Function

    ''' <summary>
    ''' liefert URL für eine Geocode-Abfrage zurück
    ''' </summary>
    ''' <param name="xstraße"></param>
    ''' <param name="xhnr"></param>
    ''' <param name="xplz"></param>
    ''' <param name="xort"></param>
    ''' <param name="xlanguage"></param>
    ''' <param name="xRegion"></param>
    ''' <param name="xsensor"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function url_geocode(ByVal xstraße As String, ByVal xhnr As String, ByVal xplz As String, ByVal xort As String, Optional ByVal xlanguage As String = "de", Optional ByVal xRegion As String = "AT", Optional ByVal xsensor As Boolean = False) As String
        Dim retu As String = ""
        retu = "http://maps.google.com/maps/api/geocode/xml?"
        ' Example: street "Main", number "5", postal code "1010" and city "Town" give
        ' address=Main%205%2C1010%20Town; "&", "#" and "+" in a value are escaped too.
        retu = retu & "address=" & Uri.EscapeDataString(xstraße & " " & xhnr & "," & xplz & " " & xort)
        ' An empty language or region leaves that parameter out. The sensor parameter is always
        ' written, as true or false.
        If xlanguage <> "" Then
            retu = retu & "&language=" & xlanguage
        End If
        If xRegion <> "" Then
            retu = retu & "&region=" & xRegion
        End If
        If xsensor = True Then
            retu = retu & "&sensor=true"
        Else
            retu = retu & "&sensor=false"
        End If

        Return retu
    End Function

    ''' <summary>
    ''' liefert URL für die Wegbeschreibungs-Abfrage zurück
    ''' </summary>
    ''' <param name="xoptimize"></param>
    ''' <param name="xsource"></param>
    ''' <param name="xdestination"></param>
    ''' <param name="xwaypoints"></param>
    ''' <param name="xunits"></param>
    ''' <param name="xlanguage"></param>
    ''' <param name="xmode"></param>
    ''' <param name="xsensor"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function url_direction(ByVal xoptimize As Boolean, ByVal xsource As String, ByVal xdestination As String, ByVal xwaypoints As String, Optional ByVal xunits As String = "metric", Optional ByVal xlanguage As String = "de", Optional ByVal xmode As String = "driving", Optional ByVal xsensor As Boolean = False) As String
        Dim retu As String = ""
        retu = "http://maps.google.com/maps/api/directions/xml?"
        ' Spaces become "+"; other characters that a query value cannot hold are escaped.
        retu = retu & "origin=" & Replace(Uri.EscapeDataString(xsource), "%20", "+")
        retu = retu & "&destination=" & Replace(Uri.EscapeDataString(xdestination), "%20", "+")
        ' Mode, units and language are each left out of the URL when empty.
        If xmode <> "" Then
            retu = retu & "&mode=" & xmode
        End If

        If xwaypoints <> "" Then
            ' Waypoints only have their spaces replaced by "+", and other characters pass through
            ' unescaped. Example: with xoptimize set and "A|B", the URL gets
            ' &waypoints=optimize:true|A|B.
            xwaypoints = Replace(xwaypoints, " ", "+")
            retu = retu & "&waypoints="
            If xoptimize = True Then
                retu = retu & "optimize:true|"
            End If
            retu = retu & xwaypoints
        End If

        If xunits <> "" Then
            retu = retu & "&units=" & xunits
        End If

        If xlanguage <> "" Then
            retu = retu & "&language=" & xlanguage
        End If


        If xsensor = True Then
            retu = retu & "&sensor=true"
        Else
            retu = retu & "&sensor=false"
        End If

        Return retu
    End Function

    ''' <summary>
    ''' liefert die URL für die Geocode-Abfrage anhand eines Lat/Lng-String zurück 
    ''' </summary>
    ''' <param name="xlat"></param>
    ''' <param name="xlng"></param>
    ''' <param name="xlanguage"></param>
    ''' <param name="xregion"></param>
    ''' <param name="xsensor"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function url_geocode_latlng(ByVal xlat As String, ByVal xlng As String, Optional ByVal xlanguage As String = "de", Optional ByVal xregion As String = "AT", Optional ByVal xsensor As Boolean = False) As String
        Dim retu As String = ""
        retu = "http://maps.google.com/maps/api/geocode/xml?"
        ' The coordinates are joined as given, without conversion or escaping. Example: "48.2" and
        ' "16.37" give latlng=48.2,16.37.
        retu = retu & "latlng=" & xlat & "," & xlng
        If xlanguage <> "" Then
            retu = retu & "&language=" & xlanguage
        End If
        If xregion <> "" Then
            retu = retu & "&region=" & xregion
        End If
        If xsensor = True Then
            retu = retu & "&sensor=true"
        Else
            retu = retu & "&sensor=false"
        End If

        Return retu
    End Function

    ''' <summary>
    ''' Loads google xml and returns Value of xstatus
    ''' </summary>
    ''' <param name="xdoc"></param>
    ''' <param name="xstatus"></param>
    ''' <param name="xurl"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function xml_load(ByRef xdoc As XmlDocument, ByRef xstatus As String, ByVal xurl As String) As Boolean
        ' Loads any URL into the caller's document and reports success only when the reply's
        ' status is exactly "OK". xstatus passes back the status text, so the caller can tell the
        ' other outcomes apart.
        Try
            ' xdoc must already be an instance. Load replaces whatever content it held before.
            xdoc.Load(xurl)
            xstatus = xml_status(xdoc)
            If xstatus = "OK" Then
                xml_load = True
            Else
                xml_load = False
            End If
        Catch ex As Exception
            ' On a failure the return value is never assigned, so the function returns False and
            ' xstatus keeps whatever it held before the call.
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "xml_load()", Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Follows the same steps as xml_load, with a URL built by url_geocode. Its results are read
    ''' afterwards with the geocode_ readers.
    ''' </summary>
    Public Shared Function xml_load_geocode(ByRef xdoc As XmlDocument, ByRef xstatus As String, ByVal xstraße As String, ByVal xhnr As String, ByVal xplz As String, ByVal xort As String, Optional ByVal xlanguage As String = "de", Optional ByVal xregion As String = "AT", Optional ByVal xsensor As Boolean = False) As Boolean
        Try
            Dim xurl As String = url_geocode(xstraße, xhnr, xplz, xort, xlanguage, xregion, xsensor)
            xdoc.Load(xurl)
            xstatus = xml_status(xdoc)
            If xstatus = "OK" Then
                xml_load_geocode = True
            Else
                xml_load_geocode = False
            End If
        Catch ex As Exception
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "xml_load_geocode()", Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Loads a directions reply built by url_direction. Its results are read afterwards with
    ''' direction_distance, direction_duration and the legs functions.
    ''' </summary>
    Public Shared Function xml_load_direction(ByRef xdoc As XmlDocument, ByRef xstatus As String, ByVal xformatted_source As String, ByVal xformatted_destination As String, ByVal xformatted_waypoints As String, ByVal xoptimize As Boolean, Optional ByVal xunits As String = "metric", Optional ByVal xlanguage As String = "de", Optional ByVal xmode As String = "driving", Optional ByVal xsensor As Boolean = False) As Boolean
        Try
            Dim xurl As String = url_direction(xoptimize, xformatted_source, xformatted_destination, xformatted_waypoints, xunits, xlanguage, xmode, xsensor)
            xdoc.Load(xurl)
            xstatus = xml_status(xdoc)
            If xstatus = "OK" Then
                xml_load_direction = True
            Else
                xml_load_direction = False
            End If
        Catch ex As Exception
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "xml_load_direction()", Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Loads a reverse-geocoding reply for a coordinate pair through url_geocode_latlng. The
    ''' address readers then apply to the returned document.
    ''' </summary>
    Public Shared Function xml_load_geocode_latlng(ByRef xdoc As XmlDocument, ByRef xstatus As String, ByVal xlat As String, ByVal xlng As String, Optional ByVal xlanguage As String = "de", Optional ByVal xregion As String = "AT", Optional ByVal xsensor As Boolean = False) As Boolean
        Try
            Dim xurl As String = url_geocode_latlng(xlat, xlng, xlanguage, xregion, xsensor)
            xdoc.Load(xurl)
            xstatus = xml_status(xdoc)
            If xstatus = "OK" Then
                xml_load_geocode_latlng = True
            Else
                xml_load_geocode_latlng = False
            End If
        Catch ex As Exception
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "xml_load_geocode_latlng()", Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Returns the text of the first status element in document order. With none it returns an
    ''' empty string, which the xml_load functions treat as failure.
    ''' </summary>
    Public Shared Function xml_status(ByVal xdoc As XmlDocument) As String
        xml_status = ""
        Try
            Dim Node As XmlNodeList = xdoc.GetElementsByTagName("status")
            If Node.Count > 0 Then
                xml_status = Node(0).InnerText
            End If
        Catch ex As Exception
            xml_status = ""
            Class_h.error_description = Err.Description
            Class_h_log.write_log(Allgemein.vlog_eventlog, Allgemein.vlog_file, Allgemein.vlog_table, True, "GoogleMaps", "xml_status()", Err.Description)
        Finally


        End Try
    End Function
End Class
