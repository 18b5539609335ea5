''' <summary>
''' Tests the module's parsing helpers directly, without the form: degree–minute text into signed
''' decimal degrees, comma decimals, splitting names at a separator, and reading cfg.txt with
''' ReadCFG.
''' </summary>
Public Class RulesTests
    <Fact>
    Sub DegreeMinuteTextBecomesSignedDecimalDegrees()
        Assert.Equal("49.25205", Trim(MakeGRADNORD("N 49° 15.123")))
        Assert.Equal("7.20535", Trim(MakeGRADWEst("E 7° 12.321")))
        ' S and W give negative values: 33 + 30/60 = 33.5 and 70 + 15/60 = 70.25.
        Assert.Equal("-33.5", Trim(MakeGRADNORD("S 33° 30")))
        Assert.Equal("-70.25", Trim(MakeGRADWEst("W 70° 15")))
    End Sub

    <Fact>
    Sub NumbersAndNamePartsAreCutAtTheirSeparators()
        Assert.Equal(7.25, MakeZahl("7,25"))
        Assert.Equal(("Privat", "Turm#49!5_7!25"), (Teil1("Privat+Turm#49!5_7!25", "+"), Teil2("Privat+Turm#49!5_7!25", "+")))
        ' Without the separator, Teil1 gives the text False and Teil2 the whole input.
        Assert.Equal(("False", "Turm"), (Teil1("Turm", "+"), Teil2("Turm", "+")))
    End Sub

    <Fact>
    Sub ConfigWithBadPortStopsReadingThereAndClosesTheFile()
        Dim lines = {"N 49° 15.123", "E 7° 12.321", "1", "127.0.0.2", "80a", "km", "m/sec", "OSM", NewData(), "11"}
        File.WriteAllLines(Beside("cfg.txt"), lines)
        ss.Entfernung = "vorher"
        UI.Run(Sub()
                   UI.Answer(UI.Click("OK"))
                   ReadCFG()
               End Sub)
        Assert.Equal("Bitte die Systemkonfiguration überprüfen!", UI.Seen.Single())
        ' The bad port 80a on the fifth line stops reading there: ProxyUse and ProxyIP come from
        ' the lines before it, and Entfernung keeps its earlier value.
        Assert.Equal((True, "127.0.0.2", "vorher"), (ss.ProxyUse, ss.ProxyIP, ss.Entfernung))

        lines(4) = "80"
        File.WriteAllLines(Beside("cfg.txt"), lines)
        UI.Run(AddressOf ReadCFG)
        Assert.Equal((80, "km", "11"), (ss.ProxyPort, ss.Entfernung, ss.zoom))
    End Sub
End Class
