Imports System.IO

''' <summary>
''' Steps that the tests share: a new main window on its own Main.pcc next to the program, waiting
''' while the form works, and closing what a test opened.
''' </summary>
Friend Module Helfer

    Public ReadOnly Ordner As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Main_pcc As String = Path.Combine(Ordner, "Main.pcc")

    ''' <summary>
    ''' Writes the names to Main.pcc (none: no Main.pcc) and shows a new default instance of frm_Main.
    ''' </summary>
    Public Function Hauptfenster(ParamArray namen() As String) As PCC.frm_Main
        Schliessen()
        If namen.Length = 0 Then File.Delete(Main_pcc) Else File.WriteAllLines(Main_pcc, namen)
        Dim f As PCC.frm_Main = PCC.My.MyProject.Forms.frm_Main
        f.Show()
        Warten(Function() f.Visible)
        Return f
    End Function

    ''' <summary>
    ''' Closes the port and the main window, if a test left them open.
    ''' </summary>
    Public Sub Schliessen()
        Dim f As PCC.frm_Main = PCC.My.MyProject.Forms.frm_Main
        If f.cmd_COM.Text = "COM-Port schließen" Then f.cmd_COM.PerformClick()
        f.Close()
        PCC.My.MyProject.Forms.frm_Main = Nothing
    End Sub

    ''' <summary>
    ''' The eight output buttons and their menu entries, in order.
    ''' </summary>
    Public Function Ausgaenge(ByVal f As PCC.frm_Main) As Button()
        Return {f.cmdAusgang1, f.cmdAusgang2, f.cmdAusgang3, f.cmdAusgang4, f.cmdAusgang5, f.cmdAusgang6, f.cmdAusgang7, f.cmdAusgang8}
    End Function

    Public Function Ausgang_Menues(ByVal f As PCC.frm_Main) As ToolStripMenuItem()
        Return {f.mnuAusgang1, f.mnuAusgang2, f.mnuAusgang3, f.mnuAusgang4, f.mnuAusgang5, f.mnuAusgang6, f.mnuAusgang7, f.mnuAusgang8}
    End Function

    ''' <summary>
    ''' Lets the form work until the condition holds or the seconds have passed.
    ''' </summary>
    Public Function Warten(ByVal bedingung As Func(Of Boolean), Optional ByVal sekunden As Double = 5) As Boolean
        Dim ende As Date = Now.AddSeconds(sekunden)
        Do Until Now > ende
            If bedingung() Then Return True
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return False
    End Function

End Module

''' <summary>
''' A serial line made by socat: the program opens the port name, the test reads and writes the
''' other end (the name followed by ".ende") in the working folder.
''' </summary>
Friend Class Leitung
    Implements IDisposable

    Private ReadOnly socat As Process
    Private ReadOnly vom_Programm, zum_Programm As FileStream
    Private ReadOnly zeilen As New Concurrent.BlockingCollection(Of String)

    Public Sub New(Optional ByVal port As String = "COM1")
        File.Delete(port)
        File.Delete(port & ".ende")
        socat = Process.Start(New ProcessStartInfo("socat", "pty,link=" & port & ",raw,echo=0 pty,link=" & port & ".ende,raw,echo=0") With {.UseShellExecute = False})
        Threading.SpinWait.SpinUntil(Function() File.Exists(port & ".ende"), 5000)
        vom_Programm = New FileStream(port & ".ende", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        zum_Programm = New FileStream(port & ".ende", FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
        Dim leser As New Threading.Thread(AddressOf Lesen_bis_Ende) With {.IsBackground = True}
        leser.Start()
    End Sub

    Private Sub Lesen_bis_Ende()
        Dim zeile As New Text.StringBuilder
        Try
            Do
                Dim zeichen As Integer = vom_Programm.ReadByte()
                If zeichen < 0 Then Exit Do
                If zeichen = 13 Then zeilen.Add(zeile.ToString) : zeile.Length = 0 Else zeile.Append(ChrW(zeichen))
            Loop
        Catch ex As IOException
        End Try
    End Sub

    ''' <summary>
    ''' The next frame that arrives at this end, or Nothing when none arrives within the seconds.
    ''' </summary>
    Public Function Rahmen(Optional ByVal sekunden As Double = 5) As String
        Dim zeile As String = Nothing
        Warten(Function() zeilen.TryTake(zeile), sekunden)
        Return zeile
    End Function

    Public Sub Schreiben(ByVal zeile As String)
        Dim bytes() As Byte = Text.Encoding.ASCII.GetBytes(zeile & vbCr)
        zum_Programm.Write(bytes, 0, bytes.Length)
        zum_Programm.Flush()
    End Sub

    ''' <summary>
    ''' Takes the line away: the program's end fails from then on.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not socat.HasExited Then socat.Kill() : socat.WaitForExit()
        For Each datei In {zum_Programm, vom_Programm}
            Try
                datei.Close()
            Catch ex As IOException
            End Try
        Next
    End Sub

End Class

''' <summary>
''' Answers the topmost modal dialog that the program opens, in turn, from a timer on the UI thread,
''' and notes their titles; a dialog past the answers given is cancelled. Each answer runs through
''' BeginInvoke, so that a dialog it opens in turn is answered too.
''' </summary>
Friend Class Dialoge
    Implements IDisposable

    Public ReadOnly Titel As New List(Of String)
    Private ReadOnly antworten As Queue(Of Action(Of Form))
    Private ReadOnly gesehen As New List(Of Form)
    Private WithEvents uhr As New Timer With {.Interval = 100, .Enabled = True}

    Public Sub New(ByVal ParamArray antworten() As Action(Of Form))
        Me.antworten = New Queue(Of Action(Of Form))(antworten)
    End Sub

    Private Sub uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles uhr.Tick
        Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(d) d.Modal AndAlso d.Visible)
        If dialog Is Nothing OrElse gesehen.Contains(dialog) Then Return
        gesehen.Add(dialog)
        AddHandler dialog.FormClosed, Sub() gesehen.Remove(dialog)
        Titel.Add(dialog.Text)
        Dim antwort = If(antworten.Count > 0, antworten.Dequeue(), Taste(DialogResult.Cancel))
        dialog.BeginInvoke(Sub() antwort(dialog))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        uhr.Dispose()
    End Sub

    ''' <summary>
    ''' Closes a message box or dialog with this result.
    ''' </summary>
    Public Shared Function Taste(ByVal ergebnis As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = ergebnis
    End Function

    ''' <summary>
    ''' Chooses this file in a file dialog.
    ''' </summary>
    Public Shared Function Datei(ByVal pfad As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType Is GetType(ComboBox)).Text = pfad
                   CType(dialog.AcceptButton, Button).PerformClick()
               End Sub
    End Function

End Class
