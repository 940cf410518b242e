''' <summary>
''' stubs/modem.py for one test: its port is named to the WMI stand-in as both modems, and the
''' SMS it sends are read back from its log.
''' </summary>
Public Class ModemStandIn
    Implements IDisposable

    Public Const Imei As String = "353000000000001"
    Public Const Password As String = "1234"
    Public ReadOnly Port As String
    Public ReadOnly Log As String = Path.Combine(Path.GetTempPath(), "icharge-modem-" & Guid.NewGuid().ToString("N") & ".log")
    Private ReadOnly Modem As Process

    Public Sub New(Optional ByVal Balance As Double = 500)
        Modem = Process.Start(New ProcessStartInfo("python3", String.Join(" ", {Path.Combine(RepoDir, "stubs", "modem.py"), "--imei", Imei, "--password", Password, "--balance", Balance.ToString(Globalization.CultureInfo.InvariantCulture), "--log", Log})) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Port = Modem.StandardOutput.ReadLine()
        Environment.SetEnvironmentVariable("PNP_DEVICES", "ZTE NMEA Device (" & Port & ");HUAWEI Mobile Connect - 3G PC UI Interface (" & Port & ")")
    End Sub

    ''' <summary>Each SMS the modem sent: destination and text.</summary>
    Public Function Sent() As String()
        If Not File.Exists(Log) Then Return {}
        Return File.ReadAllLines(Log)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Modem.Kill()
        Modem.WaitForExit()
    End Sub
End Class
