' Edits eight output names held in the text boxes txt_Ausgang_1 to txt_Ausgang_8, stored as an
' eight-line text file with line n for box n. Load fills the boxes from Main.pcc in the
' application directory, and Import and Export move the same format to or from any .pcc file the
' user picks. OK writes the boxes back to Main.pcc, triggers the refresh menu item on frm_Main and
' closes the form. Default resets the names and saves them through OK.
Option Strict On
Option Compare Binary
Option Explicit On

Imports System.IO

Public Class frm_Config

    ''' <summary>
    ''' ReadLine returns Nothing once the file ends, so a Main.pcc with fewer than eight lines
    ''' leaves the remaining boxes empty.
    ''' </summary>
    Private Sub frm_Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If File.Exists(My.Application.Info.DirectoryPath & "\Main.pcc") Then
            ' Datei in einen StreamReader importieren...
            Dim datei As New StreamReader(My.Application.Info.DirectoryPath & "\Main.pcc")
            ' The reads must stay in the same box order as the writes in Export and OK, or the
            ' names would shift between outputs.
            txt_Ausgang_1.Text = datei.ReadLine
            txt_Ausgang_2.Text = datei.ReadLine
            txt_Ausgang_3.Text = datei.ReadLine
            txt_Ausgang_4.Text = datei.ReadLine
            txt_Ausgang_5.Text = datei.ReadLine
            txt_Ausgang_6.Text = datei.ReadLine
            txt_Ausgang_7.Text = datei.ReadLine
            txt_Ausgang_8.Text = datei.ReadLine
            datei.Close()
        Else
            MsgBox("Die Konfigurations-Datei Main.pcc ist nicht vorhanden!", MsgBoxStyle.Exclamation, "Fehler")
            ' The import dialog only fills the text boxes and does not create Main.pcc. The button
            ' can't be clicked before the dialog shows, so its handler is called directly.
            cmd_Import_Click(cmd_Import, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Import only changes the boxes, and nothing is saved until OK or Export. A cancelled dialog
    ''' leaves the boxes as they were.
    ''' </summary>
    Private Sub cmd_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Import.Click
        Using filebrowser As New OpenFileDialog()
            With filebrowser
                .Title = "PC Control Einstellungen Importieren"
                .Filter = "PC Control Konfigurationsdatei (*.pcc)|*.pcc;"
                .InitialDirectory = My.Application.Info.DirectoryPath

                If (.ShowDialog = Windows.Forms.DialogResult.OK) Then
                    ' Datei in einen StreamReader importieren...
                    Dim datei As New StreamReader(.OpenFile())
                    txt_Ausgang_1.Text = datei.ReadLine
                    txt_Ausgang_2.Text = datei.ReadLine
                    txt_Ausgang_3.Text = datei.ReadLine
                    txt_Ausgang_4.Text = datei.ReadLine
                    txt_Ausgang_5.Text = datei.ReadLine
                    txt_Ausgang_6.Text = datei.ReadLine
                    txt_Ausgang_7.Text = datei.ReadLine
                    txt_Ausgang_8.Text = datei.ReadLine
                    datei.Close()
                End If
                ' Processes pending window messages, such as repaints after the dialog closes,
                ' before the handler returns.
                Application.DoEvents()
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Writes the boxes in the same order Import reads them, so an exported file can be imported
    ''' again unchanged.
    ''' </summary>
    Private Sub cmd_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Export.Click
        Using filebrowser As New SaveFileDialog()
            With filebrowser
                .Title = "PC Control Einstellungen Exportieren"
                .Filter = "PC Control Konfigurationsdatei (*.pcc)|*.pcc;"
                .InitialDirectory = My.Application.Info.DirectoryPath

                If (.ShowDialog = Windows.Forms.DialogResult.OK) Then
                    ' Datei über einen StreamWriter schreiben...
                    Dim datei As New StreamWriter(.OpenFile())

                    datei.WriteLine(txt_Ausgang_1.Text)
                    datei.WriteLine(txt_Ausgang_2.Text)
                    datei.WriteLine(txt_Ausgang_3.Text)
                    datei.WriteLine(txt_Ausgang_4.Text)
                    datei.WriteLine(txt_Ausgang_5.Text)
                    datei.WriteLine(txt_Ausgang_6.Text)
                    datei.WriteLine(txt_Ausgang_7.Text)
                    datei.WriteLine(txt_Ausgang_8.Text)

                    datei.Close()
                End If
                Application.DoEvents()
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Resetting saves at once: PerformClick on OK writes the defaults to Main.pcc and closes the
    ''' form.
    ''' </summary>
    Private Sub cmd_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Default.Click
        txt_Ausgang_1.Text = "Ausgang 1"
        txt_Ausgang_2.Text = "Ausgang 2"
        txt_Ausgang_3.Text = "Ausgang 3"
        txt_Ausgang_4.Text = "Ausgang 4"
        txt_Ausgang_5.Text = "Ausgang 5"
        txt_Ausgang_6.Text = "Ausgang 6"
        txt_Ausgang_7.Text = "Ausgang 7"
        txt_Ausgang_8.Text = "Ausgang 8"
        cmd_OK.PerformClick()

    End Sub

    ''' <summary>
    ''' Closes without writing, so edits are lost and Main.pcc stays as it was.
    ''' </summary>
    Private Sub cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click
        ' With no Main.pcc, a warning and the import dialog come first; then Main.pcc is written,
        ' or created, with the names in the boxes.
        If Not File.Exists(My.Application.Info.DirectoryPath & "\Main.pcc") Then
            MsgBox("Die Konfigurations-Datei Main.pcc ist nicht vorhanden!", MsgBoxStyle.Exclamation, "Fehler")
            ' Even if the user cancels this import, the code below still writes whatever the boxes
            ' hold.
            cmd_Import.PerformClick()
        End If

        ' Datei über einen StreamWriter schreiben...
        Dim datei As New StreamWriter(My.Application.Info.DirectoryPath & "\Main.pcc")

        datei.WriteLine(txt_Ausgang_1.Text)
        datei.WriteLine(txt_Ausgang_2.Text)
        datei.WriteLine(txt_Ausgang_3.Text)
        datei.WriteLine(txt_Ausgang_4.Text)
        datei.WriteLine(txt_Ausgang_5.Text)
        datei.WriteLine(txt_Ausgang_6.Text)
        datei.WriteLine(txt_Ausgang_7.Text)
        datei.WriteLine(txt_Ausgang_8.Text)

        datei.Close()
        Application.DoEvents()

        ' This runs after the file has been closed.
        frm_Main.mnuEinstellungenAktualisieren.PerformClick()
        ' Closing comes last so frm_Main refreshes from the saved file while this form is still
        ' open.
        Me.Close()
    End Sub

    Private Sub frm_Config_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub
End Class
