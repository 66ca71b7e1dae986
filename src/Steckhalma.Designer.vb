<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Steckhalma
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuesSpiel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.Import = New System.Windows.Forms.ToolStripMenuItem()
        Me.Beenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeitgeberintervalWählen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sekunden3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sekunden5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZugvorführungStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZugvorführungHalt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZugvorführungFortsetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NutzungsvereinbarungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinführungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button75 = New System.Windows.Forms.Button()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.ZugZurück = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.DarkTurquoise
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(564, 24)
        Me.MenuStrip1.TabIndex = 33
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuesSpiel, Me.Export, Me.Import, Me.Beenden})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'NeuesSpiel
        '
        Me.NeuesSpiel.Name = "NeuesSpiel"
        Me.NeuesSpiel.Size = New System.Drawing.Size(152, 22)
        Me.NeuesSpiel.Text = "Neues Spiel"
        '
        'Export
        '
        Me.Export.Name = "Export"
        Me.Export.Size = New System.Drawing.Size(152, 22)
        Me.Export.Text = "Export"
        '
        'Import
        '
        Me.Import.Name = "Import"
        Me.Import.Size = New System.Drawing.Size(152, 22)
        Me.Import.Text = "Import"
        '
        'Beenden
        '
        Me.Beenden.Name = "Beenden"
        Me.Beenden.Size = New System.Drawing.Size(152, 22)
        Me.Beenden.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZeitgeberintervalWählen, Me.ZugvorführungStart, Me.ZugvorführungHalt, Me.ZugvorführungFortsetzen})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'ZeitgeberintervalWählen
        '
        Me.ZeitgeberintervalWählen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sekunden3, Me.Sekunden5})
        Me.ZeitgeberintervalWählen.Name = "ZeitgeberintervalWählen"
        Me.ZeitgeberintervalWählen.Size = New System.Drawing.Size(213, 22)
        Me.ZeitgeberintervalWählen.Text = "Zeitgeberinterval wählen"
        Me.ZeitgeberintervalWählen.ToolTipText = "Zeitabstand zwischen zwei Zügen bei der automatischen Zugvorführung vorgeben"
        '
        'Sekunden3
        '
        Me.Sekunden3.Name = "Sekunden3"
        Me.Sekunden3.Size = New System.Drawing.Size(135, 22)
        Me.Sekunden3.Text = "3 Sekunden"
        '
        'Sekunden5
        '
        Me.Sekunden5.Name = "Sekunden5"
        Me.Sekunden5.Size = New System.Drawing.Size(135, 22)
        Me.Sekunden5.Text = "5 Sekunden"
        '
        'ZugvorführungStart
        '
        Me.ZugvorführungStart.Name = "ZugvorführungStart"
        Me.ZugvorführungStart.Size = New System.Drawing.Size(213, 22)
        Me.ZugvorführungStart.Text = "Zugvorführung starten"
        Me.ZugvorführungStart.ToolTipText = "Automatische Zugvorführung bei Zug 1 starten"
        '
        'ZugvorführungHalt
        '
        Me.ZugvorführungHalt.Name = "ZugvorführungHalt"
        Me.ZugvorführungHalt.Size = New System.Drawing.Size(213, 22)
        Me.ZugvorführungHalt.Text = "Zugvorführung anhalten"
        Me.ZugvorführungHalt.ToolTipText = "Automatische Zugvorführung anhalten. Fortsetzung ist im " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Menüpunkt  ZUGVORFÜHRUNG FORTSETZEN möglich "
        '
        'ZugvorführungFortsetzen
        '
        Me.ZugvorführungFortsetzen.Name = "ZugvorführungFortsetzen"
        Me.ZugvorführungFortsetzen.Size = New System.Drawing.Size(213, 22)
        Me.ZugvorführungFortsetzen.Text = "Zugvorführung fortsetzen "
        Me.ZugvorführungFortsetzen.ToolTipText = "Zugvorführung ab dem letzten Haltepunkt wieder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aufnehmen"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NutzungsvereinbarungToolStripMenuItem, Me.EinführungToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'NutzungsvereinbarungToolStripMenuItem
        '
        Me.NutzungsvereinbarungToolStripMenuItem.Name = "NutzungsvereinbarungToolStripMenuItem"
        Me.NutzungsvereinbarungToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.NutzungsvereinbarungToolStripMenuItem.Text = "Nutzungsvereinbarung"
        '
        'EinführungToolStripMenuItem
        '
        Me.EinführungToolStripMenuItem.Name = "EinführungToolStripMenuItem"
        Me.EinführungToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.EinführungToolStripMenuItem.Text = "Einführung"
        '
        'Timer1
        '
        '
        'Button75
        '
        Me.Button75.BackgroundImage = My.Resources.Resources.stein
        Me.Button75.Location = New System.Drawing.Point(306, 453)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(51, 49)
        Me.Button75.TabIndex = 32
        Me.Button75.UseVisualStyleBackColor = True
        '
        'Button74
        '
        Me.Button74.BackgroundImage = My.Resources.Resources.stein
        Me.Button74.Location = New System.Drawing.Point(249, 453)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(51, 49)
        Me.Button74.TabIndex = 31
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Button73
        '
        Me.Button73.BackgroundImage = My.Resources.Resources.stein
        Me.Button73.Location = New System.Drawing.Point(192, 453)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(51, 49)
        Me.Button73.TabIndex = 30
        Me.Button73.UseVisualStyleBackColor = True
        '
        'Button65
        '
        Me.Button65.BackgroundImage = My.Resources.Resources.stein
        Me.Button65.Location = New System.Drawing.Point(306, 398)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(51, 49)
        Me.Button65.TabIndex = 29
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.BackgroundImage = My.Resources.Resources.stein
        Me.Button64.Location = New System.Drawing.Point(249, 398)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(51, 49)
        Me.Button64.TabIndex = 28
        Me.Button64.UseVisualStyleBackColor = True
        '
        'Button63
        '
        Me.Button63.BackgroundImage = My.Resources.Resources.stein
        Me.Button63.Location = New System.Drawing.Point(192, 398)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(51, 49)
        Me.Button63.TabIndex = 27
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.BackgroundImage = My.Resources.Resources.stein
        Me.Button57.Location = New System.Drawing.Point(420, 343)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(51, 49)
        Me.Button57.TabIndex = 26
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.BackgroundImage = My.Resources.Resources.stein
        Me.Button56.Location = New System.Drawing.Point(363, 343)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(51, 49)
        Me.Button56.TabIndex = 25
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.BackgroundImage = My.Resources.Resources.stein
        Me.Button55.Location = New System.Drawing.Point(306, 343)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(51, 49)
        Me.Button55.TabIndex = 24
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.BackgroundImage = My.Resources.Resources.stein
        Me.Button54.Location = New System.Drawing.Point(249, 343)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(51, 49)
        Me.Button54.TabIndex = 23
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.BackgroundImage = My.Resources.Resources.stein
        Me.Button53.Location = New System.Drawing.Point(192, 343)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(51, 49)
        Me.Button53.TabIndex = 22
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.BackgroundImage = My.Resources.Resources.stein
        Me.Button52.Location = New System.Drawing.Point(135, 343)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(51, 49)
        Me.Button52.TabIndex = 21
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.BackgroundImage = My.Resources.Resources.stein
        Me.Button51.Location = New System.Drawing.Point(78, 343)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(51, 49)
        Me.Button51.TabIndex = 20
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.BackgroundImage = My.Resources.Resources.stein
        Me.Button47.Location = New System.Drawing.Point(420, 288)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(51, 49)
        Me.Button47.TabIndex = 19
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.BackgroundImage = My.Resources.Resources.stein
        Me.Button46.Location = New System.Drawing.Point(363, 288)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(51, 49)
        Me.Button46.TabIndex = 18
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.BackgroundImage = My.Resources.Resources.stein
        Me.Button45.Location = New System.Drawing.Point(306, 288)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(51, 49)
        Me.Button45.TabIndex = 17
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.BackgroundImage = My.Resources.Resources.stein2
        Me.Button44.Location = New System.Drawing.Point(249, 288)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(51, 49)
        Me.Button44.TabIndex = 16
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.BackgroundImage = My.Resources.Resources.stein
        Me.Button43.Location = New System.Drawing.Point(192, 288)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(51, 49)
        Me.Button43.TabIndex = 15
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.BackgroundImage = My.Resources.Resources.stein
        Me.Button42.Location = New System.Drawing.Point(135, 288)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(51, 49)
        Me.Button42.TabIndex = 14
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.BackgroundImage = My.Resources.Resources.stein
        Me.Button41.Location = New System.Drawing.Point(78, 288)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(51, 49)
        Me.Button41.TabIndex = 13
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.BackgroundImage = My.Resources.Resources.stein
        Me.Button37.Location = New System.Drawing.Point(420, 233)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(51, 49)
        Me.Button37.TabIndex = 12
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.BackgroundImage = My.Resources.Resources.stein
        Me.Button36.Location = New System.Drawing.Point(363, 233)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(51, 49)
        Me.Button36.TabIndex = 11
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.BackgroundImage = My.Resources.Resources.stein
        Me.Button35.Location = New System.Drawing.Point(306, 233)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(51, 49)
        Me.Button35.TabIndex = 10
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.BackgroundImage = My.Resources.Resources.stein
        Me.Button34.Location = New System.Drawing.Point(249, 233)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(51, 49)
        Me.Button34.TabIndex = 9
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.BackgroundImage = My.Resources.Resources.stein
        Me.Button33.Location = New System.Drawing.Point(192, 233)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(51, 49)
        Me.Button33.TabIndex = 8
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.BackgroundImage = My.Resources.Resources.stein
        Me.Button32.Location = New System.Drawing.Point(135, 233)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(51, 49)
        Me.Button32.TabIndex = 7
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.SteelBlue
        Me.Button31.BackgroundImage = My.Resources.Resources.stein
        Me.Button31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button31.Location = New System.Drawing.Point(78, 233)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(51, 49)
        Me.Button31.TabIndex = 6
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackgroundImage = My.Resources.Resources.stein
        Me.Button25.Location = New System.Drawing.Point(306, 178)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(51, 49)
        Me.Button25.TabIndex = 5
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.BackgroundImage = My.Resources.Resources.stein
        Me.Button24.Location = New System.Drawing.Point(249, 178)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(51, 49)
        Me.Button24.TabIndex = 4
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.BackgroundImage = My.Resources.Resources.stein
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button23.Location = New System.Drawing.Point(192, 178)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(51, 49)
        Me.Button23.TabIndex = 3
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.BackgroundImage = My.Resources.Resources.stein
        Me.Button15.Location = New System.Drawing.Point(306, 123)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(51, 49)
        Me.Button15.TabIndex = 2
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.BackgroundImage = My.Resources.Resources.stein
        Me.Button14.Location = New System.Drawing.Point(249, 123)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(51, 49)
        Me.Button14.TabIndex = 1
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.SteelBlue
        Me.Button13.BackgroundImage = My.Resources.Resources.stein
        Me.Button13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button13.Location = New System.Drawing.Point(192, 123)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(51, 49)
        Me.Button13.TabIndex = 0
        Me.Button13.UseVisualStyleBackColor = False
        '
        'ZugZurück
        '
        Me.ZugZurück.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZugZurück.Location = New System.Drawing.Point(204, 537)
        Me.ZugZurück.Name = "ZugZurück"
        Me.ZugZurück.Size = New System.Drawing.Size(139, 31)
        Me.ZugZurück.TabIndex = 34
        Me.ZugZurück.Text = "Ein Zug zurück"
        Me.ZugZurück.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(253, 574)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(47, 29)
        Me.TextBox1.TabIndex = 35
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox1.WordWrap = False
        '
        'Steckhalma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(564, 625)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ZugZurück)
        Me.Controls.Add(Me.Button75)
        Me.Controls.Add(Me.Button74)
        Me.Controls.Add(Me.Button73)
        Me.Controls.Add(Me.Button65)
        Me.Controls.Add(Me.Button64)
        Me.Controls.Add(Me.Button63)
        Me.Controls.Add(Me.Button57)
        Me.Controls.Add(Me.Button56)
        Me.Controls.Add(Me.Button55)
        Me.Controls.Add(Me.Button54)
        Me.Controls.Add(Me.Button53)
        Me.Controls.Add(Me.Button52)
        Me.Controls.Add(Me.Button51)
        Me.Controls.Add(Me.Button47)
        Me.Controls.Add(Me.Button46)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button43)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Button41)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Steckhalma"
        Me.Text = "Steckhalma"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Button73 As System.Windows.Forms.Button
    Friend WithEvents Button74 As System.Windows.Forms.Button
    Friend WithEvents Button75 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuesSpiel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Beenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeitgeberintervalWählen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sekunden3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sekunden5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NutzungsvereinbarungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinführungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Import As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZugvorführungStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZugvorführungHalt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZugZurück As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ZugvorführungFortsetzen As System.Windows.Forms.ToolStripMenuItem

End Class
