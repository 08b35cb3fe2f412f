''' <summary>
''' Lets the user choose a source folder, a destination folder, up to three program paths with an
''' argument template, and a set of mode options, and stores them in konfigdatei.cfg in the current
''' working directory. On load, lesekonfigdatei fills this form's controls and FrmMain's fields from
''' that file, one value per line. On OK, btn_ok_Click checks the paths and then calls
''' modusvalidieren. It then writes the file with schreibekonfigdatei, copies the values to FrmMain
''' and enables FrmMain.BtnStart. The writer and the reader share a fixed eleven-line layout, so a
''' change to one must be mirrored in the other. argumenteuebersetzen expands the %qp, %zp, %dn, %on
''' and %id placeholders for the argument preview and for the stored argument.
''' </summary>
Friend NotInheritable Class FrmConfig

    Private Sub frmkonfig_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Prefills the form from the saved file; the Boolean result is ignored, and a missing or
        ' unreadable file just leaves the controls empty.
        lesekonfigdatei()
    End Sub

    Private Sub ChooseFolder(ByVal funktionskennung As Boolean)

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ' False selects the source folder label and True the destination label.
            If funktionskennung = False Then
                lbl_aufnahmen.Text = FolderBrowserDialog1.SelectedPath
            Else
                lbl_zielpfad.Text = FolderBrowserDialog1.SelectedPath
            End If

        End If

    End Sub

    Private Sub choosepath(ByVal appidentificationnumber As Byte)

        ' Cleared first, so a name from an earlier pick cannot count as a new selection when the
        ' dialog returns OK.
        OpenFileDialog1.FileName = Nothing

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If Not OpenFileDialog1.FileName = Nothing Then
                ' 0, 1 and 2 map to the three program labels; any other value is silently ignored.
                Select Case appidentificationnumber
                    Case 0
                        lbl_pvastrumento.Text = OpenFileDialog1.FileName
                    Case 1
                        lbl_projectx.Text = OpenFileDialog1.FileName
                    Case 2
                        lbl_benutzerdanwendung.Text = OpenFileDialog1.FileName
                End Select

            End If
        End If

    End Sub

    Private Sub btn_quellpfad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_quellpfad.Click
        ChooseFolder(False)
    End Sub

    Private Sub btn_zielpfad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_zielpfad.Click
        ChooseFolder(True)
    End Sub

    Private Sub btn_pvastrumento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_pvastrumento.Click
        choosepath(0)
    End Sub

    Private Sub btn_projectx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_projectx.Click
        choosepath(1)
    End Sub

    Private Sub btn_benutzerdanwendung_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_benutzerdanwendung.Click
        choosepath(2)
    End Sub

    Private Sub btn_benutzerdanwendungargzeigen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_benutzerdanwendungargzeigen.Click
        ' Only %qp and %zp are filled in here; the defaults of argumenteuebersetzen map %dn, %on
        ' and %id to themselves, so those stay visible as placeholders in the preview.
        MessageBox.Show(argumenteuebersetzen(txt_benutzerdanwendung.Text), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btn_ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_ok.Click


        ' The first gate needs at least one usable path set. That means source, destination and
        ' lbl_pvastrumento together, or lbl_projectx alone, or the user program together with its
        ' arguments. Whether the set matches the chosen program is left to modusvalidieren.
        ' Strings compared with Nothing are treated as empty here, so "" counts as not set.
        If (lbl_aufnahmen.Text <> Nothing And lbl_zielpfad.Text <> Nothing And lbl_pvastrumento.Text <> Nothing) Or lbl_projectx.Text <> Nothing Or (lbl_benutzerdanwendung.Text <> Nothing And txt_benutzerdanwendung.Text <> Nothing) Then

            If modusvalidieren() = True Then

                ' The file is written before FrmMain is updated, so a failed write throws out of
                ' this handler before FrmMain or the form state changes.
                schreibekonfigdatei()

                FrmMain.LblSourcePath.Text = lbl_aufnahmen.Text
                FrmMain.DestinationPath = lbl_zielpfad.Text
                FrmMain.pvastrumentopfad = lbl_pvastrumento.Text
                FrmMain.projectxpfad = lbl_projectx.Text
                FrmMain.benutzerdanwendungpfad = lbl_benutzerdanwendung.Text
                ' Here the raw template is handed over, whereas lesekonfigdatei stores the
                ' template already passed through argumenteuebersetzen.
                FrmMain.benutzerdanwendungarg = txt_benutzerdanwendung.Text
                FrmMain.dvbvieweraktiv = cbx_dvbviewer.Checked

                ' Guarded because an unselected list has index -1, and CByte(-1) would throw;
                ' modusvalidieren has already ensured a selection whenever the box is checked.
                If cbx_dvbviewer.Checked = True Then
                    FrmMain.dvbviewerdateiendung = CByte(lst_dateiendung.SelectedIndex)
                End If

                FrmMain.aktiondanachaktiv = cbx_aktiondanach.Checked

                If cbx_aktiondanach.Checked = True Then
                    FrmMain.aktiondanach = CByte(lst_aktion.SelectedIndex)
                End If

                ' modusvalidieren rejects index -1, so this conversion only sees 0, 1 or 2.
                FrmMain.anwendungsauswahl = CByte(lst_anwendungsauswahl.SelectedIndex)

                FrmMain.BtnStart.Enabled = True
                Me.Close()

            Else

                MessageBox.Show("Konfiguration unvollständig (keine Dateiendung, anschließende Aktion oder falsche Anwendung ausgewählt)!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TabControl1.SelectTab(TabPage2)

            End If

        Else

            MessageBox.Show("Konfiguration unvollständig (Pfad nicht ausgewählt)!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TabControl1.SelectTab(TabPage1)

        End If

    End Sub

    ''' <summary>
    ''' The result starts as True and every failing check sets it to False without returning early,
    ''' so all checks run. For example, with program index 2, a user program path set and an empty
    ''' argument box, the check at index 2 clears it and the function returns False.
    ''' </summary>
    Private Function modusvalidieren() As Boolean

        modusvalidieren = True

        If cbx_aktiondanach.Checked = True Then
            If lst_aktion.SelectedIndex = -1 Then
                modusvalidieren = False
            End If
        End If

        If cbx_dvbviewer.Checked = True Then
            If lst_dateiendung.SelectedIndex = -1 Then
                modusvalidieren = False
            End If
        End If

        If lst_anwendungsauswahl.SelectedIndex = -1 Then
            modusvalidieren = False
        Else
            ' Index 0 needs both a lbl_pvastrumento path and the template that
            ' FrmMain.IsPvaStrumentoTemplateExisting reports.
            If lst_anwendungsauswahl.SelectedIndex = 0 And lbl_pvastrumento.Text = Nothing Then
                modusvalidieren = False
            ElseIf lst_anwendungsauswahl.SelectedIndex = 0 And Not FrmMain.IsPvaStrumentoTemplateExisting() Then
                modusvalidieren = False
            Else

                If lst_anwendungsauswahl.SelectedIndex = 1 And lbl_projectx.Text = Nothing Then
                    modusvalidieren = False
                ElseIf lst_anwendungsauswahl.SelectedIndex = 2 And (lbl_benutzerdanwendung.Text = Nothing Or txt_benutzerdanwendung.Text = Nothing) Then
                    modusvalidieren = False
                End If

            End If

        End If

    End Function

    Private Sub schreibekonfigdatei()

        ' Only this first write overwrites the file; every later call appends. The result is
        ' eleven lines in the fixed order that lesekonfigdatei reads back.
        My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", lbl_aufnahmen.Text + vbCrLf, False)
        My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", lbl_zielpfad.Text + vbCrLf, True)

        ' An empty program path or argument is stored as "NA" so the line still exists. The source
        ' and destination lines are written as they are, even when empty.
        If Not lbl_pvastrumento.Text = Nothing Then
            My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", lbl_pvastrumento.Text + vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", "NA" + vbCrLf, True)
        End If

        If Not lbl_projectx.Text = Nothing Then
            My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", lbl_projectx.Text + vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", "NA" + vbCrLf, True)
        End If

        If Not lbl_benutzerdanwendung.Text = Nothing Then
            My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", lbl_benutzerdanwendung.Text + vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", "NA" + vbCrLf, True)
        End If

        If Not txt_benutzerdanwendung.Text = Nothing Then
            My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", txt_benutzerdanwendung.Text + vbCrLf, True)
        Else
            My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", "NA" + vbCrLf, True)
        End If
        ' CStr of a Boolean yields "True" or "False", which are exactly the two strings
        ' lesekonfigdatei accepts.
        My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", CStr(cbx_dvbviewer.Checked) & vbCrLf, True)
        ' An unselected list is saved as -1; on reading, lesekonfigdatei rejects it and turns the
        ' related option off.
        My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", CStr(lst_dateiendung.SelectedIndex) & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", CStr(cbx_aktiondanach.Checked) & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", CStr(lst_aktion.SelectedIndex) & vbCrLf, True)
        ' Written without a trailing line break; ReadLine still returns it as the last line.
        My.Computer.FileSystem.WriteAllText("konfigdatei.cfg", CStr(lst_anwendungsauswahl.SelectedIndex), True)
    End Sub

    Public Function lesekonfigdatei() As Boolean

        Try
            ' The relative name resolves against the current working directory, the same place
            ' schreibekonfigdatei writes to.
            Using MyReader As New System.IO.StreamReader("konfigdatei.cfg")

                Dim Line As String = Nothing
                Dim i As Integer = 0

                Do
                    Line = MyReader.ReadLine()

                    ' Only the end of the file is skipped; an empty line (an empty source or
                    ' destination) keeps its slot. The writer stores "NA" for the other empty values.
                    If Line Is Nothing Then

                    Else
                        Select Case i
                            Case 0
                                lbl_aufnahmen.Text = Line
                                FrmMain.LblSourcePath.Text = lbl_aufnahmen.Text
                            Case 1
                                lbl_zielpfad.Text = Line
                                FrmMain.DestinationPath = lbl_zielpfad.Text
                            Case 2
                                ' A program path is taken only if a file exists there at load
                                ' time; otherwise the label and FrmMain's field keep their
                                ' previous values.
                                If System.IO.File.Exists(Line) Then
                                    lbl_pvastrumento.Text = Line ' Die Datei überprüft auf die Existenz der Anwendung
                                    FrmMain.pvastrumentopfad = lbl_pvastrumento.Text
                                End If
                            Case 3
                                If System.IO.File.Exists(Line) Then
                                    lbl_projectx.Text = Line ' Die Datei überprüft auf die Existenz der Anwendung
                                    FrmMain.projectxpfad = lbl_projectx.Text
                                End If
                            Case 4
                                If System.IO.File.Exists(Line) Then
                                    lbl_benutzerdanwendung.Text = Line ' Die Datei überprüft auf die Existenz der Anwendung
                                    FrmMain.benutzerdanwendungpfad = lbl_benutzerdanwendung.Text
                                End If
                            Case 5
                                If Not Line = "NA" Then
                                    txt_benutzerdanwendung.Text = Line
                                    ' This relies on slots 0 and 1 having been read first, because
                                    ' %qp and %zp expand from the two labels filled there.
                                    FrmMain.benutzerdanwendungarg = argumenteuebersetzen(Line)
                                End If
                            Case 6
                                If Line = "True" OrElse Line = "False" Then
                                    FrmMain.dvbvieweraktiv = CBool(Line)
                                    ' Setting Checked raises cbx_dvbviewer_CheckedChanged, which
                                    ' enables or disables lst_dateiendung to match.
                                    cbx_dvbviewer.Checked = CBool(Line)
                                Else
                                    FrmMain.dvbvieweraktiv = False
                                    cbx_dvbviewer.Checked = False
                                End If
                            Case 7
                                If IsNumeric(Line) Then
                                    ' Only indexes 0 and 1 are accepted. Anything else, including
                                    ' the -1 saved for no selection, switches the cbx_dvbviewer
                                    ' option off instead of leaving an out-of-range index.
                                    If Line = "0" OrElse Line = "1" Then
                                        FrmMain.dvbviewerdateiendung = CByte(Line)
                                        lst_dateiendung.SelectedIndex = CInt(Line)
                                    Else
                                        FrmMain.dvbvieweraktiv = False
                                        cbx_dvbviewer.Checked = False
                                    End If

                                Else
                                    FrmMain.dvbvieweraktiv = False
                                    cbx_dvbviewer.Checked = False
                                End If
                            Case 8
                                If Line = "True" OrElse Line = "False" Then
                                    FrmMain.aktiondanachaktiv = CBool(Line)
                                    cbx_aktiondanach.Checked = CBool(Line)
                                Else
                                    FrmMain.aktiondanachaktiv = False
                                    cbx_aktiondanach.Checked = False
                                End If
                            Case 9
                                If IsNumeric(Line) Then

                                    ' Only indexes 0 to 4 are accepted; otherwise the follow-up
                                    ' action is switched off.
                                    If Line = "0" OrElse Line = "1" OrElse Line = "2" OrElse Line = "3" OrElse Line = "4" Then
                                        FrmMain.aktiondanach = CByte(Line)
                                        lst_aktion.SelectedIndex = CInt(Line)
                                    Else
                                        FrmMain.aktiondanachaktiv = False
                                        cbx_aktiondanach.Checked = False
                                    End If

                                Else
                                    FrmMain.aktiondanachaktiv = False
                                    cbx_aktiondanach.Checked = False
                                End If
                            Case 10
                                If IsNumeric(Line) Then
                                    If Line = "0" OrElse Line = "1" OrElse Line = "2" Then
                                        FrmMain.anwendungsauswahl = CByte(Line)
                                        lst_anwendungsauswahl.SelectedIndex = CInt(Line)
                                    Else
                                        ' An unknown value stores 3, which lies outside the list's
                                        ' indexes 0 to 2, and leaves the list without a selection,
                                        ' so modusvalidieren rejects OK until the user picks a
                                        ' program.
                                        FrmMain.anwendungsauswahl = 3
                                    End If

                                Else
                                    FrmMain.anwendungsauswahl = 3
                                End If
                        End Select
                        i += 1

                    End If

                Loop Until Line Is Nothing

            End Using
            ' Any exception other than the two caught below propagates to the caller. The two
            ' caught cases fall through to the end of the function, which returns the default
            ' value False.
            Return True

        Catch ex As OutOfMemoryException

            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex As IO.IOException

            ' FrmMain.konfigdateifehlermeldung, when True, suppresses this message.
            If FrmMain.konfigdateifehlermeldung = False Then
                MessageBox.Show("Die Konfigurationsdatei (konfigdatei.cfg) konnte nicht gelesen werden!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

    End Function

    Private Sub cbx_dvbviewer_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbx_dvbviewer.CheckedChanged
        lst_dateiendung.Enabled = cbx_dvbviewer.Checked
    End Sub

    Private Sub cbx_aktiondanach_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbx_aktiondanach.CheckedChanged
        lst_aktion.Enabled = cbx_aktiondanach.Checked
    End Sub

    ''' <summary>
    ''' Each placeholder is replaced in turn: %qp with the source label, %zp with the destination
    ''' label, and %dn, %on and %id with the arguments. For example, with source C:\Rec and
    ''' dateiname "film", the template "%qp\%dn.ts" becomes "C:\Rec\film.ts". The defaults map %dn,
    ''' %on and %id to themselves, so omitted arguments leave those placeholders unchanged.
    ''' </summary>
    Public Function argumenteuebersetzen(ByVal argumente As String, Optional ByVal dateiname As String = "%dn", Optional ByVal ordnername As String = "%on", Optional ByVal inputdateipfad As String = "%id") As String

        Dim tmpargumente As String

        tmpargumente = Replace(argumente, "%qp", lbl_aufnahmen.Text)
        tmpargumente = Replace(tmpargumente, "%dn", dateiname)
        tmpargumente = Replace(tmpargumente, "%on", ordnername)
        tmpargumente = Replace(tmpargumente, "%id", inputdateipfad)
        argumenteuebersetzen = Replace(tmpargumente, "%zp", lbl_zielpfad.Text)

    End Function

    Private Sub txt_benutzerdanwendung_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_benutzerdanwendung.TextChanged
        ' The preview button is useful only when the template holds at least one placeholder.
        If txt_benutzerdanwendung.Text.Contains("%qp") Or txt_benutzerdanwendung.Text.Contains("%zp") Or txt_benutzerdanwendung.Text.Contains("%dn") Or txt_benutzerdanwendung.Text.Contains("%on") Or txt_benutzerdanwendung.Text.Contains("%id") Then
            btn_benutzerdanwendungargzeigen.Enabled = True
        Else
            btn_benutzerdanwendungargzeigen.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This Shared field carries the control that opened the context menu from the Opening handler
    ''' to the click handlers. Because it is Shared, all instances of the form use this one value.
    ''' </summary>
    Private Shared scontrol As Control

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        scontrol = ContextMenuStrip1.SourceControl

        ' Both items are disabled on empty text; Clipboard.SetText rejects an empty string, and
        ' clearing empty text would do nothing.
        If scontrol.Text = Nothing Then
            KopierenToolStripMenuItem.Enabled = False
            LöschenToolStripMenuItem.Enabled = False
        Else
            KopierenToolStripMenuItem.Enabled = True
            LöschenToolStripMenuItem.Enabled = True
        End If

    End Sub

    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KopierenToolStripMenuItem.Click
        Clipboard.SetText(scontrol.Text)
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LöschenToolStripMenuItem.Click
        scontrol.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Clears only the path labels and the argument text; mode options and list selections are
    ''' kept.
    ''' </summary>
    Private Sub btn_loeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_loeschen.Click

        lbl_aufnahmen.Text = String.Empty
        lbl_zielpfad.Text = String.Empty
        lbl_pvastrumento.Text = String.Empty
        lbl_projectx.Text = String.Empty
        lbl_benutzerdanwendung.Text = String.Empty
        txt_benutzerdanwendung.Text = String.Empty

    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' TabPage.ToString yields "TabPage: {" plus the page text, so this matches the page titled
        ' Modus. The clear button is disabled there because it clears only fields on the path
        ' pages.
        If e.TabPage IsNot Nothing AndAlso e.TabPage.ToString = "TabPage: {Modus}" Then
            btn_loeschen.Enabled = False
        Else
            btn_loeschen.Enabled = True
        End If
    End Sub

End Class
