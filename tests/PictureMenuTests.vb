Public Class PictureMenuTests
    Private Shared Function Names(data As String) As String()
        Return Directory.GetFiles(Path.Combine(data, "Urlaub")).Select(AddressOf Path.GetFileName).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Sub RenameKeepsGroupAndCoordinatesAndRewritesTheTrack()
        Dim data = Urlaub(), given As New List(Of String)
        UI.Run(Sub()
                   Dim main = Open(data)
                   Pick(main, "Turm")
                   UI.Answer(UI.Type("Burgturm", given))
                   main.UmbenennenToolStripMenuItem.PerformClick()
                   Pick(main, "Haus")
                   UI.Answer(UI.Type("Hof", given))
                   main.UmbenennenToolStripMenuItem.PerformClick()
                   Assert.Contains(main.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode), Function(n) n.Text = "Hof")
               End Sub)
        Assert.Equal({"Turm", "Haus"}, given)
        Assert.Equal({"Allgemein+Hof#48!1_11!5.jpg", "Allgemein+See#48!2_11!6.jpg", "Privat+Burg#49!6_7!3.jpg", "Privat+Burgturm#49!5_7!25.jpg", "Privat.gpx"}, Names(data))
        Assert.Contains("BILD:Privat+Burgturm#49!5_7!25.jpg", File.ReadAllText(Path.Combine(data, "Urlaub", "Privat.gpx")))
    End Sub

    <Fact>
    Sub DeleteAfterYesRemovesThePictureAndNoKeepsIt()
        Dim data = Urlaub()
        UI.Run(Sub()
                   Dim main = Open(data)
                   Pick(main, "See")
                   UI.Answer(UI.Click("No"))
                   main.LöschenToolStripMenuItem.PerformClick()
                   Assert.Equal(2, main.TreeView1.Nodes(0).Nodes.Count)
                   UI.Answer(UI.Click("Yes"))
                   main.LöschenToolStripMenuItem.PerformClick()
                   Assert.Equal("Haus", Assert.Single(main.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)).Text)
                   Assert.True(main.TreeView1.Nodes(0).IsExpanded)
               End Sub)
        Assert.DoesNotContain("Allgemein+See#48!2_11!6.jpg", Names(data))
        Assert.Equal(4, Names(data).Length)
    End Sub

    <Fact>
    Sub CommentIsWrittenShownAndKeptOnEmptyAnswer()
        Dim data = Urlaub(), given As New List(Of String)
        UI.Run(Sub()
                   Dim main = Open(data)
                   Pick(main, "Turm")
                   UI.Answer(UI.Type("Schöne Aussicht", given))
                   main.BemerkungVergebenToolStripMenuItem.PerformClick()
                   Pick(main, "Burg")
                   Pick(main, "Turm")
                   Assert.Equal("Schöne Aussicht", main.txtcom.Text)
                   UI.Answer(UI.Type("", given))
                   main.BemerkungVergebenToolStripMenuItem.PerformClick()
                   Pick(main, "Burg")
                   Pick(main, "Turm")
                   Assert.Equal("Schöne Aussicht", main.txtcom.Text)
               End Sub)
        Assert.Equal({"", "Schöne Aussicht"}, given)
    End Sub

    <Fact>
    Sub ChangeGroupRenamesThePictureIntoTheChosenGroup()
        Dim data = Urlaub()
        UI.Run(Sub()
                   Dim main = Open(data)
                   Pick(main, "Haus")
                   UI.Answer(Sub(dialog)
                                 Dim chooser = CType(dialog, frmsetgruppe)
                                 Assert.Equal({"Allgemein", "Privat"}, chooser.cmbgruppe.Items.Cast(Of String))
                                 chooser.cmbgruppe.Text = "Privat"
                                 chooser.Button1.PerformClick()
                             End Sub)
                   main.GruToolStripMenuItem.PerformClick()
                   Assert.Equal({"Burg", "Haus", "Turm"}, main.TreeView1.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(t) t))
               End Sub)
        Assert.Contains("Privat+Haus#48!1_11!5.jpg", Names(data))
        Assert.DoesNotContain("Allgemein+Haus#48!1_11!5.jpg", Names(data))
    End Sub
End Class
