' Stand-in for Windows Script Host's WScript.Shell: there is no COM and no other program here to
' take keystrokes, so CreateObject("WScript.Shell") finds this class by its ProgId beside the exe,
' and SendKeys writes each string that it is asked to send to standard output, one line a call.
<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell
    Public Sub SendKeys(ByVal Keys As String)
        System.Console.WriteLine(Keys)
    End Sub
End Class
