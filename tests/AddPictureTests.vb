''' <summary>
''' Checks adding a single picture through the main form. The Einzelbild menu item shows GBADD and
''' disables the folder combo, Button1 fills the coordinate boxes from the chosen file, Button2
''' saves the picture into the opened folder, and Button4 hides the panel again. Each test builds
''' its own data with Urlaub or NewData and starts the form through Open, which rewrites cfg.txt and
''' Gruppen.txt beside the program every time. A saved file name joins group, description and both
''' coordinates, with each decimal point written as '!', as in Allgemein+Turm#49!5_7!25.jpg.
''' </summary>
Public Class AddPictureTests
    ''' <summary>
    ''' Path of a file inside the Urlaub folder of a data folder made by Urlaub().
    ''' </summary>
    Private Shared Function Folder(data As String, name As String) As String
        Return Path.Combine(data, "Urlaub", name)
    End Function

    <Fact>
    Sub PictureWithGpsIsSavedUnderItsRecordName()
        Dim data = Urlaub(), photo = Path.Combine(NewData(), "neu.jpg")
        GpsJpeg(photo, 49.5, 7.25)
        UI.Run(Sub()
                   Dim main = Open(data)
                   main.EinzelbildToolStripMenuItem.PerformClick()
                   Assert.True(main.GBADD.Visible)
                   Assert.False(main.TSCordner.Enabled)
                   main.OFD.FileName = photo
                   UI.Answer(UI.Click("Open"))
                   main.Button1.PerformClick()
                   ' GpsJpeg wrote 49.5 and 7.25, and they must come back as the same decimal text
                   ' once surrounding blanks are trimmed.
                   Assert.Equal(("49.5", "7.25"), (Trim(main.txtlat.Text), Trim(main.txtlng.Text)))
                   main.txtdesc.Text = "Turm"
                   main.Button2.PerformClick()
                   ' The new node's tooltip is the saved file name. The group is Allgemein
                   ' although this test never sets cmbgruppe, then comes the description Turm and
                   ' the two coordinates joined by '_'.
                   Assert.Contains(main.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode), Function(n) n.ToolTipText = "Allgemein+Turm#49!5_7!25.jpg")
                   Assert.True(main.TSCordner.Enabled)
                   main.Button4.PerformClick()
                   Assert.False(main.GBADD.Visible)
               End Sub)
        ' Checked after the run ends, so the picture must really be on disk and not only listed in
        ' the tree.
        Assert.True(File.Exists(Folder(data, "Allgemein+Turm#49!5_7!25.jpg")))
    End Sub

    <Fact>
    Sub SouthAndWestGpsGiveNegativeDegrees()
        Dim photo = Path.Combine(NewData(), "sued.jpg")
        ' GpsJpeg stores these with S and W refs and positive values, and the form has to turn the
        ' refs back into minus signs.
        GpsJpeg(photo, -33.5, -70.25)
        UI.Run(Sub()
                   Dim main = Open(Urlaub())
                   main.EinzelbildToolStripMenuItem.PerformClick()
                   main.OFD.FileName = photo
                   UI.Answer(UI.Click("Open"))
                   main.Button1.PerformClick()
                   Assert.Equal(("-33.5", "-70.25"), (Trim(main.txtlat.Text), Trim(main.txtlng.Text)))
               End Sub)
    End Sub

    <Fact>
    Sub PictureWithoutGpsTakesTheMapClick()
        Dim photo = Path.Combine(NewData(), "ohne.jpg")
        Jpeg(photo)
        UI.Run(Sub()
                   Dim main = Open(Urlaub())
                   main.EinzelbildToolStripMenuItem.PerformClick()
                   main.OFD.FileName = photo
                   ' A picture without GPS needs a second answer, an OK click, after the file
                   ' dialog.
                   UI.Answer(UI.Click("Open"), UI.Click("OK"))
                   main.Button1.PerformClick()
                   Assert.Equal(("N 49° DD.ddd", "E 007° DD.ddd", "SET"), (main.txtlat.Text, main.txtlng.Text, ToDo))

                   ' A left click at pixel (10, 20) must put the only marker of TOP_Click exactly
                   ' where FromLocalToLatLng puts that pixel. Both boxes must then hold its
                   ' decimal degrees to 9 places.
                   UI.Raise(main.GMap1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, 20, 0))
                   Dim spot = main.GMap1.FromLocalToLatLng(10, 20)
                   Assert.Equal(spot, Assert.Single(TOP_Click.Markers).Position)
                   Assert.Equal(spot.Lat, Double.Parse(main.txtlat.Text, Globalization.CultureInfo.InvariantCulture), 9)
                   Assert.Equal(spot.Lng, Double.Parse(main.txtlng.Text, Globalization.CultureInfo.InvariantCulture), 9)
               End Sub)
    End Sub

    <Fact>
    Sub SaveRefusesEmptyDescriptionAndConvertsDegreeMinuteText()
        Dim data = Urlaub(), photo = Path.Combine(NewData(), "ohne.jpg")
        Jpeg(photo)
        UI.Run(Sub()
                   Dim main = Open(data)
                   main.EinzelbildToolStripMenuItem.PerformClick()
                   ' The path goes straight into txtbild, so no file dialog is involved here.
                   main.txtbild.Text = photo
                   main.cmbgruppe.Text = "Privat"
                   ' Degree–minute text is converted on save: 49 + 15.123/60 = 49.25205 and 7 +
                   ' 12.321/60 = 7.20535, the numbers in the expected file name.
                   main.txtlat.Text = "N 49° 15.123"
                   main.txtlng.Text = "E 7° 12.321"
                   UI.Answer(UI.Click("OK"))
                   main.Button2.PerformClick()
                   ' The empty description blocks the save: txtdesc turns orange, the folder still
                   ' holds only the four pictures from Urlaub, and a message appears that is
                   ' checked after the run.
                   Assert.Equal(Color.Orange, main.txtdesc.BackColor)
                   Assert.Equal(4, Directory.GetFiles(Path.Combine(data, "Urlaub"), "*.jpg").Length)

                   main.txtdesc.Text = "Ruine"
                   ' Typing a description puts the colour back to white before the second try.
                   Assert.Equal(Color.White, main.txtdesc.BackColor)
                   main.Button2.PerformClick()
               End Sub)
        Assert.Equal("Es wurde kein Name vergeben", UI.Seen.Single())
        Assert.True(File.Exists(Folder(data, "Privat+Ruine#49!25205_7!20535.jpg")))
    End Sub

    <Fact>
    Sub NewGroupIsAddedToGroupsFileAndList()
        UI.Run(Sub()
                   Dim main = Open(Urlaub())
                   main.EinzelbildToolStripMenuItem.PerformClick()
                   UI.Answer(UI.Type("Reise"))
                   ' Button3 asks for a group name. The answer Reise must be appended after the
                   ' defaults that Start wrote, both in the combo and in Gruppen.txt.
                   main.Button3.PerformClick()
                   Assert.Equal({"Allgemein", "Privat", "Reise"}, main.cmbgruppe.Items.Cast(Of String))
               End Sub)
        Assert.Equal({"Allgemein", "Privat", "Reise"}, File.ReadAllLines(Beside("Gruppen.txt")))
    End Sub
End Class
