''' <summary>
''' Settings dialog that copies the current values from ss into its controls when it loads, offering
''' fixed choices for map type and units. Button1 calls WriteSettings and then ReadCFG before
''' closing, while Button2 fills the data path from the folder dialog on frmmain.
''' </summary>
Public Class frmsettings

    Private Sub frmsettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The combo lists are filled before their Text is set from ss below.
            cmbKartentyp.Items.Add("OSM")
            cmbKartentyp.Items.Add("Google Map")
            cmbKartentyp.Items.Add("Google Earth")
            cmbEntfernung.Items.Add("m")
            cmbEntfernung.Items.Add("km")
            cmbgeschwindigkeit.Items.Add("m/sec")
            cmbgeschwindigkeit.Items.Add("km/h")
            txtLAT.Text = ss.HomeLat
            txtLON.Text = ss.HomeLon
            ' This only ever checks the box, so when ProxyUse is False it keeps its designer
            ' state.
            If ss.ProxyUse = True Then chkproxy.Checked = True
            txtip.Text = ss.ProxyIP
            txtport.Text = CStr(ss.ProxyPort)
            cmbEntfernung.Text = ss.Entfernung
            cmbgeschwindigkeit.Text = ss.geschwindigkeit
            cmbKartentyp.Text = ss.Kartentyp
            txtdatenpfad.Text = ss.Datenpfad
            txtZoom.Text = ss.zoom
        Catch ex As Exception
            ' A failure skips every remaining assignment, so the later controls keep their
            ' defaults.
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' WriteSettings runs before ReadCFG rereads the configuration.
        Zubehoer.WriteSettings()
        MsgBox("Bei Änderungen der Netzwerkeinstellungen muss die Software neu gestartet werden!", MsgBoxStyle.Information)
        Zubehoer.ReadCFG()

        Me.Close()
    End Sub

    Private Sub cmbEntfernung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEntfernung.SelectedIndexChanged


    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' If the folder dialog is cancelled, the current data path stays unchanged.
        If frmmain.FD.ShowDialog() <> DialogResult.OK Then Exit Sub
        txtdatenpfad.Text = frmmain.FD.SelectedPath

    End Sub
End Class
