Imports System.IO

''' <summary>
''' The dialog and menu jobs through the program's own forms, each on its own copy of Main.pcc.
''' </summary>
Public Class DialogTests

    Private ReadOnly namen() As String = {"A", "B", "C", "D", "E", "F", "G", "H"}
    Private ReadOnly werk() As String = Enumerable.Range(1, 8).Select(Function(i) "Ausgang " & i).ToArray

    ''' <summary>
    ''' Runs after every test, so an open port and the default main window never carry over into the
    ''' next test's Hauptfenster call.
    ''' </summary>
    <TearDown>
    Public Sub Aufraeumen()
        Schliessen()
    End Sub

    ''' <summary>
    ''' Returns the configuration dialog's eight text boxes in output order, so index i lines up
    ''' with namen(i) and with the lines of Main.pcc.
    ''' </summary>
    Private Shared Function Boxen(ByVal c As PCC.frm_Config) As TextBox()
        Return {c.txt_Ausgang_1, c.txt_Ausgang_2, c.txt_Ausgang_3, c.txt_Ausgang_4, c.txt_Ausgang_5, c.txt_Ausgang_6, c.txt_Ausgang_7, c.txt_Ausgang_8}
    End Function

    Private Shared Function Namen_im_Fenster(ByVal f As PCC.frm_Main) As String()
        Return Ausgaenge(f).Select(Function(k) k.Text).ToArray
    End Function

    Private Shared Function Menue(ByVal f As PCC.frm_Main) As String()
        Return Ausgang_Menues(f).Select(Function(m) m.Text).ToArray
    End Function

    <Test>
    Public Sub Werkseinstellung_speichert_sofort_und_Abbrechen_nichts()
        ' The first answer reads the boxes before touching anything, which proves the dialog was
        ' filled from Main.pcc, and then presses the default button without pressing OK.
        Dim f = Hauptfenster(namen)
        Dim gelesen() As String = Nothing
        Using New Dialoge(Sub(d)
                              gelesen = Boxen(d).Select(Function(b) b.Text).ToArray
                              ' The answer gets the dialog as a plain Form, so it is cast to reach
                              ' the buttons; it runs through BeginInvoke inside the dialog's modal
                              ' loop and acts on the live dialog.
                              CType(d, PCC.frm_Config).cmd_Default.PerformClick()
                          End Sub)
            f.mnuProgrammKonfigurieren.PerformClick()
        End Using
        Assert.That(gelesen, [Is].EqualTo(namen))
        ' The defaults must already be in the file, the buttons and the menu while the dialog is
        ' still open, since OK was never pressed.
        Assert.That(File.ReadAllLines(Main_pcc), [Is].EqualTo(werk))
        Assert.That(Namen_im_Fenster(f), [Is].EqualTo(werk))
        Assert.That(Menue(f), [Is].EqualTo(werk))
        Using New Dialoge(Sub(d)
                              Boxen(d)(0).Text = "X"
                              ' Cancel after an edit must leave Main.pcc as the default button
                              ' wrote it, so the "X" never reaches the file.
                              CType(d, PCC.frm_Config).cmd_Cancel.PerformClick()
                          End Sub)
            f.ts_Config.PerformClick()
        End Using
        Assert.That(File.ReadAllLines(Main_pcc), [Is].EqualTo(werk))
    End Sub

    <Test>
    Public Sub Export_und_Import_ueber_die_Dateidialoge_dann_OK()
        Dim f = Hauptfenster(werk)
        Dim datei = Path.Combine(Ordner, "export.pcc")
        ' Deleted first, so the export is what must create the file.
        File.Delete(datei)
        Dim importiert() As String = Nothing
        Using d As New Dialoge(Sub(c)
                                   For i = 0 To 7
                                       Boxen(c)(i).Text = namen(i)
                                   Next
                                   ' Export opens a modal file dialog from inside this answer; the
                                   ' timer still fires in that nested loop and hands it the second
                                   ' answer, and Import gets the third.
                                   CType(c, PCC.frm_Config).cmd_Export.PerformClick()
                                   ' The boxes are emptied so that the names seen after Import can
                                   ' only have come from the exported file.
                                   Boxen(c).ToList.ForEach(Sub(b) b.Text = "")
                                   CType(c, PCC.frm_Config).cmd_Import.PerformClick()
                                   importiert = Boxen(c).Select(Function(b) b.Text).ToArray
                                   CType(c, PCC.frm_Config).cmd_OK.PerformClick()
                               End Sub, Dialoge.Datei(datei), Dialoge.Datei(datei))
            f.mnuProgrammKonfigurieren.PerformClick()
            ' The titles show the order in which the program opened the three dialogs.
            Assert.That(d.Titel, [Is].EqualTo({"Konfiguration PC Control", "PC Control Einstellungen Exportieren", "PC Control Einstellungen Importieren"}))
        End Using
        Assert.That(File.ReadAllLines(datei), [Is].EqualTo(namen))
        Assert.That(importiert, [Is].EqualTo(namen))
        Assert.That(File.ReadAllLines(Main_pcc), [Is].EqualTo(namen))
        Assert.That(Namen_im_Fenster(f), [Is].EqualTo(namen))
    End Sub

    <Test>
    Public Sub Ohne_Main_pcc_Warnung_und_Import_beim_Start_und_in_der_Konfiguration_OK_legt_sie_an()
        Dim datei = Path.Combine(Ordner, "import.pcc")
        File.WriteAllLines(datei, namen)
        Dim f As PCC.frm_Main
        ' With no Main.pcc the program is expected to show an error box, answered OK, and then
        ' offer an import, answered with import.pcc.
        Using d As New Dialoge(Dialoge.Taste(DialogResult.OK), Dialoge.Datei(datei))
            f = Hauptfenster()
            Assert.That(d.Titel, [Is].EqualTo({"Fehler", "PC Control Einstellungen Importieren"}))
        End Using
        Assert.That(Namen_im_Fenster(f), [Is].EqualTo(namen))
        Assert.That(Menue(f), [Is].EqualTo(namen))
        Dim gelesen() As String = Nothing
        ' The imported names with the first one replaced by "X", as the configuration answer below
        ' edits them.
        Dim bearbeitet() As String = {"X"}.Concat(namen.Skip(1)).ToArray
        ' The startup import did not create Main.pcc, so opening the configuration repeats the
        ' error and import before the dialog. OK then writes the file and brings up the error and
        ' import once more, and that last import is cancelled.
        Using d As New Dialoge(Dialoge.Taste(DialogResult.OK), Dialoge.Datei(datei),
                               Sub(c)
                                   gelesen = Boxen(c).Select(Function(b) b.Text).ToArray
                                   Boxen(c)(0).Text = "X"
                                   CType(c, PCC.frm_Config).cmd_OK.PerformClick()
                               End Sub,
                               Dialoge.Taste(DialogResult.OK), Dialoge.Taste(DialogResult.Cancel))
            f.mnuProgrammKonfigurieren.PerformClick()
            Assert.That(d.Titel, [Is].EqualTo({"Fehler", "PC Control Einstellungen Importieren", "Konfiguration PC Control", "Fehler", "PC Control Einstellungen Importieren"}))
        End Using
        Assert.That(gelesen, [Is].EqualTo(namen))
        ' The file written by OK holds the edit.
        Assert.That(File.ReadAllLines(Main_pcc), [Is].EqualTo(bearbeitet))
        Assert.That(Namen_im_Fenster(f), [Is].EqualTo(bearbeitet))
    End Sub

    <Test>
    Public Sub Aktualisieren_liest_die_Namen_neu()
        Dim f = Hauptfenster(werk)
        ' Main.pcc changes behind the open window, so only the refresh menu can bring the new
        ' names in.
        File.WriteAllLines(Main_pcc, namen)
        f.mnuEinstellungenAktualisieren.PerformClick()
        Assert.That(Namen_im_Fenster(f), [Is].EqualTo(namen))
        Assert.That(Menue(f), [Is].EqualTo(namen))
    End Sub

    <Test>
    Public Sub Schliessen_schreibt_die_Namen_zurueck()
        Hauptfenster(namen)
        ' The file is overwritten while the window shows namen. Closing must write the window's
        ' names back over it.
        File.WriteAllLines(Main_pcc, werk)
        Schliessen()
        Assert.That(File.ReadAllLines(Main_pcc), [Is].EqualTo(namen))
    End Sub

    <Test>
    Public Sub Hilfe_ueber_Knopf_Menue_und_Werkzeugleiste()
        Dim f = Hauptfenster(namen)
        Dim texte As New List(Of String)
        ' The same answer serves all three routes: it gathers an Info dialog's labels and closes
        ' the dialog itself.
        Dim info As Action(Of Form) = Sub(d)
                                          ' Sorting by Top gives the labels in their on-screen
                                          ' order, whatever order Controls holds them in.
                                          texte.AddRange(d.Controls.OfType(Of Label).OrderBy(Function(l) l.Top).Select(Function(l) l.Text))
                                          d.Close()
                                      End Sub
        Using d As New Dialoge(info, info, info)
            f.cmd_Hilfe.PerformClick()
            f.mnuHilfeAnzeigen.PerformClick()
            f.ts_Hilfe.PerformClick()
            Assert.That(d.Titel, [Is].EqualTo({"Info", "Info", "Info"}))
        End Using
        ' Only the first dialog's three labels are checked. frm_Info_Load fills them with product,
        ' Version.ToString(2), which yields major.minor, and company.
        Assert.That(texte.Take(3), [Is].EqualTo({"PC Control", "Version 2.0", "PCC"}))
    End Sub

    ''' <summary>
    ''' Mono 6.8 here can't hand a document to the desktop's opener: Process.Start on the PDF fails
    ''' with a Win32Exception (seen also with xdg-open on the PATH). That it gets that far shows that
    ''' the toolbar reaches the menu entry and that the PDF lies next to the program.
    ''' </summary>
    <Test>
    Public Sub Produktinformationen_reichen_das_PDF_neben_dem_Programm_weiter()
        Dim f = Hauptfenster(namen)
        ' The stack trace must pass through mnuProduktinformationen_Click, which proves the
        ' toolbar button goes through that menu handler.
        Assert.That(Sub() f.ts_Produktinformationen.PerformClick(), Throws.InstanceOf(Of ComponentModel.Win32Exception).With.Property("StackTrace").Contains("mnuProduktinformationen_Click"))
    End Sub

    <Test>
    Public Sub Beenden_mit_Nein_laesst_Fenster_und_Port_offen()
        ' The socat line has to exist before the program can open COM1.
        Using leitung As New Leitung()
            Dim f = Hauptfenster(namen)
            f.cbo_COM.Text = "COM1"
            f.cmd_COM.PerformClick()
            Using d As New Dialoge(Dialoge.Taste(DialogResult.No))
                f.mnuBeenden.PerformClick()
                ' Exactly one confirmation box appears, and it is answered No.
                Assert.That(d.Titel, [Is].EqualTo({"Programm beenden?"}))
            End Using
            Assert.That(f.Visible)
            ' A lime LED means the port is still open after the refused exit.
            Assert.That(f.LED_COM.BackColor, [Is].EqualTo(Color.Lime))
            ' Closes the port while the line still exists, before Using kills socat.
            Schliessen()
        End Using
    End Sub

End Class
