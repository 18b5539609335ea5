''' <summary>
''' Tests loading a data folder into the main form's tree and what selecting a node shows. Opening a
''' folder gives one node per group with its pictures as children. Selecting a picture sets the
''' picture box, the single POI marker, the map centre and the comment from a .txt file of the same
''' name. Selecting a group draws that group's .gpx track or clears it. The helper Pictures sorts
''' the child texts, so the checks hold in whatever order the files are listed.
''' </summary>
Public Class FolderTests
    Private Shared Function Pictures(group As TreeNode) As String()
        Return group.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(t) t).ToArray()
    End Function

    <Fact>
    Sub OpenFolderShowsOneNodePerGroupWithItsPictures()
        Dim data = Urlaub()
        UI.Run(Sub()
                   Dim main = Start(data)
                   main.TSCordner.Text = "Alt"
                   ' Choosing the empty folder Alt leaves the tree empty; the Urlaub entry of
                   ' ToolStripMenuItem2 must then open that folder.
                   Assert.Equal(0, main.TreeView1.Nodes.Count)
                   main.ToolStripMenuItem2.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Urlaub").PerformClick()

                   Dim groups = main.TreeView1.Nodes
                   Assert.Equal({"Allgemein", "Privat"}, groups.Cast(Of TreeNode).Select(Function(n) n.Text))
                   Assert.Equal({"Haus", "See"}, Pictures(groups(0)))
                   Assert.Equal({"Burg", "Turm"}, Pictures(groups(1)))
                   ' Allgemein, which has no track, gets image index 0, and Privat, which has
                   ' Privat.gpx, gets 2.
                   Assert.Equal(0, groups(0).ImageIndex)
                   Assert.Equal(2, groups(1).ImageIndex)
                   Assert.Contains(groups(1).Nodes.Cast(Of TreeNode), Function(n) n.ToolTipText = "Privat+Turm#49!5_7!25.jpg")
               End Sub)
    End Sub

    <Fact>
    Sub ShowPictureSetsPictureMarkerAndComment()
        Dim data = Urlaub()
        ' A comment file has the picture's name with .txt; its trailing line break must not reach
        ' txtcom.
        File.WriteAllText(Path.Combine(data, "Urlaub", "Allgemein+See#48!2_11!6.txt"), "Am Ufer" & vbCrLf)
        UI.Run(Sub()
                   Dim main = Open(data)
                   Pick(main, "Turm")
                   Assert.Equal(Path.Combine(data, "Urlaub", "Privat+Turm#49!5_7!25.jpg"), main.PB1.ImageLocation)
                   Assert.NotNull(main.PB1.Image)
                   ' Buffer holds the file name of the picked picture, without its folder.
                   Assert.Equal("Privat+Turm#49!5_7!25.jpg", Buffer)
                   Dim marker = Assert.Single(TOP_POI.Markers)
                   Assert.Equal(New GMap.NET.PointLatLng(49.5, 7.25), marker.Position)
                   Assert.Equal(marker.Position, main.GMap1.Position)
                   ' A picture without a .txt file shows this fixed text.
                   Assert.Equal("Keine Bemerkung vorhanden", main.txtcom.Text)

                   Pick(main, "See")
                   Assert.Equal("Am Ufer", main.txtcom.Text)
               End Sub)
    End Sub

    <Fact>
    Sub GroupNodeShowsItsTrackOrRemovesIt()
        Dim data = Urlaub()
        UI.Run(Sub()
                   Dim main = Open(data)
                   main.TreeView1.SelectedNode = main.TreeView1.Nodes(1)
                   Dim route = Assert.Single(TOP_backs.Routes)
                   ' The route holds the three trkpt points of Privat.gpx in file order; the wpt
                   ' is not part of it.
                   Assert.Equal({49.5, 49.55, 49.6}, route.Points.Select(Function(p) p.Lat))
                   Assert.Equal({7.25, 7.3, 7.3}, route.Points.Select(Function(p) p.Lng))
                   Assert.InRange(main.GMap1.Position.Lat, 49.5, 49.6)
                   Assert.InRange(main.GMap1.Zoom, 8, 19)
                   ' The top-left pixel must lie north of 49.6 and west of 7.25, so the whole
                   ' track fits after zooming.
                   Dim corner = main.GMap1.FromLocalToLatLng(0, 0)
                   Assert.True(corner.Lat > 49.6 AndAlso corner.Lng < 7.25, "the track fits into the map")

                   main.TreeView1.SelectedNode = main.TreeView1.Nodes(0)
                   ' Selecting Allgemein, which has no track, empties the route overlay.
                   Assert.Empty(TOP_backs.Routes)
               End Sub)
    End Sub

    <Fact>
    Sub NewFolderIsCreatedAndListed()
        Dim data = NewData()
        UI.Run(Sub()
                   Dim main = Start(data)
                   UI.Answer(UI.Type("Reise"), UI.Type(""))
                   main.OrdnerToolStripMenuItem.PerformClick()
                   Assert.True(Directory.Exists(Path.Combine(data, "Reise")))
                   Assert.Contains("Reise", main.TSCordner.Items.Cast(Of String))
                   Assert.Contains(main.ToolStripMenuItem2.DropDownItems.Cast(Of ToolStripItem), Function(i) i.Text = "Reise")

                   ' The second answer is an empty name, which must create no folder, so only
                   ' Reise exists.
                   main.OrdnerToolStripMenuItem.PerformClick()
                   Assert.Single(Directory.GetDirectories(data))
               End Sub)
    End Sub
End Class
