<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmADDTrack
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EditID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgbilder = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txttrack = New System.Windows.Forms.TextBox()
        Me.txtbilder = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.UD = New System.Windows.Forms.NumericUpDown()
        Me.pb = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PBPunkte = New System.Windows.Forms.ProgressBar()
        Me.pbBilder = New System.Windows.Forms.ProgressBar()
        Me.txtziel = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbilder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DG
        '
        Me.DG.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column8, Me.Column9, Me.Column5, Me.Column6, Me.Column10, Me.Column7, Me.EditID, Me.Column13, Me.Column14})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG.DefaultCellStyle = DataGridViewCellStyle2
        Me.DG.GridColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DG.Location = New System.Drawing.Point(3, 90)
        Me.DG.MultiSelect = False
        Me.DG.Name = "DG"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DG.RowHeadersVisible = False
        Me.DG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DG.Size = New System.Drawing.Size(248, 379)
        Me.DG.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Zeit"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "Lat"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.HeaderText = "Lon"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "Höhe"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 80
        '
        'Column8
        '
        Me.Column8.HeaderText = "Strecke"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 80
        '
        'Column9
        '
        Me.Column9.HeaderText = "TimeStep"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Geschwindigkeit"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 80
        '
        'Column6
        '
        Me.Column6.HeaderText = "  Beschleunigung"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 80
        '
        'Column10
        '
        Me.Column10.HeaderText = "Strecke Total"
        Me.Column10.Name = "Column10"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Bemerkung"
        Me.Column7.Name = "Column7"
        '
        'EditID
        '
        Me.EditID.HeaderText = "ID"
        Me.EditID.Name = "EditID"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Strecke3D"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "BILD"
        Me.Column14.Name = "Column14"
        '
        'dgbilder
        '
        Me.dgbilder.BackgroundColor = System.Drawing.Color.White
        Me.dgbilder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbilder.ColumnHeadersVisible = False
        Me.dgbilder.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.dgbilder.GridColor = System.Drawing.Color.White
        Me.dgbilder.Location = New System.Drawing.Point(270, 10)
        Me.dgbilder.Name = "dgbilder"
        Me.dgbilder.RowHeadersVisible = False
        Me.dgbilder.Size = New System.Drawing.Size(283, 236)
        Me.dgbilder.TabIndex = 2
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "C"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 20
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Bilder"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Zeit"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(168, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 21)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Track Laden"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txttrack
        '
        Me.txttrack.Location = New System.Drawing.Point(8, 10)
        Me.txttrack.Name = "txttrack"
        Me.txttrack.Size = New System.Drawing.Size(154, 20)
        Me.txttrack.TabIndex = 4
        '
        'txtbilder
        '
        Me.txtbilder.Location = New System.Drawing.Point(8, 37)
        Me.txtbilder.Name = "txtbilder"
        Me.txtbilder.Size = New System.Drawing.Size(154, 20)
        Me.txtbilder.TabIndex = 6
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(169, 36)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 21)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Bilder Laden"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(60, 484)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(190, 20)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "Zeitstempel verschieben"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'UD
        '
        Me.UD.Location = New System.Drawing.Point(12, 484)
        Me.UD.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UD.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.UD.Name = "UD"
        Me.UD.Size = New System.Drawing.Size(42, 20)
        Me.UD.TabIndex = 8
        '
        'pb
        '
        Me.pb.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pb.Location = New System.Drawing.Point(270, 252)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(283, 217)
        Me.pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb.TabIndex = 9
        Me.pb.TabStop = False
        Me.pb.WaitOnLoad = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(459, 480)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(94, 29)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "Synchronisieren"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PBPunkte
        '
        Me.PBPunkte.Location = New System.Drawing.Point(270, 496)
        Me.PBPunkte.Name = "PBPunkte"
        Me.PBPunkte.Size = New System.Drawing.Size(182, 13)
        Me.PBPunkte.TabIndex = 12
        '
        'pbBilder
        '
        Me.pbBilder.Location = New System.Drawing.Point(270, 480)
        Me.pbBilder.Name = "pbBilder"
        Me.pbBilder.Size = New System.Drawing.Size(182, 13)
        Me.pbBilder.TabIndex = 11
        '
        'txtziel
        '
        Me.txtziel.Location = New System.Drawing.Point(8, 63)
        Me.txtziel.Name = "txtziel"
        Me.txtziel.Size = New System.Drawing.Size(154, 20)
        Me.txtziel.TabIndex = 14
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(168, 63)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(83, 21)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "Zieldatei"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'frmADDTrack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 516)
        Me.Controls.Add(Me.txtziel)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.PBPunkte)
        Me.Controls.Add(Me.pbBilder)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.UD)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.txtbilder)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txttrack)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dgbilder)
        Me.Controls.Add(Me.DG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmADDTrack"
        Me.Text = "Trackn hinzufügen"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbilder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EditID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgbilder As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txttrack As System.Windows.Forms.TextBox
    Friend WithEvents txtbilder As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents UD As System.Windows.Forms.NumericUpDown
    Friend WithEvents pb As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PBPunkte As System.Windows.Forms.ProgressBar
    Friend WithEvents pbBilder As System.Windows.Forms.ProgressBar
    Friend WithEvents txtziel As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
