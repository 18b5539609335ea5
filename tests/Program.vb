''' <summary>Data that the tests make, and the program started on it.</summary>
Module Program
    ''' <summary>A file beside the program, where it keeps cfg.txt and Gruppen.txt.</summary>
    Function Beside(name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>A new, empty data folder.</summary>
    Function NewData() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "phototagger-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A small JPEG at this path.</summary>
    Sub Jpeg(file As String)
        Using b As New Bitmap(32, 24)
            b.Save(file, Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    ''' <summary>A JPEG whose little-endian EXIF holds this GPS position, written by exiftool.</summary>
    Sub GpsJpeg(file As String, lat As Double, lng As Double)
        Jpeg(file)
        Dim args = String.Format(Globalization.CultureInfo.InvariantCulture, "-q -overwrite_original -ExifByteOrder=II -GPSLatitude={0} -GPSLatitudeRef={1} -GPSLongitude={2} -GPSLongitudeRef={3} ""{4}""",
                                 Math.Abs(lat), If(lat < 0, "S", "N"), Math.Abs(lng), If(lng < 0, "W", "E"), file)
        Process.Start(New ProcessStartInfo("exiftool", args) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ''' <summary>
    ''' A data folder holding the empty folder Alt and the folder Urlaub: two pictures each in
    ''' the groups Privat and Allgemein, and Privat's track Privat.gpx, whose waypoint names Turm.
    ''' </summary>
    Function Urlaub() As String
        Dim data = NewData(), folder = Path.Combine(data, "Urlaub")
        Directory.CreateDirectory(Path.Combine(data, "Alt"))
        Directory.CreateDirectory(folder)
        For Each name In {"Privat+Turm#49!5_7!25", "Privat+Burg#49!6_7!3", "Allgemein+Haus#48!1_11!5", "Allgemein+See#48!2_11!6"}
            Jpeg(Path.Combine(folder, name & ".jpg"))
        Next
        File.WriteAllLines(Path.Combine(folder, "Privat.gpx"), {"<gpx><trk><trkseg>",
            "<trkpt lat='49.5' lon='7.25'><time>2026-06-01T10:00:00Z</time></trkpt>",
            "<trkpt lat='49.55' lon='7.3'><time>2026-06-01T10:00:10Z</time></trkpt>",
            "<trkpt lat='49.6' lon='7.3'><time>2026-06-01T10:00:20Z</time></trkpt>",
            "</trkseg></trk>",
            "<wpt lat='49.5' lon='7.25'><time>2026-06-01T10:00:30Z</time>", "<name>BILD:Privat+Turm#49!5_7!25.jpg</name></wpt>",
            "</gpx>"})
        Return data
    End Function

    ''' <summary>Starts the program on data and opens its folder Urlaub from the "Ordner:" combo.</summary>
    Function Open(data As String) As frmmain
        Dim main = Start(data)
        main.TSCordner.Text = "Urlaub"
        Return main
    End Function

    ''' <summary>Selects the picture node with this text in the tree, as a click does.</summary>
    Function Pick(main As frmmain, text As String) As TreeNode
        main.TreeView1.SelectedNode = main.TreeView1.Nodes.Cast(Of TreeNode).SelectMany(Function(g) g.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = text)
        Return main.TreeView1.SelectedNode
    End Function

    ''' <summary>
    ''' Writes cfg.txt naming the data folder and the default Gruppen.txt, as an earlier start
    ''' leaves them, and opens the main form as My.Forms makes it.
    ''' </summary>
    Function Start(data As String) As frmmain
        File.WriteAllLines(Beside("cfg.txt"), {"N 49° 15.123", "E 7° 12.321", "0", "127.0.0.1", "8080", "m", "km/h", "OSM", data, "9"})
        File.WriteAllLines(Beside("Gruppen.txt"), {"Allgemein", "Privat"})
        Dim main = Phototagger.My.MyProject.Forms.frmmain
        main.Show()
        Application.DoEvents()
        Return main
    End Function
End Module
