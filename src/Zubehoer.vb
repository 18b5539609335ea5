''' <summary>
''' Holds the helpers for the settings file and for coordinates, distances, text and folders.
''' WriteSettings saves the settings form's fields to cfg.txt in the startup folder, one value per
''' line. ReadCFG reads the same lines back, in the same order, into variables.ss, and first writes
''' defaults if the file is missing. The coordinate helpers convert between decimal degrees and
''' hemisphere-letter strings, using Teil1/Teil2 to split at a separator. CalcDistance and
''' CalcTempDistance return a great-circle distance and, as a side effect, store the bearing in
''' variables.MeasuredBearing.
''' </summary>
Module Zubehoer
    Sub WriteSettings()
        Try
            ' File number 1 is shared with ReadCFG, so it must not be open elsewhere when this
            ' runs; the catch closes it after a failure.
            FileOpen(1, Application.StartupPath & "\cfg.txt", OpenMode.Output)
            Print(1, frmsettings.txtLAT.Text & vbNewLine)
            Print(1, frmsettings.txtLON.Text & vbNewLine)
            ' The proxy checkbox is stored as "1" or "0" because ReadCFG only recognises those two
            ' strings.
            If frmsettings.chkproxy.Checked = True Then
                Print(1, "1" & vbNewLine)
            End If
            If frmsettings.chkproxy.Checked = False Then
                Print(1, "0" & vbNewLine)
            End If

            ' The line order here must match the order of the LineInput calls in ReadCFG, or each
            ' value lands in the wrong field.
            Print(1, frmsettings.txtip.Text & vbNewLine)
            Print(1, frmsettings.txtport.Text & vbNewLine)
            Print(1, frmsettings.cmbEntfernung.Text & vbNewLine)
            Print(1, frmsettings.cmbgeschwindigkeit.Text & vbNewLine)
            Print(1, frmsettings.cmbKartentyp.Text & vbNewLine)
            Print(1, frmsettings.txtdatenpfad.Text & vbNewLine)
            Print(1, frmsettings.txtZoom.Text & vbNewLine)

            FileClose(1)
        Catch ex As Exception
            MsgBox(Err.Description)
            FileClose(1)
        End Try
    End Sub

    Sub ReadCFG()
        Try
            ' On a first run, a default file with the same ten lines is written, and is then read
            ' back by the block below.
            If Dir(Application.StartupPath & "\cfg.txt", FileAttribute.Normal) = "" Then
                FileOpen(1, Application.StartupPath & "\cfg.txt", OpenMode.Output)
                Print(1, "N 49° 15.123" & vbNewLine)
                Print(1, "E 7° 12.321" & vbNewLine)
                Print(1, "0" & vbNewLine)
                Print(1, "192.168.1.1" & vbNewLine)
                Print(1, "8080" & vbNewLine)
                Print(1, "m" & vbNewLine)
                Print(1, "km/h" & vbNewLine)
                Print(1, "OSM" & vbNewLine)
                Print(1, Application.StartupPath & vbNewLine)
                Print(1, "9" & vbNewLine)
                FileClose(1)
                MsgBox("Es wurde keine Configdatei gefunden, eine Standradkonfiguration wurde angelegt!" & vbNewLine & "Bitte nehmen Sie zunächst ihre pers. Einstellungen vor, bevor sie mit der Software arbeiten")
            End If
            ' Checked again rather than with Else, so a freshly written default file is read in
            ' the same call.
            If Dir(Application.StartupPath & "\cfg.txt", FileAttribute.Normal) <> "" Then
                Dim ProxBtemp As String
                FileOpen(1, Application.StartupPath & "\cfg.txt", OpenMode.Input)
                variables.ss.HomeLat = LineInput(1)
                variables.ss.HomeLon = LineInput(1)
                ProxBtemp = LineInput(1)
                ' Any value other than "1" or "0" leaves ProxyUse unchanged.
                If ProxBtemp = "1" Then variables.ss.ProxyUse = True
                If ProxBtemp = "0" Then variables.ss.ProxyUse = False

                variables.ss.ProxyIP = LineInput(1)
                ' A non-numeric port makes CInt throw, and control goes to the catch, which shows
                ' the configuration message.
                variables.ss.ProxyPort = CInt(LineInput(1))
                variables.ss.Entfernung = LineInput(1)
                variables.ss.geschwindigkeit = LineInput(1)
                variables.ss.Kartentyp = LineInput(1)
                variables.ss.Datenpfad = LineInput(1)
                variables.ss.zoom = LineInput(1)

                FileClose(1)
            End If
        Catch ex As Exception
            MsgBox("Bitte die Systemkonfiguration überprüfen!", MsgBoxStyle.Critical)
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text before the first occurrence of TRENNER, for example Teil1("7 12.3", " ")
    ''' gives "7".
    ''' </summary>
    Function Teil1(TEXT As String, TRENNER As String) As String
        On Error GoTo Ende
        Dim a As Integer
        a = Len(TEXT)
        Dim b As Integer
        b = InStr(1, TEXT, TRENNER)
        Return Mid(TEXT, 1, b - 1)
Ende:
        Return False
    End Function

    Function Teil2(TEXT As String, TRENNER As String) As String
        On Error GoTo Ende
        Dim a As Integer
        a = Len(TEXT)
        Dim b As Integer
        b = InStr(1, TEXT, TRENNER)
        ' For a one-character separator, a - b characters from the right is everything after it,
        ' for example Teil2("7 12.3", " ") gives "12.3".
        Return Right(TEXT, a - b)
Ende:
        Return False
    End Function

    ''' <summary>
    ''' Only lowercase umlauts are replaced; brackets of every kind become parentheses, and double
    ''' quotes and "!" are removed.
    ''' </summary>
    Function CleanUTF(ByVal text As String) As String
        text = Replace(text, "ä", "ae")
        text = Replace(text, "ö", "oe")
        text = Replace(text, "ü", "ue")
        text = Replace(text, "ß", "ss")
        text = Replace(text, "?", " ")
        text = Replace(text, "!", "")
        text = Replace(text, "<", "(")
        text = Replace(text, ">", ")")
        text = Replace(text, "{", "(")
        text = Replace(text, "}", ")")
        text = Replace(text, "[", "(")
        text = Replace(text, "]", ")")
        text = Replace(text, "<", "(")
        text = Replace(text, Chr(34), "")
        Return text
    End Function

    Function MakeZahl(ByVal Z As String) As Double
        Try
            ' Val reads only a period as the decimal point, so "12,5" becomes "12.5" and gives
            ' 12.5; text that is not a number gives 0.
            Z = Replace(Z, ",", ".")
            Return Val(Z)

        Catch ex As Exception
            MakeZahl = 0
        End Try

    End Function

    ''' <summary>
    ''' Converts decimal degrees to hemisphere, degrees and decimal minutes, for example "49.2525"
    ''' gives "N°49  15.15", with the extra space coming from Str.
    ''' </summary>
    Function MakeMinNORD(ByVal koor As String) As String
        Try
            Dim NS As String
            koor = Trim(koor)

            If Mid(koor, 1, 1) = "-" Then NS = "S" Else NS = "N"
            Dim grad As String
            ' The appended "." guarantees a separator, so "49" splits into "49" and an empty
            ' fraction, which gives 0 minutes.
            grad = Replace(Teil1(koor & ".", "."), "-", "")
            Dim min As Double
            min = Val("0." & Teil2(koor & ".", "."))
            ' The fraction times 60 gives minutes, for example 0.2525 gives 15.15; Format rounds
            ' to three decimals before storing back into the Double.
            min = Format(min * 60, "0.000")
            Return NS & "°" & grad & " " & Str(min)

        Catch ex As Exception
            Return "X"
        End Try

    End Function

    Function MakeMinWEST(ByVal koor As String) As String
        koor = Trim(koor)

        Dim NS As String
        ' Same steps as MakeMinNORD, but with an E/W prefix, for example "-7.5" gives "W°7  30".
        If Mid(koor, 1, 1) = "-" Then NS = "W" Else NS = "E"
        Dim grad As String
        grad = Replace(Teil1(koor & ".", "."), "-", "")
        Dim min As Double
        min = Val("0." & Teil2(koor & ".", "."))
        min = Format(min * 60, "0.000")
        Return NS & "°" & grad & " " & Str(min)

    End Function

    Function makeDP(ByVal kor As String) As String
        ' Inserts ";" before every E or W when no ";" is present, so a combined "N .. E .." string
        ' gets a separator between latitude and longitude.
        If InStr(kor, ";") < 1 Then
            If InStr(kor, "E") > 0 Then kor = Replace(kor, "E", ";E")
            If InStr(kor, "W") > 0 Then kor = Replace(kor, "W", ";W")
        End If
        Return kor
    End Function

    ''' <summary>
    ''' Parses "E 7° 12.321" into decimal degrees: the prefixes are stripped to "7 12.321", then 7 +
    ''' 12.321/60 gives " 7.20535".
    ''' </summary>
    Function MakeGRADWEst(ByVal koor As String) As String
        Dim vz As String
        koor = Trim(koor)
        ' If the first character is neither E nor W, vz stays Nothing, Val(vz & 1) is 1, and the
        ' value comes out positive.
        If Mid(koor, 1, 1) = "E" Then vz = ""
        If Mid(koor, 1, 1) = "W" Then vz = "-"

        koor = Replace(koor, "E°", "")
        koor = Replace(koor, "W°", "")
        koor = Replace(koor, "E ", "")
        koor = Replace(koor, "W ", "")
        koor = Replace(koor, "E", "")
        koor = Replace(koor, "W", "")
        koor = Replace(koor, "°", "")

        Dim g As String
        Dim m As Double
        g = Trim(Teil1(koor, " "))
        m = Val(Trim(Teil2(koor, " ")))
        m = m / 60

        Dim res As String
        res = Str(Val(vz & 1) * (Val(g) + m))
        Return Replace(res, ",", ".")

    End Function

    ''' <summary>
    ''' Works like MakeGRADWEst for N/S, but without trimming first, so a leading space leaves the
    ''' sign at positive.
    ''' </summary>
    Function MakeGRADNORD(ByVal koor As String) As String
        Dim vz As String
        If Mid(koor, 1, 1) = "N" Then vz = ""
        If Mid(koor, 1, 1) = "S" Then vz = "-"

        koor = Replace(koor, "N°", "")
        koor = Replace(koor, "S°", "")
        koor = Replace(koor, "S ", "")
        koor = Replace(koor, "N ", "")
        koor = Replace(koor, "S", "")
        koor = Replace(koor, "N", "")

        koor = Replace(koor, "°", "")

        Dim g As String
        Dim m As Double
        g = Trim(Teil1(koor, " "))
        m = Val(Trim(Teil2(koor, " ")))
        m = m / 60

        Dim res As String
        res = Str(Val(vz & 1) * (Val(g) + m))
        Return Replace(res, ",", ".")

    End Function

    Function CalcDistance(ByVal Nstart As Double, ByVal Wstart As Double, _
                          ByVal Nstop As Double, ByVal Wstop As Double) _
                          As Double


        Const Pi As Double = Math.PI

        Dim LatA As Double
        Dim LonA As Double
        Dim LatB As Double
        Dim LonB As Double
        Dim ergebnis As Double
        Dim sonderergebnis As Double

        LatA = Nstart * Pi / 180
        LonA = Wstart * Pi / 180
        LatB = Nstop * Pi / 180
        LonB = Wstop * Pi / 180

        ' Spherical law of cosines: the cosine of the central angle between the two points;
        ' identical points give 1, an angle of 0 and a distance of 0.
        ergebnis = Math.Sin(LatA) * Math.Sin(LatB) + _
            Math.Cos(LatA) * Math.Cos(LatB) * Math.Cos((Wstart - Wstop) * Pi / 180)

        sonderergebnis = 3440.188444924406 * Math.Acos(ergebnis)

        Dim distance As Double


        ' The constant times the angle is multiplied by 1.852, the kilometres in a nautical mile,
        ' and then by 1000 on return, so the result is in metres.
        distance = sonderergebnis * 1.852

        Dim winkel As Double
        ' When the destination longitude is larger (eastward), the angle is used as it is;
        ' otherwise it is measured back from 360.
        If Wstart - Wstop < 0 Then winkel = 0 Else winkel = 360
        variables.MeasuredBearing = Math.Abs((Math.Acos((Math.Sin(LatB) / Math.Sin(Math.Acos(ergebnis))) / Math.Cos(LatA) - (Math.Tan(LatA) / Math.Tan(Math.Acos(ergebnis)))) * 180 / Pi) - winkel)

        Return distance * 1000

    End Function

    Function Sonderzeichen(ByVal txt As String) As String
        txt = Replace(txt, "+", "-")
        txt = Replace(txt, "#", "_")
        txt = Replace(txt, " ", "_")
        Return txt
    End Function

    ''' <summary>
    ''' Repeats CalcDistance step for step, including the write to variables.MeasuredBearing.
    ''' </summary>
    Function CalcTempDistance(ByVal Nstart As Double, ByVal Wstart As Double, _
                           ByVal Nstop As Double, ByVal Wstop As Double) _
                           As Double

        Const Pi As Double = Math.PI

        Dim LatA As Double
        Dim LonA As Double
        Dim LatB As Double
        Dim LonB As Double
        Dim ergebnis As Double
        Dim sonderergebnis As Double

        LatA = Nstart * Pi / 180
        LonA = Wstart * Pi / 180
        LatB = Nstop * Pi / 180
        LonB = Wstop * Pi / 180

        ergebnis = Math.Sin(LatA) * Math.Sin(LatB) + _
            Math.Cos(LatA) * Math.Cos(LatB) * Math.Cos((Wstart - Wstop) * Pi / 180)

        sonderergebnis = 3440.188444924406 * Math.Acos(ergebnis)

        Dim distance As Double


        distance = sonderergebnis * 1.852

        Dim winkel As Double
        If Wstart - Wstop < 0 Then winkel = 0 Else winkel = 360
        variables.MeasuredBearing = Math.Abs((Math.Acos((Math.Sin(LatB) / Math.Sin(Math.Acos(ergebnis))) / Math.Cos(LatA) - (Math.Tan(LatA) / Math.Tan(Math.Acos(ergebnis)))) * 180 / Pi) - winkel)

        Return distance * 1000

    End Function
    ''' <summary>
    ''' Recursively copies the files of sSrcPath into sDestPath, creating folders as needed; with
    ''' bOverWrite False, files already at the destination are kept.
    ''' </summary>
    Public Sub CopyFolder(ByVal sSrcPath As String, ByVal sDestPath As String, _
       Optional ByVal bSubFolder As Boolean = True, Optional ByVal bOverWrite As Boolean = True)


        'Check Dir is exist,if not create it.   
        If System.IO.Directory.Exists(sDestPath) = False Then
            System.IO.Directory.CreateDirectory(sDestPath)
        End If

        'Copy all files
        Dim bakfile, i As String
        Dim files() As String = System.IO.Directory.GetFiles(sSrcPath)
        For Each i In files

            bakfile = IO.Path.GetFileName(i)

            If bOverWrite Or System.IO.File.Exists(sDestPath & "\" & bakfile) = False Then
                System.IO.File.Copy(i, sDestPath & "\" & bakfile, True)
            End If

        Next

        'Copy Sub Dir
        If bSubFolder = True Then
            Dim basename As String
            Dim j As String
            Dim dirs() As String = System.IO.Directory.GetDirectories(sSrcPath)
            For Each j In dirs

                ' Skipping the destination itself stops an endless recursion when the destination
                ' lies inside the source; the comparison is an exact string match.
                If j <> sDestPath Then
                    basename = IO.Path.GetFileName(j)

                    CopyFolder(j, sDestPath & "\" & basename, True, bOverWrite)

                End If
            Next
        End If

    End Sub

End Module
