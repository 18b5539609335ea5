Imports GMap.NET.MapProviders

Public Class SettingsTests
    <Fact>
    Sub SettingsShowSsAndOkWritesAndRereadsCfg()
        Dim data = NewData(), other = NewData()
        UI.Run(Sub()
                   Dim main = Start(data)
                   main.EinstellungenToolStripMenuItem1.PerformClick()
                   Dim settings = Phototagger.My.MyProject.Forms.frmsettings
                   Assert.Equal((data, "N 49° 15.123", "8080", "km/h"), (settings.txtdatenpfad.Text, settings.txtLAT.Text, settings.txtport.Text, settings.cmbgeschwindigkeit.Text))
                   main.FD.SelectedPath = other
                   UI.Answer(UI.Click("OK"))
                   ' Button2 takes the new data path from main.FD.SelectedPath, which is set just
                   ' before the click.
                   settings.Button2.PerformClick()
                   settings.txtZoom.Text = "12"
                   UI.Answer(UI.Click("OK"))
                   ' Button1 writes cfg.txt and reads it back, so ss already holds the new path
                   ' and zoom inside the run.
                   settings.Button1.PerformClick()
                   Assert.Equal((other, "12"), (ss.Datenpfad, ss.zoom))
               End Sub)
        ' The data path and the zoom are the ninth and tenth lines of cfg.txt.
        Assert.Equal({other, "12"}, File.ReadAllLines(Beside("cfg.txt")).Skip(8))
    End Sub

    <Fact>
    Sub ZoomMenuAndButtonsStepTheMapZoom()
        UI.Run(Sub()
                   Dim main = Start(NewData())
                   ' Start sets zoom to 9 from cfg.txt, and each stepper moves one step from the
                   ' previous state: 9→10→9→10→9. ss.zoom, GMap1.Zoom and labzoom must agree after
                   ' every step.
                   For Each stepper In {(main.ToolStripMenuItem5, 10), (main.ToolStripMenuItem7, 9), (main.ToolStripButton1, 10), (main.ToolStripButton2, 9)}
                       stepper.Item1.PerformClick()
                       Assert.Equal((CStr(stepper.Item2), CDbl(stepper.Item2), CStr(stepper.Item2)), (ss.zoom, main.GMap1.Zoom, main.labzoom.Text))
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub MapTypeSwitchesBothMaps()
        UI.Run(Sub()
                   Dim main = Start(NewData())
                   main.ZeigenToolStripMenuItem.PerformClick()
                   Dim view = Phototagger.My.MyProject.Forms.frmview
                   ' Item names don't match their providers: BING gives OpenStreet4U, Satelit
                   ' gives BingHybrid, Google gives GoogleMap and OSM gives OpenCycleMap. The
                   ' CType makes the tuples' second item the base type GMapProvider.
                   For Each choice In {(main.BINGToolStripMenuItem, CType(OpenStreet4UMapProvider.Instance, GMapProvider)), (main.SatelitToolStripMenuItem, BingHybridMapProvider.Instance),
                                       (main.GoogleToolStripMenuItem, GoogleMapProvider.Instance), (main.OSMToolStripMenuItem, OpenCycleMapProvider.Instance)}
                       choice.Item1.PerformClick()
                       Assert.Same(choice.Item2, main.GMap1.MapProvider)
                       ' Both the main map and the second window's map must hold the very same
                       ' provider instance.
                       Assert.Same(choice.Item2, view.GMap1.MapProvider)
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub SecondWindowFollowsPictureAndControls()
        Dim data = Urlaub()
        UI.Run(Sub()
                   Dim main = Open(data)
                   main.ZeigenToolStripMenuItem.PerformClick()
                   Dim view = Phototagger.My.MyProject.Forms.frmview
                   Assert.True(view.Visible AndAlso main.grpst.Visible)
                   Pick(main, "Turm")
                   Assert.Equal(Path.Combine(data, "Urlaub", "Privat+Turm#49!5_7!25.jpg"), view.PB1.ImageLocation)
                   ' Label1 joins the folder, group and description with colons and padding.
                   Assert.Equal("Urlaub:  Privat:       Turm", view.Label1.Text)
                   Assert.Equal(New GMap.NET.PointLatLng(49.5, 7.25), Assert.Single(TOP_View.Markers).Position)
                   ' The second window's map uses zoom 9 from cfg.txt and centres on the picture.
                   Assert.Equal((9.0, New GMap.NET.PointLatLng(49.5, 7.25)), (view.GMap1.Zoom, view.GMap1.Position))
                   main.TreeView1.SelectedNode = main.TreeView1.Nodes(1)
                   Assert.Equal(3, Assert.Single(TOP_TrackView.Routes).Points.Count)

                   main.TB.Value = 12
                   ' Setting Value raises no Scroll event, so OnScroll is invoked to run the
                   ' form's handler.
                   UI.Raise(main.TB, "OnScroll", EventArgs.Empty)
                   Assert.Equal(12.0, view.GMap1.Zoom)
                   main.TrackBar1.Value = 10
                   UI.Raise(main.TrackBar1, "OnScroll", EventArgs.Empty)
                   ' TrackBar1 at 10 must size the second window's map to 450 by 400.
                   Assert.Equal(New Size(450, 400), view.GMap1.Size)
                   main.CheckBox1.Checked = False
                   Assert.False(view.Label1.Visible)

                   main.NichtZeigenToolStripMenuItem.PerformClick()
                   Assert.False(view.Visible OrElse main.grpst.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub AboutShowsTheVersion()
        UI.Run(Sub()
                   Dim main = Start(NewData())
                   UI.Answer(UI.Click("OK"))
                   main.ÜberToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Contains("Version: 1.0 - 2016-01-17", UI.Seen.Single())
    End Sub
End Class
