Imports System.IO.Ports

Public Class ScaleTests

    ''' <summary>Raises SerialPort1.DataReceived, which Mono never raises itself, once the port holds count bytes.</summary>
    Sub Receive(ByVal port As SerialPort, ByVal count As Integer)
        ' Waiting first lets the handler find all the expected bytes already in the port's buffer.
        WaitFor(Function() port.BytesToRead >= count)
        ' SerialDataReceivedEventArgs has no public constructor, so it is built through
        ' reflection.
        Dim args = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance,
                                            Nothing, New Object() {SerialData.Chars}, Nothing)
        ' Calls the port's non-public OnDataReceived, which raises DataReceived on the calling
        ' thread.
        GetType(SerialPort).GetMethod("OnDataReceived", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing,
                                      {GetType(SerialDataReceivedEventArgs)}, Nothing).Invoke(port, {args})
    End Sub

    <Fact>
    Sub Scale_ReadingsReachTheDisplayAndAreRecorded()
        Ui.Run(Sub()
                   ' With no device named COM1 yet, the port stays closed and Form1 falls back to
                   ' simulation mode, as the status text shows.
                   File.WriteAllLines(DATA_DIR & FILE_CONFIG, {"RS_numer_portu=1", "RS_predkosc_transmisji=2400"})
                   Dim f = Open()
                   Assert.False(f.SerialPort1.IsOpen)
                   Assert.Equal("Brak połączenia z wagą (tryb symulacji)", f.SBconfig.Text)
                   f.Close()

                   ' Starts the stub scale with argument 1 in the test's working directory; the
                   ' test then feeds the port through the stub's standard input.
                   Dim scale = Process.Start(New ProcessStartInfo("bash", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/scale.sh") & " 1") With {
                                             .UseShellExecute = False, .RedirectStandardInput = True, .WorkingDirectory = Directory.GetCurrentDirectory()})
                   Try
                       ' Form1 is reopened only once a file named COM1 appears in the working
                       ' directory.
                       WaitFor(Function() File.Exists("COM1"))
                       f = Open()
                       Assert.Equal("Waga: COM1, 2400", f.SBconfig.Text)
                       Dim send = Sub(text As String, count As Integer)
                                      scale.StandardInput.Write(text)
                                      scale.StandardInput.Flush()
                                      Receive(f.SerialPort1, count)
                                      Application.DoEvents()
                                  End Sub
                       ' A full line with spaces, a comma decimal and a unit is shown as -12.5.
                       send("  -12,5kg" & vbLf, 11)
                       Assert.Equal("-12.5", f.Ldisplay.Text)
                       ' A line without its end changes nothing until the rest arrives.
                       send("   98", 5)
                       Assert.Equal("-12.5", f.Ldisplay.Text)
                       ' The rest completes 987.6; the ERR line after it leaves the display as it
                       ' is.
                       send("7.6 kg" & vbLf & "ERR" & vbLf, 13)
                       Assert.Equal("987.6", f.Ldisplay.Text)
                       ' Adding a reading records the display value in column 2 of the first row.
                       f.Badd_weight.PerformClick()
                       Assert.Equal("987.6", f.LVdata.Items(0).SubItems(2).Text)

                       ' The port raises DataReceived on a thread of its own, and closing the port waits for that thread
                       ' (Mono's Close does not, so the test waits as Close would): the handler must not wait for the UI.
                       scale.StandardInput.Write("55" & vbLf)
                       scale.StandardInput.Flush()
                       WaitFor(Function() f.SerialPort1.BytesToRead >= 4)
                       ' Runs the handler on a background thread while the UI thread blocks in
                       ' Join, so a handler that waited for the UI would miss the 5-second limit.
                       Dim portThread As New Threading.Thread(Sub()
                                                                  Try
                                                                      Receive(f.SerialPort1, 0)
                                                                  Catch
                                                                  End Try
                                                              End Sub) With {.IsBackground = True}
                       portThread.Start()
                       Assert.True(portThread.Join(5000), "DataReceived waited for the UI thread")
                       ' After the port closes and pending UI work runs, the display is expected
                       ' to still show 987.6.
                       f.SerialPort1.Close()
                       Application.DoEvents()
                       Assert.Equal("987.6", f.Ldisplay.Text)
                   Finally
                       ' The stub is killed even when an assertion fails.
                       scale.Kill()
                   End Try
               End Sub)
    End Sub
End Class
