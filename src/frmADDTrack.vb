' Pairs JPEG photos with the points of a GPS track by time and writes the result out as a new GPX
' file. ReadGPX fills the DG grid from a GPX file: column 0 holds the time, 1 latitude, 2
' longitude, 3 elevation, 9 waypoint text and 12 a photo file name. Button2 lists a folder's JPEGs
' in dgbilder with a time from ReadDAte, and Button3 can shift every track time by whole hours
' first. Button4 then needs both grids filled: it copies each checked photo under a name built
' from its matched point and calls SaveMarkedTrack, which writes DG back out.
Imports System.Xml
Public Class frmADDTrack

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        frmmain.OFD.Filter = "GPX|*.gpx"
        frmmain.OFD.ShowDialog()
        Dim tstrack As String = frmmain.OFD.FileName

        ' ReadGPX gets whatever file name the dialog holds, so the grid is cleared and refilled
        ' from that name.
        ReadGPX(tstrack)

    End Sub

    ''' <summary>
    ''' Reads the file as a stream of nodes, holding values from child elements in local variables
    ''' until a closing trkpt or wpt turns them into one DG row.
    ''' </summary>
    Public Sub ReadGPX(Fname As String)
        On Error GoTo errHandel

        Dim name As String
        Dim desc As String
        Dim Tsele As String
        Dim Lat As String
        Dim Lon As String
        Dim Ztime As String
        Dim Ttime As String
        Dim Tdatum As String
        Dim atype As String
        Dim nodename As String


        DG.Rows.Clear()
        txttrack.Text = Fname

        Me.Text = "Trackalyzer - " & Fname
        Dim Gpx As XmlReader
        ' DTD processing is switched off and no resolver is set, so the file cannot make the
        ' reader load outside content.
        Gpx = New XmlTextReader(Fname) With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing}

        Dim NumPoints As Long = 0
        ' retrieve Data from Doc

        DG.Refresh()
        With Gpx
            Do While Not .EOF
                .Read()
                If .NodeType = XmlNodeType.Element Then
                    nodename = .Name
                    If .Name = "trkpt" Then
                        Ztime = .Value
                        atype = "trk"

                        NumPoints += 1

                        Lat = .GetAttribute("lat")
                        Lon = .GetAttribute("lon")

                    End If
                    If .Name = "wpt" Then
                        Ztime = .Value
                        atype = "wpt"

                        NumPoints += 1

                        Lat = .GetAttribute("lat")
                        Lon = .GetAttribute("lon")


                    End If

                    ' ReadElementContentAsString moves the reader past the element's end, so these
                    ' child elements are read whole at their start tag.
                    If .Name = "ele" Then Tsele = .ReadElementContentAsString
                    If .Name = "desc" Then desc = .ReadElementContentAsString

                    If .Name = "name" Then
                        ' A name also overwrites desc, so whichever of name and desc comes later
                        ' inside a waypoint is the text that gets stored.
                        name = .ReadElementContentAsString
                        desc = name
                    End If

                    If .Name = "time" Then
                        Ztime = .ReadElementContentAsString
                        ' The time text is passed to Teil1 and Teil2 with "T", and Mid then drops
                        ' the last character of the second part.
                        Tdatum = Teil1(Ztime, "T")
                        Ttime = Teil2(Ztime, "T")
                        Ttime = Mid(Ttime, 1, Len(Ttime) - 1)

                    End If

                End If

                ' A point is stored only when MakeZahl of its latitude is non-zero; otherwise the
                ' held values carry over to the next point.
                If .NodeType = XmlNodeType.EndElement And .Name = "trkpt" Then
                    If MakeZahl(Lat) <> 0 Then
                        Ttime = Replace(Ttime, "Z", "")
                        DG.Rows.Add(Tdatum & " " & Ttime, Lat, Lon, Tsele)
                        Ztime = ""
                        nodename = ""
                        atype = ""
                        ' After a row is added, elevation is set back to "0", so a later point
                        ' with no ele element is stored with 0.
                        Tsele = "0"
                        desc = ""
                        Tdatum = ""
                        Ttime = ""
                    End If
                End If

                If .NodeType = XmlNodeType.EndElement And .Name = "wpt" Then
                    If MakeZahl(Lat) <> 0 Then
                        Ttime = Replace(Ttime, "Z", "")
                        ' Waypoint rows fill the unused columns 4 to 8 with 0 and put the text in
                        ' column 9, which SaveMarkedTrack uses to tell waypoints from track
                        ' points.
                        DG.Rows.Add(Tdatum & " " & Ttime, Lat, Lon, Tsele, 0, 0, 0, 0, 0, desc)
                        If Teil1(desc, ":") = "Bild" Then
                            ' When the text splits off "Bild" before a colon, a second row carries
                            ' it in column 12 and a 0 in column 9, so on saving it is written as a
                            ' photo waypoint.
                            DG.Rows.Add(Tdatum & " " & Ttime, Lat, Lon, Tsele, 0, 0, 0, 0, 0, 0, 0, 0, desc)
                        End If
                        Ztime = ""
                        nodename = ""
                        atype = ""
                        Tsele = "0"
                        desc = ""
                        Tdatum = ""
                        Ttime = ""
                    End If
                End If
            Loop
        End With
        Gpx.Close()
        Gpx = Nothing

        Exit Sub
errHandel:
        ' FileClose with no arguments closes every file opened through FileOpen; rows added before
        ' the error stay in the grid.
        FileClose()
        If Gpx IsNot Nothing Then Gpx.Close()


        MsgBox("Error during import GPX!" & vbNewLine & Err.Description & vbNewLine & "Source: " & Err.Source)

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        dgbilder.Rows.Clear()
        frmmain.FD.ShowDialog()
        txtbilder.Text = frmmain.FD.SelectedPath
        If txtbilder.Text = "" Then Exit Sub
        ' Only the top level of the folder is read, and the extension check ignores case, so
        ' ".JPG" files are listed too.
        Dim Files = System.IO.Directory.GetFiles(txtbilder.Text) ' Save fullpath of file to items  
        Dim items As String
        For Each items In Files
            If LCase(System.IO.Path.GetExtension(items)) = ".jpg" Then
                ' Column 0 is the checkbox that Button4 tests; every photo starts checked.
                dgbilder.Rows.Add(True, items, ReadDAte(items))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The time comes from the file's last write time. It is formatted as "yyyy-MM-dd HH:mm:ss",
    ''' and only the date part has colons turned to dashes. With that format the date part holds no
    ''' colon, so the text is returned as formatted. Any failure returns "00".
    ''' </summary>
    Function ReadDAte(items As String) As String
        Try
            ReadDAte = ""

            Dim ts As String
            Dim ts1 As String
            Dim ts2 As String


            Debug.Print("'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''")
            ts = Format(System.IO.File.GetLastWriteTime(items), "yyyy-MM-dd HH:mm:ss")
            Debug.Print("!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!OK" & items & " " & ts)
            ts1 = Teil1(ts, " ")
            ts2 = Teil2(ts, " ")
            ts = Replace(ts1, ":", "-") & " " & ts2

            Dim i As gma.Drawing.ImageInfo.Info = Nothing

            ReadDAte = ts


        Catch ex As Exception
            Debug.Print("!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!ERROR" & items)
            ReadDAte = "00"
        End Try
    End Function

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        For i As Integer = 0 To DG.Rows.Count - 1
            ' Empty or blank time cells are left alone, as in the grid's blank last row.
            If Trim(DG.Item(0, i).Value) <> "" Then
                Dim tdatum As Date = Date.Parse(DG.Item(0, i).Value)
                ' Val reads the leading number of the text, so "2" moves every time two hours
                ' later and "-1" one hour earlier.
                tdatum = tdatum.AddHours(Val(UD.Text))

                ' The original "yyyy-MM-dd HH:mm:ss" layout is written back, so Button4 and
                ' SaveMarkedTrack can still parse it.
                DG.Item(0, i).Value = Format(tdatum, "yyyy-MM-dd HH:mm:ss")
            End If
        Next
        MsgBox("Zeiten wurden neu berechnet")
    End Sub

    Private Sub dgbilder_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgbilder.CellContentClick
        ' Column 1 of dgbilder holds the full path, so the clicked row's photo is shown in the
        ' picture box.
        pb.ImageLocation = dgbilder.Item(1, dgbilder.CurrentRow.Index).Value
    End Sub

    ''' <summary>
    ''' Each checked photo goes to the first track row whose time is equal to or later than its own.
    ''' DateDiff gives track time minus photo time. For a photo at 10:03:20 and points at 10:03:00
    ''' and 10:03:30, the results are -20 and then 10, so the second point is taken.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim Time1 As DateTime
        Dim Time2 As DateTime
        Dim diffsec As Double
        Dim newname As String
        Dim fbase As String
        Dim newnamebig As String
        Dim anzahl As Integer

        Try
            Dim Nname As String = System.IO.Path.GetFileName(txtziel.Text)

            ' The bars' maximums equal the row counts, while the loops only go up to count minus
            ' one.
            pbBilder.Maximum = dgbilder.Rows.Count
            PBPunkte.Maximum = DG.Rows.Count

            For i As Integer = 0 To dgbilder.Rows.Count - 1
                pbBilder.Value = i
                pbBilder.Refresh()
                If dgbilder.Item(1, i).Value <> "" Then
                    Debug.Print(dgbilder.Item(0, i).Value)

                    If dgbilder.Item(0, i).Value = "True" Then
                        Time1 = DateTime.Parse(dgbilder.Item(2, i).Value)

                        ' A photo taken before the track's first point is skipped.
                        Time2 = DateTime.Parse(DG.Item(0, 0).Value)

                        diffsec = DateDiff(DateInterval.Second, Time1, Time2)

                        If diffsec > 0 Then
                            GoTo nxt
                        End If
                        For j As Integer = 0 To DG.Rows.Count - 1

                            PBPunkte.Value = j
                            PBPunkte.Refresh()
                            ' Rows with a time of one character or fewer, such as the blank last
                            ' row, are never matched.
                            If Len(DG.Item(0, j).Value) > 1 Then


                                Time2 = DateTime.Parse(DG.Item(0, j).Value)

                                diffsec = DateDiff(DateInterval.Second, Time1, Time2)


                                If diffsec >= 0 Then
                                    fbase = Teil1(System.IO.Path.GetFileName(dgbilder.Item(1, i).Value), ".")
                                    newname = Teil1(Nname, ".") & "+" & fbase & "#"
                                    ' Builds the name from the target name's base, "+", the
                                    ' photo's base, "#", then latitude "_" longitude with each
                                    ' comma or dot turned to "!". A latitude of "47.5" and a
                                    ' longitude of "8,25" give "…#47!5_8!25".
                                    newnamebig = newname & Replace(Replace(DG.Item(1, j).Value, ",", "!"), ".", "!") & "_" & Replace(Replace(DG.Item(2, j).Value, ",", "!"), ".", "!")

                                    ' Column 12 is what SaveMarkedTrack later writes as a BILD
                                    ' waypoint for this point.
                                    DG.Item(12, j).Value = newnamebig & ".jpg"
                                    FileCopy(dgbilder.Item(1, i).Value, variables.ss.Datenpfad & "\" & frmmain.TSCordner.Text & "\" & newnamebig & ".jpg")

                                    anzahl = anzahl + 1
                                    ' Leaves the inner loop so a photo is copied at most once.
                                    GoTo nxt
                                End If

                            End If
                        Next
                    End If
                End If
nxt:
            Next
            MsgBox("Es wurden " & anzahl & " Bilder dem Track zugeordnet" & vbNewLine)

            ' The GPX is written to the same folder the photos were copied into, under the name
            ' from txtziel.
            SaveMarkedTrack(variables.ss.Datenpfad & "\" & frmmain.TSCordner.Text & "\" & Nname)
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Writes track points first, all in one trkseg, then waypoints. Commas in coordinates become
    ''' dots, and the grid's "date time" becomes "dateTtimeZ". The loops stop at count minus two, so
    ''' the grid's last row is never written.
    ''' </summary>
    Public Sub SaveMarkedTrack(fname As String)
        On Error GoTo errhandel
        Dim tmp As String
        Dim Timedis As String
        Dim d As Integer
        Dim Tname As String


        Tname = "Track"
        'Schreiben des GPX
        tmp = "<?xml version='1.0' encoding='UTF-8' standalone='no' ?> "
        ' File number 1 is fixed, so nothing else may hold number 1 while this runs; both exits
        ' call FileClose.
        FileOpen(1, fname, OpenMode.Output)
        Print(1, tmp)
        tmp = "<gpx version='1.1' creator='MagicMaps Scout'  xsi:schemaLocation='http://www.topografix.com/GPX/1/1 http://www.topografix.com/GPX/1/1/gpx.xsd http://www.garmin.com/xmlschemas/TrackPointExtension/v1 http://www.garmin.com/xmlschemas/TrackPointExtensionv1.xsd' xmlns='http://www.topografix.com/GPX/1/1' xmlns:xsi='http://www.w3.org/2001/XMLSchema-instance' xmlns:gpxtpx='http://www.garmin.com/xmlschemas/TrackPointExtension/v1'> "
        Print(1, tmp & vbNewLine)
        tmp = "<trk>"
        Print(1, tmp & vbNewLine)
        tmp = "<name>" & CleanUTF(Tname) & "</name>"
        Print(1, tmp & vbNewLine)
        tmp = "<trkseg>"
        Print(1, tmp & vbNewLine)


        For d = 0 To DG.Rows.Count - 2
            ' Only rows with nothing in column 9 and a time longer than one character become trkpt
            ' elements.
            If Len(DG.Item(9, d).Value) < 1 And Len(DG.Item(0, d).Value) > 1 Then
                Timedis = Replace(DG.Item(0, d).Value, " ", "T")
                tmp = "<trkpt lat='" & Replace(DG.Item(1, d).Value, ",", ".") & "' lon='" & Replace(DG.Item(2, d).Value, ",", ".") & "'>"
                Print(1, tmp)
                tmp = "<ele>" & DG.Item(3, d).Value & " </ele>"
                Print(1, tmp)
                tmp = "<time>" & Timedis & "Z </time>"
                Print(1, tmp)
                tmp = "</trkpt >"
                Print(1, tmp & vbNewLine)

            End If

        Next
        tmp = "</trkseg>" & vbNewLine
        Print(1, tmp)
        tmp = "</trk>" & vbNewLine & vbNewLine

        Print(1, tmp)
        For d = 0 To DG.Rows.Count - 2
            ' The String test skips rows from the "Bild" case, whose column 9 holds the integer 0.
            If (Len(CStr(DG.Item(9, d).Value)) > 0 And TypeOf DG.Item(9, d).Value Is String) Then

                Print(1, "  <wpt lat='" & Replace(DG.Item(1, d).Value, ",", ".") & "' lon='" & Replace(DG.Item(2, d).Value, ",", ".") & "'>" & vbNewLine)
                Print(1, "<ele>" & DG.Item(3, d).Value & " </ele>" & vbNewLine)
                ' SecurityElement.Escape escapes the XML special characters in the text;
                ' coordinates and elevation are written unescaped.
                Print(1, "<name>" & System.Security.SecurityElement.Escape(DG.Item(9, d).Value) & " </name>")
                Print(1, "<sym>Waypoint</sym>" & vbNewLine)
                Print(1, "</wpt>")
                Print(1, vbNewLine)
            End If

            If (Len(DG.Item(12, d).Value) > 1) Then

                Print(1, "  <wpt lat='" & Replace(DG.Item(1, d).Value, ",", ".") & "' lon='" & Replace(DG.Item(2, d).Value, ",", ".") & "'>" & vbNewLine)
                Print(1, "<ele>" & DG.Item(3, d).Value & " </ele>" & vbNewLine)
                ' The "BILD:" prefix and the BILD symbol mark photo waypoints apart from named
                ' ones.
                Print(1, "<name>BILD:" & System.Security.SecurityElement.Escape(DG.Item(12, d).Value) & " </name>")
                Print(1, "<sym>BILD</sym>" & vbNewLine)
                Print(1, "</wpt>")
                Print(1, vbNewLine)
            End If


        Next

        Print(1, "</gpx>")
        FileClose()
        Exit Sub
errhandel:
        MsgBox("Speichern fehlgeschlagen" & vbNewLine & Err.Description)
        FileClose()
    End Sub

  
    Private Sub txtziel_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtziel.TextChanged

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' ".gpx" is always appended, so cancelling the box leaves the target name as just ".gpx".
        txtziel.Text = InputBox("Bitte den Name des Tracks eingeben") & ".gpx"

    End Sub
End Class
