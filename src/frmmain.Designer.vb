<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.grpst = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TB = New System.Windows.Forms.TrackBar()
        Me.txtcom = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSS1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BemerkungVergebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GruToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.GMap1 = New GMap.NET.WindowsForms.GMapControl()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinzelbildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsJPGDateienToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatensicherungErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KartenZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KartenartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OSMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BINGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SatelitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZweitesBildfensterÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NichtZeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSCordner = New System.Windows.Forms.ToolStripComboBox()
        Me.FD = New System.Windows.Forms.FolderBrowserDialog()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.GBADD = New System.Windows.Forms.GroupBox()
        Me.txtmain = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmbgruppe = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtlng = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtlat = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdesc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtbild = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.labzoom = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.grpst.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GBADD.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grpst)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtcom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(982, 628)
        Me.SplitContainer1.SplitterDistance = 327
        Me.SplitContainer1.TabIndex = 0
        '
        'grpst
        '
        Me.grpst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpst.Controls.Add(Me.CheckBox1)
        Me.grpst.Controls.Add(Me.Label7)
        Me.grpst.Controls.Add(Me.TrackBar1)
        Me.grpst.Controls.Add(Me.Label6)
        Me.grpst.Controls.Add(Me.TB)
        Me.grpst.Location = New System.Drawing.Point(4, 424)
        Me.grpst.Name = "grpst"
        Me.grpst.Size = New System.Drawing.Size(317, 157)
        Me.grpst.TabIndex = 21
        Me.grpst.TabStop = False
        Me.grpst.Text = "Bildfenster Steurung"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(14, 124)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(121, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Bildnahme anzeigen"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Größe"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(55, 79)
        Me.TrackBar1.Maximum = 19
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(238, 45)
        Me.TrackBar1.TabIndex = 2
        Me.TrackBar1.Value = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Zoom"
        '
        'TB
        '
        Me.TB.Location = New System.Drawing.Point(55, 28)
        Me.TB.Maximum = 19
        Me.TB.Minimum = 1
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(238, 45)
        Me.TB.TabIndex = 0
        Me.TB.Value = 9
        '
        'txtcom
        '
        Me.txtcom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtcom.Location = New System.Drawing.Point(0, 583)
        Me.txtcom.Name = "txtcom"
        Me.txtcom.Size = New System.Drawing.Size(322, 20)
        Me.txtcom.TabIndex = 20
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSS1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 606)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(327, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSS1
        '
        Me.TSS1.Name = "TSS1"
        Me.TSS1.Size = New System.Drawing.Size(73, 17)
        Me.TSS1.Text = "Phototagger"
        '
        'TreeView1
        '
        Me.TreeView1.AllowDrop = True
        Me.TreeView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TreeView1.Location = New System.Drawing.Point(0, 3)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(246, 347)
        Me.TreeView1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UmbenennenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.BemerkungVergebenToolStripMenuItem, Me.GruToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(188, 92)
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Image = CType(resources.GetObject("UmbenennenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.UmbenennenToolStripMenuItem.Text = "Umbenennen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'BemerkungVergebenToolStripMenuItem
        '
        Me.BemerkungVergebenToolStripMenuItem.Image = CType(resources.GetObject("BemerkungVergebenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BemerkungVergebenToolStripMenuItem.Name = "BemerkungVergebenToolStripMenuItem"
        Me.BemerkungVergebenToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.BemerkungVergebenToolStripMenuItem.Text = "Bemerkung vergeben"
        '
        'GruToolStripMenuItem
        '
        Me.GruToolStripMenuItem.Name = "GruToolStripMenuItem"
        Me.GruToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.GruToolStripMenuItem.Text = "Gruppe ändern"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.PB1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GMap1)
        Me.SplitContainer2.Size = New System.Drawing.Size(651, 628)
        Me.SplitContainer2.SplitterDistance = 428
        Me.SplitContainer2.TabIndex = 0
        '
        'PB1
        '
        Me.PB1.BackColor = System.Drawing.Color.Black
        Me.PB1.Location = New System.Drawing.Point(3, 3)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(127, 82)
        Me.PB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB1.TabIndex = 0
        Me.PB1.TabStop = False
        Me.PB1.WaitOnLoad = True
        '
        'GMap1
        '
        Me.GMap1.AutoScroll = True
        Me.GMap1.BackColor = System.Drawing.Color.Red
        Me.GMap1.Bearing = 0.0!
        Me.GMap1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GMap1.CanDragMap = True
        Me.GMap1.EmptyTileColor = System.Drawing.Color.Navy
        Me.GMap1.GrayScaleMode = False
        Me.GMap1.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShow
        Me.GMap1.LevelsKeepInMemmory = 5
        Me.GMap1.Location = New System.Drawing.Point(3, 3)
        Me.GMap1.MarkersEnabled = True
        Me.GMap1.MaxZoom = 19
        Me.GMap1.MinZoom = 2
        Me.GMap1.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionAndCenter
        Me.GMap1.Name = "GMap1"
        Me.GMap1.NegativeMode = False
        Me.GMap1.PolygonsEnabled = True
        Me.GMap1.RetryLoadTile = 0
        Me.GMap1.RoutesEnabled = True
        Me.GMap1.ScaleMode = GMap.NET.WindowsForms.ScaleModes.[Integer]
        Me.GMap1.SelectedAreaFillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.GMap1.ShowTileGridLines = False
        Me.GMap1.Size = New System.Drawing.Size(465, 146)
        Me.GMap1.TabIndex = 2
        Me.GMap1.Zoom = 0.0R
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.EinstellungenToolStripMenuItem, Me.ToolStripMenuItem2, Me.TSCordner})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(982, 27)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ExportierenToolStripMenuItem, Me.BeendenToolStripMenuItem, Me.DatensicherungErstellenToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(46, 23)
        Me.ToolStripMenuItem1.Text = "Datei"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerToolStripMenuItem, Me.EinzelbildToolStripMenuItem, Me.TrackToolStripMenuItem})
        Me.NeuToolStripMenuItem.Image = CType(resources.GetObject("NeuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'OrdnerToolStripMenuItem
        '
        Me.OrdnerToolStripMenuItem.Image = CType(resources.GetObject("OrdnerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OrdnerToolStripMenuItem.Name = "OrdnerToolStripMenuItem"
        Me.OrdnerToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.OrdnerToolStripMenuItem.Text = "Ordner"
        '
        'EinzelbildToolStripMenuItem
        '
        Me.EinzelbildToolStripMenuItem.Image = CType(resources.GetObject("EinzelbildToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EinzelbildToolStripMenuItem.Name = "EinzelbildToolStripMenuItem"
        Me.EinzelbildToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.EinzelbildToolStripMenuItem.Text = "Einzelbild"
        '
        'TrackToolStripMenuItem
        '
        Me.TrackToolStripMenuItem.Image = CType(resources.GetObject("TrackToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TrackToolStripMenuItem.Name = "TrackToolStripMenuItem"
        Me.TrackToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.TrackToolStripMenuItem.Text = "Track"
        '
        'ExportierenToolStripMenuItem
        '
        Me.ExportierenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HTMLToolStripMenuItem, Me.AlsJPGDateienToolStripMenuItem})
        Me.ExportierenToolStripMenuItem.Image = CType(resources.GetObject("ExportierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportierenToolStripMenuItem.Name = "ExportierenToolStripMenuItem"
        Me.ExportierenToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.ExportierenToolStripMenuItem.Text = "Exportieren"
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.Image = CType(resources.GetObject("HTMLToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.HTMLToolStripMenuItem.Text = "HTML"
        '
        'AlsJPGDateienToolStripMenuItem
        '
        Me.AlsJPGDateienToolStripMenuItem.Image = CType(resources.GetObject("AlsJPGDateienToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlsJPGDateienToolStripMenuItem.Name = "AlsJPGDateienToolStripMenuItem"
        Me.AlsJPGDateienToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AlsJPGDateienToolStripMenuItem.Text = "Als JPG Dateien"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Image = CType(resources.GetObject("BeendenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'DatensicherungErstellenToolStripMenuItem
        '
        Me.DatensicherungErstellenToolStripMenuItem.Image = CType(resources.GetObject("DatensicherungErstellenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatensicherungErstellenToolStripMenuItem.Name = "DatensicherungErstellenToolStripMenuItem"
        Me.DatensicherungErstellenToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.DatensicherungErstellenToolStripMenuItem.Text = "Datensicherung erstellen"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungenToolStripMenuItem1, Me.KartenZoomToolStripMenuItem, Me.KartenartToolStripMenuItem, Me.ZweitesBildfensterÖffnenToolStripMenuItem, Me.ToolStripMenuItem8, Me.ÜberToolStripMenuItem})
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(90, 23)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'EinstellungenToolStripMenuItem1
        '
        Me.EinstellungenToolStripMenuItem1.Image = CType(resources.GetObject("EinstellungenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.EinstellungenToolStripMenuItem1.Name = "EinstellungenToolStripMenuItem1"
        Me.EinstellungenToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.EinstellungenToolStripMenuItem1.Text = "Einstellungen"
        '
        'KartenZoomToolStripMenuItem
        '
        Me.KartenZoomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem5, Me.ToolStripMenuItem4, Me.ToolStripMenuItem7})
        Me.KartenZoomToolStripMenuItem.Image = CType(resources.GetObject("KartenZoomToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KartenZoomToolStripMenuItem.Name = "KartenZoomToolStripMenuItem"
        Me.KartenZoomToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.KartenZoomToolStripMenuItem.Text = "Karten Zoom"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(185, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Oemplus), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItem5.Text = "(+)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(185, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemMinus), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripMenuItem7.Text = "( - )"
        '
        'KartenartToolStripMenuItem
        '
        Me.KartenartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OSMToolStripMenuItem, Me.BINGToolStripMenuItem, Me.SatelitToolStripMenuItem, Me.GoogleToolStripMenuItem})
        Me.KartenartToolStripMenuItem.Image = CType(resources.GetObject("KartenartToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KartenartToolStripMenuItem.Name = "KartenartToolStripMenuItem"
        Me.KartenartToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.KartenartToolStripMenuItem.Text = "Kartenart"
        '
        'OSMToolStripMenuItem
        '
        Me.OSMToolStripMenuItem.Name = "OSMToolStripMenuItem"
        Me.OSMToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.OSMToolStripMenuItem.Text = "OSM"
        '
        'BINGToolStripMenuItem
        '
        Me.BINGToolStripMenuItem.Name = "BINGToolStripMenuItem"
        Me.BINGToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.BINGToolStripMenuItem.Text = "BING"
        '
        'SatelitToolStripMenuItem
        '
        Me.SatelitToolStripMenuItem.Name = "SatelitToolStripMenuItem"
        Me.SatelitToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.SatelitToolStripMenuItem.Text = "Satelit"
        '
        'GoogleToolStripMenuItem
        '
        Me.GoogleToolStripMenuItem.Name = "GoogleToolStripMenuItem"
        Me.GoogleToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.GoogleToolStripMenuItem.Text = "Google"
        '
        'ZweitesBildfensterÖffnenToolStripMenuItem
        '
        Me.ZweitesBildfensterÖffnenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZeigenToolStripMenuItem, Me.NichtZeigenToolStripMenuItem})
        Me.ZweitesBildfensterÖffnenToolStripMenuItem.Image = CType(resources.GetObject("ZweitesBildfensterÖffnenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZweitesBildfensterÖffnenToolStripMenuItem.Name = "ZweitesBildfensterÖffnenToolStripMenuItem"
        Me.ZweitesBildfensterÖffnenToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ZweitesBildfensterÖffnenToolStripMenuItem.Text = "Zweites Bildfenster öffnen"
        '
        'ZeigenToolStripMenuItem
        '
        Me.ZeigenToolStripMenuItem.Image = CType(resources.GetObject("ZeigenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZeigenToolStripMenuItem.Name = "ZeigenToolStripMenuItem"
        Me.ZeigenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Space), System.Windows.Forms.Keys)
        Me.ZeigenToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ZeigenToolStripMenuItem.Text = "Zeigen"
        '
        'NichtZeigenToolStripMenuItem
        '
        Me.NichtZeigenToolStripMenuItem.Image = CType(resources.GetObject("NichtZeigenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NichtZeigenToolStripMenuItem.Name = "NichtZeigenToolStripMenuItem"
        Me.NichtZeigenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Space), System.Windows.Forms.Keys)
        Me.NichtZeigenToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.NichtZeigenToolStripMenuItem.Text = "Nicht Zeigen"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(211, 22)
        Me.ToolStripMenuItem8.Text = "    "
        '
        'ÜberToolStripMenuItem
        '
        Me.ÜberToolStripMenuItem.Image = CType(resources.GetObject("ÜberToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÜberToolStripMenuItem.Name = "ÜberToolStripMenuItem"
        Me.ÜberToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ÜberToolStripMenuItem.Text = "Über"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(74, 23)
        Me.ToolStripMenuItem2.Text = "     Ordner:"
        '
        'TSCordner
        '
        Me.TSCordner.Name = "TSCordner"
        Me.TSCordner.Size = New System.Drawing.Size(121, 23)
        '
        'OFD
        '
        Me.OFD.FileName = "OpenFileDialog1"
        '
        'GBADD
        '
        Me.GBADD.Controls.Add(Me.txtmain)
        Me.GBADD.Controls.Add(Me.Button4)
        Me.GBADD.Controls.Add(Me.cmbgruppe)
        Me.GBADD.Controls.Add(Me.Button3)
        Me.GBADD.Controls.Add(Me.Label5)
        Me.GBADD.Controls.Add(Me.Button2)
        Me.GBADD.Controls.Add(Me.Button1)
        Me.GBADD.Controls.Add(Me.txtlng)
        Me.GBADD.Controls.Add(Me.Label4)
        Me.GBADD.Controls.Add(Me.txtlat)
        Me.GBADD.Controls.Add(Me.Label3)
        Me.GBADD.Controls.Add(Me.txtdesc)
        Me.GBADD.Controls.Add(Me.Label2)
        Me.GBADD.Controls.Add(Me.txtbild)
        Me.GBADD.Controls.Add(Me.Label1)
        Me.GBADD.Location = New System.Drawing.Point(0, 25)
        Me.GBADD.Name = "GBADD"
        Me.GBADD.Size = New System.Drawing.Size(328, 173)
        Me.GBADD.TabIndex = 2
        Me.GBADD.TabStop = False
        '
        'txtmain
        '
        Me.txtmain.BackColor = System.Drawing.SystemColors.Control
        Me.txtmain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmain.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmain.Location = New System.Drawing.Point(6, 10)
        Me.txtmain.Name = "txtmain"
        Me.txtmain.Size = New System.Drawing.Size(316, 24)
        Me.txtmain.TabIndex = 28
        Me.txtmain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(269, 116)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(53, 46)
        Me.Button4.TabIndex = 27
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cmbgruppe
        '
        Me.cmbgruppe.FormattingEnabled = True
        Me.cmbgruppe.Location = New System.Drawing.Point(87, 63)
        Me.cmbgruppe.Name = "cmbgruppe"
        Me.cmbgruppe.Size = New System.Drawing.Size(175, 21)
        Me.cmbgruppe.TabIndex = 26
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(269, 65)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(53, 21)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "neu"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Gruppe"
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(211, 116)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(53, 46)
        Me.Button2.TabIndex = 23
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(269, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 21)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "......."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtlng
        '
        Me.txtlng.Location = New System.Drawing.Point(86, 142)
        Me.txtlng.Name = "txtlng"
        Me.txtlng.Size = New System.Drawing.Size(119, 20)
        Me.txtlng.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(56, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "lng:"
        '
        'txtlat
        '
        Me.txtlat.Location = New System.Drawing.Point(86, 116)
        Me.txtlat.Name = "txtlat"
        Me.txtlat.Size = New System.Drawing.Size(119, 20)
        Me.txtlat.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "lat:"
        '
        'txtdesc
        '
        Me.txtdesc.Location = New System.Drawing.Point(86, 90)
        Me.txtdesc.Name = "txtdesc"
        Me.txtdesc.Size = New System.Drawing.Size(236, 20)
        Me.txtdesc.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Beschreibung"
        '
        'txtbild
        '
        Me.txtbild.Location = New System.Drawing.Point(86, 40)
        Me.txtbild.Name = "txtbild"
        Me.txtbild.Size = New System.Drawing.Size(177, 20)
        Me.txtbild.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Bilddatei"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripButton2, Me.labzoom, Me.ToolStripButton1, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(349, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(151, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(74, 22)
        Me.ToolStripLabel1.Text = "Kartenzoom:"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'labzoom
        '
        Me.labzoom.Name = "labzoom"
        Me.labzoom.Size = New System.Drawing.Size(13, 22)
        Me.labzoom.Text = "0"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'frmmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(982, 655)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GBADD)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmmain"
        Me.Text = "Phototagger 1.2"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.grpst.ResumeLayout(False)
        Me.grpst.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GBADD.ResumeLayout(False)
        Me.GBADD.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents GMap1 As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSS1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinzelbildToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GBADD As System.Windows.Forms.GroupBox
    Friend WithEvents cmbgruppe As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtlng As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtlat As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtdesc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtbild As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TSCordner As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtmain As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UmbenennenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BemerkungVergebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtcom As System.Windows.Forms.TextBox
    Friend WithEvents OrdnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KartenZoomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KartenartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OSMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BINGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SatelitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoogleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GruToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZweitesBildfensterÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NichtZeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpst As System.Windows.Forms.GroupBox
    Friend WithEvents TB As System.Windows.Forms.TrackBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents labzoom As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DatensicherungErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlsJPGDateienToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
