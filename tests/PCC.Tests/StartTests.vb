Imports System.IO

''' <summary>
''' Checks the main window just after start, with no port open.
''' </summary>
Public Class StartTests

    <TearDown>
    Public Sub Aufraeumen()
        Schliessen()
    End Sub

    <Test>
    Public Sub Start_zeigt_Titel_rote_Ausgaenge_Namen_und_Uhr()
        ' Outputs 1, 2 and 8 get distinct names, so the check can see that each name lands on its
        ' own button and menu entry.
        Dim f = Hauptfenster("Pumpe", "Licht", "3", "4", "5", "6", "7", "Tor")
        Assert.That(f.Text, [Is].EqualTo("PC Control by PCC Version 2.00"))
        Dim knoepfe = Ausgaenge(f).Concat({f.cmd_All_Outputs, f.LED_COM})
        Assert.That(knoepfe.Select(Function(k) k.BackColor), Has.All.EqualTo(Color.Red))
        Assert.That({f.cmdAusgang1.Text, f.mnuAusgang1.Text, f.cmdAusgang8.Text, f.mnuAusgang8.Text}, [Is].EqualTo({"Pumpe", "Pumpe", "Tor", "Tor"}))
        ' The status clock must move off its fixed initial text within five seconds, which shows a
        ' timer is updating it.
        Assert.That(Warten(Function() f.sts_DateTime.Text <> "01.01.2015 00:00:00"))
    End Sub

End Class
