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
        Xdo(String.Format("mousemove {0} {1}", Pad.Left + 100, Pad.Top + 100))
        Assert.True(PumpUntil(Function() Pad.Width > 32), "the pad did not stretch to its full size")
    End Sub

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

    Protected Shared Sub Xdo(ByVal Arguments As String)
        Using P As Process = Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False})
            P.WaitForExit()
        End Using
    End Sub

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

    Protected Shared Sub MoveTo(ByVal P As Point)
        Xdo(String.Format("mousemove {0} {1}", P.X, P.Y))
        Pump(0.1)
    End Sub

    Protected Shared Function Center(ByVal C As Control) As Point
        Return C.PointToScreen(New Point(C.Width \ 2, C.Height \ 2))
    End Function

    Protected Shared Sub Click(ByVal C As Control, Optional ByVal MouseButton As Integer = 1)
        MoveTo(Center(C))
        Xdo("click " & MouseButton)
        Pump(0.3)
    End Sub

    ''' <summary>Clicks an item of a menu that is open.</summary>
    Protected Shared Sub Click(ByVal Item As ToolStripItem)
        Dim R As Rectangle = Item.Bounds
        MoveTo(Item.Owner.PointToScreen(New Point(R.X + R.Width \ 2, R.Y + R.Height \ 2)))
        Xdo("click 1")
        Pump(0.3)
    End Sub
End Class
