' Switches eight outputs of a device over a serial link. Each output button keeps its on/off state
' in its colour, and the matching byt_ field holds that output's bit weight. byt_J sums those
' weights into one byte, which SP_COM.SP_PROT_V4_MC_CMD_Send sends together with the address from
' cbo_Adresse and the port index byt_Port. Commands go out only while SP_COM reports the port
' open, and COM_PORT_Close resets the mask, buttons and menu ticks to all off. Menu and toolbar
' entries forward to the buttons through PerformClick, so they run the same code. Button labels
' are read from Main.pcc in the program directory at load and written back on closing; Option
' Compare Text makes string = and Select Case comparisons here case-insensitive.
Option Compare Text

Friend Class frm_Main
	Inherits System.Windows.Forms.Form

#Region "Deklarationen"

	''' <summary>
	''' Delegate passed to Invoke in SP_COM_DataReceived so that Anzeigen runs on the thread that
	''' owns the form; it is built once, when the form is constructed.
	''' </summary>
	Private Datenanzeigen As New DelegateSub(AddressOf Anzeigen)
    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind SP_COM.DataReceived and SP_COM.ErrorReceived;
    ''' every open, close, status check and send in this form goes through this one instance.
    ''' </summary>
    Private WithEvents SP_COM As New SP_LIB.Serial_Port

    Private str_Prot_Art As String = ""
    ''' <summary>
    ''' Last text delivered by SP_COM.DataReceived; COM_PORT_Close resets it to empty.
    ''' </summary>
    Private str_Receive As String = ""
    ''' <summary>
    ''' Port index 0 to 8, set in cbo_Port_SelectedIndexChanged and sent as the fifth argument of
    ''' every output command; it starts at 0.
    ''' </summary>
    Private byt_Port As Byte
    ''' <summary>
    ''' byt_A to byt_H each hold either 0 or their output's bit weight (1, 2, 4 up to 128), and
    ''' byt_J is their sum, which is the output byte. The weights are distinct powers of two, so the
    ''' sum never exceeds 255 and the Byte addition cannot overflow. Every handler must recompute
    ''' byt_J after changing any weight. Example: outputs 1, 3 and 8 on gives 1 + 4 + 128 = 133.
    ''' </summary>
    Private byt_A, byt_B, byt_C, byt_D, byt_E, byt_F, byt_G, byt_H, byt_J As Byte

	''' <summary>
	''' Parameterless signature matching Anzeigen, used by Datenanzeigen.
	''' </summary>
	Private Delegate Sub DelegateSub()
#End Region

#Region "Diverses"

    ''' <summary>
    ''' Builds the title, fills the port list, applies command-line switches, loads the labels and
    ''' puts every output into the off state. The timer is enabled last, so its first tick sees that
    ''' state.
    ''' </summary>
    Private Sub frm_Main_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The designer text of the form serves as a format string: {0} and {1} in it are replaced
        ' by the major and minor version, and the product and company names are placed in front.
        Text = My.Application.Info.ProductName & " by " & My.Application.Info.CompanyName & " " & String.Format(Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

#Region "COM-Port-Auswahl"
        ' The names come back in no guaranteed order, hence the sort below.
        Dim arr_Port() As String = System.IO.Ports.SerialPort.GetPortNames 'Array festlegen
        Dim str_Port As String
        Dim i As Integer

        cbo_COM.Items.Clear() 'Inhalt der Combo-Box löschen

        If arr_Port.Length > 0 Then 'Prüfung ob Ports vorhanden
            For i = 0 To arr_Port.Length - 1
                ' Assumes each name is "COM" followed by digits; CInt throws for any other form.
                ' Single-digit names get a space before the number, e.g. "COM3" becomes "COM 3",
                ' so during the sort they are not compared digit by digit against names such as
                ' "COM10" or "COM12".
                If CInt(arr_Port(i).Substring(3)) < 10 Then 'Einstellige Schnittstellen auf zweistellig formatieren
                    arr_Port(i) = "COM " & arr_Port(i).Substring(3)
                End If
            Next i
            System.Array.Sort(arr_Port) 'Porttabelle sortieren
            For i = 0 To arr_Port.Length - 1 'Format auf dreistellgie Schnittstellen ändern
                ' Removes the padding again: Substring(3) of "COM 3" is " 3", which trims to "3"
                ' and gives back "COM3"; unpadded names such as "COM12" pass through unchanged.
                arr_Port(i) = "COM" & arr_Port(i).Substring(3).Trim
            Next i
        End If

        ' With no ports the loop adds nothing, and the check below leaves SelectedIndex untouched.
        For Each str_Port In arr_Port 'Eintrgäe in Combo-Box eintragen
            cbo_COM.Items.Add(str_Port)
        Next str_Port

        If cbo_COM.Items.Count > 0 Then
            cbo_COM.SelectedIndex = 0 'Anzeige des ersten Elements
        End If
#End Region

#Region "Übergabeparameter"
        ' Switches are read after the port list is filled, so /COM= and /PORT= override the
        ' default selection made above.
        For Each arg As String In My.Application.CommandLineArgs
            ' StartsWith is a .NET method, so unlike = it stays case-sensitive despite Option
            ' Compare Text.
            If arg.StartsWith("/DEBUG=") Then 'Debug ein-/ausschalten
                arg = arg.Remove(0, 7)

                Select Case arg
                    Case "0"
                    Case "1"
                End Select
            End If
            If arg.StartsWith("/COM=") Then 'Schnittstelle anpassen
                arg = arg.Remove(0, 5)

                ' Example: /COM=4 sets the text to "COM4", while /COM=x falls back to the first
                ' listed port.
                If IsNumeric(arg) = True Then
                    cbo_COM.Text = "COM" & arg
                ElseIf cbo_COM.Items.Count > 0 Then
                    cbo_COM.SelectedIndex = 0
                End If
            End If
            ' Example: /PORT=C sets the text to "PORTC"; byt_Port itself is changed only in
            ' cbo_Port_SelectedIndexChanged.
            If arg.StartsWith("/PORT=") Then 'PORT anpassen
                arg = arg.Remove(0, 6)

                cbo_Port.Text = "PORT" & arg
            End If
        Next
#End Region

        ' Runs before the outputs are reset; if Main.pcc is missing, this shows a message box and
        ' a file dialog while the form is still loading.
        fn_Config_Einlesen()

        ' Red on an output button is the off state the click handlers test against, so these
        ' colours set the real starting state, not only the look.
        cmd_All_Outputs.BackColor = Color.Red
        cmdAusgang1.BackColor = Color.Red
        cmdAusgang2.BackColor = Color.Red
        cmdAusgang3.BackColor = Color.Red
        cmdAusgang4.BackColor = Color.Red
        cmdAusgang5.BackColor = Color.Red
        cmdAusgang6.BackColor = Color.Red
        cmdAusgang7.BackColor = Color.Red
        cmdAusgang8.BackColor = Color.Red

        mnu_All_Outputs.Checked = False
        mnuAusgang1.Checked = False
        mnuAusgang2.Checked = False
        mnuAusgang3.Checked = False
        mnuAusgang4.Checked = False
        mnuAusgang5.Checked = False
        mnuAusgang6.Checked = False
        mnuAusgang7.Checked = False
        mnuAusgang8.Checked = False

        ' Clears the mask to match the red buttons, so byt_J becomes 0.
        byt_A = 0
        byt_B = 0
        byt_C = 0
        byt_D = 0
        byt_E = 0
        byt_F = 0
        byt_G = 0
        byt_H = 0
        byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

        LED_COM.BackColor = Color.Red ' COM-Port signalisieren ob offen = Grün, ob geschlossen = Rot

        ' Both tick handlers in this form run on this timer.
        tmr_Uhrzeit.Enabled = True ' Timer starten Uhr aktualisieren
    End Sub

    Private Sub cmd_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Hilfe.Click
        ' Modal: the main form waits until the info window closes.
        frm_Info.ShowDialog()
    End Sub

    Private Sub cmd_Beenden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Beenden.Click
        ' On Yes the port is closed through COM_PORT_Close before End stops the program; on No
        ' nothing changes.
        If MsgBox("Wollen Sie PC Control 2.0 wirklich beenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Programm beenden?") = MsgBoxResult.Yes Then
            COM_PORT_Close()
            End ' Programm beenden
        Else
            'nichts
        End If
    End Sub

    Private Sub cbo_Port_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Port.SelectedIndexChanged
        ' Under Option Compare Text this match ignores case, so "porta" also matches. The letters
        ' map to 0 to 8 in list order, with J after H as 8, and any other text leaves byt_Port at
        ' its last value. Example: PORTD gives 3.
        Select Case cbo_Port.Text
            Case "PORTA"
                byt_Port = 0
            Case "PORTB"
                byt_Port = 1
            Case "PORTC"
                byt_Port = 2
            Case "PORTD"
                byt_Port = 3
            Case "PORTE"
                byt_Port = 4
            Case "PORTF"
                byt_Port = 5
            Case "PORTG"
                byt_Port = 6
            Case "PORTH"
                byt_Port = 7
            Case "PORTJ"
                byt_Port = 8
        End Select
    End Sub

#End Region

#Region "Ausgänge EIN/AUS"

    ''' <summary>
    ''' Toggles output 1, using the button colour as its state: Red means off, so a click switches
    ''' it on, and any other colour switches it off. With the port closed nothing happens: neither
    ''' the buttons nor the mask change.
    ''' </summary>
    Private Sub cmdAusgang1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAusgang1.Click
        ' Ausgang 1
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmdAusgang1.BackColor = Color.Red Then ' Ausgang EIN
                byt_A = 1
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang1.BackColor = Color.Lime

                mnuAusgang1.Checked = True
            Else ' Ausgang AUS
                byt_A = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang1.BackColor = Color.Red

                mnuAusgang1.Checked = False

                ' Switching any single output off also clears the all-outputs indicator; switching
                ' one on never sets it, which is left to tmr_Uhrzeit_Tick.
                cmd_All_Outputs.BackColor = Color.Red
                mnu_All_Outputs.Checked = False
            End If
            ' Sends the whole mask, not just the changed bit, so each command carries the state of
            ' all eight outputs. The arguments in order are "S", cbo_Adresse text through Dez2Hex,
            ' "00", "DD", byt_Port through Dez2Hex, "00", "00", byt_J through Dez2Hex, then five
            ' "00"; each Dez2Hex call gets 2 and False. Example: outputs 1 and 2 on gives byt_J =
            ' 3.
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as cmdAusgang1_Click for output 2, with weight 2 in byt_B.
    ''' </summary>
    Private Sub cmdAusgang2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAusgang2.Click
        ' Ausgang 2
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmdAusgang2.BackColor = Color.Red Then ' Ausgang EIN
                byt_B = 2
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang2.BackColor = Color.Lime
                mnuAusgang2.Checked = True
            Else ' Ausgang AUS
                byt_B = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang2.BackColor = Color.Red
                mnuAusgang2.Checked = False
                cmd_All_Outputs.BackColor = Color.Red
                mnu_All_Outputs.Checked = False
            End If
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub

    ''' <summary>
    ''' Same steps for output 3, with weight 4 in byt_C.
    ''' </summary>
    Private Sub cmdAusgang3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAusgang3.Click
        ' Ausgang 3
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmdAusgang3.BackColor = Color.Red Then ' Ausgang EIN
                byt_C = 4
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang3.BackColor = Color.Lime
                mnuAusgang3.Checked = True
            Else ' Ausgang AUS
                byt_C = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang3.BackColor = Color.Red
                mnuAusgang3.Checked = False
                cmd_All_Outputs.BackColor = Color.Red
                mnu_All_Outputs.Checked = False
            End If
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub

    ''' <summary>
    ''' Same steps for output 4, with weight 8 in byt_D.
    ''' </summary>
    Private Sub cmdAusgang4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAusgang4.Click
        ' Ausgang 4
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmdAusgang4.BackColor = Color.Red Then ' Ausgang EIN
                byt_D = 8
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang4.BackColor = Color.Lime
                mnuAusgang4.Checked = True
            Else ' Ausgang AUS
                byt_D = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang4.BackColor = Color.Red
                mnuAusgang4.Checked = False
                cmd_All_Outputs.BackColor = Color.Red
                mnu_All_Outputs.Checked = False
            End If
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub

    ''' <summary>
    ''' Same steps for output 5, with weight 16 in byt_E.
    ''' </summary>
    Private Sub cmdAusgang5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAusgang5.Click
        ' Ausgang 5
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmdAusgang5.BackColor = Color.Red Then ' Ausgang EIN
                byt_E = 16
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang5.BackColor = Color.Lime
                mnuAusgang5.Checked = True
            Else ' Ausgang AUS
                byt_E = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang5.BackColor = Color.Red
                mnuAusgang5.Checked = False
                cmd_All_Outputs.BackColor = Color.Red
                mnu_All_Outputs.Checked = False
            End If
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub

    ''' <summary>
    ''' Same steps for output 6, with weight 32 in byt_F.
    ''' </summary>
    Private Sub cmdAusgang6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAusgang6.Click
        ' Ausgang 6
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmdAusgang6.BackColor = Color.Red Then ' Ausgang EIN
                byt_F = 32
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang6.BackColor = Color.Lime
                mnuAusgang6.Checked = True
            Else ' Ausgang AUS
                byt_F = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang6.BackColor = Color.Red
                mnuAusgang6.Checked = False
                cmd_All_Outputs.BackColor = Color.Red
                mnu_All_Outputs.Checked = False
            End If
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub

    ''' <summary>
    ''' Same steps for output 7, with weight 64 in byt_G.
    ''' </summary>
    Private Sub cmdAusgang7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAusgang7.Click
        ' Ausgang 7
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmdAusgang7.BackColor = Color.Red Then ' Ausgang EIN
                byt_G = 64
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang7.BackColor = Color.Lime
                mnuAusgang7.Checked = True
            Else ' Ausgang AUS
                byt_G = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang7.BackColor = Color.Red
                mnuAusgang7.Checked = False
                cmd_All_Outputs.BackColor = Color.Red
                mnu_All_Outputs.Checked = False
            End If
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub

    ''' <summary>
    ''' Same steps for output 8, with weight 128 in byt_H, the highest bit of the mask.
    ''' </summary>
    Private Sub cmdAusgang8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAusgang8.Click
        ' Ausgang 8
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmdAusgang8.BackColor = Color.Red Then ' Ausgang EIN
                byt_H = 128
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang8.BackColor = Color.Lime
                mnuAusgang8.Checked = True
            Else ' Ausgang AUS
                byt_H = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmdAusgang8.BackColor = Color.Red
                mnuAusgang8.Checked = False
                cmd_All_Outputs.BackColor = Color.Red
                mnu_All_Outputs.Checked = False
            End If
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub

    ''' <summary>
    ''' Decides from its own colour, not from the eight outputs: while it is Red it switches all
    ''' eight on, otherwise all off. So if some outputs are already on and this button is still Red,
    ''' a click turns the rest on rather than off.
    ''' </summary>
    Private Sub cmd_All_Outputs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_All_Outputs.Click
        ' Alle Ausgänge
        If SP_COM.COM_PORT_Check() = 1 Then ' COM-Port geöffnet
            If cmd_All_Outputs.BackColor = Color.Red Then ' Ausgang EIN
                byt_A = 1
                byt_B = 2
                byt_C = 4
                byt_D = 8
                byt_E = 16
                byt_F = 32
                byt_G = 64
                byt_H = 128
                ' 1 + 2 + 4 + 8 + 16 + 32 + 64 + 128 = 255, the highest Byte value.
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmd_All_Outputs.BackColor = Color.Lime
                cmdAusgang1.BackColor = Color.Lime
                cmdAusgang2.BackColor = Color.Lime
                cmdAusgang3.BackColor = Color.Lime
                cmdAusgang4.BackColor = Color.Lime
                cmdAusgang5.BackColor = Color.Lime
                cmdAusgang6.BackColor = Color.Lime
                cmdAusgang7.BackColor = Color.Lime
                cmdAusgang8.BackColor = Color.Lime

                mnu_All_Outputs.Checked = True
                mnuAusgang1.Checked = True
                mnuAusgang2.Checked = True
                mnuAusgang3.Checked = True
                mnuAusgang4.Checked = True
                mnuAusgang5.Checked = True
                mnuAusgang6.Checked = True
                mnuAusgang7.Checked = True
                mnuAusgang8.Checked = True
            Else ' Ausgang AUS
                byt_A = 0
                byt_B = 0
                byt_C = 0
                byt_D = 0
                byt_E = 0
                byt_F = 0
                byt_G = 0
                byt_H = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H
                cmd_All_Outputs.BackColor = Color.Red
                cmdAusgang1.BackColor = Color.Red
                cmdAusgang2.BackColor = Color.Red
                cmdAusgang3.BackColor = Color.Red
                cmdAusgang4.BackColor = Color.Red
                cmdAusgang5.BackColor = Color.Red
                cmdAusgang6.BackColor = Color.Red
                cmdAusgang7.BackColor = Color.Red
                cmdAusgang8.BackColor = Color.Red

                mnu_All_Outputs.Checked = False
                mnuAusgang1.Checked = False
                mnuAusgang2.Checked = False
                mnuAusgang3.Checked = False
                mnuAusgang4.Checked = False
                mnuAusgang5.Checked = False
                mnuAusgang6.Checked = False
                mnuAusgang7.Checked = False
                mnuAusgang8.Checked = False
            End If
            ' Same command as the single-output handlers, carrying 255 or 0 as the mask.
            SP_COM.SP_PROT_V4_MC_CMD_Send("S", SP_LIB.Converter.Dez2Hex(cbo_Adresse.Text, 2, False), "00", "DD", SP_LIB.Converter.Dez2Hex(CStr(byt_Port), 2, False), "00", "00", SP_LIB.Converter.Dez2Hex(CStr(byt_J), 2, False), "00", "00", "00", "00", "00")
        End If
    End Sub
#End Region

#Region "Menü und Tools"

#Region "Info"

    Public Sub mnuHilfeAnzeigen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHilfeAnzeigen.Click
        ' PerformClick runs cmd_Hilfe_Click, so the menu and toolbar entries behave exactly like
        ' the button.
        cmd_Hilfe.PerformClick()
    End Sub

    Private Sub ts_Produktinformationen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_Produktinformationen.Click
        ' Forwards the toolbar click to the menu entry, which opens the PDF.
        mnuProduktinformationen.PerformClick()
    End Sub

    Public Sub mnuProduktinformationen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProduktinformationen.Click
        ' Opens the PDF with whatever program the system associates with .pdf; if the file is
        ' missing, the click does nothing.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\PC_Control.pdf") Then
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\PC_Control.pdf")
        End If
    End Sub

    Private Sub ts_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_Hilfe.Click
        mnuHilfeAnzeigen.PerformClick()
    End Sub

#End Region

#Region "Konfiguration"

    Private Sub mnuProgrammKonfigurieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProgrammKonfigurieren.Click
        frm_Config.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reloads only the button and menu labels from Main.pcc; output states and colours stay as
    ''' they are.
    ''' </summary>
    Private Sub mnuEinstellungenAktualisieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEinstellungenAktualisieren.Click
        fn_Config_Einlesen()
    End Sub

    Public Sub mnuBeenden_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBeenden.Click
        cmd_Beenden.PerformClick()
    End Sub

#End Region

#Region "Ausgänge"

    Private Sub mnuAusgang1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAusgang1.Click
        ' The menu tick is set by cmdAusgang1_Click, not here, so it follows the button and stays
        ' unchanged when the port is closed.
        cmdAusgang1.PerformClick()
    End Sub

    Private Sub mnuAusgang2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAusgang2.Click
        cmdAusgang2.PerformClick()
    End Sub

    Private Sub mnuAusgang3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAusgang3.Click
        cmdAusgang3.PerformClick()
    End Sub

    Private Sub mnuAusgang4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAusgang4.Click
        cmdAusgang4.PerformClick()
    End Sub

    Private Sub mnuAusgang5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAusgang5.Click
        cmdAusgang5.PerformClick()
    End Sub

    Private Sub mnuAusgang6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAusgang6.Click
        cmdAusgang6.PerformClick()
    End Sub

    Private Sub mnuAusgang7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAusgang7.Click
        cmdAusgang7.PerformClick()
    End Sub

    Private Sub mnuAusgang8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAusgang8.Click
        cmdAusgang8.PerformClick()
    End Sub

#End Region

#Region "Alle Ausgänge EIN/AUS"

    Private Sub mnu_All_Outputs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_All_Outputs.Click
        ' Forwards to cmd_All_Outputs_Click, which also sets this entry's tick.
        cmd_All_Outputs.PerformClick()
    End Sub

#End Region

    Private Sub mnu_Fernwartung_starten_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Starts the executable in the program directory if it is present, otherwise does nothing.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\TeamViewerQS_de-idcXXXXXXX.exe") Then
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\TeamViewerQS_de-idcXXXXXXX.exe")
        End If
    End Sub

    Private Sub ts_Config_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_Config.Click
        ' Opens the configuration window modally, the same as mnuProgrammKonfigurieren_Click.
        frm_Config.ShowDialog()
    End Sub

    Private Sub ts_Beenden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_Beenden.Click
        cmd_Beenden.PerformClick()
    End Sub

#End Region

#Region " Konfiguration laden "

    ''' <summary>
    ''' Reads eight lines, one label per output in order 1 to 8, and copies each label to the
    ''' matching menu entry. ReadLine returns Nothing past the end of the file, so a shorter file
    ''' leaves the remaining labels empty.
    ''' </summary>
    Private Sub fn_Config_Einlesen()

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Main.pcc") Then
            ' The line order must match the order in which Config_Speichern writes the labels.
            Dim str_Reader As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\Main.pcc")
            cmdAusgang1.Text = str_Reader.ReadLine
            cmdAusgang2.Text = str_Reader.ReadLine
            cmdAusgang3.Text = str_Reader.ReadLine
            cmdAusgang4.Text = str_Reader.ReadLine
            cmdAusgang5.Text = str_Reader.ReadLine
            cmdAusgang6.Text = str_Reader.ReadLine
            cmdAusgang7.Text = str_Reader.ReadLine
            cmdAusgang8.Text = str_Reader.ReadLine
            mnuAusgang1.Text = cmdAusgang1.Text
            mnuAusgang2.Text = cmdAusgang2.Text
            mnuAusgang3.Text = cmdAusgang3.Text
            mnuAusgang4.Text = cmdAusgang4.Text
            mnuAusgang5.Text = cmdAusgang5.Text
            mnuAusgang6.Text = cmdAusgang6.Text
            mnuAusgang7.Text = cmdAusgang7.Text
            mnuAusgang8.Text = cmdAusgang8.Text
            str_Reader.Close()
        Else
            ' When Main.pcc is missing, the user may pick another .pcc file. Its labels are only
            ' shown and not copied to Main.pcc, and Config_Speichern writes only to an existing
            ' Main.pcc, so they are not kept for the next start.
            MsgBox("Die Konfigurations-Datei Main.pcc ist nicht vorhanden!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler")
            Using dlg As New OpenFileDialog
                ' Dialog konfigurieren
                With dlg
                    .Title = "PC Control Einstellungen Importieren"
                    .Filter = "PC Control Konfigurationsdatei (*.pcc)|*.pcc;"
                    .InitialDirectory = My.Application.Info.DirectoryPath

                    ' Dialog anzeigen
                    If .ShowDialog = DialogResult.OK Then
                        ' OpenFile opens the chosen file read-only; on Cancel nothing is read and
                        ' the designer labels stay.
                        Dim stream_reader As New System.IO.StreamReader(.OpenFile)
                        cmdAusgang1.Text = stream_reader.ReadLine
                        cmdAusgang2.Text = stream_reader.ReadLine
                        cmdAusgang3.Text = stream_reader.ReadLine
                        cmdAusgang4.Text = stream_reader.ReadLine
                        cmdAusgang5.Text = stream_reader.ReadLine
                        cmdAusgang6.Text = stream_reader.ReadLine
                        cmdAusgang7.Text = stream_reader.ReadLine
                        cmdAusgang8.Text = stream_reader.ReadLine
                        mnuAusgang1.Text = cmdAusgang1.Text
                        mnuAusgang2.Text = cmdAusgang2.Text
                        mnuAusgang3.Text = cmdAusgang3.Text
                        mnuAusgang4.Text = cmdAusgang4.Text
                        mnuAusgang5.Text = cmdAusgang5.Text
                        mnuAusgang6.Text = cmdAusgang6.Text
                        mnuAusgang7.Text = cmdAusgang7.Text
                        mnuAusgang8.Text = cmdAusgang8.Text
                        stream_reader.Close()

                    End If
                    ' Lets pending window messages run once the dialog has closed.
                    System.Windows.Forms.Application.DoEvents()
                End With
            End Using
        End If
    End Sub

#End Region


#Region " StatusUhr "

    Private Sub tmr_DateTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr_Uhrzeit.Tick
        ' Writes the current date and time in the local format; tmr_Uhrzeit_Tick writes the same
        ' text on the same tick.
        sts_DateTime.Text = CStr(System.DateTime.Now)
    End Sub

#End Region

#Region "COM"

    Private Sub SP_COM_DataReceived(ByVal sender As Object, ByVal str_Data As String) Handles SP_COM.DataReceived
        ' Stores the text first so that Anzeigen can read str_Receive, then Invoke runs Anzeigen
        ' on the form's thread and waits until it returns.
        str_Receive = str_Data
        Invoke(Datenanzeigen)
    End Sub

    Private Sub SP_COM_ErrorReceived(ByVal sender As Object) Handles SP_COM.ErrorReceived
        ' Any error reported by SP_COM closes the port and resets the outputs through
        ' COM_PORT_Close.
        COM_PORT_Close()
    End Sub

    ''' <summary>
    ''' Runs on the form's thread, through Datenanzeigen, for every received message.
    ''' </summary>
    Public Sub Anzeigen()

    End Sub

    Private Sub cmd_Ende_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If MsgBox("Wollen Sie dieses Programm wirklich beenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Programm beenden?") = MsgBoxResult.Yes Then
            COM_PORT_Close()
            ' Close raises FormClosing, so on this path the labels are saved by Config_Speichern.
            Close() ' Beenden des Programms
        Else
            'nichts
        End If
    End Sub

    Private Sub cmd_COM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_COM.Click
        ' The button caption doubles as the open/closed state. The Case texts must stay identical
        ' to the captions set here and in COM_PORT_Close; case is ignored under Option Compare
        ' Text.
        Select Case cmd_COM.Text
            Case "COM-Port öffnen" 'Wenn Com Port Geschlossen
                ' Baud rate, data bits and stop bits go through CInt, which throws on non-numeric
                ' combo text. Only a return value of 1 counts as success: the settings are then
                ' locked so they cannot change while the port is open, and any other value leaves
                ' the form unchanged.
                If SP_COM.COM_PORT_Open(cbo_COM.Text, CInt(cbo_Baudrate.Text), CInt(cbo_Databits.Text), cbo_Paritaet.Text, CInt(cbo_Stopbits.Text), 1) = 1 Then
                    cbo_COM.Enabled = False
                    cbo_Baudrate.Enabled = False
                    cbo_Databits.Enabled = False
                    cbo_Paritaet.Enabled = False
                    cbo_Stopbits.Enabled = False

                    LED_COM.BackColor = Color.Lime ' COM-Port signalisieren ob offen = Grün, ob geschlossen = Rot

                    cmd_COM.Text = "COM-Port schließen"
                End If
            Case "COM-Port schließen" 'Wenn Com Port Offen
                COM_PORT_Close()
        End Select
    End Sub

    ''' <summary>
    ''' Acts only when the port reports open and the close returns 1; otherwise nothing is reset. On
    ''' success the form returns to its state after loading: settings editable, LED red, every
    ''' output red and unticked, mask 0 and receive text cleared. No command is sent here; only the
    ''' local state is cleared.
    ''' </summary>
    Private Sub COM_PORT_Close()
        If SP_COM.COM_PORT_Check() = 1 Then 'Wenn Com Offen
            If SP_COM.COM_PORT_Close() = 1 Then
                'Combo Boxen Aktivieren
                cbo_COM.Enabled = True
                cbo_Baudrate.Enabled = True
                cbo_Databits.Enabled = True
                cbo_Paritaet.Enabled = True
                cbo_Stopbits.Enabled = True

                LED_COM.BackColor = Color.Red ' COM-Port signalisieren ob offen = Grün, ob geschlossen = Rot

                cmd_COM.Text = "COM-Port öffnen"

                ' byt_J ends as 0, matching the red buttons set below.
                byt_A = 0
                byt_B = 0
                byt_C = 0
                byt_D = 0
                byt_E = 0
                byt_F = 0
                byt_G = 0
                byt_H = 0
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

                cmdAusgang1.BackColor = Color.Red
                cmdAusgang2.BackColor = Color.Red
                cmdAusgang3.BackColor = Color.Red
                cmdAusgang4.BackColor = Color.Red
                cmdAusgang5.BackColor = Color.Red
                cmdAusgang6.BackColor = Color.Red
                cmdAusgang7.BackColor = Color.Red
                cmdAusgang8.BackColor = Color.Red

                cmd_All_Outputs.BackColor = Color.Red

                mnuAusgang1.Checked = False
                mnuAusgang2.Checked = False
                mnuAusgang3.Checked = False
                mnuAusgang4.Checked = False
                mnuAusgang5.Checked = False
                mnuAusgang6.Checked = False
                mnuAusgang7.Checked = False
                mnuAusgang8.Checked = False

                mnu_All_Outputs.Checked = False

                str_Receive = ""
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Refreshes the status clock, then updates the all-outputs indicator.
    ''' </summary>
    Private Sub tmr_Uhrzeit_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr_Uhrzeit.Tick
        sts_DateTime.Text = CStr(System.DateTime.Now)

        If SP_COM.COM_PORT_Check() = 1 Then
            ' This only ever sets the all-outputs button to Lime and checks its menu entry, and only
            ' while the port is open. Switching all eight on one by one therefore shows on the
            ' all-outputs button at the next tick, not at once.
            If cmdAusgang1.BackColor = Color.Lime And cmdAusgang2.BackColor = Color.Lime And cmdAusgang3.BackColor = Color.Lime And cmdAusgang4.BackColor = Color.Lime And cmdAusgang5.BackColor = Color.Lime And cmdAusgang6.BackColor = Color.Lime And cmdAusgang7.BackColor = Color.Lime And cmdAusgang8.BackColor = Color.Lime Then
                cmd_All_Outputs.BackColor = Color.Lime ' Alle Ausgänge Eingeschaltet setzen!
                mnu_All_Outputs.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Overwrites Main.pcc with the eight button labels, one per line, in the order
    ''' fn_Config_Einlesen reads them; if the file does not exist, nothing is written.
    ''' </summary>
    Private Sub Config_Speichern()

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Main.pcc") Then
            Dim str_Writer As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Main.pcc")
            str_Writer.WriteLine(cmdAusgang1.Text)
            str_Writer.WriteLine(cmdAusgang2.Text)
            str_Writer.WriteLine(cmdAusgang3.Text)
            str_Writer.WriteLine(cmdAusgang4.Text)
            str_Writer.WriteLine(cmdAusgang5.Text)
            str_Writer.WriteLine(cmdAusgang6.Text)
            str_Writer.WriteLine(cmdAusgang7.Text)
            str_Writer.WriteLine(cmdAusgang8.Text)
            str_Writer.Close()
            System.Windows.Forms.Application.DoEvents()
        End If

    End Sub

    Private Sub frm_Main_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing the form with Close or the window's close box saves the labels first.
        Config_Speichern()
    End Sub


End Class
