''' <summary>
''' Tests the first start, where missing cfg.txt and Gruppen.txt are written with defaults and a
''' message says so, and a later start, which reads them into ss, cmbgruppe and the folder combo
''' TSCordner.
''' </summary>
Public Class StartTests
    <Fact>
    Sub FirstStartWritesDefaultsAndLaterStartsReadThem()
        File.Delete(Beside("cfg.txt"))
        File.Delete(Beside("Gruppen.txt"))
        UI.Run(Sub()
                   UI.Answer(UI.Click("OK"))
                   Phototagger.My.MyProject.Forms.frmmain.Show()
               End Sub)
        Assert.Contains("Standradkonfiguration", UI.Seen.Single())
        Assert.Equal("N 49° 15.123", File.ReadLines(Beside("cfg.txt")).First())
        Assert.Equal({"Allgemein", "Privat"}, File.ReadAllLines(Beside("Gruppen.txt")))

        Dim data = Urlaub()
        UI.Run(Sub()
                   Dim main = Start(data)
                   Assert.Equal(data, ss.Datenpfad)
                   Assert.Equal("E 7° 12.321", ss.HomeLon)
                   Assert.Equal({"Allgemein", "Privat"}, main.cmbgruppe.Items.Cast(Of String))
                   Assert.Equal({"Alt", "Urlaub"}, main.TSCordner.Items.Cast(Of String).OrderBy(Function(o) o))
                   Assert.Equal(main.TSCordner.Items(1), main.TSCordner.Text)
                   ' The combo selects its second entry, and the tree fills with two groups only
                   ' when that entry is Urlaub, since Alt is empty.
                   Assert.Equal(If(main.TSCordner.Text = "Urlaub", 2, 0), main.TreeView1.Nodes.Count)
               End Sub)
    End Sub
End Class
