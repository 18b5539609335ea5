<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsettings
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLON = New System.Windows.Forms.TextBox()
        Me.txtLAT = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbgeschwindigkeit = New System.Windows.Forms.ComboBox()
        Me.cmbEntfernung = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Netzwerkeinstellungen = New System.Windows.Forms.GroupBox()
        Me.chkproxy = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtport = New System.Windows.Forms.TextBox()
        Me.txtip = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbKartentyp = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtdatenpfad = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtZoom = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Netzwerkeinstellungen.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtLON)
        Me.GroupBox1.Controls.Add(Me.txtLAT)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 77)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Heimkoordinaten"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "LON"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "LAT"
        '
        'txtLON
        '
        Me.txtLON.Location = New System.Drawing.Point(39, 47)
        Me.txtLON.Name = "txtLON"
        Me.txtLON.Size = New System.Drawing.Size(112, 20)
        Me.txtLON.TabIndex = 1
        '
        'txtLAT
        '
        Me.txtLAT.Location = New System.Drawing.Point(39, 21)
        Me.txtLAT.Name = "txtLAT"
        Me.txtLAT.Size = New System.Drawing.Size(112, 20)
        Me.txtLAT.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbgeschwindigkeit)
        Me.GroupBox2.Controls.Add(Me.cmbEntfernung)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(199, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(219, 50)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Einheiten"
        '
        'cmbgeschwindigkeit
        '
        Me.cmbgeschwindigkeit.FormattingEnabled = True
        Me.cmbgeschwindigkeit.Location = New System.Drawing.Point(120, 46)
        Me.cmbgeschwindigkeit.Name = "cmbgeschwindigkeit"
        Me.cmbgeschwindigkeit.Size = New System.Drawing.Size(70, 21)
        Me.cmbgeschwindigkeit.TabIndex = 7
        Me.cmbgeschwindigkeit.Visible = False
        '
        'cmbEntfernung
        '
        Me.cmbEntfernung.FormattingEnabled = True
        Me.cmbEntfernung.Location = New System.Drawing.Point(120, 20)
        Me.cmbEntfernung.Name = "cmbEntfernung"
        Me.cmbEntfernung.Size = New System.Drawing.Size(70, 21)
        Me.cmbEntfernung.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Geschwindigkeit"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Entfernung"
        '
        'Netzwerkeinstellungen
        '
        Me.Netzwerkeinstellungen.Controls.Add(Me.chkproxy)
        Me.Netzwerkeinstellungen.Controls.Add(Me.Label5)
        Me.Netzwerkeinstellungen.Controls.Add(Me.Label6)
        Me.Netzwerkeinstellungen.Controls.Add(Me.txtport)
        Me.Netzwerkeinstellungen.Controls.Add(Me.txtip)
        Me.Netzwerkeinstellungen.Location = New System.Drawing.Point(12, 104)
        Me.Netzwerkeinstellungen.Name = "Netzwerkeinstellungen"
        Me.Netzwerkeinstellungen.Size = New System.Drawing.Size(180, 105)
        Me.Netzwerkeinstellungen.TabIndex = 4
        Me.Netzwerkeinstellungen.TabStop = False
        Me.Netzwerkeinstellungen.Text = "Netzwerk"
        '
        'chkproxy
        '
        Me.chkproxy.AutoSize = True
        Me.chkproxy.Location = New System.Drawing.Point(11, 26)
        Me.chkproxy.Name = "chkproxy"
        Me.chkproxy.Size = New System.Drawing.Size(128, 17)
        Me.chkproxy.TabIndex = 4
        Me.chkproxy.Text = "Proxyserver benutzen"
        Me.chkproxy.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Proxy Port"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Proxy Adresse"
        '
        'txtport
        '
        Me.txtport.Location = New System.Drawing.Point(88, 75)
        Me.txtport.Name = "txtport"
        Me.txtport.Size = New System.Drawing.Size(80, 20)
        Me.txtport.TabIndex = 1
        '
        'txtip
        '
        Me.txtip.Location = New System.Drawing.Point(88, 49)
        Me.txtip.Name = "txtip"
        Me.txtip.Size = New System.Drawing.Size(80, 20)
        Me.txtip.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtZoom)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.cmbKartentyp)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(199, 68)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(216, 83)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Karteneinstellungen"
        '
        'cmbKartentyp
        '
        Me.cmbKartentyp.FormattingEnabled = True
        Me.cmbKartentyp.Location = New System.Drawing.Point(69, 24)
        Me.cmbKartentyp.Name = "cmbKartentyp"
        Me.cmbKartentyp.Size = New System.Drawing.Size(141, 21)
        Me.cmbKartentyp.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Kartentyp"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(333, 215)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 35)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.txtdatenpfad)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(202, 157)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(216, 52)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Systemsettings"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Datenpfad"
        '
        'txtdatenpfad
        '
        Me.txtdatenpfad.Location = New System.Drawing.Point(64, 22)
        Me.txtdatenpfad.Name = "txtdatenpfad"
        Me.txtdatenpfad.Size = New System.Drawing.Size(109, 20)
        Me.txtdatenpfad.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(179, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(28, 18)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "...."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Zoomstufe"
        '
        'txtZoom
        '
        Me.txtZoom.Location = New System.Drawing.Point(69, 54)
        Me.txtZoom.Name = "txtZoom"
        Me.txtZoom.Size = New System.Drawing.Size(32, 20)
        Me.txtZoom.TabIndex = 9
        Me.txtZoom.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(107, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "1 - 17"
        '
        'frmsettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 259)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Netzwerkeinstellungen)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmsettings"
        Me.Text = "frmsettings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Netzwerkeinstellungen.ResumeLayout(False)
        Me.Netzwerkeinstellungen.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLON As System.Windows.Forms.TextBox
    Friend WithEvents txtLAT As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbgeschwindigkeit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEntfernung As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Netzwerkeinstellungen As System.Windows.Forms.GroupBox
    Friend WithEvents chkproxy As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtport As System.Windows.Forms.TextBox
    Friend WithEvents txtip As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbKartentyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtdatenpfad As System.Windows.Forms.TextBox
    Friend WithEvents txtZoom As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
