' Configures the map when the form loads, using the shared settings in variables.ss. It sets the
' tile cache folder and an optional web proxy, then shows the two shared view overlays on a cycle
' map at zoom 7, centred on the home position. Resizing keeps PB1 ten pixels narrower and shorter
' than the form.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports gma.Drawing.ImageInfo
Imports System.Net
Imports System.Drawing.Imaging
Imports gma.Drawing

Public Class frmview


    Private Sub frmview_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try

            Dim MyProxy As New WebProxy(variables.ss.ProxyIP, variables.ss.ProxyPort)
            GMap1.CacheLocation = Application.StartupPath()


            If variables.ss.ProxyUse = True Then
                GMapProvider.WebProxy = MyProxy
            End If
        Catch
            ' Any exception while building the proxy or setting the cache path ends up here, and
            ' the map setup below still runs.
            MsgBox("Proxy Settings wurden nicht gefunden", MsgBoxStyle.Critical, "Netzwerkfehler")
        End Try

        GMap1.MapProvider = OpenCycleMapProvider.Instance 'Kartentyp auswählen
        GMap1.Overlays.Clear()
        GMap1.Overlays.Add(variables.TOP_View)
        GMap1.Overlays.Add(variables.TOP_TrackView)
        GMap1.Refresh()
        GMap1.Zoom = 7

        GMap1.Position = New PointLatLng(Zubehoer.MakeZahl(Zubehoer.MakeGRADNORD(variables.ss.HomeLat)), Zubehoer.MakeZahl(Zubehoer.MakeGRADWEst(variables.ss.HomeLon)))


    End Sub


    Private Sub frmview_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize

        PB1.Width = Me.Width - 10
        PB1.Height = Me.Height - 10


    End Sub
End Class
