' A Windows Forms panel for a serial-connected video switcher with 16 sources and 8 destinations.
' At load it reads the source and destination names from an ini file (writing defaults when the
' file is missing), opens the serial port, turns echo off and reads the current routing. The user
' picks a source, which is highlighted and kept in sourceIndex, then clicks a destination; that
' sends "S dst src" and keeps the replaced route for a one-step undo. TimerStatus polls with "V"
' and enables the destination buttons only while the reply contains "Ventana". Every exchange goes
' through SendCommand, which pauses the poll timer, writes the command plus CR and collects bytes
' through ReadUntil until "RDY"+CR arrives.
Imports System.IO

Public Class FormMain
    ''' <summary>
    ''' Sizes both the Rs232 receive buffer and SendCommand's buffer; the latter is declared with
    ''' bound bufSize, so it holds 1025 bytes.
    ''' </summary>
    Const bufSize As Integer = 1024
    ''' <summary>
    ''' These counts match the 16 source buttons and 8 destination buttons that the handlers below
    ''' name one by one.
    ''' </summary>
    Const MaxSources As Integer = 16
    Const MaxDestinations As Integer = 8
    Private commPort As New Rs232
    ''' <summary>
    ''' Indexed by destination and holding the source routed there. GetVideoSwitchState fills it,
    ''' and ButtonDst_Click updates it; only the first MaxDestinations entries are used.
    ''' </summary>
    Private videoSwitchState(MaxSources - 1) As Integer

    ''' <summary>
    ''' Names taken from the ini file, indexed by source number; destination button texts are looked
    ''' up here by source index.
    ''' </summary>
    Private sourceNameStr(MaxSources - 1) As String
    ''' <summary>
    ''' The source the next destination click will route. Only Load and ButtonSrc_Click set it.
    ''' </summary>
    Private sourceIndex As Integer

    Private defaultBtnColor As Color

    ''' <summary>
    ''' Entry 0 holds the source a destination had before the last route and entry 1 that
    ''' destination; entry 2 is not read here.
    ''' </summary>
    Private undoLastSrcDst(2) As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The main entry point for the application.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New FormMain)
    End Sub
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fullName As String
        Dim vidSrc As Integer
        Dim ini As IniFile

        ' CurDir is the working directory, so which ini file is used depends on where the program
        ' was started from.
        fullName = CurDir() & "\vidgui.ini"
        ini = New IniFile(fullName)

        Try
            ' The returned length is discarded; the call only serves to raise
            ' FileNotFoundException. Other exceptions are not caught and leave Load.
            FileLen(fullName)
        Catch exc As FileNotFoundException
            MsgBox("Initialization file '" & fullName & "' not found, creating default file")
            For vidSrc = 0 To MaxSources - 1
                ' For vidSrc 3 the key is "src3" and the value "Source 3": Str puts a leading
                ' space before non-negative numbers, and Trim strips it only for the key.
                ini.WriteString("VideoSource", "src" & Trim(Str(vidSrc)), "Source" & Str(vidSrc))
            Next
            For vidSrc = 0 To MaxDestinations - 1
                ini.WriteString("VideoDest", "dst" & Trim(Str(vidSrc)), "Dest" & Str(vidSrc))
            Next
            ini.WriteInteger("SerialPort", "port", 1)
        End Try

        ' The fallback equals the default written above, so a missing key still yields a name.
        For vidSrc = 0 To MaxSources - 1
            sourceNameStr(vidSrc) = ini.GetString("VideoSource", "src" & Trim(Str(vidSrc)), "Source" & Str(vidSrc))
        Next

        Me.ButtonSrc0.Text = sourceNameStr(0)
        Me.ButtonSrc1.Text = sourceNameStr(1)
        Me.ButtonSrc2.Text = sourceNameStr(2)
        Me.ButtonSrc3.Text = sourceNameStr(3)
        Me.ButtonSrc4.Text = sourceNameStr(4)
        Me.ButtonSrc5.Text = sourceNameStr(5)
        Me.ButtonSrc6.Text = sourceNameStr(6)
        Me.ButtonSrc7.Text = sourceNameStr(7)
        Me.ButtonSrc8.Text = sourceNameStr(8)
        Me.ButtonSrc9.Text = sourceNameStr(9)
        Me.ButtonSrc10.Text = sourceNameStr(10)
        Me.ButtonSrc11.Text = sourceNameStr(11)
        Me.ButtonSrc12.Text = sourceNameStr(12)
        Me.ButtonSrc13.Text = sourceNameStr(13)
        Me.ButtonSrc14.Text = sourceNameStr(14)
        Me.ButtonSrc15.Text = sourceNameStr(15)

        Me.LabelDst0.Text = ini.GetString("VideoDest", "dst0", "Dest 0")
        Me.LabelDst1.Text = ini.GetString("VideoDest", "dst1", "Dest 1")
        Me.LabelDst2.Text = ini.GetString("VideoDest", "dst2", "Dest 2")
        Me.LabelDst3.Text = ini.GetString("VideoDest", "dst3", "Dest 3")
        Me.LabelDst4.Text = ini.GetString("VideoDest", "dst4", "Dest 4")
        Me.LabelDst5.Text = ini.GetString("VideoDest", "dst5", "Dest 5")
        Me.LabelDst6.Text = ini.GetString("VideoDest", "dst6", "Dest 6")
        Me.LabelDst7.Text = ini.GetString("VideoDest", "dst7", "Dest 7")

        ' Destinations stay disabled until TimerStatus_Tick sees the switcher answer; Undo stays
        ' disabled until the first route is made.
        Me.ButtonDst0.Enabled = False
        Me.ButtonDst1.Enabled = False
        Me.ButtonDst2.Enabled = False
        Me.ButtonDst3.Enabled = False
        Me.ButtonDst4.Enabled = False
        Me.ButtonDst5.Enabled = False
        Me.ButtonDst6.Enabled = False
        Me.ButtonDst7.Enabled = False
        Me.ButtonUndo.Enabled = False

        ' The default colour has to be captured before ButtonSrc0 is highlighted, because
        ' ButtonSrc_Click restores every button to it.
        defaultBtnColor = Me.ButtonSrc0.BackColor
        sourceIndex = 0
        Me.ButtonSrc0.BackColor = Color.LightBlue

        ' The port number comes from the ini file (default 1), opened at 9600 baud, 8 data bits,
        ' no parity and 1 stop bit.
        commPort.Open(ini.GetInteger("SerialPort", "port", 1), 9600, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, bufSize)
        ' An echoed command comes ahead of the reply, so echo is turned off before the first "G"
        ' whose reply GetVideoSwitchState reads at fixed offsets.
        SendCommand("echo 0")
        Call GetVideoSwitchState()
    End Sub
    Private Sub ButtonDst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDst7.Click, ButtonDst6.Click, ButtonDst5.Click, ButtonDst4.Click, ButtonDst3.Click, ButtonDst2.Click, ButtonDst1.Click, ButtonDst0.Click
        Dim focalChannel As Integer
        Dim cmd As String

        ' -1 means the sender matched no destination button, and then nothing is sent.
        focalChannel = -1
        If sender.Equals(ButtonDst0) Then
            focalChannel = 0
            ' The button shows the new source before the command goes out, and the switcher's
            ' reply is never checked.
            Me.ButtonDst0.Text = sourceNameStr(sourceIndex)
        ElseIf sender.Equals(ButtonDst1) Then
            focalChannel = 1
            Me.ButtonDst1.Text = sourceNameStr(sourceIndex)
        ElseIf sender.Equals(ButtonDst2) Then
            focalChannel = 2
            Me.ButtonDst2.Text = sourceNameStr(sourceIndex)
        ElseIf sender.Equals(ButtonDst3) Then
            focalChannel = 3
            Me.ButtonDst3.Text = sourceNameStr(sourceIndex)
        ElseIf sender.Equals(ButtonDst4) Then
            focalChannel = 4
            Me.ButtonDst4.Text = sourceNameStr(sourceIndex)
        ElseIf sender.Equals(ButtonDst5) Then
            focalChannel = 5
            Me.ButtonDst5.Text = sourceNameStr(sourceIndex)
        ElseIf sender.Equals(ButtonDst6) Then
            focalChannel = 6
            Me.ButtonDst6.Text = sourceNameStr(sourceIndex)
        ElseIf sender.Equals(ButtonDst7) Then
            focalChannel = 7
            Me.ButtonDst7.Text = sourceNameStr(sourceIndex)
        End If
        If focalChannel > -1 Then
            ' Destination 3 with source 12 gives "S 3 12"; Trim strips the leading space that Str
            ' adds.
            cmd = "S " & Trim(Str(focalChannel)) & " " & Trim(Str(sourceIndex))
            ' The old source must be saved before videoSwitchState is overwritten two lines below.
            undoLastSrcDst(0) = videoSwitchState(focalChannel)
            undoLastSrcDst(1) = focalChannel
            Me.ButtonUndo.Enabled = True
            videoSwitchState(focalChannel) = sourceIndex
            ' The reply is discarded, so videoSwitchState is only corrected from the switcher on
            ' the next GetVideoSwitchState, after a reconnect.
            SendCommand(cmd)
        End If
    End Sub
    Private Sub ButtonSrc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSrc15.Click, ButtonSrc14.Click, ButtonSrc13.Click, ButtonSrc12.Click, ButtonSrc11.Click, ButtonSrc10.Click, ButtonSrc9.Click, ButtonSrc8.Click, ButtonSrc7.Click, ButtonSrc6.Click, ButtonSrc5.Click, ButtonSrc4.Click, ButtonSrc3.Click, ButtonSrc2.Click, ButtonSrc1.Click, ButtonSrc0.Click
        ' All 16 buttons are reset first, so after the branch below exactly one source is
        ' highlighted.
        Me.ButtonSrc0.BackColor = defaultBtnColor
        Me.ButtonSrc1.BackColor = defaultBtnColor
        Me.ButtonSrc2.BackColor = defaultBtnColor
        Me.ButtonSrc3.BackColor = defaultBtnColor
        Me.ButtonSrc4.BackColor = defaultBtnColor
        Me.ButtonSrc5.BackColor = defaultBtnColor
        Me.ButtonSrc6.BackColor = defaultBtnColor
        Me.ButtonSrc7.BackColor = defaultBtnColor
        Me.ButtonSrc8.BackColor = defaultBtnColor
        Me.ButtonSrc9.BackColor = defaultBtnColor
        Me.ButtonSrc10.BackColor = defaultBtnColor
        Me.ButtonSrc11.BackColor = defaultBtnColor
        Me.ButtonSrc12.BackColor = defaultBtnColor
        Me.ButtonSrc13.BackColor = defaultBtnColor
        Me.ButtonSrc14.BackColor = defaultBtnColor
        Me.ButtonSrc15.BackColor = defaultBtnColor
        If sender.Equals(ButtonSrc0) Then
            sourceIndex = 0
            Me.ButtonSrc0.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc1) Then
            sourceIndex = 1
            Me.ButtonSrc1.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc2) Then
            sourceIndex = 2
            Me.ButtonSrc2.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc3) Then
            sourceIndex = 3
            Me.ButtonSrc3.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc4) Then
            sourceIndex = 4
            Me.ButtonSrc4.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc5) Then
            sourceIndex = 5
            Me.ButtonSrc5.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc6) Then
            sourceIndex = 6
            Me.ButtonSrc6.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc7) Then
            sourceIndex = 7
            Me.ButtonSrc7.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc8) Then
            sourceIndex = 8
            Me.ButtonSrc8.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc9) Then
            sourceIndex = 9
            Me.ButtonSrc9.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc10) Then
            sourceIndex = 10
            Me.ButtonSrc10.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc11) Then
            sourceIndex = 11
            Me.ButtonSrc11.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc12) Then
            sourceIndex = 12
            Me.ButtonSrc12.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc13) Then
            sourceIndex = 13
            Me.ButtonSrc13.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc14) Then
            sourceIndex = 14
            Me.ButtonSrc14.BackColor = Color.LightBlue
        ElseIf sender.Equals(ButtonSrc15) Then
            sourceIndex = 15
            Me.ButtonSrc15.BackColor = Color.LightBlue
        End If
    End Sub
    ''' <summary>
    ''' Undo replays the old route through the buttons' own handlers rather than sending a command
    ''' directly.
    ''' </summary>
    Private Sub ButtonUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUndo.Click
        ' The source is clicked first because the destination click routes whatever sourceIndex
        ' holds. Afterwards that old source stays selected.
        If undoLastSrcDst(0) = 0 Then
            ButtonSrc0.PerformClick()
        ElseIf undoLastSrcDst(0) = 1 Then
            ButtonSrc1.PerformClick()
        ElseIf undoLastSrcDst(0) = 2 Then
            ButtonSrc2.PerformClick()
        ElseIf undoLastSrcDst(0) = 3 Then
            ButtonSrc3.PerformClick()
        ElseIf undoLastSrcDst(0) = 4 Then
            ButtonSrc4.PerformClick()
        ElseIf undoLastSrcDst(0) = 5 Then
            ButtonSrc5.PerformClick()
        ElseIf undoLastSrcDst(0) = 6 Then
            ButtonSrc6.PerformClick()
        ElseIf undoLastSrcDst(0) = 7 Then
            ButtonSrc7.PerformClick()
        ElseIf undoLastSrcDst(0) = 8 Then
            ButtonSrc8.PerformClick()
        ElseIf undoLastSrcDst(0) = 9 Then
            ButtonSrc9.PerformClick()
        ElseIf undoLastSrcDst(0) = 10 Then
            ButtonSrc10.PerformClick()
        ElseIf undoLastSrcDst(0) = 11 Then
            ButtonSrc11.PerformClick()
        ElseIf undoLastSrcDst(0) = 12 Then
            ButtonSrc12.PerformClick()
        ElseIf undoLastSrcDst(0) = 13 Then
            ButtonSrc13.PerformClick()
        ElseIf undoLastSrcDst(0) = 14 Then
            ButtonSrc14.PerformClick()
        ElseIf undoLastSrcDst(0) = 15 Then
            ButtonSrc15.PerformClick()
        End If
        ' PerformClick raises Click only on a button that can be selected, so this does nothing
        ' while the destinations are disabled. Otherwise ButtonDst_Click sends the S command and
        ' overwrites undoLastSrcDst with the route being undone.
        If undoLastSrcDst(1) = 0 Then
            Me.ButtonDst0.PerformClick()
        ElseIf undoLastSrcDst(1) = 1 Then
            Me.ButtonDst1.PerformClick()
        ElseIf undoLastSrcDst(1) = 2 Then
            Me.ButtonDst2.PerformClick()
        ElseIf undoLastSrcDst(1) = 3 Then
            Me.ButtonDst3.PerformClick()
        ElseIf undoLastSrcDst(1) = 4 Then
            Me.ButtonDst4.PerformClick()
        ElseIf undoLastSrcDst(1) = 5 Then
            Me.ButtonDst5.PerformClick()
        ElseIf undoLastSrcDst(1) = 6 Then
            Me.ButtonDst6.PerformClick()
        ElseIf undoLastSrcDst(1) = 7 Then
            Me.ButtonDst7.PerformClick()
        End If
        ' Undo is disabled after ButtonDst_Click re-enabled it, so only one step can be undone.
        Me.ButtonUndo.Enabled = False
    End Sub
    Private Sub TimerStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStatus.Tick
        ' A Static local keeps its value across ticks, so the full refresh below runs only on the
        ' change from disconnected to connected.
        Static connected As Boolean = False
        Dim resp As String

        ' The reply is looked through for "Ventana": a switcher that came on after the load still
        ' echoes, so "V" and CR come first, until it is told "echo 0" below. The 1 s timeout keeps
        ' a silent port from blocking the form for the default 3 s.
        resp = SendCommand("V", 1000)

        If InStr(resp, "Ventana") > 0 Then
            Me.TimerStatus.Enabled = False
            ' While already connected, a good reply changes nothing and polling just continues.
            If connected = True Then
                Me.TimerStatus.Enabled = True
                Return
            Else
                connected = True
            End If
            LabelCurrentStatus.Text = "Connected"
            Me.LabelCurrentStatus.BackColor = Color.LightGreen
            ' Each reconnect sends echo 0 again and re-reads the routing, so the buttons show what
            ' the switcher really has.
            SendCommand("echo 0")
            Call GetVideoSwitchState()
            Me.ButtonDst0.Enabled = True
            Me.ButtonDst1.Enabled = True
            Me.ButtonDst2.Enabled = True
            Me.ButtonDst3.Enabled = True
            Me.ButtonDst4.Enabled = True
            Me.ButtonDst5.Enabled = True
            Me.ButtonDst6.Enabled = True
            Me.ButtonDst7.Enabled = True
            Me.TimerStatus.Enabled = True
        Else
            ' Any reply without "Ventana", including the empty string SendCommand returns on a
            ' timeout, counts as disconnected.
            connected = False
            Me.TimerStatus.Enabled = False
            Me.ButtonDst0.Enabled = False
            Me.ButtonDst1.Enabled = False
            Me.ButtonDst2.Enabled = False
            Me.ButtonDst3.Enabled = False
            Me.ButtonDst4.Enabled = False
            Me.ButtonDst5.Enabled = False
            Me.ButtonDst6.Enabled = False
            Me.ButtonDst7.Enabled = False
            LabelCurrentStatus.Text = "Disconnected"
            Me.LabelCurrentStatus.BackColor = Color.Red
            Me.TimerStatus.Enabled = True
        End If
    End Sub
    Private Sub LabelCurrentStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCurrentStatus.Click
        ' Shows the raw "G" reply, or an empty box when no reply arrived.
        MsgBox(SendCommand("G"))
    End Sub
    ' Sends specified command and returns the response string,
    ' or an empty string when no usable response was read
    Private Function SendCommand(ByRef Cmd As String) As String
        ' All callers use this 3 s timeout except the status poll.
        Return SendCommand(Cmd, 3000)
    End Function
    Private Function SendCommand(ByRef Cmd As String, ByVal TimeOut As Integer) As String
        Dim fresp As String
        Dim term As String
        Dim idx As Integer
        Dim idx2 As Integer
        Dim buffer(bufSize) As Byte
        Dim bterm() As Byte

        term = "RDY" + Chr(13)
        ' With bound term.Length the array has 5 bytes; the last one stays 0, and ReadUntil takes
        ' that 0 as the end of the terminator.
        ReDim bterm(term.Length)

        ' This stops a timer tick from starting another exchange on the port while this one reads.
        Me.TimerStatus.Enabled = False

        For idx = 0 To term.Length - 1
            bterm(idx) = Asc(Mid(term, idx + 1, 1))
        Next
        commPort.Write(Cmd & Chr(13))

        idx = ReadUntil(buffer, bterm, TimeOut)
        ' The designer leaves TimerStatus disabled, so the first command sent here, normally
        ' "echo 0" at load, is what starts status polling, whether a reply came or not.
        Me.TimerStatus.Enabled = True
        ' -1 also comes from a reply of just "RDY"+CR: the CR lands at index 3, and 3 - 5 + 1 =
        ' -1. So an empty reply looks the same as no reply.
        If idx < 0 Then Return ""

        ' Copies bytes 0 through idx inclusive, so the string keeps everything before "RDY",
        ' including any line breaks the switcher sent.
        For idx2 = 0 To idx
            fresp = fresp & Chr(buffer(idx2))
        Next

        Return fresp

    End Function
    Private Sub GetVideoSwitchState()
        Dim resp As String
        Dim idx As Integer

        resp = SendCommand("G")

        For idx = 0 To MaxDestinations - 1
            ' Mid is 1-based, so destination idx's two-character source field is at characters
            ' idx*14+12 and idx*14+13 (destination 2 reads characters 40–41). Val gives 0 for an
            ' empty or non-numeric field, so a short or empty reply sets those destinations to
            ' source 0.
            videoSwitchState(idx) = CInt(Val(Mid(resp, (idx * 14) + 12, 2)))
        Next

        ' Each parsed value is used as an index into sourceNameStr, so it has to lie between 0 and
        ' 15.
        Me.ButtonDst0.Text = sourceNameStr(videoSwitchState(0))
        Me.ButtonDst1.Text = sourceNameStr(videoSwitchState(1))
        Me.ButtonDst2.Text = sourceNameStr(videoSwitchState(2))
        Me.ButtonDst3.Text = sourceNameStr(videoSwitchState(3))
        Me.ButtonDst4.Text = sourceNameStr(videoSwitchState(4))
        Me.ButtonDst5.Text = sourceNameStr(videoSwitchState(5))
        Me.ButtonDst6.Text = sourceNameStr(videoSwitchState(6))
        Me.ButtonDst7.Text = sourceNameStr(videoSwitchState(7))
    End Sub

    ''' <summary>
    ''' Reads one byte per call until term is matched up to its first 0 byte, timeout ms pass or
    ''' buffer is full. Returns the index SendCommand copies up to, or -1 when term was not read.
    ''' </summary>
    Private Function ReadUntil(ByRef buffer() As Byte, ByVal term() As Byte, ByVal timeout As Integer) As Integer
        Dim elapsedMs As Integer
        Dim bufCnt As Integer
        Dim termIdx As Integer
        Dim stTime As Date = Now

        bufCnt = 0
        termIdx = 0
        elapsedMs = 0
        ' The loop is bounded both by the timeout and by the buffer's length of 1025 bytes.
        While (elapsedMs < timeout And bufCnt < buffer.Length)
            Try
                If commPort.Read(1) > 0 Then
                    buffer(bufCnt) = commPort.InputStream(0)
                    ' termIdx counts how many terminator bytes have matched in a row, and any
                    ' other byte resets it to 0.
                    If buffer(bufCnt) = term(termIdx) Then
                        termIdx = termIdx + 1
                        ' The 0 after "RDY"+CR in term marks a complete match.
                        If term(termIdx) = 0 Then
                            ' term.Length is 5 here, so this returns bufCnt - 4, the index of the
                            ' last character before "RDY". Example: "AB" then "RDY"+CR puts CR at
                            ' index 5 and returns 1.
                            ReadUntil = (bufCnt - term.Length) + 1
                            Exit Function
                        End If
                    Else
                        termIdx = 0
                    End If
                    bufCnt = bufCnt + 1
                End If
            Catch ex As Exception
                ' windows form has commPort issue with some thread blocking mechanism when messages are sent rapidly in succession
                ' DoEvents appears to fix the issues
                Application.DoEvents()
                ' After an exception the loop waits 100 ms and tries again, still bounded by the
                ' timeout.
                System.Threading.Thread.Sleep(100)
            End Try
            ' Only the Seconds and Milliseconds parts are added, which gives the full elapsed time
            ' only for spans under a minute; the 1000 and 3000 ms timeouts used here are well
            ' within that.
            elapsedMs = Now.Subtract(stTime).Milliseconds + (Now.Subtract(stTime).Seconds * 1000)
        End While
        ' On timeout or a full buffer no terminator was read, so the result is -1, and SendCommand
        ' then returns "".
        ReadUntil = -1
    End Function
End Class
