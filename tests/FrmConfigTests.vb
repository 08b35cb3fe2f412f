''' <summary>
''' Drives FrmConfig and FrmMain through their default instances, each test in a fresh Workdir, and
''' checks how konfigdatei.cfg is read, checked, written and handed to the main window. The file has
''' eleven lines in a fixed order: source, destination, pvastrumento, projectx, own application and
''' its arguments, then the dvbviewer flag and its index, the aktiondanach flag and its index, and
''' anwendungsauswahl. An empty value is stored as "NA". Workdir.Answering answers the dialogs a
''' step opens and returns each message or title in turn. A dialog opened outside Answering fails
''' the test on Dispose.
''' </summary>
Public Class FrmConfigTests

    ''' <summary>
    ''' Expected when OK finds a path missing; the test below reaches it with a source but no
    ''' destination.
    ''' </summary>
    Private Const PfadFehlt As String = "Konfiguration unvollständig (Pfad nicht ausgewählt)!"
    ''' <summary>
    ''' Expected when the mode settings don't fit together, for example a checked dvbviewer box with
    ''' no file ending selected.
    ''' </summary>
    Private Const ModusFehlt As String = "Konfiguration unvollständig (keine Dateiendung, anschließende Aktion oder falsche Anwendung ausgewählt)!"

    <Fact>
    Public Sub Load_RestoresTheFileIntoBothForms()
        Using dir As New Workdir()
            ' NewFolder and NewFile create real entries under the temporary Path, so the existence
            ' checks in the load pass for them.
            Dim src = dir.NewFolder("aufnahmen"), dst = dir.NewFolder("ziel"), pva = dir.NewFile("pva.exe"), own = dir.NewFile("eigene.exe")
            ' "NA" marks the empty projectx line; "%qp %dn" is the argument template; the last
            ' five lines are the two flag/index pairs and anwendungsauswahl.
            IO.File.WriteAllLines("konfigdatei.cfg", {src, dst, pva, "NA", own, "%qp %dn", "True", "1", "True", "3", "2"})
            ' Workdir.Dispose sets both default instances to Nothing, so each test gets new forms
            ' here.
            Dim cfg = MyProject.Forms.FrmConfig, main = MyProject.Forms.FrmMain

            ' Showing the form runs its load, which reads the file into FrmConfig and passes the
            ' values on to FrmMain.
            cfg.Show()

            Assert.Equal({src, dst, pva, "", own, "%qp %dn"}, {cfg.lbl_aufnahmen.Text, cfg.lbl_zielpfad.Text, cfg.lbl_pvastrumento.Text, cfg.lbl_projectx.Text, cfg.lbl_benutzerdanwendung.Text, cfg.txt_benutzerdanwendung.Text})
            Assert.True(cfg.cbx_dvbviewer.Checked And cfg.cbx_aktiondanach.Checked)
            Assert.Equal({1, 3, 2}, {cfg.lst_dateiendung.SelectedIndex, cfg.lst_aktion.SelectedIndex, cfg.lst_anwendungsauswahl.SelectedIndex})
            ' projectx comes back as Nothing, not "". The arguments are translated once: "%qp %dn"
            ' becomes src & " %dn", because only the source path is known at this point.
            Assert.Equal({src, dst, pva, Nothing, own, src & " %dn"}, {main.LblSourcePath.Text, main.DestinationPath, main.pvastrumentopfad, main.projectxpfad, main.benutzerdanwendungpfad, main.benutzerdanwendungarg})
            Assert.True(main.dvbvieweraktiv And main.aktiondanachaktiv)
            ' FrmMain keeps these as Byte, so the expected array must be Byte too for Equal to
            ' match.
            Assert.Equal(New Byte() {1, 3, 2}, {main.dvbviewerdateiendung, main.aktiondanach, main.anwendungsauswahl})
        End Using
    End Sub

    <Fact>
    Public Sub Load_LeavesMissingFilesEmptyAndSwitchesBadValuesOff()
        Using dir As New Workdir()
            ' The pvastrumento path is absolute but was never created, so it counts as missing.
            IO.File.WriteAllLines("konfigdatei.cfg", {"", "", IO.Path.Combine(dir.Path, "fehlt.exe"), "NA", "NA", "NA", "True", "7", "ja", "1", "5"})
            Dim cfg = MyProject.Forms.FrmConfig, main = MyProject.Forms.FrmMain

            ' lesekonfigdatei is called directly, without Show, and still returns True even though
            ' several values are rejected below.
            Assert.True(cfg.lesekonfigdatei())

            Assert.Equal({"", "", "", "", ""}, {cfg.lbl_pvastrumento.Text, cfg.lbl_projectx.Text, cfg.lbl_benutzerdanwendung.Text, cfg.txt_benutzerdanwendung.Text, main.LblSourcePath.Text})
            Assert.Null(main.pvastrumentopfad)
            ' Index "7" lies outside the file-ending list, which turns dvbviewer off. "ja" does
            ' not parse as a Boolean, which turns aktiondanach off.
            Assert.False(cfg.cbx_dvbviewer.Checked Or main.dvbvieweraktiv Or cfg.cbx_aktiondanach.Checked Or main.aktiondanachaktiv)
            ' With "5", the list is left without a selection while FrmMain is handed 3.
            Assert.Equal(3, main.anwendungsauswahl)
            Assert.Equal(-1, cfg.lst_anwendungsauswahl.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub Load_WithoutFileReturnsFalseAndTellsUnlessSilenced()
        Using dir As New Workdir()
            Dim cfg = MyProject.Forms.FrmConfig, read As Boolean = True
            ' This call stays silent because Workdir set konfigdateifehlermeldung. A message here
            ' would go into the unexpected list and fail Dispose.
            Assert.False(cfg.lesekonfigdatei())

            MyProject.Forms.FrmMain.konfigdateifehlermeldung = False
            ' With the flag cleared, the failed read shows exactly one message box, and Answering
            ' returns its text.
            Assert.Equal({"Die Konfigurationsdatei (konfigdatei.cfg) konnte nicht gelesen werden!"}, dir.Answering(Sub() read = cfg.lesekonfigdatei(), Click("OK")))
            Assert.False(read)
        End Using
    End Sub

    ' Empty source and destination lines keep their slots. ProjectX needs no template.
    <Fact>
    Public Sub Ok_WithoutSourceAndDestinationReloadsEveryValueIntoItsField()
        Using dir As New Workdir()
            Dim px = dir.NewFile("projectx.jar"), cfg = MyProject.Forms.FrmConfig
            ' Removing the template shows that anwendungsauswahl 1 is accepted without it.
            IO.File.Delete("pvastrumento.tpl")
            cfg.Show()
            cfg.lbl_projectx.Text = px
            cfg.lst_anwendungsauswahl.SelectedIndex = 1
            ' OK saves the file and closes the form, so its default instance is replaced by the
            ' time it is next read.
            cfg.btn_ok.PerformClick()

            Dim again = MyProject.Forms.FrmConfig
            Assert.NotSame(cfg, again)
            ' The new instance loads konfigdatei.cfg again, so each field shows what OK wrote to
            ' its own line.
            again.Show()

            Assert.Equal({"", "", "", px, "", ""}, {again.lbl_aufnahmen.Text, again.lbl_zielpfad.Text, again.lbl_pvastrumento.Text, again.lbl_projectx.Text, again.lbl_benutzerdanwendung.Text, again.txt_benutzerdanwendung.Text})
            Assert.Equal(1, again.lst_anwendungsauswahl.SelectedIndex)
            Assert.Equal("", MyProject.Forms.FrmMain.LblSourcePath.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChooseFolder_PutsTheChosenFolderIntoItsLabel()
        Using dir As New Workdir()
            Dim src = dir.NewFolder("aufnahmen"), dst = dir.NewFolder("ziel"), cfg = MyProject.Forms.FrmConfig
            cfg.Show()

            cfg.FolderBrowserDialog1.SelectedPath = src
            ' Each folder dialog is answered with OK, which copies SelectedPath into that button's
            ' label.
            dir.Answering(Sub() cfg.btn_quellpfad.PerformClick(), Click("OK"))
            cfg.FolderBrowserDialog1.SelectedPath = dst
            dir.Answering(Sub() cfg.btn_zielpfad.PerformClick(), Click("OK"))
            cfg.FolderBrowserDialog1.SelectedPath = dir.Path
            ' Cancelling leaves the destination label as dst.
            dir.Answering(Sub() cfg.btn_zielpfad.PerformClick(), Click("Cancel"))

            Assert.Equal({src, dst}, {cfg.lbl_aufnahmen.Text, cfg.lbl_zielpfad.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ChooseApplication_PutsTheChosenFileIntoItsLabel()
        Using dir As New Workdir()
            Dim files = {dir.NewFile("pva.exe"), dir.NewFile("projectx.jar"), dir.NewFile("eigene.exe")}, cfg = MyProject.Forms.FrmConfig
            cfg.Show()
            ' Else Mono opens the folder of an earlier run, which is gone.
            cfg.OpenFileDialog1.InitialDirectory = dir.Path
            Dim buttons = {cfg.btn_pvastrumento, cfg.btn_projectx, cfg.btn_benutzerdanwendung}

            For i = 0 To 2
                Dim button = buttons(i)
                ' Each button opens one file dialog titled "Open". OpenFile types the full path as
                ' the name and confirms it.
                Assert.Equal({"Open"}, dir.Answering(Sub() button.PerformClick(), OpenFile(files(i))))
            Next

            Assert.Equal(files, {cfg.lbl_pvastrumento.Text, cfg.lbl_projectx.Text, cfg.lbl_benutzerdanwendung.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Arguments_ReplaceThePlaceholdersAndShowTheResult()
        Using dir As New Workdir()
            Dim cfg = MyProject.Forms.FrmConfig
            cfg.Show()
            cfg.lbl_aufnahmen.Text = "/q"
            cfg.lbl_zielpfad.Text = "/z"

            ' With no extra arguments, only %qp and %zp are replaced from the labels; %dn, %on and
            ' %id stay as written.
            Assert.Equal("/q /z %dn %on %id", cfg.argumenteuebersetzen("%qp %zp %dn %on %id"))
            ' The three optional arguments fill %dn, %on and %id in that order.
            Assert.Equal("/q /z d o i", cfg.argumenteuebersetzen("%qp %zp %dn %on %id", "d", "o", "i"))

            ' The show button follows the text: it is disabled for "-i" alone and enabled as soon
            ' as any one of the five placeholders appears.
            For Each placeholder In {"%qp", "%zp", "%dn", "%on", "%id"}
                cfg.txt_benutzerdanwendung.Text = "-i"
                Assert.False(cfg.btn_benutzerdanwendungargzeigen.Enabled)
                cfg.txt_benutzerdanwendung.Text = "-i " & placeholder
                Assert.True(cfg.btn_benutzerdanwendungargzeigen.Enabled)
            Next
            cfg.txt_benutzerdanwendung.Text = "-i %qp"
            ' The message shows the translated argument, so "-i %qp" turns into "-i /q" with the
            ' current source label.
            Assert.Equal({"-i /q"}, dir.Answering(Sub() cfg.btn_benutzerdanwendungargzeigen.PerformClick(), Click("OK")))
        End Using
    End Sub

    <Fact>
    Public Sub ModeOptions_EnableTheirLists()
        Using dir As New Workdir()
            Dim cfg = MyProject.Forms.FrmConfig
            cfg.Show()
            cfg.TabControl1.SelectTab(cfg.TabPage2)

            cfg.cbx_dvbviewer.Checked = True
            ' Each check box enables only its own list; checking dvbviewer leaves the aktion list
            ' disabled.
            Assert.Equal({True, False}, {cfg.lst_dateiendung.Enabled, cfg.lst_aktion.Enabled})
            cfg.cbx_aktiondanach.Checked = True
            cfg.cbx_dvbviewer.Checked = False
            Assert.Equal({False, True}, {cfg.lst_dateiendung.Enabled, cfg.lst_aktion.Enabled})
        End Using
    End Sub

    ' The main window's button opens the dialog; its OK saves and hands on.
    <Fact>
    Public Sub Ok_SavesAValidConfigurationAndHandsItToTheMainWindow()
        Using dir As New Workdir()
            Dim src = dir.NewFolder("aufnahmen"), dst = dir.NewFolder("ziel"), pva = dir.NewFile("pva.exe"), main = MyProject.Forms.FrmMain
            main.Show()
            ' Without konfigdatei.cfg, Start begins disabled.
            Assert.False(main.BtnStart.Enabled)

            ' BtnConfig shows FrmConfig modally. This answer fills in the form and presses OK,
            ' which closes the dialog so PerformClick can return.
            Dim said = dir.Answering(Sub() main.BtnConfig.PerformClick(),
                                 Sub(dialog)
                                     Dim cfg = DirectCast(dialog, FrmConfig)
                                     cfg.lbl_aufnahmen.Text = src
                                     cfg.lbl_zielpfad.Text = dst
                                     cfg.lbl_pvastrumento.Text = pva
                                     cfg.cbx_aktiondanach.Checked = True
                                     cfg.lst_aktion.SelectedIndex = 2
                                     cfg.lst_anwendungsauswahl.SelectedIndex = 0
                                     cfg.btn_ok.PerformClick()
                                 End Sub)

            ' Only the configuration dialog opened, reported by its title; no error message
            ' appeared.
            Assert.Equal({"Konfiguration"}, said)
            Assert.False(MyProject.Forms.FrmConfig.Visible)
            ' The unset projectx, own application and arguments are written as "NA". The unchecked
            ' dvbviewer is written as "False" with its unselected index -1.
            Assert.Equal({src, dst, pva, "NA", "NA", "NA", "False", "-1", "True", "2", "0"}, IO.File.ReadAllLines("konfigdatei.cfg"))
            ' After OK, FrmMain gets "" for the empty values, whereas loading "NA" from the file
            ' gives Nothing.
            Assert.Equal({src, dst, pva, "", "", ""}, {main.LblSourcePath.Text, main.DestinationPath, main.pvastrumentopfad, main.projectxpfad, main.benutzerdanwendungpfad, main.benutzerdanwendungarg})
            Assert.Equal({False, True, True}, {main.dvbvieweraktiv, main.aktiondanachaktiv, main.BtnStart.Enabled})
            Assert.Equal(New Byte() {2, 0}, {main.aktiondanach, main.anwendungsauswahl})
        End Using
    End Sub

    <Fact>
    Public Sub Ok_WithoutPathsTellsAndShowsThePathsTab()
        Using dir As New Workdir()
            Dim cfg = MyProject.Forms.FrmConfig
            cfg.Show()
            cfg.lbl_aufnahmen.Text = dir.Path
            cfg.lbl_benutzerdanwendung.Text = dir.NewFile("eigene.exe")
            cfg.TabControl1.SelectTab(cfg.TabPage2)

            ' The single message is the missing-path one, and OK writes nothing.
            Assert.Equal({PfadFehlt}, dir.Answering(Sub() cfg.btn_ok.PerformClick(), Click("OK")))

            ' OK switches back to the paths tab even though the mode tab was selected.
            Assert.Same(cfg.TabPage1, cfg.TabControl1.SelectedTab)
            Assert.False(IO.File.Exists("konfigdatei.cfg"))
        End Using
    End Sub

    <Fact>
    Public Sub Ok_WithIncompleteModeTellsAndShowsTheModeTab()
        Using dir As New Workdir()
            Dim cfg = MyProject.Forms.FrmConfig
            cfg.Show()
            cfg.lbl_projectx.Text = dir.NewFile("projectx.jar")
            cfg.lst_anwendungsauswahl.SelectedIndex = 1
            cfg.cbx_dvbviewer.Checked = True

            ' dvbviewer is checked with no file ending chosen, so OK rejects the mode even though
            ' a valid projectx and application are set.
            Assert.Equal({ModusFehlt}, dir.Answering(Sub() cfg.btn_ok.PerformClick(), Click("OK")))
            Assert.Same(cfg.TabPage2, cfg.TabControl1.SelectedTab)

            cfg.cbx_dvbviewer.Checked = False
            cfg.lst_anwendungsauswahl.SelectedIndex = 2
            cfg.txt_benutzerdanwendung.Text = "%qp"
            ' anwendungsauswahl 2 with arguments is still rejected, since no own application path
            ' is set.
            Assert.Equal({ModusFehlt}, dir.Answering(Sub() cfg.btn_ok.PerformClick(), Click("OK")))

            IO.File.Delete("pvastrumento.tpl")
            cfg.lbl_pvastrumento.Text = dir.NewFile("pva.exe")
            cfg.lst_anwendungsauswahl.SelectedIndex = 0
            cfg.TabControl1.SelectTab(cfg.TabPage1)
            ' anwendungsauswahl 0 is rejected once pvastrumento.tpl is gone, even though the
            ' pvastrumento path exists.
            Assert.Equal({ModusFehlt}, dir.Answering(Sub() cfg.btn_ok.PerformClick(), Click("OK")))
            ' A mode failure selects the mode tab, even when OK was pressed from the paths tab.
            Assert.Same(cfg.TabPage2, cfg.TabControl1.SelectedTab)

            ' None of the three rejections wrote the file or enabled Start in the main window.
            Assert.False(IO.File.Exists("konfigdatei.cfg") Or MyProject.Forms.FrmMain.BtnStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PathMenu_CopiesAndClearsTheLabelItWasOpenedOn()
        Using dir As New Workdir()
            Dim cfg = MyProject.Forms.FrmConfig
            cfg.Show()
            cfg.lbl_aufnahmen.Text = "/q"
            cfg.lbl_zielpfad.Text = "/z"

            ' The menu acts on the label it was opened on; with text there, both items are
            ' enabled.
            RightClick(cfg.lbl_zielpfad)
            Assert.True(cfg.KopierenToolStripMenuItem.Enabled And cfg.LöschenToolStripMenuItem.Enabled)
            cfg.KopierenToolStripMenuItem.PerformClick()
            Assert.Equal("/z", Clipboard.GetText())
            cfg.LöschenToolStripMenuItem.PerformClick()
            ' Clearing empties only the destination; the source label keeps "/q".
            Assert.Equal({"/q", ""}, {cfg.lbl_aufnahmen.Text, cfg.lbl_zielpfad.Text})
            cfg.ContextMenuStrip1.Close()

            RightClick(cfg.lbl_zielpfad)
            ' On an empty label there is nothing to copy or clear, so both items are disabled.
            Assert.False(cfg.KopierenToolStripMenuItem.Enabled Or cfg.LöschenToolStripMenuItem.Enabled)
            cfg.ContextMenuStrip1.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Clear_EmptiesEveryPathAndIsOffOnTheModeTab()
        Using dir As New Workdir()
            Dim cfg = MyProject.Forms.FrmConfig
            cfg.Show()
            Dim fields As Control() = {cfg.lbl_aufnahmen, cfg.lbl_zielpfad, cfg.lbl_pvastrumento, cfg.lbl_projectx, cfg.lbl_benutzerdanwendung, cfg.txt_benutzerdanwendung}
            For Each field In fields
                field.Text = dir.Path
            Next

            ' Clearing covers all six fields, the argument text box included.
            cfg.btn_loeschen.PerformClick()
            Assert.All(fields, Sub(field) Assert.Equal("", field.Text))

            cfg.TabControl1.SelectTab(cfg.TabPage2)
            ' The clear button is disabled while the mode tab is selected and enabled again on the
            ' paths tab.
            Assert.False(cfg.btn_loeschen.Enabled)
            cfg.TabControl1.SelectTab(cfg.TabPage1)
            Assert.True(cfg.btn_loeschen.Enabled)
        End Using
    End Sub

End Class
