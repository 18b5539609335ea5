' Main window of a geotagged photo album: it lists the image folders under a data path, shows each
' folder's JPG files grouped in a tree, and for a selected image shows the picture, a map marker
' at its coordinates and a one-line text remark. All image data lives in the file name, in the
' form group+description#lat_lng.jpg with each "." in a coordinate stored as "!", so adding,
' renaming, regrouping and exporting all build or split names of that shape. TreeView1_AfterSelect
' stores the selected file name in Buffer and its group node index in bufferN. The context-menu
' handlers then act on those values and call LoadData to rebuild the tree. Setting TSCordner.Text
' reloads the tree through its TextChanged handler. When frmview is visible, image, marker, track
' and map provider changes are mirrored to it.
Imports GMap.NET
Imports GMap.NET.Internals
Imports gma.Drawing.ImageInfo
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing.Imaging
Imports System.IO.Path
Imports System.IO
Imports System.Drawing
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.Linq
Imports System.ComponentModel
Imports Microsoft.VisualBasic

Public Class frmmain

    ''' <summary>
    ''' Sizes the tree, picture box, map and settings group to fill their split-container panels. It
    ''' runs from the paint handlers, so it repeats on every repaint of the containers.
    ''' </summary>
    Private Sub Resize_Grid()
        TreeView1.Width = (SplitContainer1.Panel1.Width)
        ' The 50 pixels below the tree are left free of it.
        TreeView1.Height = (SplitContainer1.Panel1.Height - 50)

        GMap1.Width = SplitContainer2.Panel2.Width
        GMap1.Height = SplitContainer2.Panel2.Height

        PB1.Width = SplitContainer2.Panel1.Width
        PB1.Height = SplitContainer2.Panel1.Height

        grpst.Width = SplitContainer1.Panel1.Width
        GBADD.Width = SplitContainer1.Panel1.Width

        ' Both trackbars are kept 80 pixels narrower than the group box that holds them.
        TB.Width = grpst.Width - 80
        TrackBar1.Width = grpst.Width - 80
    End Sub

    ''' <summary>
    ''' Sets up the main map: an optional proxy, the tile cache folder, the provider, the three
    ''' overlays, and a start view at the home position from the settings.
    ''' </summary>
    Private Sub Initial_Map()
        Dim localProxy As WebProxy
        Try
            ' The proxy object is built even when it is not used. Any exception in this block, for
            ' example from reading the proxy settings, only shows a message, and map setup
            ' continues.
            localProxy = New WebProxy(ss.ProxyIP, ss.ProxyPort)
            GMap1.CacheLocation = Application.StartupPath
            If ss.ProxyUse = True Then
                GMap.NET.MapProviders.GMapProvider.WebProxy = localProxy
            End If
        Catch
            MsgBox("Proxy Settings wurden nicht gefunden", MsgBoxStyle.Critical, "Netzwerkfehler")
        Finally
        End Try

        GMap1.MapProvider = GMap.NET.MapProviders.OpenCycleMapProvider.Instance

        ' The overlays are cleared first so that calling this again does not add them twice.
        GMap1.Overlays.Clear()
        GMap1.Overlays.Add(TOP_POI)
        GMap1.Overlays.Add(TOP_backs)
        GMap1.Overlays.Add(TOP_Click)

        GMap1.Refresh()
        GMap1.Zoom = 7
        ' The home coordinates pass through MakeGRADNORD / MakeGRADWEst and then MakeZahl before
        ' they become the map centre.
        GMap1.Position = New PointLatLng(MakeZahl(MakeGRADNORD(ss.HomeLat)), MakeZahl(MakeGRADWEst(ss.HomeLon)))

    End Sub

    ''' <summary>
    ''' Reads every trkpt element of a GPX file into a list of points and draws them as one red
    ''' route named "back" on TOP_backs. The map is zoomed and centred to fit the route. Any earlier
    ''' route and markers on that overlay are removed first.
    ''' </summary>
    Public Sub CreateBack(ByVal Filename As String)
        Dim Route As GMapRoute
        Dim Position As New PointLatLng()
        Dim Punkte As New List(Of PointLatLng)()
        Using xml As System.Xml.XmlReader = New System.Xml.XmlTextReader(Filename)
        TOP_backs.Routes.Clear()
        TOP_backs.Markers.Clear()
        With xml
            ' Read is called at the top of each pass, so the node tested is always the one just
            ' read. At end of file Read moves nowhere and the EOF test ends the loop.
            Do While .EOF = False

                .Read()

                If .NodeType = XmlNodeType.Element Then
                    If .Name = "trkpt" Then
                        ' The lat and lon attribute strings are turned into numbers by MakeZahl.
                        ' Elements other than trkpt, such as waypoints, are skipped.
                        Position.Lat = MakeZahl(.GetAttribute("lat"))
                        Position.Lng = MakeZahl(.GetAttribute("lon"))
                        Punkte.Add(Position)
                    End If
                End If

            Loop

            .Close()
        End With
        End Using
        ' An empty list (a file without trkpt elements) still produces a route, just one with no
        ' points.
        Route = New GMapRoute(Punkte, "back")
        Route.Stroke.Color = Color.Red
        TOP_backs.Routes.Add(Route)
        GMap1.ZoomAndCenterRoute(Route)
        GMap1.Refresh()
        ' The same route object is also shown on the second window's track overlay, but only while
        ' that window is visible.
        If frmview.Visible = True Then
            TOP_TrackView.Routes.Clear()
            TOP_TrackView.Routes.Add(Route)
            frmview.GMap1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Startup order matters. ReadCFG is called before any step that reads ss values. ReadOrdner
    ''' sets TSCordner.Text, which loads the tree through TSCordner_TextChanged. The second window
    ''' and its settings group start hidden.
    ''' </summary>
    Private Sub frmmain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Setting the box here fires CheckBox1_CheckedChanged, which makes frmview's label
        ' visible.
        CheckBox1.Checked = True
        ReadCFG()
        Initial_Map()
        GBADD.Visible = False
        ReadGruppen()
        ReadOrdner()
        version = "1.0 - 2016-01-17"
        AddFolders()
        frmview.Visible = False
        grpst.Visible = False
    End Sub
    ''' <summary>
    ''' Adds one drop-down entry per subfolder of the data path to ToolStripMenuItem2. Clicking an
    ''' entry switches the current folder. Errors while listing, such as a missing data path, are
    ''' ignored and leave the menu as it was.
    ''' </summary>
    Public Sub AddFolders()
        Dim Folders As String
        Dim Ordnername As String
        Try
            For Each Folders In IO.Directory.GetDirectories(ss.Datenpfad)
                Debug.Print(IO.Directory.GetParent(Folders).ToString)
                ' The folder name is made by removing the parent path and every separator from the
                ' full path. For example, "C:\Daten\Urlaub" gives "Urlaub".
                Ordnername = Replace(Replace(Folders, IO.Directory.GetParent(Folders).ToString(), ""), DirectorySeparatorChar, "")
                ' A folder named "88" gets no menu entry.
                If Not (Ordnername = "88") Then ToolStripMenuItem2.DropDownItems.Add(Ordnername, Nothing, AddressOf OrdnerAuswählen_Click)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The clicked item's text becomes TSCordner.Text. That fires TSCordner_TextChanged, which
    ''' loads the folder into the tree, and the add-panel heading is updated to name it.
    ''' </summary>
    Private Sub OrdnerAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TSCordner.Text = sender.ToString()
        txtmain.Text = "Bild nach <" & TSCordner.Text & "> hinzufügen"
    End Sub

    ''' <summary>
    ''' Writes an HTML table for the group of the selected image (Buffer) into a folder the user
    ''' picks. For each image of that group in the current folder it writes a caption row and, in a
    ''' second row, a copy of the image plus a 400x400 map snapshot that links to an online map at
    ''' the image's coordinates. Copies are numbered BILD_n.jpg and MAP_n.jpg, starting at 1.
    ''' </summary>
    Public Sub HTMLExport()
        'Start export by selected Groupname==================================
        Dim zaehler As Integer
        Dim Datei As String
        Dim Werte As PointLatLng
        Dim Numtmp As String
        Dim k As Integer
        Dim tx_URL As String

        Dim Ordner As String
        Ordner = "D:\test"

        Dim StartBild As String
        Try
            StartBild = Buffer

            ' Buffer is compared through its group part. When that part is "False", no image
            ' counts as selected and the export stops.
            If Teil1(StartBild, "+") = "False" Then
                MsgBox("Wählen Sie eine Bilddatei einer Gruppe aus, um den gesamten Inhalt der Gruppe zu exportieren")
                Return
            End If


            If MsgBox("Exportieren aller Bilder der Gruppe: " & Teil1(StartBild, "+") & " als HTML", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            FD.Description = "Ordner auswählen in dem die HTML Datei gespeichert werden soll"
            FD.ShowDialog()
            Ordner = FD.SelectedPath

            ' An empty path means no folder was chosen, so nothing is written.
            If Ordner = "" Then Return
            TopMost = True
            ' File number 1 is shared with other handlers. It stays open for the whole loop and is
            ' closed both after the loop and in the Catch block.
            FileOpen(1, Ordner & "\" & Teil1(StartBild, "+") & ".html", OpenMode.Output)
            Print(1, "<table cellspacing=8 cellpadding=8>" & vbNewLine)
            For Each Datei In IO.Directory.GetFiles(ss.Datenpfad & "\" & TSCordner.Text)

                'search for all files of the group
                If LCase(IO.Path.GetExtension(Datei)) = ".jpg" Then
                    ' Only JPG files whose text before "+" matches the selected image's group are
                    ' exported. Other groups in the same folder are skipped.
                    If Teil1(IO.Path.GetFileName(Datei), "+") = Teil1(StartBild, "+") Then

                        ' The coordinate strings are cut from the name between "#" and the
                        ' extension and split at "_", with "!" turned back into ".". For example,
                        ' "Allgemein+Burg#49!51_7!45.jpg" gives lat "49.51" and lng "7.45".
                        Dim lat As String = Replace(Teil1(Teil2(Teil1(IO.Path.GetFileName(Datei), "."), "#"), "_"), "!", ".")
                        Dim lng As String = Replace(Teil2(Teil2(Teil1(IO.Path.GetFileName(Datei), "."), "#"), "_"), "!", ".")
                        Print(1, "<tr><td colspan=2>")
                        ' The caption is the description between "+" and "#".
                        Print(1, "</br></br><font face='arial' >" & Teil2(Teil1(IO.Path.GetFileName(Datei), "#"), "+") & "</font>")
                        Print(1, "</td></tr>" & vbNewLine)

                        Print(1, "<tr><td>" & vbNewLine)
                        ' zaehler starts at 0, so the first exported image is BILD_1.jpg and its
                        ' map is MAP_1.jpg.
                        zaehler = zaehler + 1 'hochzählen der Bildvariable

                        FileCopy(Datei, Ordner & "\BILD_" & zaehler & ".jpg")
                        Print(1, "<a href='BILD_" & zaehler & ".jpg'>  <img src='BILD_" & zaehler & ".jpg' heigh=400 width=400></a>" & vbNewLine)
                        Print(1, "</td><td>" & vbNewLine)

                        ' The same coordinates are parsed again as numbers with Val, to move the
                        ' map there before the snapshot is taken.
                        Numtmp = Teil1(Teil2(Datei, "#"), ".")
                        Werte.Lat = Val(Replace(Teil1(Numtmp, "_"), "!", "."))
                        Werte.Lng = Val(Replace(Teil2(Numtmp, "_"), "!", "."))
                        GMap1.Position = Werte
                        GMap1.Zoom = 16

                        ' This loop keeps the message loop running for a while after the map
                        ' moves, so the control can redraw at the new position before ToImage
                        ' captures it.
                        For k = 1 To 900000
                            Application.DoEvents()
                        Next
                        tx_URL = "https://www.google.de/maps/@" & lat & "," & lng & ",325m/data=!3m1!1e3"
                        ' The map is set to 400x400 so the saved snapshot matches the table cell.
                        ' The size is not reset here.
                        GMap1.Width = 400
                        GMap1.Height = 400
                        GMap1.ToImage.Save(Combine(Ordner, "MAP_" & zaehler & ".jpg"), Imaging.ImageFormat.Jpeg)


                        Print(1, "<a href='" & tx_URL & "' target='new'><img src='MAP_" & zaehler & ".jpg'></a>" & vbNewLine)

                        Print(1, "</td></tr>" & vbNewLine)
                    End If
                End If

            Next

            Print(1, "</table>")
            FileClose(1)
            ' TopMost was set at the start of the export and is cleared again here and in the
            ' Catch block.
            Visible = True
            TopMost = False
            If MsgBox("Export beendet Soll die Datei mit dem Standardprogram für HTML Dateien geöffnet werden ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The finished HTML file is passed to explorer.exe, which opens it with its
                ' associated program.
                Shell("explorer.exe """ & Ordner & "\" & Teil1(StartBild, "+") & ".html""")


            End If



        Catch ex As Exception
            TopMost = False
            MsgBox(Err.Description)
            ' Closing file number 1 here means a failed export does not leave it open for the next
            ' handler that uses the same number.
            FileClose(1)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Lädt alle Bildordner aus dem Datenpfad
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReadOrdner()
        ' O ends up holding the last folder listed. Putting it in TSCordner.Text fires TextChanged
        ' and loads that folder into the tree. When there are no subfolders, O is empty.
        Dim O As String
        Try
            TSCordner.Items.Clear()
            For Each Folders In IO.Directory.GetDirectories(ss.Datenpfad)

                ' The folder name is the path with the parent path and the separators removed.
                ' For example, "C:\Daten\Urlaub" gives "Urlaub".
                O = Replace(Replace(Folders, IO.Directory.GetParent(Folders).ToString(), ""), DirectorySeparatorChar, "")

                TSCordner.Items.Add(O)
            Next
            TSCordner.Text = O
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills the group combo box from Gruppen.txt next to the program, creating the file first if
    ''' it is missing. Lines of one character or less are skipped, and "Allgemein" is shown as the
    ''' default. Any file error is swallowed and leaves the combo as it was.
    ''' </summary>
    Public Sub ReadGruppen()
        Dim Z As String
        Try
            ' Dir returns "" when the file is missing. In that case the two default groups are
            ' written, then read back like an existing file.
            If Dir(Application.StartupPath & "\Gruppen.txt") = "" Then

                FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Output)
                Print(1, "Allgemein" & vbNewLine)
                Print(1, "Privat" & vbNewLine)
                FileClose(1)
            End If
                FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Input)
                Do While Not EOF(1)
                    Z = LineInput(1)
                    If Len(Z) > 1 Then cmbgruppe.Items.Add(Z)
                Loop
                FileClose(1)
                cmbgruppe.Text = "Allgemein"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the tree for one folder in two passes. The first pass makes one top-level node per
    ''' group prefix of the JPG names. The second pass hangs each image under its group, showing the
    ''' description as the node text and keeping the full file name in ToolTipText for later
    ''' handlers. Any error shows its message and leaves the tree partly filled.
    ''' </summary>
    Public Sub LoadData(ByVal Ordner As String)
        ' Ladet die Daten eines Ordners in die Treeviewliste
        Dim Datei As String
        Dim Gruppe As String
        Dim GruppeAktuell As String
        Dim GruppeTeil As String
        Dim key As String
        Dim T As String
        Dim c As Integer

        TreeView1.Nodes.Clear()
        Try
            '1. Pfade und Text mit der Gruppe anlegen

            myImageList.Images.Add(Image.FromFile(Combine(Application.StartupPath, "folder.gif")))
            ' The icons are appended on every call. Indices 0 to 3 are the first four added
            ' (folder, image, track, selected), and those are the ones the nodes refer to.
            myImageList.Images.Add(Image.FromFile(Combine(Application.StartupPath, "bild.gif")))
            myImageList.Images.Add(Image.FromFile(Combine(Application.StartupPath, "track.gif")))
            myImageList.Images.Add(Image.FromFile(Combine(Application.StartupPath, "select.gif")))
            TreeView1.ImageList = myImageList
            GruppeAktuell = " "

            ' The ordinal sort keeps all files of one group next to each other. Without it a group
            ' could be split into several nodes, because the change test below only compares with
            ' the previous file.
            For Each Datei In IO.Directory.GetFiles(ss.Datenpfad & "\" & Ordner).OrderBy(Function(f) f, StringComparer.Ordinal)
                If LCase(IO.Path.GetExtension(Datei)) = ".jpg" Then

                    Gruppe = IO.Path.GetFileName(Datei)
                    GruppeTeil = Teil1(Gruppe, "+")

                    ' A group node is added whenever a file's group prefix differs from the
                    ' previous file's. The files are sorted by name, so those of a group come in a
                    ' row and each group gets one node.
                    If Not (GruppeTeil = GruppeAktuell) Then
                        Debug.Print(LCase(IO.Path.GetExtension(Datei)) & "Gruppe-->" & GruppeTeil)
                        TreeView1.Nodes.Add(GruppeTeil)

                        ' A group whose name also has a .gpx file in the folder gets the track
                        ' icon (2) instead of the folder icon (0). The test matches the node text
                        ' as the track file name.
                        If Dir(ss.Datenpfad & "\" & Ordner & "\" & GruppeTeil & ".gpx") = "" Then
                            TreeView1.Nodes.Item(TreeView1.Nodes.Count - 1).SelectedImageIndex = 0
                            TreeView1.Nodes.Item(TreeView1.Nodes.Count - 1).ImageIndex = 0
                        Else
                            TreeView1.Nodes.Item(TreeView1.Nodes.Count - 1).SelectedImageIndex = 2
                            TreeView1.Nodes.Item(TreeView1.Nodes.Count - 1).ImageIndex = 2
                        End If


                        GruppeAktuell = GruppeTeil
                    End If


                End If
            Next


            '2. Bilder hinzufügen
            For Each Datei In IO.Directory.GetFiles(ss.Datenpfad & "\" & Ordner)
                ' c goes up once per file and once more per match, so every key is distinct within
                ' a load. Str adds a leading space, for example key " 7".
                c = c + 1
                If LCase(IO.Path.GetExtension(Datei)) = ".jpg" Then
                    Gruppe = IO.Path.GetFileName(Datei)
                    GruppeTeil = Teil1(Gruppe, "+")
                    ' Every group node is checked. If two nodes have the same text, the image is
                    ' added under each of them.
                    For k = 0 To TreeView1.Nodes.Count - 1
                        If GruppeTeil = TreeView1.Nodes(k).Text Then
                            c = c + 1
                            Debug.Print("C=" & c)
                            ' The node text is the part between "+" and "#". For example,
                            ' "Allgemein+Burg#49!5_7!4.jpg" shows as "Burg".
                            T = Teil1(Gruppe, "#")
                            T = Teil2(T, "+")
                            key = Str(c)

                            TreeView1.Nodes(k).Nodes.Add(key, T)
                            TreeView1.Nodes(k).Nodes(key).ToolTipText = Gruppe
                            TreeView1.Nodes(k).Nodes(key).ImageIndex = 1
                            TreeView1.Nodes(k).Nodes(key).SelectedImageIndex = 3

                            Debug.Print(TreeView1.Nodes(k).Text & "------->>" & Gruppe)
                        End If
                    Next
                End If
            Next

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub SplitContainer1_Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel1.Paint
        Resize_Grid()
    End Sub

    Private Sub SplitContainer2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer2.Paint
        Resize_Grid()
    End Sub

    Private Sub SplitContainer1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Paint
        Resize_Grid()
    End Sub

    Private Sub SplitContainer2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer2.SplitterMoved
    End Sub


    ''' <summary>
    ''' Handles a click in the tree. A child node is an image: it is shown in the picture box,
    ''' centred on the map with a blue marker, mirrored to frmview, and remembered in Buffer and
    ''' bufferN for the context-menu actions. A top-level node is a group: its .gpx track is drawn
    ''' if one exists, otherwise the track overlay is cleared. Errors are ignored.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim Bildmarker As GMapMarker
        Dim Badd As String
        Dim Werte As PointLatLng
        Dim tDat As String
        Dim Dat As String
        Try
            ' FullPath contains the path separator only for child nodes, which is how images are
            ' told apart from groups.
            If InStr(e.Node.FullPath, "\") > 0 Then 'Hier sollte ein Bild angezeitg werden
                PB1.Image = Nothing
                PB1.ImageLocation = Combine(ss.Datenpfad, TSCordner.Text, e.Node.ToolTipText)

                If frmview.Visible = True Then
                    frmview.PB1.ImageLocation = Combine(ss.Datenpfad, TSCordner.Text, e.Node.ToolTipText)
                    frmview.Label1.Text = TSCordner.Text & ":  " & Teil1(e.Node.ToolTipText, "+") & ":       " & Teil2(Teil1(e.Node.ToolTipText, "#"), "+")
                End If
                PB1.SizeMode = PictureBoxSizeMode.Zoom
                Buffer = e.Node.ToolTipText
                ' bufferN is the group node's position, so the group can be expanded again after
                ' LoadData rebuilds the tree.
                bufferN = e.Node.Parent.Index

                Dat = Teil1(e.Node.ToolTipText, ".")
                Dat = Teil2(Dat, "#")
                TOP_POI.Markers.Clear()
                ' Coordinates come from the part of the name between "#" and "." split at "_",
                ' with "!" turned back into a decimal point before Val.
                Werte.Lat = Val(Replace(Teil1(Dat, "_"), "!", "."))
                Werte.Lng = Val(Replace(Teil2(Dat, "_"), "!", "."))
                GMap1.Position = Werte
                ' The main map uses the zoom stored in the settings. The second window uses the TB
                ' trackbar value instead.
                GMap1.Zoom = Val(ss.zoom)
                GMap1.Refresh()
                ' The same marker object is added both to this map's POI overlay and to the second
                ' window's view overlay.
                Bildmarker = New GMarkerGoogle(Werte, GMarkerGoogleType.blue)
                TOP_POI.Markers.Clear()
                TOP_POI.Markers.Add(Bildmarker)
                frmview.GMap1.Position = Werte
                frmview.GMap1.Zoom = TB.Value
                frmview.GMap1.Refresh()
                TOP_View.Markers.Clear()
                TOP_View.Markers.Add(Bildmarker)

            Else
                'Hier sollte der Track angezeigt werden

                Dim pfad As String = ss.Datenpfad & "\" & TSCordner.Text & "\" & e.Node.FullPath & ".gpx"
                ' Dir returns "" when the track file is missing. In that case only the route
                ' overlay is cleared and its markers stay.
                If Dir(pfad) <> "" Then
                    Debug.Print("Show: " & pfad)
                    CreateBack(pfad)
                Else
                    TOP_backs.Routes.Clear()
                End If
            End If

            '2. Bemerkung einlesen

            tDat = Teil1(Buffer, ".")
            If Dir(ss.Datenpfad & "\" & TSCordner.Text & "\" & tDat & ".txt") <> "" Then
                FileOpen(1, ss.Datenpfad & "\" & TSCordner.Text & "\" & tDat & ".txt", OpenMode.Input)
                ' Only the first line of the remark file is read.
                If Not EOF(1) Then Badd = LineInput(1)
                FileClose(1)
                txtcom.Text = Badd
            Else
                txtcom.Text = "Keine Bemerkung vorhanden"
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub EinstellungenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungenToolStripMenuItem1.Click
        frmsettings.Show()
    End Sub

    ''' <summary>
    ''' Opens the add-image panel with empty fields and locks the folder choice, so the target
    ''' folder cannot change until the panel is closed by Button2 or Button4.
    ''' </summary>
    Private Sub EinzelbildToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinzelbildToolStripMenuItem.Click
        txtlat.Text = ""
        txtlng.Text = ""
        txtdesc.Text = ""
        txtbild.Text = ""

        GBADD.Visible = True

        txtmain.Text = "Bild nach <" & TSCordner.Text & "> hinzufügen"

        TSCordner.Enabled = False
    End Sub

    ''' <summary>
    ''' Saves the image chosen in the add panel by copying it into the current folder under a name
    ''' in the group+description#lat_lng.jpg form, then reloads the tree. A missing description
    ''' stops the save and colours the field orange.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim NewGruppe As String
        Dim Zieldatei As String

        Try
            If txtdesc.Text = "" Then
                MsgBox("Es wurde kein Name vergeben")
                txtdesc.BackColor = Color.Orange
                Exit Sub
            End If
            ' Input containing a degree sign is first passed through MakeGRADNORD and
            ' MakeGRADWEst. Plain decimal input is used as typed.
            If InStr(txtlat.Text, "°") > 0 Then

                txtlat.Text = Trim(MakeGRADNORD(txtlat.Text))
                txtlng.Text = Trim(MakeGRADWEst(txtlng.Text))
            End If

            ' Dots become "!" so that the only "." left in the name comes before the extension.
            ' For example, group "Allgemein", description "Burg", 49.51 and 7.45 give
            ' "Allgemein+Burg#49!51_7!45".
            NewGruppe = cmbgruppe.Text & "+" & txtdesc.Text & "#" & Trim(Replace(txtlat.Text, ".", "!")) & "_" & Trim(Replace(txtlng.Text, ".", "!"))
            Zieldatei = txtbild.Text

            FileCopy(Zieldatei, ss.Datenpfad & "\" & TSCordner.Text & "\" & NewGruppe & ".jpg")

            TSCordner.Enabled = True
            ToDo = ""
            LoadData(TSCordner.Text)

        Catch ex As Exception
            ToDo = ""
        Finally
        End Try
        Try
            ' Expanding the remembered group is in its own Try, because bufferN may not exist in
            ' the reloaded tree.
            TreeView1.Nodes(bufferN).Expand()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Closes the add panel without saving and frees the folder choice again.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GBADD.Visible = False
        TSCordner.Enabled = True
    End Sub

    ''' <summary>
    ''' Appends a new group name to Gruppen.txt and reloads the combo box from the whole file.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim Z As String
        Z = CleanUTF(InputBox("Neuen Gruppennamen angeben")) & vbNewLine
        ' The name already has a line break added, so this rejects names shorter than two
        ' characters. For example, "AB" passes with length 4, but "A" fails with length 3.
        If Len(Z) < 2 + Len(vbNewLine) Then Exit Sub
        FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Append)
        Print(1, Z)
        FileClose(1)
        cmbgruppe.Items.Clear()
        FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Input)
        Do While Not EOF(1)
            cmbgruppe.Items.Add(LineInput(1))
        Loop
        FileClose(1)

    End Sub

    ''' <summary>
    ''' Turns an EXIF GPS coordinate into signed decimal degrees. The value item holds three
    ''' unsigned rationals (degrees, minutes, seconds) as numerator and denominator pairs at byte
    ''' offsets 0 to 20. The first byte of the reference item is a direction letter. For example,
    ''' 49/1, 30/1 and 36/1 give 49 + 30/60 + 36/3600 = 49.51, and a reference of "S" or "W" makes
    ''' it -49.51.
    ''' </summary>
    Private Function ExifGpsToFloat(ByVal propItemRef As System.Drawing.Imaging.PropertyItem, ByVal propItem As System.Drawing.Imaging.PropertyItem) As Single


        Dim degreesNumerator As UInt32 = BitConverter.ToUInt32(propItem.Value, 0)
        Dim degreesDenominator As UInt32 = BitConverter.ToUInt32(propItem.Value, 4)
        Dim degrees As Single = degreesNumerator / degreesDenominator

        Dim minutesNumerator As UInt32 = BitConverter.ToUInt32(propItem.Value, 8)
        Dim minutesDenominator As UInt32 = BitConverter.ToUInt32(propItem.Value, 12)
        Dim minutes As Single = minutesNumerator / minutesDenominator

        Dim secondsNumerator As UInt32 = BitConverter.ToUInt32(propItem.Value, 16)
        Dim secondsDenominator As UInt32 = BitConverter.ToUInt32(propItem.Value, 20)
        Dim seconds As Single = secondsNumerator / secondsDenominator

        ExifGpsToFloat = degrees + (minutes / 60) + (seconds / 3600)

        Dim gpsRef As String = System.Text.Encoding.ASCII.GetString(New Byte() {propItemRef.Value(0)}) 'N, S, E, or W
        If gpsRef = "S" OrElse gpsRef = "W" Then ExifGpsToFloat = -ExifGpsToFloat
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            'Ermitteln der Aufnahmekoordinaten
            Dim Datei As String
            Dim Gruppe As String
            Dim Lat As System.Drawing.Imaging.PropertyItem
            Dim lat2 As System.Drawing.Imaging.PropertyItem
            Dim Lat_raw As Double

            Dim Lng As System.Drawing.Imaging.PropertyItem
            Dim lng2 As System.Drawing.Imaging.PropertyItem
            Dim Lng_raw As Double

            Dim lng_final As String
            Dim lat_final As String
            Dim Werte As PointLatLng
            Dim MyImage As System.Drawing.Image
            Gruppe = "Allgemein" 'wenn ein einzelbild gewählt wird ist kein ORDNER vorhanden, deshalb wird immer Ordner=allgemein verwendet
            OFD.Filter = "Photo Datei|*.jpg"
            OFD.ShowDialog()
            Datei = OFD.FileName
            txtbild.Text = Datei
            If Len(Datei) < 3 Then Exit Sub

            MyImage = Image.FromFile(Datei)
            PB1.Image = MyImage

            Gruppe = cmbgruppe.Text

            ' Items 1 and 2 are passed as the reference and value pair for latitude, and items 3
            ' and 4 as the pair for longitude. GetPropertyItem throws when an item is absent,
            ' which leads to the Catch block.
            Lat = MyImage.GetPropertyItem(1)
            lat2 = MyImage.GetPropertyItem(2)

            Lat_raw = Val(ExifGpsToFloat(Lat, lat2))

            Lng = MyImage.GetPropertyItem(3)
            lng2 = MyImage.GetPropertyItem(4)

            Lng_raw = Val(ExifGpsToFloat(Lng, lng2))

            lng_final = Str(Lng_raw)
            lat_final = Str(Lat_raw)

            'GPS Position Controll
            If Lng_raw <> 0 Then
                txtlat.Text = lat_final
                txtlng.Text = lng_final
            End If
            ' Commas are turned into points before Val, because Val only accepts "." as the
            ' decimal separator.
            Werte.Lat = Val(Replace(txtlat.Text, ",", "."))
            Werte.Lng = Val(Replace(txtlng.Text, ",", "."))
            GMap1.Position = Werte
            GMap1.Zoom = 18

        Catch ex As Exception
            MsgBox("Es wurden keine Geodaten in den EXIF-Informationen gefunden" & vbNewLine & Err.Description & vbNewLine & "Bitte geben sie diese von hand ein!" & vbNewLine & "Oder durch einen Klick mit der linken Maustaste auf den Aufnahmeort auf der Karte", MsgBoxStyle.Critical)
            txtlat.Text = "N 49° DD.ddd"
            txtlng.Text = "E 007° DD.ddd"
            ToDo = "SET"
        End Try

    End Sub

    Private Sub TSCordner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSCordner.Click

    End Sub

    ''' <summary>
    ''' Every change of the folder text, by the user or by code such as ReadOrdner and
    ''' OrdnerAuswählen_Click, reloads the tree.
    ''' </summary>
    Private Sub TSCordner_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSCordner.TextChanged
        LoadData(TSCordner.Text)
    End Sub

    Private Sub TrackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackToolStripMenuItem.Click
        GBADD.Visible = False
        TSCordner.Enabled = True

        frmADDTrack.Show()

    End Sub
    ''' <summary>
    ''' Changes the description part of the selected image's name while keeping group and
    ''' coordinates. The image is copied to the new name and the old file deleted, its remark file
    ''' is renamed to match, and inside the group's .gpx file every occurrence of the old file name
    ''' is replaced with the new one.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem.Click
        Dim H As String

        Dim Lokale_ADR As String
        Dim A As String
        Dim B As String
        Dim B2 As String
        Dim C As String

        'Bildnamen ablesen
        Lokale_ADR = ss.Datenpfad & "\" & TSCordner.Text & "\"
        A = Teil1(Buffer, "+") 'Gruppe
        ' B is everything after "#", that is the coordinates and extension, so they carry over
        ' unchanged into the new name.
        B = Teil2(Buffer, "#")
        B2 = Teil2(Teil1(Buffer, "#"), "+") 'Beschreibung
        B2 = InputBox("Neuen Namen vergeben", "Umbenennen", B2)
        ' An empty answer, which is also what InputBox returns on Cancel, or an unchanged
        ' description leaves everything as it is.
        If B2 = "" Or B2 = Teil2(Teil1(Buffer, "#"), "+") Then Exit Sub
        B2 = A & "+" & B2 & "#" & B
        FileCopy(Lokale_ADR & Buffer, Lokale_ADR & B2)
        Kill(Lokale_ADR & Buffer)
        If Dir(Lokale_ADR & Teil1(Buffer, ".") & ".txt") <> "" Then Rename(Lokale_ADR & Teil1(Buffer, ".") & ".txt", Lokale_ADR & Teil1(B2, ".") & ".txt")

        'Umbenennen in der GPX Datei 

        If Dir(ss.Datenpfad & "\" & TSCordner.Text & "\" & A & ".gpx") <> "" Then
        ' The track is copied line by line into temp.gpx in the program folder using file numbers
        ' 1 and 2, with the file name replaced in each line. The temporary file is then copied
        ' back over the original.
        FileOpen(1, ss.Datenpfad & "\" & TSCordner.Text & "\" & A & ".gpx", OpenMode.Input)
        FileOpen(2, Application.StartupPath & "\temp.gpx", OpenMode.Output)
        Do While Not EOF(1)
            H = Replace(LineInput(1), Buffer, B2) & vbNewLine
            Debug.Print(H)
            Print(2, H)

        Loop
        FileClose(1)
        FileClose(2)

        'Umkopieren in Original GPX  

        C = Application.StartupPath & "\temp.gpx"
        FileCopy(C, ss.Datenpfad & "\" & TSCordner.Text & "\" & A & ".gpx")
        End If
        LoadData(TSCordner.Text)
        TreeView1.Nodes(bufferN).Expand()

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    ''' <summary>
    ''' Edits the first-line remark stored in the .txt file beside the selected image, offering the
    ''' current remark as the default. An empty answer, including Cancel, writes back the previous
    ''' remark.
    ''' </summary>
    Private Sub BemerkungVergebenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BemerkungVergebenToolStripMenuItem.Click
        Dim A As String
        Dim A2 As String
        Dim X As String
        Debug.Print("ww")
        A = "" 'Meldung
        X = Teil1(Buffer, ".")
        If Dir(ss.Datenpfad & "\" & TSCordner.Text & "\" & X & ".txt") <> "" Then
            FileOpen(1, ss.Datenpfad & "\" & TSCordner.Text & "\" & X & ".txt", OpenMode.Input)
            If Not EOF(1) Then A = LineInput(1)
            A2 = A
            FileClose(1)
        End If

        A = InputBox("Bitte Bemerkung vergeben", "Bemerkung", A)
        If A = "" Then A = A2
        FileOpen(1, ss.Datenpfad & "\" & TSCordner.Text & "\" & X & ".txt", OpenMode.Output)
        Print(1, A)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Creates a new subfolder in the data path and refreshes both folder lists. The drop-down menu
    ''' is cleared first so that AddFolders does not add entries twice.
    ''' </summary>
    Private Sub OrdnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdnerToolStripMenuItem.Click
        Dim Tmp As String
        Tmp = InputBox("Bitte einen neuen Namen für den zu erstellenden Ordner eingeben", "Neuer Ordner")
        If Tmp = "" Then Exit Sub
        MkDir(ss.Datenpfad & "\" & Tmp)
        ReadOrdner()
        ToolStripMenuItem2.DropDownItems.Clear()
        AddFolders()
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        ' Close is followed by End, which stops the whole process even if other forms are still
        ' open.
        Close()
        End
    End Sub

    Private Sub HTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
        HTMLExport()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            ' The zoom level is kept as text in the settings. Str puts a space in front of
            ' positive numbers and Trim removes it, so "12" becomes "13". The toolbar buttons
            ' below repeat this step.
            ss.zoom = Trim(Str(Val(ss.zoom) + 1))

            GMap1.Zoom = Val(ss.zoom)
            labzoom.Text = ss.zoom
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Try
            ss.zoom = Trim(Str(Val(ss.zoom) - 1))
            GMap1.Zoom = Val(ss.zoom)
            labzoom.Text = ss.zoom

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ÜberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberToolStripMenuItem.Click
        MsgBox("Phototagger: " & vbNewLine & vbNewLine & "Geodatengestütztes Photoalbum" & vbNewLine & vbNewLine & "Version: " & version & vbNewLine & vbNewLine & "M.Raltedor 2017" & vbNewLine & "http://www.raltedornet.de", MsgBoxStyle.Information)
    End Sub

    Private Sub OSMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OSMToolStripMenuItem.Click
        ' Each provider menu switches the main map and, when it is visible, the second window's
        ' map to the provider named in its code.
        GMap1.MapProvider = GMap.NET.MapProviders.OpenCycleMapProvider.Instance
        If frmview.Visible = True Then frmview.GMap1.MapProvider = GMap.NET.MapProviders.OpenCycleMapProvider.Instance
    End Sub

    Private Sub BINGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BINGToolStripMenuItem.Click
        GMap1.MapProvider = GMap.NET.MapProviders.OpenStreet4UMapProvider.Instance
        If frmview.Visible = True Then frmview.GMap1.MapProvider = GMap.NET.MapProviders.OpenStreet4UMapProvider.Instance

    End Sub

    Private Sub SatelitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatelitToolStripMenuItem.Click
        GMap1.MapProvider = GMap.NET.MapProviders.BingHybridMapProvider.Instance
        If frmview.Visible = True Then frmview.GMap1.MapProvider = GMap.NET.MapProviders.BingHybridMapProvider.Instance
    End Sub

    Private Sub GoogleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoogleToolStripMenuItem.Click
        GMap1.MapProvider = GMap.NET.MapProviders.GoogleMapProvider.Instance
        If frmview.Visible = True Then frmview.GMap1.MapProvider = GMap.NET.MapProviders.GoogleMapProvider.Instance
    End Sub

    Private Sub txtdesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdesc.TextChanged
        ' Clears the orange highlight that Button2 sets for a missing description once more than
        ' three characters have been typed.
        If Len(txtdesc.Text) > 3 Then txtdesc.BackColor = Color.White
    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click

    End Sub

    Private Sub GMap1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GMap1.Click

    End Sub

    Private Sub GMap1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles GMap1.Load

    End Sub

    Private Sub GMap1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GMap1.MouseClick
        If LCase(ToDo) = "set" Then
            Dim pos As PointLatLng
            Dim Klickmarker As GMarkerGoogle
            pos = GMap1.FromLocalToLatLng(e.X, e.Y)
            TOP_Click.Markers.Clear()
            Klickmarker = New GMarkerGoogle(pos, GMarkerGoogleType.red_big_stop)
            TOP_Click.Markers.Add(Klickmarker)
            txtlat.Text = Replace(pos.Lat.ToString, ",", ".")
            txtlng.Text = Replace(pos.Lng.ToString, ",", ".")
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected image to another group by renaming it. frmsetgruppe.ShowDialog is
    ''' expected to put the chosen name into NeueGruppe, and leaving it empty keeps the old group.
    ''' The remark file is renamed along with the image.
    ''' </summary>
    Private Sub GruToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GruToolStripMenuItem.Click

        Dim Lokale_ADR As String
        Dim A As String
        Dim B As String
        Dim B2 As String

        'Bildnamen ablesen
        Lokale_ADR = ss.Datenpfad & "\" & TSCordner.Text & "\"
        A = Teil1(Buffer, "+") 'Gruppe
        ' B is everything after "+", so description, coordinates and extension are kept. For
        ' example, "Allgemein+Burg#49!5_7!4.jpg" moved to "Privat" becomes
        ' "Privat+Burg#49!5_7!4.jpg".
        B = Teil2(Buffer, "+")
        NeueGruppe = ""
        frmsetgruppe.ShowDialog()
        If NeueGruppe = "" Then NeueGruppe = A
        B2 = NeueGruppe & "+" & B
        If B2 = Buffer Then Exit Sub
        FileCopy(Lokale_ADR & Buffer, Lokale_ADR & B2)
        Kill(Lokale_ADR & Buffer)
        If Dir(Lokale_ADR & Teil1(Buffer, ".") & ".txt") <> "" Then Rename(Lokale_ADR & Teil1(Buffer, ".") & ".txt", Lokale_ADR & Teil1(B2, ".") & ".txt")

        LoadData(TSCordner.Text)
        Try
            TreeView1.Nodes(bufferN).Expand()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        ' Deletes only the selected image file after a Yes answer. Its remark and the group's
        ' track are left in place.
        If MsgBox("Soll das Bild " & Buffer & " gelöscht werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Kill(ss.Datenpfad & "\" & TSCordner.Text & "\" & Buffer)

        LoadData(TSCordner.Text)
        Try
            TreeView1.Nodes(bufferN).Expand()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ZweitesBildfensterÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZweitesBildfensterÖffnenToolStripMenuItem.Click
    End Sub

    Private Sub ZeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeigenToolStripMenuItem.Click
        ' The grpst settings group is shown together with the second window, and both are hidden
        ' together by NichtZeigenToolStripMenuItem_Click.
        grpst.Visible = True
        frmview.Show()

        frmview.Visible = True

    End Sub

    Private Sub NichtZeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NichtZeigenToolStripMenuItem.Click
        Try
            grpst.Visible = False
            frmview.Show()

            frmview.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TB_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB.Scroll
        frmview.GMap1.Zoom = TB.Value

    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Sizes the second window's map in steps of 45 by 40 pixels and pins it to the
        ' bottom-right corner of that window. For example, a value of 10 gives 450x400.
        frmview.GMap1.Width = TrackBar1.Value * 45
        frmview.GMap1.Height = TrackBar1.Value * 40
        frmview.GMap1.Top = frmview.Height - frmview.GMap1.Height
        frmview.GMap1.Left = frmview.Width - frmview.GMap1.Width

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ss.zoom = Trim(Str(Val(ss.zoom) + 1))

            GMap1.Zoom = Val(ss.zoom)
            labzoom.Text = ss.zoom
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ss.zoom = Trim(Str(Val(ss.zoom) - 1))
            GMap1.Zoom = Val(ss.zoom)
            labzoom.Text = ss.zoom

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        frmview.Label1.Visible = CheckBox1.Checked
    End Sub

    Private Sub DatensicherungErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatensicherungErstellenToolStripMenuItem.Click
        Dim Zielordner As String
        FD.ShowDialog()
        Zielordner = FD.SelectedPath

        If MsgBox("Sollen alle Daten in " & Zielordner & " gesichert werden?" & vbNewLine & "Dies kann einige Minuten dauern.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


        ' The whole data path is copied into the chosen folder with CopyFolder, and the two True
        ' arguments are passed through unchanged.
        CopyFolder(ss.Datenpfad, Zielordner, True, True)
        MsgBox("Alle Daten in " & Zielordner & " gesichert", MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Copies every image of the selected image's group in the current folder into a chosen folder.
    ''' Each copy is named from the part before "#" with "+" replaced by "_", so
    ''' "Allgemein+Burg#49!5_7!4.jpg" becomes "Allgemein_Burg.jpg".
    ''' </summary>
    Private Sub AlsJPGDateienToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlsJPGDateienToolStripMenuItem.Click
        'Start export by selected Groupname==================================

        Dim Ordner As String
        Ordner = "D:\test"

        Dim StartBild As String
        Try
            StartBild = Buffer

            ' As in HTMLExport, a group part of "False" means no image is selected, and the copy
            ' stops.
            If Teil1(StartBild, "+") = "False" Then
                MsgBox("Wählen Sie eine Bilddatei einer Gruppe aus, um den gesamten Inhalt der Gruppe zu exportieren")
                Return
            End If


            If MsgBox("Exportieren aller Bilder der Gruppe: " & Teil1(StartBild, "+") & " ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            FD.Description = "Ordner auswählen in dem die Bilder gespeichert werden soll"
            FD.ShowDialog()
            Ordner = FD.SelectedPath

            If Ordner = "" Then Return

            For Each Datei In IO.Directory.GetFiles(ss.Datenpfad & "\" & TSCordner.Text)

                'find all files of the group
                If LCase(IO.Path.GetExtension(Datei)) = ".jpg" Then
                    If Teil1(IO.Path.GetFileName(Datei), "+") = Teil1(StartBild, "+") Then
                        ' Two images in the group with the same description get the same target
                        ' name.
                        FileCopy(Datei, Ordner & "\" & Replace(Teil1(IO.Path.GetFileName(Datei), "#"), "+", "_") & ".jpg")
                    End If
                End If

            Next


            Visible = True
            TopMost = False
            MsgBox("Alle Bilder der Gruppe nach " & Ordner & "kopiert", MsgBoxStyle.OkOnly)


        Catch ex As Exception
            TopMost = False
            MsgBox(Err.Description)
            FileClose(1)
        Finally
        End Try

    End Sub
End Class
