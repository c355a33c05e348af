' Stand-in for the video switcher (16 sources, 8 outputs); it is not the device. It speaks the
' switcher's serial protocol on its standard input and output, and socat joins it to the
' pseudo-terminal ./COM1. Each SIGUSR1 pulls its cable or puts it back: while pulled, it drops
' what arrives and answers nothing, and keeps its echo setting and routing.
Imports System.IO
Imports System.Threading
Imports Mono.Unix
Imports Mono.Unix.Native

Module Switcher
    Const MaxSources As Integer = 16
    Const MaxDestinations As Integer = 8
    ''' <summary>
    ''' Indexed by output; each entry is the source routed there. All start on source 0.
    ''' </summary>
    Private routing(MaxDestinations - 1) As Integer
    Private echo As Boolean = True
    Private pulled As Boolean = False
    Private output As Stream

    Sub Main()
        Dim input As Stream = Console.OpenStandardInput()
        Dim cmd As String = ""
        Dim b As Integer

        output = Console.OpenStandardOutput()
        Dim cable As New Thread(AddressOf WatchCable)
        cable.IsBackground = True
        cable.Start()

        b = input.ReadByte()
        While b >= 0
            If pulled Then
                cmd = ""
            Else
                If echo Then Send(Chr(b))
                If b = 13 Then
                    Send(Answer(Trim(cmd)) & "RDY" & vbCr)
                    cmd = ""
                Else
                    cmd = cmd & Chr(b)
                End If
            End If
            b = input.ReadByte()
        End While
    End Sub

    ''' <summary>
    ''' The reply to one command, without its closing "RDY".
    ''' </summary>
    Private Function Answer(ByVal cmd As String) As String
        Dim args() As String = cmd.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim reply As String = ""
        Dim dst As Integer
        Dim src As Integer

        If cmd = "echo 0" Then
            echo = False
        ElseIf cmd = "V" Then
            reply = "Ventana 16x8 switcher stand-in" & vbCr
        ElseIf cmd = "G" Then
            ' One 14-character record per output, its source in characters 12 and 13.
            For dst = 0 To MaxDestinations - 1
                reply = reply & "Output " & dst & " = " & Format(routing(dst), "00") & vbCr
            Next
        ElseIf args.Length = 3 AndAlso args(0) = "S" Then
            dst = CInt(Val(args(1)))
            src = CInt(Val(args(2)))
            If dst >= 0 And dst < MaxDestinations And src >= 0 And src < MaxSources Then routing(dst) = src
        End If
        Return reply
    End Function

    Private Sub Send(ByVal data As String)
        Dim bytes() As Byte = Text.Encoding.ASCII.GetBytes(data)
        output.Write(bytes, 0, bytes.Length)
        output.Flush()
    End Sub

    ''' <summary>
    ''' Toggles the cable once for each SIGUSR1.
    ''' </summary>
    Private Sub WatchCable()
        Dim usr1 As New UnixSignal(Signum.SIGUSR1)
        While usr1.WaitOne()
            If usr1.Count Mod 2 = 1 Then pulled = Not pulled
            usr1.Reset()
        End While
    End Sub
End Module
