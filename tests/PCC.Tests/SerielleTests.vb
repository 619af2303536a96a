''' <summary>
''' The serial jobs through frm_Main as the program creates it, on a real line to COM1.
''' </summary>
Public Class SerielleTests

    ''' <summary>
    ''' Both fields are rebuilt before each test and released after it.
    ''' </summary>
    Private leitung As Leitung
    Private f As PCC.frm_Main

    <SetUp>
    Public Sub Port_oeffnen()
        ' Each test starts on a fresh COM1 line, with outputs named "1" to "8" and the port
        ' already open.
        leitung = New Leitung()
        f = Hauptfenster("1", "2", "3", "4", "5", "6", "7", "8")
        f.cbo_COM.Text = "COM1"
        f.cmd_COM.PerformClick()
    End Sub

    <TearDown>
    Public Sub Aufraeumen()
        ' The program's port is closed first, while socat still provides the line.
        Schliessen()
        leitung.Dispose()
    End Sub

    Private Function Maske() As String
        ' Takes the next frame's field 7, the output mask as two hex digits. If no frame comes
        ' within 5 s, Rahmen returns Nothing and Split throws, which fails the test.
        Return leitung.Rahmen().Split(" "c)(7)
    End Function

    Private Function Knoepfe() As Button()
        Return Ausgaenge(f).Concat({f.cmd_All_Outputs}).ToArray
    End Function

    Private Function Menues() As ToolStripMenuItem()
        Return Ausgang_Menues(f).Concat({f.mnu_All_Outputs}).ToArray
    End Function

    Private Function Einstellungen() As ComboBox()
        Return {f.cbo_COM, f.cbo_Baudrate, f.cbo_Databits, f.cbo_Paritaet, f.cbo_Stopbits}
    End Function

    ''' <summary>
    ''' The state a closed port must leave: red LED, the open caption, settings enabled, every
    ''' output off.
    ''' </summary>
    Private Sub Alles_zu_und_aus()
        Assert.That(f.LED_COM.BackColor, [Is].EqualTo(Color.Red))
        Assert.That(f.cmd_COM.Text, [Is].EqualTo("COM-Port öffnen"))
        Assert.That(Einstellungen().Select(Function(c) c.Enabled), Has.All.True)
        Assert.That(Knoepfe().Select(Function(k) k.BackColor), Has.All.EqualTo(Color.Red))
        Assert.That(Menues().Select(Function(m) m.Checked), Has.All.False)
    End Sub

    <Test>
    Public Sub Oeffnen_sperrt_die_Einstellungen_Schliessen_setzt_alles_zurueck()
        Assert.That(f.LED_COM.BackColor, [Is].EqualTo(Color.Lime))
        Assert.That(f.cmd_COM.Text, [Is].EqualTo("COM-Port schließen"))
        ' An open port locks all five line settings.
        Assert.That(Einstellungen().Select(Function(c) c.Enabled), Has.All.False)
        f.cmdAusgang1.PerformClick()
        f.cmd_COM.PerformClick()
        Alles_zu_und_aus()
        f.cmdAusgang2.PerformClick()
        ' This frame comes from the output-1 click made before closing, mask 01.
        Assert.That(leitung.Rahmen(), [Is].EqualTo("S 01 00 DD 00 00 00 01 00 00 00 00 00"))
        ' The output-2 click on a closed port must send nothing, so no frame arrives within half a
        ' second.
        Assert.That(leitung.Rahmen(0.5), [Is].Null, "nichts senden, solange der Port zu ist")
        ' No COM9 line exists, so opening must fail and leave everything as closed.
        f.cbo_COM.Text = "COM9"
        f.cmd_COM.PerformClick()
        Alles_zu_und_aus()
    End Sub

    <Test>
    Public Sub Einzelne_Ausgaenge_senden_die_ganze_Maske()
        f.cmdAusgang1.PerformClick()
        f.mnuAusgang3.PerformClick()
        f.cmdAusgang8.PerformClick()
        ' Each frame carries the whole mask, not just the last click: output 1 gives 01, adding
        ' output 3 (bit 4) gives 05, and adding output 8 (bit 0x80) gives 85.
        Assert.That({Maske(), Maske(), Maske()}, [Is].EqualTo({"01", "05", "85"}))
        Assert.That({f.mnuAusgang1.Checked, f.mnuAusgang3.Checked, f.mnuAusgang8.Checked, f.mnuAusgang2.Checked}, [Is].EqualTo({True, True, True, False}))
        f.mnuAusgang3.PerformClick()
        ' A second click turns output 3 off again, so 85 minus 04 leaves 81.
        Assert.That(Maske(), [Is].EqualTo("81"))
        Assert.That({f.cmdAusgang3.BackColor, f.cmdAusgang8.BackColor}, [Is].EqualTo({Color.Red, Color.Lime}))
        Assert.That(f.mnuAusgang3.Checked, [Is].False)
    End Sub

    <Test>
    Public Sub Adresse_und_Portgruppe_stehen_im_Rahmen()
        f.cbo_Adresse.Text = "16"
        f.cbo_Port.SelectedItem = "PORTJ"
        f.cmdAusgang2.PerformClick()
        ' Address 16 goes out as hex 10 and PORTJ as group 08.
        Assert.That(leitung.Rahmen(), [Is].EqualTo("S 10 00 DD 08 00 00 02 00 00 00 00 00"))
    End Sub

    <Test>
    Public Sub Alle_Ausgaenge_in_einem_Rahmen_und_einzeln_wieder_aus()
        f.mnu_All_Outputs.PerformClick()
        Assert.That(Maske(), [Is].EqualTo("FF"))
        Assert.That(Knoepfe().Select(Function(k) k.BackColor), Has.All.EqualTo(Color.Lime))
        Assert.That(Menues().Select(Function(m) m.Checked), Has.All.True)
        f.cmd_All_Outputs.PerformClick()
        ' Pressing the all-outputs button while everything is on switches all eight off in one
        ' frame.
        Assert.That(Maske(), [Is].EqualTo("00"))
        Assert.That(Knoepfe().Select(Function(k) k.BackColor), Has.All.EqualTo(Color.Red))
        Assert.That(Menues().Select(Function(m) m.Checked), Has.All.False)
        f.cmd_All_Outputs.PerformClick()
        f.cmdAusgang3.PerformClick()
        ' All on gives FF; clearing output 3 then gives FB, FF minus 04, and the all-outputs
        ' button goes red.
        Assert.That({Maske(), Maske()}, [Is].EqualTo({"FF", "FB"}))
        Assert.That({f.cmd_All_Outputs.BackColor, f.cmdAusgang3.BackColor}, Has.All.EqualTo(Color.Red))
        Assert.That({f.mnu_All_Outputs.Checked, f.mnuAusgang3.Checked}, Has.All.False)
    End Sub

    <Test>
    Public Sub Der_Timer_zeigt_alle_einzeln_eingeschalteten_Ausgaenge()
        For Each k In Ausgaenge(f)
            k.PerformClick()
        Next
        ' Right after eight single clicks the all-outputs button is still red; it turns lime only
        ' later, within Warten's five seconds.
        Assert.That(f.cmd_All_Outputs.BackColor, [Is].EqualTo(Color.Red))
        Assert.That(Warten(Function() f.cmd_All_Outputs.BackColor = Color.Lime))
    End Sub

    <Test>
    Public Sub Antworten_erreichen_das_Fenster_ueber_Invoke()
        leitung.Schreiben("A 01 00 01")
        ' The received answer sits in the private field str_Receive, so the test reads it by
        ' reflection.
        Dim empfangen = GetType(PCC.frm_Main).GetField("str_Receive", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.That(Warten(Function() CStr(empfangen.GetValue(f)) = "A 01 00 01"))
        f.cmdAusgang1.PerformClick()
        ' An answer arriving must not stop the port from sending.
        Assert.That(Maske(), [Is].EqualTo("01"))
    End Sub

    <Test>
    Public Sub Ein_Fehler_auf_der_Leitung_schliesst_den_Port()
        f.cmdAusgang1.PerformClick()
        Assert.That(Maske(), [Is].EqualTo("01"))
        ' Removing the line makes the next write fail, and the program is expected to close its
        ' port and reset everything.
        leitung.Dispose()
        f.cmdAusgang2.PerformClick()
        Alles_zu_und_aus()
    End Sub

End Class
