<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btn_quellpfad = New System.Windows.Forms.Button()
        Me.lbl_uesquellpfad = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_pvastrumento = New System.Windows.Forms.Button()
        Me.lbl_uespvastrumento = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_aufnahmen = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_pvastrumento = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_benutzerdanwendungargzeigen = New System.Windows.Forms.Button()
        Me.txt_benutzerdanwendung = New System.Windows.Forms.TextBox()
        Me.lbl_uebenutzerdanwendungarguments = New System.Windows.Forms.Label()
        Me.lbl_benutzerdanwendung = New System.Windows.Forms.Label()
        Me.btn_benutzerdanwendung = New System.Windows.Forms.Button()
        Me.lbl_uebenutzerdanwendung = New System.Windows.Forms.Label()
        Me.lbl_projectx = New System.Windows.Forms.Label()
        Me.btn_projectx = New System.Windows.Forms.Button()
        Me.lbl_uesprojectx = New System.Windows.Forms.Label()
        Me.lbl_ueszielpfad = New System.Windows.Forms.Label()
        Me.btn_zielpfad = New System.Windows.Forms.Button()
        Me.lbl_zielpfad = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lbl_anwendungsauswahl = New System.Windows.Forms.Label()
        Me.lst_anwendungsauswahl = New System.Windows.Forms.ListBox()
        Me.lbl_aktionen = New System.Windows.Forms.Label()
        Me.cbx_aktiondanach = New System.Windows.Forms.CheckBox()
        Me.lst_aktion = New System.Windows.Forms.ListBox()
        Me.lbl_dateiendung = New System.Windows.Forms.Label()
        Me.lst_dateiendung = New System.Windows.Forms.ListBox()
        Me.cbx_dvbviewer = New System.Windows.Forms.CheckBox()
        Me.btn_loeschen = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_quellpfad
        '
        Me.btn_quellpfad.Location = New System.Drawing.Point(491, 17)
        Me.btn_quellpfad.Name = "btn_quellpfad"
        Me.btn_quellpfad.Size = New System.Drawing.Size(75, 23)
        Me.btn_quellpfad.TabIndex = 0
        Me.btn_quellpfad.Text = "auswählen"
        Me.btn_quellpfad.UseVisualStyleBackColor = True
        '
        'lbl_uesquellpfad
        '
        Me.lbl_uesquellpfad.AutoSize = True
        Me.lbl_uesquellpfad.Location = New System.Drawing.Point(7, 3)
        Me.lbl_uesquellpfad.Name = "lbl_uesquellpfad"
        Me.lbl_uesquellpfad.Size = New System.Drawing.Size(55, 13)
        Me.lbl_uesquellpfad.TabIndex = 7
        Me.lbl_uesquellpfad.Text = "Quellpfad:"
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(216, 341)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(75, 23)
        Me.btn_ok.TabIndex = 7
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_pvastrumento
        '
        Me.btn_pvastrumento.Location = New System.Drawing.Point(491, 111)
        Me.btn_pvastrumento.Name = "btn_pvastrumento"
        Me.btn_pvastrumento.Size = New System.Drawing.Size(75, 23)
        Me.btn_pvastrumento.TabIndex = 2
        Me.btn_pvastrumento.Text = "auswählen"
        Me.btn_pvastrumento.UseVisualStyleBackColor = True
        '
        'lbl_uespvastrumento
        '
        Me.lbl_uespvastrumento.AutoSize = True
        Me.lbl_uespvastrumento.Location = New System.Drawing.Point(7, 97)
        Me.lbl_uespvastrumento.Name = "lbl_uespvastrumento"
        Me.lbl_uespvastrumento.Size = New System.Drawing.Size(139, 13)
        Me.lbl_uespvastrumento.TabIndex = 11
        Me.lbl_uespvastrumento.Text = "PVAStrumento-Anwendung:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lbl_aufnahmen
        '
        Me.lbl_aufnahmen.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_aufnahmen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_aufnahmen.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lbl_aufnahmen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_aufnahmen.Location = New System.Drawing.Point(7, 19)
        Me.lbl_aufnahmen.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_aufnahmen.Name = "lbl_aufnahmen"
        Me.lbl_aufnahmen.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lbl_aufnahmen.Size = New System.Drawing.Size(478, 20)
        Me.lbl_aufnahmen.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(121, 48)
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.KopierenToolStripMenuItem.Text = "kopieren"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.LöschenToolStripMenuItem.Text = "löschen"
        '
        'lbl_pvastrumento
        '
        Me.lbl_pvastrumento.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_pvastrumento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_pvastrumento.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lbl_pvastrumento.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_pvastrumento.Location = New System.Drawing.Point(7, 113)
        Me.lbl_pvastrumento.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_pvastrumento.Name = "lbl_pvastrumento"
        Me.lbl_pvastrumento.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lbl_pvastrumento.Size = New System.Drawing.Size(478, 20)
        Me.lbl_pvastrumento.TabIndex = 13
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(593, 335)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.lbl_projectx)
        Me.TabPage1.Controls.Add(Me.btn_projectx)
        Me.TabPage1.Controls.Add(Me.lbl_uesprojectx)
        Me.TabPage1.Controls.Add(Me.lbl_ueszielpfad)
        Me.TabPage1.Controls.Add(Me.btn_zielpfad)
        Me.TabPage1.Controls.Add(Me.lbl_zielpfad)
        Me.TabPage1.Controls.Add(Me.lbl_uesquellpfad)
        Me.TabPage1.Controls.Add(Me.lbl_pvastrumento)
        Me.TabPage1.Controls.Add(Me.btn_quellpfad)
        Me.TabPage1.Controls.Add(Me.lbl_aufnahmen)
        Me.TabPage1.Controls.Add(Me.btn_pvastrumento)
        Me.TabPage1.Controls.Add(Me.lbl_uespvastrumento)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(585, 309)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Pfade"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_benutzerdanwendungargzeigen)
        Me.GroupBox1.Controls.Add(Me.txt_benutzerdanwendung)
        Me.GroupBox1.Controls.Add(Me.lbl_uebenutzerdanwendungarguments)
        Me.GroupBox1.Controls.Add(Me.lbl_benutzerdanwendung)
        Me.GroupBox1.Controls.Add(Me.btn_benutzerdanwendung)
        Me.GroupBox1.Controls.Add(Me.lbl_uebenutzerdanwendung)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 188)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(567, 116)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Benutzerdefinierte Anwendung"
        '
        'btn_benutzerdanwendungargzeigen
        '
        Me.btn_benutzerdanwendungargzeigen.Enabled = False
        Me.btn_benutzerdanwendungargzeigen.Location = New System.Drawing.Point(487, 78)
        Me.btn_benutzerdanwendungargzeigen.Name = "btn_benutzerdanwendungargzeigen"
        Me.btn_benutzerdanwendungargzeigen.Size = New System.Drawing.Size(75, 23)
        Me.btn_benutzerdanwendungargzeigen.TabIndex = 6
        Me.btn_benutzerdanwendungargzeigen.Text = "zeigen"
        Me.btn_benutzerdanwendungargzeigen.UseVisualStyleBackColor = True
        '
        'txt_benutzerdanwendung
        '
        Me.txt_benutzerdanwendung.Location = New System.Drawing.Point(4, 81)
        Me.txt_benutzerdanwendung.Name = "txt_benutzerdanwendung"
        Me.txt_benutzerdanwendung.Size = New System.Drawing.Size(478, 20)
        Me.txt_benutzerdanwendung.TabIndex = 5
        '
        'lbl_uebenutzerdanwendungarguments
        '
        Me.lbl_uebenutzerdanwendungarguments.AutoSize = True
        Me.lbl_uebenutzerdanwendungarguments.Location = New System.Drawing.Point(4, 64)
        Me.lbl_uebenutzerdanwendungarguments.Name = "lbl_uebenutzerdanwendungarguments"
        Me.lbl_uebenutzerdanwendungarguments.Size = New System.Drawing.Size(61, 13)
        Me.lbl_uebenutzerdanwendungarguments.TabIndex = 23
        Me.lbl_uebenutzerdanwendungarguments.Text = "Argumente:"
        '
        'lbl_benutzerdanwendung
        '
        Me.lbl_benutzerdanwendung.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_benutzerdanwendung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_benutzerdanwendung.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lbl_benutzerdanwendung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_benutzerdanwendung.Location = New System.Drawing.Point(4, 34)
        Me.lbl_benutzerdanwendung.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_benutzerdanwendung.Name = "lbl_benutzerdanwendung"
        Me.lbl_benutzerdanwendung.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lbl_benutzerdanwendung.Size = New System.Drawing.Size(478, 20)
        Me.lbl_benutzerdanwendung.TabIndex = 22
        '
        'btn_benutzerdanwendung
        '
        Me.btn_benutzerdanwendung.Location = New System.Drawing.Point(487, 31)
        Me.btn_benutzerdanwendung.Name = "btn_benutzerdanwendung"
        Me.btn_benutzerdanwendung.Size = New System.Drawing.Size(75, 23)
        Me.btn_benutzerdanwendung.TabIndex = 4
        Me.btn_benutzerdanwendung.Text = "auswählen"
        Me.btn_benutzerdanwendung.UseVisualStyleBackColor = True
        '
        'lbl_uebenutzerdanwendung
        '
        Me.lbl_uebenutzerdanwendung.AutoSize = True
        Me.lbl_uebenutzerdanwendung.Location = New System.Drawing.Point(4, 18)
        Me.lbl_uebenutzerdanwendung.Name = "lbl_uebenutzerdanwendung"
        Me.lbl_uebenutzerdanwendung.Size = New System.Drawing.Size(93, 13)
        Me.lbl_uebenutzerdanwendung.TabIndex = 21
        Me.lbl_uebenutzerdanwendung.Text = "Anwendungspfad:"
        '
        'lbl_projectx
        '
        Me.lbl_projectx.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_projectx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_projectx.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lbl_projectx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_projectx.Location = New System.Drawing.Point(7, 161)
        Me.lbl_projectx.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_projectx.Name = "lbl_projectx"
        Me.lbl_projectx.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lbl_projectx.Size = New System.Drawing.Size(478, 20)
        Me.lbl_projectx.TabIndex = 19
        '
        'btn_projectx
        '
        Me.btn_projectx.Location = New System.Drawing.Point(491, 159)
        Me.btn_projectx.Name = "btn_projectx"
        Me.btn_projectx.Size = New System.Drawing.Size(75, 23)
        Me.btn_projectx.TabIndex = 3
        Me.btn_projectx.Text = "auswählen"
        Me.btn_projectx.UseVisualStyleBackColor = True
        '
        'lbl_uesprojectx
        '
        Me.lbl_uesprojectx.AutoSize = True
        Me.lbl_uesprojectx.Location = New System.Drawing.Point(7, 145)
        Me.lbl_uesprojectx.Name = "lbl_uesprojectx"
        Me.lbl_uesprojectx.Size = New System.Drawing.Size(110, 13)
        Me.lbl_uesprojectx.TabIndex = 18
        Me.lbl_uesprojectx.Text = "ProjectX-Anwendung:"
        '
        'lbl_ueszielpfad
        '
        Me.lbl_ueszielpfad.AutoSize = True
        Me.lbl_ueszielpfad.Location = New System.Drawing.Point(7, 49)
        Me.lbl_ueszielpfad.Name = "lbl_ueszielpfad"
        Me.lbl_ueszielpfad.Size = New System.Drawing.Size(48, 13)
        Me.lbl_ueszielpfad.TabIndex = 15
        Me.lbl_ueszielpfad.Text = "Zielpfad:"
        '
        'btn_zielpfad
        '
        Me.btn_zielpfad.Location = New System.Drawing.Point(491, 63)
        Me.btn_zielpfad.Name = "btn_zielpfad"
        Me.btn_zielpfad.Size = New System.Drawing.Size(75, 23)
        Me.btn_zielpfad.TabIndex = 1
        Me.btn_zielpfad.Text = "auswählen"
        Me.btn_zielpfad.UseVisualStyleBackColor = True
        '
        'lbl_zielpfad
        '
        Me.lbl_zielpfad.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_zielpfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_zielpfad.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lbl_zielpfad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_zielpfad.Location = New System.Drawing.Point(7, 65)
        Me.lbl_zielpfad.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_zielpfad.Name = "lbl_zielpfad"
        Me.lbl_zielpfad.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lbl_zielpfad.Size = New System.Drawing.Size(478, 20)
        Me.lbl_zielpfad.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.lbl_anwendungsauswahl)
        Me.TabPage2.Controls.Add(Me.lst_anwendungsauswahl)
        Me.TabPage2.Controls.Add(Me.lbl_aktionen)
        Me.TabPage2.Controls.Add(Me.cbx_aktiondanach)
        Me.TabPage2.Controls.Add(Me.lst_aktion)
        Me.TabPage2.Controls.Add(Me.lbl_dateiendung)
        Me.TabPage2.Controls.Add(Me.lst_dateiendung)
        Me.TabPage2.Controls.Add(Me.cbx_dvbviewer)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(585, 309)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Modus"
        '
        'lbl_anwendungsauswahl
        '
        Me.lbl_anwendungsauswahl.AutoSize = True
        Me.lbl_anwendungsauswahl.Location = New System.Drawing.Point(3, 129)
        Me.lbl_anwendungsauswahl.Name = "lbl_anwendungsauswahl"
        Me.lbl_anwendungsauswahl.Size = New System.Drawing.Size(111, 13)
        Me.lbl_anwendungsauswahl.TabIndex = 8
        Me.lbl_anwendungsauswahl.Text = "Anwendungsauswahl:"
        '
        'lst_anwendungsauswahl
        '
        Me.lst_anwendungsauswahl.FormattingEnabled = True
        Me.lst_anwendungsauswahl.Items.AddRange(New Object() {"PVAStrumento", "ProjectX", "Benutzerdefinierte Anwendung"})
        Me.lst_anwendungsauswahl.Location = New System.Drawing.Point(6, 145)
        Me.lst_anwendungsauswahl.Name = "lst_anwendungsauswahl"
        Me.lst_anwendungsauswahl.Size = New System.Drawing.Size(190, 43)
        Me.lst_anwendungsauswahl.TabIndex = 4
        '
        'lbl_aktionen
        '
        Me.lbl_aktionen.AutoSize = True
        Me.lbl_aktionen.Location = New System.Drawing.Point(356, 34)
        Me.lbl_aktionen.Name = "lbl_aktionen"
        Me.lbl_aktionen.Size = New System.Drawing.Size(52, 13)
        Me.lbl_aktionen.TabIndex = 5
        Me.lbl_aktionen.Text = "Aktionen:"
        '
        'cbx_aktiondanach
        '
        Me.cbx_aktiondanach.AutoSize = True
        Me.cbx_aktiondanach.Location = New System.Drawing.Point(359, 7)
        Me.cbx_aktiondanach.Name = "cbx_aktiondanach"
        Me.cbx_aktiondanach.Size = New System.Drawing.Size(220, 17)
        Me.cbx_aktiondanach.TabIndex = 2
        Me.cbx_aktiondanach.Text = "Anschließend folgende Aktion ausführen:"
        Me.cbx_aktiondanach.UseVisualStyleBackColor = True
        '
        'lst_aktion
        '
        Me.lst_aktion.Enabled = False
        Me.lst_aktion.FormattingEnabled = True
        Me.lst_aktion.Items.AddRange(New Object() {"Benutzer abmelden", "Computer herunterfahren", "Computer sperren", "Ruhezustand/Standby", "autodemux beenden"})
        Me.lst_aktion.Location = New System.Drawing.Point(359, 50)
        Me.lst_aktion.Name = "lst_aktion"
        Me.lst_aktion.Size = New System.Drawing.Size(190, 69)
        Me.lst_aktion.TabIndex = 3
        '
        'lbl_dateiendung
        '
        Me.lbl_dateiendung.AutoSize = True
        Me.lbl_dateiendung.Location = New System.Drawing.Point(3, 34)
        Me.lbl_dateiendung.Name = "lbl_dateiendung"
        Me.lbl_dateiendung.Size = New System.Drawing.Size(71, 13)
        Me.lbl_dateiendung.TabIndex = 2
        Me.lbl_dateiendung.Text = "Dateiendung:"
        '
        'lst_dateiendung
        '
        Me.lst_dateiendung.Enabled = False
        Me.lst_dateiendung.FormattingEnabled = True
        Me.lst_dateiendung.Items.AddRange(New Object() {"*.ts (Transportstream)", "*.mpg (MPEG)"})
        Me.lst_dateiendung.Location = New System.Drawing.Point(6, 50)
        Me.lst_dateiendung.Name = "lst_dateiendung"
        Me.lst_dateiendung.Size = New System.Drawing.Size(190, 30)
        Me.lst_dateiendung.TabIndex = 1
        '
        'cbx_dvbviewer
        '
        Me.cbx_dvbviewer.AutoSize = True
        Me.cbx_dvbviewer.Location = New System.Drawing.Point(9, 7)
        Me.cbx_dvbviewer.Name = "cbx_dvbviewer"
        Me.cbx_dvbviewer.Size = New System.Drawing.Size(195, 17)
        Me.cbx_dvbviewer.TabIndex = 0
        Me.cbx_dvbviewer.Text = "DVBViewer-Dateinamenbereinigung"
        Me.cbx_dvbviewer.UseVisualStyleBackColor = True
        '
        'btn_loeschen
        '
        Me.btn_loeschen.Location = New System.Drawing.Point(303, 341)
        Me.btn_loeschen.Name = "btn_loeschen"
        Me.btn_loeschen.Size = New System.Drawing.Size(75, 23)
        Me.btn_loeschen.TabIndex = 8
        Me.btn_loeschen.Text = "löschen"
        Me.btn_loeschen.UseVisualStyleBackColor = True
        '
        'FrmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 369)
        Me.Controls.Add(Me.btn_loeschen)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmkonfig"
        Me.Text = "Konfiguration"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_quellpfad As System.Windows.Forms.Button
    Friend WithEvents lbl_uesquellpfad As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_pvastrumento As System.Windows.Forms.Button
    Friend WithEvents lbl_uespvastrumento As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lbl_aufnahmen As System.Windows.Forms.Label
    Friend WithEvents lbl_pvastrumento As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lst_dateiendung As System.Windows.Forms.ListBox
    Friend WithEvents cbx_dvbviewer As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_dateiendung As System.Windows.Forms.Label
    Friend WithEvents lbl_ueszielpfad As System.Windows.Forms.Label
    Friend WithEvents btn_zielpfad As System.Windows.Forms.Button
    Friend WithEvents lbl_zielpfad As System.Windows.Forms.Label
    Friend WithEvents lbl_aktionen As System.Windows.Forms.Label
    Friend WithEvents cbx_aktiondanach As System.Windows.Forms.CheckBox
    Friend WithEvents lst_aktion As System.Windows.Forms.ListBox
    Friend WithEvents lbl_projectx As System.Windows.Forms.Label
    Friend WithEvents btn_projectx As System.Windows.Forms.Button
    Friend WithEvents lbl_uesprojectx As System.Windows.Forms.Label
    Friend WithEvents lbl_anwendungsauswahl As System.Windows.Forms.Label
    Friend WithEvents lst_anwendungsauswahl As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_uebenutzerdanwendungarguments As System.Windows.Forms.Label
    Friend WithEvents lbl_benutzerdanwendung As System.Windows.Forms.Label
    Friend WithEvents btn_benutzerdanwendung As System.Windows.Forms.Button
    Friend WithEvents lbl_uebenutzerdanwendung As System.Windows.Forms.Label
    Friend WithEvents txt_benutzerdanwendung As System.Windows.Forms.TextBox
    Friend WithEvents btn_benutzerdanwendungargzeigen As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_loeschen As System.Windows.Forms.Button

End Class
