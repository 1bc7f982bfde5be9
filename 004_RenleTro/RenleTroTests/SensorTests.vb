Imports System.IO
Imports RenleTro.Communications
Imports RenleTro.Digi.Watchport
Imports RenleTro.FTDI
Imports RenleTro.Omega
Imports Xunit

Public Class SensorTests

    ''' <summary>
    ''' Omega pressure sensor found by description through the FTDI stand-in and read over the C#
    ''' FTDIUSBConnection; replies end in CR LF ">" and arrive split inside that delimiter.
    ''' </summary>
    <Fact>
    Public Sub PressureSensorGivesDeviceInformationAndPressureOverFTDI()
        ' Commands are cut at CR LF. The ENQ reply is split inside its CR LF ">" terminator across
        ' two writes, and the P reply just before its ">", so each reply reaches the sensor in
        ' separate reads.
        Using Device As New DeviceEndpoint(vbCrLf,
            Function(Cmd) If(Cmd = "ENQ", {"OMEGA-PX" & vbCrLf & "FW 2.10" & vbCrLf & "0-250 PSIG" & vbCr, vbLf & ">"},
                                          If(Cmd = "P", {"14.7 PSIG" & vbCrLf, ">"}, {"?" & vbCrLf & ">"})))
            ' A unique name keeps repeated or parallel runs from sharing the list. The file is
            ' deleted in the Finally block.
            Dim DeviceList As String = Path.Combine(Path.GetTempPath(), "ftdi_devices_" & Guid.NewGuid().ToString("N") & ".txt")
            ' A comment line, a blank line and an entry with another description and serial come
            ' before the entry for this endpoint, and only that entry's serial is expected back.
            File.WriteAllLines(DeviceList, {"# test devices", "", "Other Device|XX000001|127.0.0.1:1",
                                            "USB Pressure|PS100001|127.0.0.1:" & Device.Port})
            Environment.SetEnvironmentVariable("FTDI_DEVICES", DeviceList)

            Dim SerialNumber As String = Nothing
            Assert.True(SensorComm.DetectUSBSensor(SerialNumber))
            Assert.Equal("PS100001", SerialNumber)

            Dim Sensor As New SensorComm()
            ' Saved so the Finally block can restore it for later tests on this thread.
            Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
            Try
                Sensor.Connect(New FTDIUSBConnection(SerialNumber, 9600, FTDI.Data_Bits.BITS_8, FTDI.Parity.PARITY_NONE, FTDI.Stop_Bits.STOP_BITS_1))
                Assert.True(Sensor.IsConnected)
                ' Connect is the only call before these checks, so the three CR LF-separated parts
                ' of the ENQ reply must already be in DeviceInfo.
                Assert.Equal("OMEGA-PX", Sensor.DeviceInfo.UnitIDCode)
                Assert.Equal("FW 2.10", Sensor.DeviceInfo.FirmwareVersion)
                Assert.Equal("0-250 PSIG", Sensor.DeviceInfo.PressureRange)

                ' A comma-decimal culture still reads "14.7" as 14.7.
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                Dim Pressure As New SensorComm.Pressure()
                Assert.True(Sensor.GetPressure(Pressure))
                Assert.Equal(14.7, Pressure.PressurePSIG, 3)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = Culture
                Sensor.Disconnect()
                Sensor.Dispose()
                File.Delete(DeviceList)
            End Try
            Assert.False(Sensor.IsConnected)
        End Using
    End Sub

    ''' <summary>
    ''' Watchport/H over an EthernetConnection: identify, temperature and humidity, each CR-ended.
    ''' </summary>
    <Fact>
    Public Sub WatchportGivesNameTemperatureAndHumidity()
        Using Device As New DeviceEndpoint(vbCr,
            Function(Cmd) If(Cmd = "I", {"Watchport/H" & vbNullChar & vbCr},
                          If(Cmd = "TC", {"+23.5", "000C" & vbCr},
                          If(Cmd = "H", {"45%" & vbCr}, {"?" & vbCr}))))
            Dim Sensor As New WatchportHComm()
            Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
            Try
                Sensor.Connect(New EthernetConnection("127.0.0.1", Device.Port))
                Assert.True(Sensor.IsConnected)
                Assert.Equal("Watchport/H", Sensor.DeviceName)

                ' The de-DE culture uses a comma as decimal separator, so 23.5 comes out only if
                ' parsing ignores the current culture.
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                Dim Temp As New WatchportHComm.Temperature()
                Assert.True(Sensor.GetTemperature(Temp))
                Assert.Equal(23.5, Temp.TemperatureC, 3)
                ' Fahrenheit is 23.5 * 9 / 5 + 32 = 74.3.
                Assert.Equal(74.3, Temp.TemperatureF, 3)

                Dim Humidity As New WatchportHComm.RelativeHumidity()
                Assert.True(Sensor.GetHumidity(Humidity))
                ' The "%" is dropped from "45%".
                Assert.Equal(45, Humidity.Humidity)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = Culture
                Sensor.Disconnect()
                Sensor.Dispose()
            End Try
        End Using
    End Sub

End Class
