''' <summary>
''' Jobs that need the built program as a process of its own, driven with xdotool.
''' </summary>
Public Class ProzessTests

    ''' <summary>
    ''' Starts the built program under mono with the given switches. No shell sits between them, so
    ''' Kill reaches the program's own process.
    ''' </summary>
    Private Function Starten(ByVal argumente As String) As Process
        Return Process.Start(New ProcessStartInfo("mono", "PCC.exe " & argumente) With {.UseShellExecute = False})
    End Function

    Private Sub Xdotool(ByVal befehle As String)
        ' Waits for a visible window titled "PC Control by…", pauses a second, then sends the
        ' commands; %1 stands for the first window found.
        Process.Start("xdotool", "search --sync --onlyvisible --name ""PC Control by"" sleep 1 " & befehle).WaitForExit(30000)
    End Sub

    <Test>
    Public Sub Schalter_waehlen_Port_und_Portgruppe()
        Using leitung As New Leitung("COM2")
            Dim programm = Starten("/COM=2 /PORT=J /DEBUG=1")
            Try
                Xdotool("mousemove --window %1 280 98 click 1 sleep 0.5 key F1")
                ' /COM=2 sends on COM2, and /PORT=J shows up as port group 08, PORTJ's index in
                ' the module's group list.
                Assert.That(leitung.Rahmen(), [Is].EqualTo("S 01 00 DD 08 00 00 01 00 00 00 00 00"))
            Finally
                ' Kill runs in Finally so a failed assertion doesn't leave the program holding the
                ' line.
                programm.Kill()
            End Try
        End Using
    End Sub

    <Test>
    Public Sub Beenden_mit_Ja_beendet_das_Programm()
        Dim programm = Starten("")
        ' Return answers the exit confirmation with its default button, which the test expects to
        ' end the program.
        Xdotool("windowfocus %1 sleep 0.3 key ctrl+q sleep 1 key Return")
        Assert.That(programm.WaitForExit(10000))
    End Sub

End Class
