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
    ''' Lets the form work until the condition holds or the seconds have passed.
    ''' </summary>
    Public Function Warten(ByVal bedingung As Func(Of Boolean), Optional ByVal sekunden As Double = 5) As Boolean
        Dim ende As Date = Now.AddSeconds(sekunden)
        Do Until bedingung() OrElse Now > ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return bedingung()
    End Function

End Module
