Public Class MyUtilities
    '   This class contains reusable utility functions.
    '   * The main function for execution of any command using cmd.exe
    Public Shared Sub RunCommandCom(ByVal command As String, ByVal arguments As String, ByVal permanent As Boolean)
        Dim p As Process = New Process()
        Dim pi As ProcessStartInfo = New ProcessStartInfo()
        ' /K keeps the console open after the command ends; /C closes it. Parts are joined
        ' unquoted.
        pi.Arguments = " " + If(permanent = True, "/K", "/C") + " " + command + " " + arguments
        pi.FileName = "cmd.exe"
        p.StartInfo = pi
        p.Start()
    End Sub

End Class
