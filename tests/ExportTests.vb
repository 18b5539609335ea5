''' <summary>
''' Tests the export menu items: an HTML page with picture and map images, copies of a group's
''' pictures as JPEG files, and a backup of the whole data folder. Each test picks a picture or just
''' starts the form, sets FD's SelectedPath to a fresh folder and queues the dialog answers before
''' clicking the item. Files are checked only after the run has ended.
''' </summary>
Public Class ExportTests
    <Fact>
    Sub HtmlExportWritesPageWithPicturesAndMaps()
        Dim data = Urlaub(), target = NewData()
        UI.Run(Sub()
                   Dim main = Open(data)
                   Pick(main, "Turm")
                   main.FD.SelectedPath = target
                   UI.Answer(UI.Click("Yes"), UI.Click("OK"), UI.Click("No"))
                   main.HTMLToolStripMenuItem.PerformClick()
               End Sub)
        ' The page takes its name from the picked picture's group, Privat; that group's two
        ' pictures give BILD_1/BILD_2 and MAP_1/MAP_2.
        Dim page = File.ReadAllText(Path.Combine(target, "Privat.html"))
        Assert.Contains("<img src='MAP_2.jpg'>", page)
        Assert.Equal({"BILD_1.jpg", "BILD_2.jpg", "MAP_1.jpg", "MAP_2.jpg", "Privat.html"}, Directory.GetFiles(target).Select(AddressOf Path.GetFileName).OrderBy(Function(f) f))
        Using map = Image.FromFile(Path.Combine(target, "MAP_1.jpg"))
            ' Each map image is written at 400 by 400 pixels.
            Assert.Equal(New Size(400, 400), map.Size)
        End Using
    End Sub

    <Fact>
    Sub HtmlExportWithoutSelectedPictureOnlyTellsSo()
        UI.Run(Sub()
                   Dim main = Open(Urlaub())
                   ' An empty Buffer means no picture is selected.
                   Buffer = ""
                   UI.Answer(UI.Click("OK"))
                   main.HTMLToolStripMenuItem.PerformClick()
               End Sub)
        Assert.StartsWith("Wählen Sie eine Bilddatei", UI.Seen.Single())
    End Sub

    <Fact>
    Sub JpegExportCopiesTheGroupsPictures()
        Dim data = Urlaub(), target = NewData()
        UI.Run(Sub()
                   Dim main = Open(data)
                   Pick(main, "Haus")
                   main.FD.SelectedPath = target
                   UI.Answer(UI.Click("Yes"), UI.Click("OK"), UI.Click("OK"))
                   main.AlsJPGDateienToolStripMenuItem.PerformClick()
               End Sub)
        ' Exported copies are named Group_Description.jpg and cover every picture of the picked
        ' picture's group, Allgemein.
        Assert.Equal({"Allgemein_Haus.jpg", "Allgemein_See.jpg"}, Directory.GetFiles(target).Select(AddressOf Path.GetFileName).OrderBy(Function(f) f))
    End Sub

    <Fact>
    Sub BackupCopiesDataWithSubFolders()
        Dim data = Urlaub(), target = NewData()
        UI.Run(Sub()
                   Dim main = Start(data)
                   main.FD.SelectedPath = target
                   UI.Answer(UI.Click("OK"), UI.Click("Yes"), UI.Click("OK"))
                   main.DatensicherungErstellenToolStripMenuItem.PerformClick()
               End Sub)
        Assert.True(Directory.Exists(Path.Combine(target, "Alt")))
        ' Five files: the four pictures and Privat.gpx; the empty Alt folder must still be copied.
        Assert.Equal(5, Directory.GetFiles(Path.Combine(target, "Urlaub")).Length)
        Assert.True(File.Exists(Path.Combine(target, "Urlaub", "Privat.gpx")))
    End Sub
End Class
