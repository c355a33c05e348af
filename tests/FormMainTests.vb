Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports vidSwitchGui
Imports Xunit

''' <summary>
''' One test a job of FormMain, as its Main starts it: in a folder of the test's own, with the
''' switcher stand-in joined to ./COM1 by socat.
''' </summary>
Public Class FormMainTests
    Implements IDisposable

    ''' <summary>
    ''' The working directory at start, which the constructor changes to the test's folder; Dispose
    ''' puts it back so that later tests do not resolve vidgui.ini and COM1 against a deleted
    ''' folder.
    ''' </summary>
    Private ReadOnly startDir As String = Environment.CurrentDirectory
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own random folder holding
    ''' its own vidgui.ini and COM1 link.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly socat As Process
    ''' <summary>
    ''' Every FormMain that Open made, kept so that Dispose releases all of them, including a second
    ''' form a test opens after closing the first.
    ''' </summary>
    Private ReadOnly forms As New List(Of FormMain)
    ''' <summary>
    ''' The texts of the message boxes that AnswerBoxes closed.
    ''' </summary>
    Private ReadOnly boxes As New List(Of String)

    Public Sub New()
        Dim switcher As String = Path.Combine(Path.GetDirectoryName(GetType(FormMainTests).Assembly.Location), "Switcher.exe")

        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        ' port=1 makes FormMain ask for "COM1", the name of the link that socat makes in this
        ' folder.
        File.WriteAllLines("vidgui.ini", {"[SerialPort]", "port=1"})
        ' socat makes a raw pseudo-terminal, links it as COM1 in the current folder, and runs
        ' Switcher.exe under mono with its standard input and output joined to it. UseShellExecute
        ' False gives a Process whose Id PullCable uses and which Dispose can kill.
        socat = Process.Start(New ProcessStartInfo("socat", "PTY,link=COM1,rawer ""EXEC:mono " & switcher & """") With {.UseShellExecute = False})
        ' The link exists only once socat is up; a form opened earlier would find no port.
        WaitFor(Function() File.Exists("COM1"), "./COM1")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As FormMain In forms
            form.Dispose()
        Next
        ' socat is ended and waited for before the folder that holds its COM1 link is deleted.
        socat.Kill()
        socat.WaitForExit()
        Environment.CurrentDirectory = startDir
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub Start_ShowsTheWindowWithItsButtons()
        Dim form As FormMain = Open()

        Assert.Equal("Video Switch", form.Text)
        ' 16 source buttons and 8 output buttons, the switcher's size.
        Assert.Equal(16, form.GroupBoxSrc.Controls.OfType(Of Button).Count())
        Assert.Equal(8, form.GroupBoxDst.Controls.OfType(Of Button).Count())
        Assert.Equal("Undo Last", form.ButtonUndo.Text)
        Assert.True(form.LabelCurrentStatus.Visible)
    End Sub

    <Fact>
    Public Sub Names_ComeFromTheIniFile()
        ' Only the first and last source and output get names, so the unnamed ones must fall back
        ' to "Source n" and "Dest n"; [SerialPort] stays so that the form still finds COM1.
        File.WriteAllLines("vidgui.ini", {"[VideoSource]", "src0=Camera A", "src15=Tape", "[VideoDest]", "dst0=Monitor", "dst7=Recorder", "[SerialPort]", "port=1"})
        Dim form As FormMain = Open()

        Assert.Equal("Camera A", form.ButtonSrc0.Text)
        Assert.Equal("Source 1", form.ButtonSrc1.Text)
        Assert.Equal("Tape", form.ButtonSrc15.Text)
        Assert.Equal("Monitor", form.LabelDst0.Text)
        Assert.Equal("Dest 1", form.LabelDst1.Text)
        Assert.Equal("Recorder", form.LabelDst7.Text)
    End Sub

    <Fact>
    Public Sub FirstRun_WritesTheDefaultFileAndShowsIt()
        ' With no vidgui.ini, FormMain shows one box naming the path and writes a default file;
        ' Open's AnswerBoxes closes the box and records its text.
        File.Delete("vidgui.ini")
        Dim form As FormMain = Open()
        Dim written() As String = File.ReadAllLines("vidgui.ini")

        Assert.Equal({"Initialization file '" & CurDir() & "\vidgui.ini' not found, creating default file"}, boxes)
        Assert.Contains("src0=Source 0", written)
        Assert.Contains("src15=Source 15", written)
        Assert.Contains("dst7=Dest 7", written)
        ' The default file ends with the serial port section, port 1, so the form still reaches
        ' COM1.
        Assert.Equal({"[SerialPort]", "port=1"}, written.Skip(written.Length - 2))
        Assert.Equal("Source 15", form.ButtonSrc15.Text)
        Assert.Equal("Dest 7", form.LabelDst7.Text)
    End Sub

    <Fact>
    Public Sub Route_ReachesTheSwitcherAndIsReadBack()
        Dim form As FormMain = OpenConnected()

        ' A route is a source click and then an output click; the output button then shows the
        ' source's name.
        form.ButtonSrc11.PerformClick()
        form.ButtonDst2.PerformClick()
        form.ButtonSrc5.PerformClick()
        form.ButtonDst6.PerformClick()
        Assert.Equal("Source 11", form.ButtonDst2.Text)
        Assert.True(form.ButtonUndo.Enabled)
        form.Close()

        ' A new form reads the routing back from the switcher, which keeps it across connections;
        ' output 0 was never routed and shows source 0, where every output starts.
        form = Open()
        Assert.Equal("Source 0", form.ButtonDst0.Text)
        Assert.Equal("Source 11", form.ButtonDst2.Text)
        Assert.Equal("Source 5", form.ButtonDst6.Text)
    End Sub

    <Fact>
    Public Sub Status_FollowsTheCable()
        ' A switcher that comes on after the start still echoes: it never got "echo 0".
        Using line As New Ports.SerialPort("COM1") With {.ReadTimeout = 10000}
            ' One "V" answered before the first signal, as PullCable requires.
            line.Open()
            line.Write("V" & vbCr)
            line.ReadTo("RDY" & vbCr)
        End Using
        ' The cable is pulled before the form opens, so its first poll gets no reply.
        PullCable()
        Dim form As FormMain = Open()
        WaitFor(Function() form.LabelCurrentStatus.Text = "Disconnected", "Disconnected")
        ' Putting the cable back must be noticed by polling, with no restart of the form.
        PullCable()
        WaitFor(Function() form.LabelCurrentStatus.Text = "Connected", "Connected")

        PullCable()
        WaitFor(Function() form.LabelCurrentStatus.Text = "Disconnected", "Disconnected")
        Assert.Equal(Color.Red, form.LabelCurrentStatus.BackColor)
        Assert.False(form.ButtonDst3.Enabled)

        PullCable()
        WaitFor(Function() form.LabelCurrentStatus.Text = "Connected", "Connected again")
        Assert.Equal(Color.LightGreen, form.LabelCurrentStatus.BackColor)
        Assert.True(form.ButtonDst3.Enabled)
    End Sub

    <Fact>
    Public Sub SelectSource_MovesTheHighlight()
        Dim form As FormMain = Open()
        ' ButtonSrc1 is never clicked, so its colour is the plain one.
        Dim plain As Color = form.ButtonSrc1.BackColor

        form.ButtonSrc7.PerformClick()

        Assert.Equal(Color.LightBlue, form.ButtonSrc7.BackColor)
        Assert.Equal(plain, form.ButtonSrc0.BackColor)
    End Sub

    <Fact>
    Public Sub Undo_PutsThePreviousSourceBackOnTheSwitcher()
        Dim form As FormMain = OpenConnected()

        ' Output 3 gets source 4 and then source 9; one undo must send source 4 back and leave
        ' nothing more to undo.
        form.ButtonSrc4.PerformClick()
        form.ButtonDst3.PerformClick()
        form.ButtonSrc9.PerformClick()
        form.ButtonDst3.PerformClick()
        form.ButtonUndo.PerformClick()
        Assert.Equal("Source 4", form.ButtonDst3.Text)
        Assert.False(form.ButtonUndo.Enabled)
        form.Close()

        ' A fresh form reads source 4 from the switcher, so the undo reached the device and was
        ' not only drawn.
        Assert.Equal("Source 4", Open().ButtonDst3.Text)
    End Sub

    <Fact>
    Public Sub StatusClick_ShowsTheRoutingReply()
        Dim form As FormMain = OpenConnected()
        Dim expected As String = ""

        form.ButtonSrc12.PerformClick()
        form.ButtonDst1.PerformClick()
        ' The switcher's reply to "G": one line for each of the 8 outputs, "Output 1 = 12" for the
        ' routed one and "00" for the rest.
        For dst As Integer = 0 To 7
            expected &= "Output " & dst & " = " & If(dst = 1, "12", "00") & vbCr
        Next
        AnswerBoxes(Sub() ClickStatus(form))

        Assert.Equal({expected}, boxes)
    End Sub

    <Fact>
    Public Sub StatusClick_WithNoReply_ShowsAnEmptyBoxAndPollingGoesOn()
        Dim form As FormMain = OpenConnected()

        ' With the cable pulled the switcher answers nothing, so the box must be empty; the wait
        ' afterwards shows that polling still runs and reports the loss.
        PullCable()
        AnswerBoxes(Sub() ClickStatus(form))

        Assert.Equal({""}, boxes)
        WaitFor(Function() form.LabelCurrentStatus.Text = "Disconnected", "Disconnected")
    End Sub

    ''' <summary>
    ''' New FormMain shown, as Main shows it.
    ''' </summary>
    Private Function Open() As FormMain
        Dim form As New FormMain
        forms.Add(form)
        ' A message box shown while the form loads is modal and would block the test, so Show runs
        ' under AnswerBoxes.
        AnswerBoxes(AddressOf form.Show)
        Return form
    End Function

    Private Function OpenConnected() As FormMain
        Dim form As FormMain = Open()
        ' "Connected" means the form has had its first answer from the switcher.
        WaitFor(Function() form.LabelCurrentStatus.Text = "Connected", "Connected")
        Return form
    End Function

    ''' <summary>
    ''' Pulls the stand-in's cable, or puts it back. Only once it has answered: SIGUSR1 would end
    ''' it before it listens for it. The stand-in toggles on a thread of its own, so this waits a
    ''' little for it.
    ''' </summary>
    Private Sub PullCable()
        ' pkill -P signals the processes whose parent is socat, which is the mono process running
        ' Switcher.exe, not socat itself.
        Process.Start("pkill", "-USR1 -P " & socat.Id).WaitForExit()
        ' The switcher toggles on its own thread, so this gives it half a second.
        Thread.Sleep(500)
    End Sub

    ''' <summary>
    ''' A click on the status label, as a user's click raises it.
    ''' </summary>
    Private Shared Sub ClickStatus(ByVal form As FormMain)
        ' OnClick is protected, so it is reached through reflection on the label, raising Click as
        ' a user's click does.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.LabelCurrentStatus, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs action and closes each message box that it shows, keeping the box's text (a field
    ''' of Mono's message box form).
    ''' </summary>
    Private Sub AnswerBoxes(ByVal action As Action)
        ' A Windows Forms timer ticks through the message loop, which a modal box keeps running,
        ' so the handler closes the box while the action is still blocked inside it.
        Dim closer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                ' Every open form other than a FormMain counts as a message box; the list is
                ' copied first because closing a form changes OpenForms.
                For Each box As Form In Application.OpenForms.OfType(Of Form)().Where(Function(f) Not TypeOf f Is FormMain).ToList()
                    boxes.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.Close()
                Next
            End Sub
        closer.Start()
        action()
        ' The timer stops once the action returns; a box shown later is closed only under another
        ' AnswerBoxes.
        closer.Dispose()
    End Sub

    ''' <summary>
    ''' Pumps the form's messages until condition holds; fails after 10 s.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String)
        Dim deadline As Date = Now.AddSeconds(10)
        While Not condition()
            If Now > deadline Then Throw New TimeoutException("no " & what & " within 10 s")
            ' DoEvents runs the form's pending messages on this thread, so its timers and handlers
            ' advance while the test waits, checking every 50 ms.
            Application.DoEvents()
            Thread.Sleep(50)
        End While
    End Sub
End Class
