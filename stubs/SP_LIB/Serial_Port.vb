' Stand-in for the serial library SP_LIB, which can't be had: a working replacement with only the
' members that frm_Main calls. The named port is opened as a file, so a pseudo-terminal made by
' socat serves as the line (Mono's SerialPort can't open one); the line's mode comes from its
' maker, and the baud rate, data bits, parity and stop bits are taken but not set.

Imports System.IO
Imports System.Threading

''' <summary>
''' One serial line: frames go out as text, each line that comes in is raised as DataReceived.
''' </summary>
Public Class Serial_Port

    Public Event DataReceived(ByVal sender As Object, ByVal str_Data As String)
    Public Event ErrorReceived(ByVal sender As Object)

    Private str_Lesen As FileStream
    Private str_Schreiben As FileStream

    ''' <summary>
    ''' Opens the line and starts its reading thread. Returns 1 when open, 0 when it can't be opened.
    ''' </summary>
    Public Function COM_PORT_Open(ByVal str_Port As String, ByVal int_Baudrate As Integer, ByVal int_Databits As Integer, ByVal str_Paritaet As String, ByVal int_Stopbits As Integer, ByVal int_Protokoll As Integer) As Integer
        Try
            str_Schreiben = New FileStream(str_Port, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            str_Lesen = New FileStream(str_Port, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Catch ex As Exception
            COM_PORT_Close()
            Return 0
        End Try
        Dim thr_Lesen As New Thread(AddressOf Lesen)
        thr_Lesen.IsBackground = True
        thr_Lesen.Start(str_Lesen)
        Return 1
    End Function

    Public Function COM_PORT_Check() As Integer
        Return If(str_Schreiben Is Nothing, 0, 1)
    End Function

    ''' <summary>
    ''' Closes the line; a line that has failed can't be flushed, which is no reason to stay open.
    ''' </summary>
    Public Function COM_PORT_Close() As Integer
        For Each str_Datei As FileStream In New FileStream() {str_Schreiben, str_Lesen}
            Try
                If str_Datei IsNot Nothing Then str_Datei.Close()
            Catch ex As IOException
            End Try
        Next
        str_Schreiben = Nothing
        str_Lesen = Nothing
        Return 1
    End Function

    ''' <summary>
    ''' Writes the fields as one frame, separated by spaces and ended by a carriage return.
    ''' </summary>
    Public Sub SP_PROT_V4_MC_CMD_Send(ByVal ParamArray str_Felder() As String)
        Try
            Dim byt_Rahmen() As Byte = System.Text.Encoding.ASCII.GetBytes(String.Join(" ", str_Felder) & vbCr)
            str_Schreiben.Write(byt_Rahmen, 0, byt_Rahmen.Length)
            str_Schreiben.Flush()
        Catch ex As Exception
            RaiseEvent ErrorReceived(Me)
        End Try
    End Sub

    ''' <summary>
    ''' Reads until the line is closed or fails; each line ended by CR or LF is raised on its own.
    ''' </summary>
    Private Sub Lesen(ByVal obj_Datei As Object)
        Dim str_Datei As FileStream = CType(obj_Datei, FileStream)
        Dim str_Zeile As New System.Text.StringBuilder
        Try
            Do
                Dim int_Zeichen As Integer = str_Datei.ReadByte()
                If int_Zeichen < 0 OrElse str_Datei IsNot str_Lesen Then Exit Do
                If int_Zeichen = 13 OrElse int_Zeichen = 10 Then
                    If str_Zeile.Length > 0 Then RaiseEvent DataReceived(Me, str_Zeile.ToString)
                    str_Zeile.Length = 0
                Else
                    str_Zeile.Append(ChrW(int_Zeichen))
                End If
            Loop
        Catch ex As Exception
        End Try
    End Sub

End Class
