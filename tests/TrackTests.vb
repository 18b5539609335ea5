''' <summary>
''' Two xUnit tests drive the track form inside UI.Run, which runs them on their own UI thread.
''' Before any click that opens a modal dialog, the test queues the answers with UI.Answer, because
''' the dialog blocks until UI's timer answers it. The first test loads a GPX track, matches photos
''' to it by file time, shifts the track by the hour value in UD, and checks the renamed photo and
''' the saved track. The second test reads a GPX file with one waypoint, saves it, reads it again,
''' and checks the points, the names and the time shift.
''' </summary>
Public Class TrackTests
    <Fact>
    Sub SynchroniseTagsPhotoWithNextTrackPoint()
        Dim data = Urlaub(), photos = NewData()
        Dim photo = Path.Combine(photos, "IMG1.jpg"), early = Path.Combine(photos, "IMG0.jpg")
        Jpeg(photo)
        Jpeg(early)
        ' After the 2-hour shift, the track point at 12:00:10 comes 5 seconds after IMG1 and 70
        ' seconds after IMG0, and the final message counts only 1 assigned photo.
        File.SetLastWriteTime(photo, New DateTime(2026, 6, 1, 12, 0, 5))
        File.SetLastWriteTime(early, New DateTime(2026, 6, 1, 11, 59, 0))
        UI.Run(Sub()
                   Dim main = Open(data)
                   main.TrackToolStripMenuItem.PerformClick()
                   Dim track = Phototagger.My.MyProject.Forms.frmADDTrack
                   main.OFD.FileName = Path.Combine(data, "Urlaub", "Privat.gpx")
                   UI.Answer(UI.Click("Open"))
                   track.Button1.PerformClick()
                   Assert.Equal("2026-06-01 10:00:10", track.DG.Item(0, 1).Value)

                   ' The first folder dialog is cancelled, so the photo grid is checked only after
                   ' the second attempt, which answers OK.
                   UI.Answer(UI.Click("Cancel"))
                   track.Button2.PerformClick()
                   main.FD.SelectedPath = photos
                   UI.Answer(UI.Click("OK"))
                   track.Button2.PerformClick()
                   Assert.Equal(2, track.dgbilder.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells(2).Value = "2026-06-01 12:00:05" OrElse r.Cells(2).Value = "2026-06-01 11:59:00"))

                   track.UD.Value = 2
                   UI.Answer(UI.Click("OK"))
                   track.Button3.PerformClick()
                   Assert.Equal("2026-06-01 12:00:10", track.DG.Item(0, 1).Value)

                   ' The typed name "Tour" becomes the prefix of the renamed photo and the name of
                   ' the saved Tour.gpx.
                   UI.Answer(UI.Type("Tour"), UI.Click("OK"))
                   track.Button5.PerformClick()
                   track.Button4.PerformClick()
               End Sub)
        Assert.Equal("Es wurden 1 Bilder dem Track zugeordnet" & vbCrLf, UI.Seen.Last())
        Dim tagged = Path.Combine(data, "Urlaub", "Tour+IMG1#49!55_7!3.jpg")
        Assert.True(File.Exists(tagged))
        Assert.Contains("<name>BILD:Tour+IMG1#49!55_7!3.jpg </name>", File.ReadAllText(Path.Combine(data, "Urlaub", "Tour.gpx")))
    End Sub

    <Fact>
    Sub SavedTrackKeepsPointsAndWaypoints()
        Dim data = NewData(), gpx = Path.Combine(data, "in.gpx"), saved = Path.Combine(data, "out.gpx")
        File.WriteAllLines(gpx, {"<gpx><trk><trkseg>",
            "<trkpt lat='49.5' lon='7.25'><ele>200</ele>", "<time>2026-06-01T10:00:00Z</time></trkpt>",
            "<trkpt lat='49.6' lon='7.3'><ele>210</ele>", "<time>2026-06-01T10:00:10Z</time></trkpt>",
            "</trkseg></trk>",
            "<wpt lat='49.7' lon='7.4'><ele>5</ele>", "<time>2026-06-01T10:00:30Z</time>", "<name>Bild:Turm &amp; Tor.jpg</name></wpt>",
            "</gpx>"})
        UI.Run(Sub()
                   Dim track = Phototagger.My.MyProject.Forms.frmADDTrack
                   track.Show()
                   track.ReadGPX(gpx)
                   ' The &amp; entity is read back as a plain "&", both in column 9 of row 2 and
                   ' in column 12 of row 3.
                   Assert.Equal("Bild:Turm & Tor.jpg", track.DG.Item(9, 2).Value)
                   Assert.Equal("Bild:Turm & Tor.jpg", track.DG.Item(12, 3).Value)
                   track.SaveMarkedTrack(saved)
                   track.ReadGPX(saved)
                   ' After the round trip, the file holds only 2 trkpt elements, yet rows 3 to 5
                   ' all carry the waypoint's latitude 49.7.
                   Assert.Equal({"49.5", "49.6", "49.7", "49.7", "49.7"}, track.DG.Rows.Cast(Of DataGridViewRow).Take(5).Select(Function(r) r.Cells(1).Value))
                   Assert.Equal("Bild:Turm & Tor.jpg ", track.DG.Item(9, 2).Value)
                   ' On rereading, the names gain a trailing space, and row 4 also gains a "BILD:"
                   ' prefix.
                   Assert.Equal("BILD:Bild:Turm & Tor.jpg ", track.DG.Item(9, 4).Value)
                   track.UD.Value = 1
                   UI.Answer(UI.Click("OK"))
                   track.Button3.PerformClick()
                   ' With UD set to 1, the second point moves from 10:00:10 to 11:00:10.
                   Assert.Equal("2026-06-01 11:00:10", track.DG.Item(0, 1).Value)
               End Sub)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(File.ReadAllText(saved), "<trkpt ").Count)
    End Sub
End Class
