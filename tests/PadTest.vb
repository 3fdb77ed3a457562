''' <summary>
''' Shows FormMain as the program does, so that Form1_Load reads the sheets from the working
''' folder; drives it with xdotool like a user, pumps its messages, and reads what the
''' WScript.Shell stand-in sends from standard output.
''' </summary>
Public MustInherit Class PadTest
    Implements IDisposable

    Protected Pad As FormMain
    Private ReadOnly SentText As New IO.StringWriter
    Private ReadOnly StdOut As IO.TextWriter = Console.Out

    Shared Sub New()
        ' Starts Mono's timer thread now: xunit's exit watchdog makes the first Timer, and Mono
        ' aborts when that thread has to start while the runtime shuts down.
        Threading.Tasks.Task.Delay(1).Wait()
    End Sub

    Protected Sub New()
        Console.SetOut(SentText)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Xdo("keyup shift ctrl alt")
        Console.SetOut(StdOut)
        If Pad IsNot Nothing Then Pad.Dispose()
    End Sub

    Protected Sub Start(Optional ByVal Folder As String = Nothing)
        Environment.CurrentDirectory = If(Folder, AppDomain.CurrentDomain.BaseDirectory)
        Pad = New FormMain
        Pad.Show()
        Xdo(MoveTo(New Point(Pad.Left + 100, Pad.Top + 100)))
        Assert.True(PumpUntil(Function() Pad.Width > 32), "the pad did not stretch to its full size")
    End Sub

    ''' <summary>Moves the pointer well away from the pad.</summary>
    Protected Sub MoveAway()
        Xdo(MoveTo(New Point(Pad.Left + 400, Pad.Top + 400)))
    End Sub

    Protected Shared Function NewFolder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
    End Function

    ''' <summary>Pad key 0 to 15 in sheet order, 16 for Enter.</summary>
    Protected Function Key(ByVal No As Integer) As Button
        Return If(No = 16, Pad.btnPadKey_Enter, CType(Pad.tlpPad.Controls("btnPadKey_" & No), Button))
    End Function

    ''' <summary>The strings sent since the last call, one a SendKeys call.</summary>
    Protected Function Sent() As String()
        Dim Lines() As String = SentText.ToString.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        SentText.GetStringBuilder.Clear()
        Return Lines
    End Function

    ''' <summary>Runs a command, pumping the form's messages until it ends; returns what it printed.</summary>
    Protected Shared Function Run(ByVal Command As String, ByVal Arguments As String) As String
        Dim Info As New ProcessStartInfo(Command, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using P As Process = Process.Start(Info)
            Dim Output As Threading.Tasks.Task(Of String) = P.StandardOutput.ReadToEndAsync
            PumpUntil(Function() P.HasExited, 30)
            Return Output.Result
        End Using
    End Function

    Protected Shared Function Xdo(ByVal Arguments As String) As String
        Return Run("xdotool", Arguments)
    End Function

    ''' <summary>Pumps messages until Done holds or the time is up; returns Done.</summary>
    Protected Shared Function PumpUntil(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Double = 5) As Boolean
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do
            Application.DoEvents()
            If Done() Then Return True
            Threading.Thread.Sleep(20)
        Loop While Now < Limit
        Return Done()
    End Function

    Protected Shared Sub Pump(ByVal Seconds As Double)
        PumpUntil(Function() False, Seconds)
    End Sub

    Protected Shared Function MoveTo(ByVal P As Point) As String
        Return String.Format("mousemove {0} {1} sleep 0.1 ", P.X, P.Y)
    End Function

    Protected Shared Function Center(ByVal C As Control) As Point
        Return C.PointToScreen(New Point(C.Width \ 2, C.Height \ 2))
    End Function

    Protected Shared Sub Click(ByVal C As Control, Optional ByVal MouseButton As Integer = 1)
        Xdo(MoveTo(Center(C)) & "click " & MouseButton)
        Pump(0.3)
    End Sub

    ''' <summary>Clicks an item of a menu that is open.</summary>
    Protected Shared Sub Click(ByVal Item As ToolStripItem)
        Dim R As Rectangle = Item.Bounds
        Xdo(MoveTo(Item.Owner.PointToScreen(New Point(R.X + R.Width \ 2, R.Y + R.Height \ 2))) & "click 1")
        Pump(0.3)
    End Sub

    ''' <summary>Drags with the left button in small steps; Keys are pressed before the drop.</summary>
    Protected Shared Sub Drag(ByVal From As Control, ByVal Onto As Control, Optional ByVal Keys As String = "")
        Dim A As Point = Center(From), B As Point = Center(Onto), Steps As String = MoveTo(A) & "mousedown 1 "
        For I As Integer = 1 To 8
            Steps &= MoveTo(New Point(A.X + (B.X - A.X) * I \ 8, A.Y + (B.Y - A.Y) * I \ 8))
        Next
        Xdo(Steps & Keys & " mouseup 1")
        Pump(0.5)
    End Sub
End Class
