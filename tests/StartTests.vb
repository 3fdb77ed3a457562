''' <summary>
''' What comes only from the command line or ends in a message box: the built program is started
''' as its own process under the same display and read through its windows and its output.
''' </summary>
Public Class StartTests
    Inherits PadTest

    Private Shared Function Launch(ByVal Folder As String, ByVal Options As String) As Process
        Dim Exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Ideal10Key.exe")
        Return Process.Start(New ProcessStartInfo("mono", """" & Exe & """ " & Options) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Folder})
    End Function

    ''' <summary>The first window whose name matches, once it shows; "" when none does.</summary>
    Private Shared Function WaitFor(ByVal Name As String) As String
        Dim Found As String = ""
        PumpUntil(Function()
                      Found = Xdo("search --name " & Name).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault
                      Return Found <> ""
                  End Function, 15)
        Return If(Found, "")
    End Function

    ''' <summary>Clicks OK on the error box that shows; false when none does.</summary>
    Private Shared Function CloseErrorBox() As Boolean
        Dim OK As String = WaitFor("^OK$")
        If OK = "" Then Return False
        Xdo("mousemove --window " & OK & " 5 5 click 1")
        Return PumpUntil(Function() Not Xdo("search --name ^OK$").Contains(OK))
    End Function

    <Fact>
    Public Sub StartOptionsSetManualStretchAltSendCornerScreenAndOpacity()
        Using Program As Process = Launch(AppDomain.CurrentDomain.BaseDirectory, "/HO /NA /LB /UD=4 /OP=+0.3")
            Try
                Assert.NotEqual("", WaitFor("^Enter$"))
                Xdo("mousemove 1000 20")
                Pump(0.6)
                ' /UD=4 wraps to the second of two screens, /LB takes its bottom-left corner, and
                ' /HO keeps the full pad away from the pointer.
                Dim Pad As Match = Regex.Match(Run("xwininfo", "-root -tree"), "(0x\w+) ""理想十鍵"": \(\)\s+(\d+)x(\d+)\+(\d+)\+(\d+)")
                Dim Height As Integer = CInt(Pad.Groups(3).Value)
                Assert.Equal({0, Screen.AllScreens(1).WorkingArea.Bottom - Height}, {CInt(Pad.Groups(4).Value), CInt(Pad.Groups(5).Value)})
                Assert.True(CInt(Pad.Groups(2).Value) > 32)
                Assert.Contains("= " & CUInt(0.3 * UInteger.MaxValue), Run("xprop", "-id " & Pad.Groups(1).Value & " _NET_WM_WINDOW_OPACITY"))
                Xdo("search --onlyvisible --name ^1$ mousemove --window %1 5 5 keydown alt sleep 0.3 click 1 sleep 0.3 keyup alt")
                Pump(0.5)
            Finally
                If Not Program.HasExited Then Program.Kill()
            End Try
            Assert.Equal("", Program.StandardOutput.ReadToEnd)
        End Using
    End Sub

    <Fact>
    Public Sub MissingSheet0EndsTheProgramAfterItsErrorBox()
        Dim Empty As String = NewFolder()
        Using Program As Process = Launch(Empty, "")
            Try
                Assert.True(CloseErrorBox())
                Assert.True(Program.WaitForExit(10000))
            Finally
                If Not Program.HasExited Then Program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub BadOpacityAndUnknownOptionShowErrorBoxesAndThePadStillStarts()
        Using Program As Process = Launch(AppDomain.CurrentDomain.BaseDirectory, "/OP=2 /XX")
            Try
                Assert.True(CloseErrorBox())
                Assert.True(CloseErrorBox())
                Assert.NotEqual("", WaitFor("^Enter$"))
                Assert.False(Program.HasExited)
            Finally
                If Not Program.HasExited Then Program.Kill()
            End Try
        End Using
    End Sub
End Class
