''' <summary>
''' Runs the real HANS form on a UI thread, as the program does, with the beWISE store in a fresh
''' folder, and plays KARL by writing that folder's files from outside the form.
''' </summary>
Public Class HANSTests
    Private ReadOnly Store As String = Path.Combine(Path.GetTempPath(), "hans-tests-" & Guid.NewGuid().ToString("N"))

    Private Function Read(ByVal Name As String) As String
        Return File.ReadAllText(Path.Combine(Store, Name))
    End Function

    ''' <summary>
    ''' The form only sees this through the store's 100 ms poll, which raises Changed only when the
    ''' file differs from the value last seen, so writing the same word twice in a row goes
    ''' unnoticed.
    ''' </summary>
    Private Sub Karl(ByVal Word As String)
        File.WriteAllText(Path.Combine(Store, "KARLtoHANS"), Word)
    End Sub

    ' Pumps the form's messages until Done holds; fails after five seconds.
    Private Sub WaitFor(ByVal Done As Func(Of Boolean))
        ' Job runs on the UI thread, so DoEvents must pump the messages here, or the posted
        ' Changed callbacks and timer ticks would never run while a test waits.
        Dim Deadline As Date = Date.Now.AddSeconds(5)
        Do Until Done()
            Assert.True(Date.Now < Deadline, "timed out")
            Application.DoEvents() : Thread.Sleep(20)
        Loop
    End Sub

    ' Mono's WinForms sends every SynchronizationContext.Post to the first thread that made a
    ' control, so the forms of all tests run on one thread, as in the program.
    Private Shared ReadOnly UI As New Concurrent.BlockingCollection(Of Task)

    ''' <summary>
    ''' One background STA thread takes the queued tasks one at a time and runs each with
    ''' RunSynchronously, so every form lives on that thread, and the thread does not keep the test
    ''' process alive.
    ''' </summary>
    Shared Sub New()
        Dim Runner As New Thread(Sub()
                                     For Each Work In UI.GetConsumingEnumerable()
                                         Work.RunSynchronously()
                                     Next
                                 End Sub)
        Runner.IsBackground = True
        Runner.SetApartmentState(ApartmentState.STA)
        Runner.Start()
    End Sub

    ' Shows a new HANS form, which runs its Load, and hands it to Job on the UI thread.
    Private Sub WithHans(ByVal Job As Action(Of Form))
        ' PathOf reads BEWISE_DIR on every call, so setting it before the form exists puts all of
        ' the form's files in this test's own folder.
        Environment.SetEnvironmentVariable("BEWISE_DIR", Store)
        Dim Work As New Task(Sub()
                                 Using Hans As New Global.HANS.HANS
                                     Hans.Show()
                                     Job(Hans)
                                 End Using
                             End Sub)
        UI.Add(Work)
        ' Blocks the test thread until the UI thread has finished the task, and rethrows any
        ' assertion failure from Job as its own exception rather than wrapped.
        Work.GetAwaiter().GetResult()
    End Sub

    <Fact>
    Public Sub LoadShowsTheFormAndPublishesTheStore()
        WithHans(Sub(Hans)
                     Assert.Equal("KARL, are you ready? OVER!", Hans.Controls("Todo").Text)
                     For Each Picture In {"PictureBox1", "PictureBox2", "PictureBox3"}
                         Assert.NotNull(CType(Hans.Controls(Picture), PictureBox).Image)
                     Next
                     Dim Strip As StatusStrip = Hans.Controls("StatusStrip1")
                     Assert.StartsWith("Version ", Strip.Items("ToolStripStatusLabel1").Text)
                     Assert.Equal("Go Landevex", Strip.Items("ToolStripStatusLabel2").Text)
                     ' The store constructors write "" for strings and 0 for integers, and Create
                     ' writes Single 0 as "0"; Format pads t, so 7 reads Reading07.
                     Assert.Equal("", Read("KARLtoHANS"))
                     Assert.Equal("0", Read("Ready"))
                     For t = 0 To 99
                         Assert.Equal("0", Read("Reading" & Format(t, "00")))
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub KarlSaysStartAndTheTimerRuns()
        WithHans(Sub(Hans)
                     Karl("Start")
                     WaitFor(Function() Hans.Controls("Todo").Text = "All right, I start reporting now - OVER!")
                     ' Reaching 2 shows that the timer keeps ticking, not just once.
                     WaitFor(Function() CInt(Read("Ready")) >= 2)
                 End Sub)
    End Sub

    <Fact>
    Public Sub EachTickRewritesEveryReadingAndAddsOneToReady()
        WithHans(Sub(Hans)
                     Karl("Start")
                     ' The test waits for the first tick, then snapshots Ready and the readings,
                     ' so the next change it sees comes from exactly one tick.
                     WaitFor(Function() Read("Ready") <> "0")
                     Dim Ready As Integer = CInt(Read("Ready"))
                     Dim Before = Enumerable.Range(0, 100).Select(Function(t) Read("Reading" & Format(t, "00"))).ToList()
                     WaitFor(Function() CInt(Read("Ready")) <> Ready)
                     Assert.Equal(Ready + 1, CInt(Read("Ready")))
                     For t = 0 To 99
                         Dim Reading As String = Read("Reading" & Format(t, "00"))
                         Assert.NotEqual(Before(t), Reading)
                         ' Values are written with the invariant culture, so they are parsed with
                         ' it too.
                         Assert.InRange(Single.Parse(Reading, Globalization.CultureInfo.InvariantCulture), 0.0F, 99.99999F)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub KarlSaysStopAndReadyStopsRising()
        WithHans(Sub(Hans)
                     Dim Todo As Control = Hans.Controls("Todo")
                     Karl("Start")
                     WaitFor(Function() Read("Ready") <> "0")
                     Karl("Stop")
                     WaitFor(Function() Todo.Text = "OK, I am not reporting anymore - OVER!")
                     Dim Stopped As String = Read("Ready")
                     ' Roger sits between the two Stops so that the second Stop differs from the
                     ' last seen value and raises Changed again.
                     Karl("Roger")
                     ' 600 ms covers several polls, so an unchanged text shows that Roger did not
                     ' alter the form's reply.
                     Dim Later As Date = Date.Now.AddMilliseconds(600)
                     WaitFor(Function() Date.Now > Later)
                     Assert.Equal("OK, I am not reporting anymore - OVER!", Todo.Text)
                     Karl("Stop")
                     WaitFor(Function() Todo.Text = "It's allright, I said I am NOT reporting anymore!")
                     ' Ready equal to the value read right after the first Stop shows that no tick
                     ' ran after it.
                     Assert.Equal(Stopped, Read("Ready"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub TheLinkOpensTheVendorAddressInIexplore()
        ' WithHans has not yet called PathOf, so the folder must be made here.
        Directory.CreateDirectory(Store)
        Dim Browser As String = Path.Combine(Store, "IEXPLORE.EXE"), Opened As String = Path.Combine(Store, "opened")
        ' A shell script with the browser's file name writes its first argument to the opened
        ' file; chmod makes it executable, and prepending the folder to PATH makes it the first
        ' match.
        File.WriteAllText(Browser, "#!/bin/sh" & vbLf & "printf %s ""$1"" > """ & Opened & """" & vbLf)
        Process.Start("chmod", "+x " & Browser).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Store & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        WithHans(Sub(Hans)
                     Dim Link As ToolStripLabel = CType(Hans.Controls("StatusStrip1"), StatusStrip).Items("ToolStripStatusLabel2")
                     Link.PerformClick()
                     ' Shell redirection creates the file before printf writes to it, so an empty
                     ' file means the script has not finished yet.
                     WaitFor(Function() File.Exists(Opened) AndAlso File.ReadAllText(Opened) <> "")
                     Assert.Equal("http://www.vendor.example", File.ReadAllText(Opened))
                     Assert.True(Link.LinkVisited)
                 End Sub)
    End Sub
End Class
