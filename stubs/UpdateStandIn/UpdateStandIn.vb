' STAND-IN for the program's update installer (update.exe on the update server). It installs
' nothing: it only records that it was started, with its arguments, in $INTORADIO_STANDIN_LOG
' (default /tmp/intoradio-standin.log), as the stand-in scripts in stubs/bin do.
Module UpdateStandIn
    Sub Main(ByVal args As String())
        Dim naplo As String = Environment.GetEnvironmentVariable("INTORADIO_STANDIN_LOG")
        If String.IsNullOrEmpty(naplo) Then naplo = "/tmp/intoradio-standin.log"
        IO.File.AppendAllText(naplo, "update.exe " & String.Join(" ", args) & vbLf)
    End Sub
End Module
