' Stand-in for the RS-485 output module, a device: it sits at the other end of the serial line
' (a file such as MODUL, made by socat), prints which outputs each frame switches on and answers
' each frame with one line, "A <address> <port group> <mask>" ended by a carriage return.

Imports System.IO

Module Modul

    Private ReadOnly str_Gruppen() As String = {"PORTA", "PORTB", "PORTC", "PORTD", "PORTE", "PORTF", "PORTG", "PORTH", "PORTJ"}

    Sub Main(ByVal args() As String)
        Dim str_Port As String = If(args.Length > 0, args(0), "MODUL")
        Dim str_Lesen As New FileStream(str_Port, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Dim str_Schreiben As New FileStream(str_Port, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
        Dim str_Zeile As New System.Text.StringBuilder
        Console.WriteLine("Modul an " & str_Port & " bereit")
        Do
            Dim int_Zeichen As Integer = str_Lesen.ReadByte()
            If int_Zeichen < 0 Then Exit Do
            If int_Zeichen <> 13 Then
                str_Zeile.Append(ChrW(int_Zeichen))
                Continue Do
            End If
            Dim str_Antwort As String = Auswerten(str_Zeile.ToString)
            str_Zeile.Length = 0
            If str_Antwort Is Nothing Then Continue Do
            Dim byt_Antwort() As Byte = System.Text.Encoding.ASCII.GetBytes(str_Antwort & vbCr)
            str_Schreiben.Write(byt_Antwort, 0, byt_Antwort.Length)
            str_Schreiben.Flush()
        Loop
    End Sub

    ''' <summary>
    ''' Prints what a frame "S aa 00 DD pp 00 00 mm 00 00 00 00 00" switches and returns the answer,
    ''' or reports the frame and returns Nothing when it can't be read.
    ''' </summary>
    Private Function Auswerten(ByVal str_Rahmen As String) As String
        Dim str_Felder() As String = str_Rahmen.Split(" "c)
        Dim int_Adresse, int_Gruppe, int_Maske As Integer
        If str_Felder.Length <> 13 OrElse str_Felder(0) <> "S" OrElse Not Integer.TryParse(str_Felder(1), Globalization.NumberStyles.HexNumber, Nothing, int_Adresse) _
            OrElse Not Integer.TryParse(str_Felder(4), Globalization.NumberStyles.HexNumber, Nothing, int_Gruppe) OrElse int_Gruppe >= str_Gruppen.Length _
            OrElse Not Integer.TryParse(str_Felder(7), Globalization.NumberStyles.HexNumber, Nothing, int_Maske) OrElse int_Maske > 255 Then
            Console.WriteLine("Rahmen nicht lesbar: " & str_Rahmen)
            Return Nothing
        End If
        Dim str_Ein As New List(Of String)
        For i As Integer = 0 To 7
            If (int_Maske And (1 << i)) <> 0 Then str_Ein.Add(CStr(i + 1))
        Next
        Console.WriteLine("Adresse " & int_Adresse & ", " & str_Gruppen(int_Gruppe) & ": Ausgänge ein: " & If(str_Ein.Count = 0, "keine", String.Join(", ", str_Ein)))
        Return String.Join(" ", "A", str_Felder(1), str_Felder(4), str_Felder(7))
    End Function

End Module
