' Shows live readings from a pressure sensor and a temperature/humidity sensor on a form. On load,
' one control object is created per sensor, its connection and reading events are subscribed, and
' then it is started; closing the form shuts both down. The events can arrive off the UI thread,
' so each handler re-posts itself to the UI thread before it updates labels. Polling begins only
' after a control reports that it is connected. Two buttons run one-off detection and show the
' serial number or port that was found.
Imports System.IO.Ports
Imports RenleTro
Imports RenleTro.Digi
Imports RenleTro.Digi.Watchport
Imports RenleTro.Omega



Public Class Form1
    Private mPressureCtrl As OmegaSensorControl
    Private mTempHumCtrl As WatchportSensorControl
    Private mTempHumSensor As WatchportHComm
    Private mPresSensor As SensorComm


    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' Handlers are attached before Start, so an event raised as soon as Start runs already has
        ' a handler.
        mPressureCtrl = New OmegaSensorControl()
        AddHandler mPressureCtrl.ConnectionStatusChanged, AddressOf mPressureCtrl_ConnectionStatusChanged
        AddHandler mPressureCtrl.PressureChange, AddressOf mPressureCtrl_Pressurechange
        mPressureCtrl.Start()


        mTempHumCtrl = New WatchportSensorControl()
        AddHandler mTempHumCtrl.ConnectionStatusChanged, AddressOf mTempHumCtrl_ConnectionStatusChanged
        AddHandler mTempHumCtrl.TemperatureChange, AddressOf mTempHumCtrl_TemperatureChange
        AddHandler mTempHumCtrl.HumidityChange, AddressOf mTempHumCtrl_HumidityChange
        mTempHumCtrl.Start()
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        MyBase.OnFormClosing(e)

        ' The Nothing checks cover a close that happens before OnLoad created the controls; the
        ' two shutdowns run one after the other.
        If Not mPressureCtrl Is Nothing Then mPressureCtrl.ShutdownWithWait(100)
        If Not mTempHumCtrl Is Nothing Then mTempHumCtrl.ShutdownWithWait(100)
    End Sub

    Private Sub btnFindPressureSensor_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPressureSensor.Click

        Dim sn As String = Nothing

        ' The label is cleared first, so a failed search leaves it blank instead of showing an
        ' earlier serial number.
        lblPressureSensorSN.Text = Nothing
        If SensorComm.DetectUSBSensor(sn) Then
            lblPressureSensorSN.Text = sn
        End If
    End Sub

    Private Sub btnFindTempHumSensor_Click(sender As System.Object, e As System.EventArgs) Handles btnFindTempHumSensor.Click
        Dim ports As String() = SerialPort.GetPortNames()


        lblTempSensorPort.Text = Nothing

        ' Sorting with PortSorter fixes the probe order, and the loop stops at the first match, so
        ' when several ports answer, the first in sorted order wins.
        Array.Sort(ports, New Communications.PortSorter())

        For Each p As String In ports
            If WatchportHComm.DetectSensor(p) Then
                lblTempSensorPort.Text = p
                Exit For
            End If
        Next
    End Sub

    Private Sub mPressureCtrl_ConnectionStatusChanged(ByVal IsConnected As Boolean)
        ' When the event arrives off the UI thread, BeginInvoke queues this same method with the
        ' same argument on the UI thread and returns at once; that second call takes the Else
        ' branch.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New OmegaSensorControl.ConnectionStatusChangedDelegate(AddressOf mPressureCtrl_ConnectionStatusChanged), New Object() {IsConnected})
        Else
            If IsConnected Then
                ' Polling is started here rather than in OnLoad, so it begins only after a
                ' connection is reported and starts again on each later report of a connection.
                mPressureCtrl.StartPollingSensor(1000)
                lblPressureSensorStatus.Text = "Connected"
                lblPressureSensorStatus.BackColor = Color.LimeGreen
            Else
                lblPressureSensorStatus.Text = "Not Connected"
                lblPressureSensorStatus.BackColor = Color.LightPink
            End If
        End If
    End Sub

    Private Sub mPressureCtrl_Pressurechange(sender As OmegaSensorControl, PressurePSIG As Double)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New OmegaSensorControl.PressureChangeDelegate(AddressOf mPressureCtrl_Pressurechange), New Object() {sender, PressurePSIG})
        Else
            ' The default ToString is used, so 14.7 shows as "14.7 PSIG" and a whole value such as
            ' 15 shows as "15 PSIG".
            lblCurrentPressure.Text = PressurePSIG.ToString() & " PSIG"
        End If
    End Sub

    Private Sub mTempHumCtrl_ConnectionStatusChanged(ByVal IsConnected As Boolean)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New WatchportSensorControl.ConnectionStatusChangedDelegate(AddressOf mTempHumCtrl_ConnectionStatusChanged), New Object() {IsConnected})
        Else
            If IsConnected Then
                ' This sensor polls at 2500, a longer interval than the 1000 used for pressure.
                mTempHumCtrl.StartPollingSensor(2500)
                lblTempHumSensorStatus.Text = "Connected"
                lblTempHumSensorStatus.BackColor = Color.LimeGreen
            Else
                lblTempHumSensorStatus.Text = "Not Connected"
                lblTempHumSensorStatus.BackColor = Color.LightPink
            End If
        End If
    End Sub

    Private Sub mTempHumCtrl_TemperatureChange(ByVal sender As WatchportSensorControl, ByVal TempF As Double)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New WatchportSensorControl.TemperatureChangeDelegate(AddressOf mTempHumCtrl_TemperatureChange), New Object() {sender, TempF})
        Else
            ' The "F1" format rounds to one decimal, so 72.46 shows as "72.5°F".
            lblCurrentTempF.Text = TempF.ToString("F1") & "°F"
        End If
    End Sub

    Private Sub mTempHumCtrl_HumidityChange(ByVal sender As WatchportSensorControl, ByVal Humidity As Integer)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New WatchportSensorControl.HumidityChangeDelegate(AddressOf mTempHumCtrl_HumidityChange), New Object() {sender, Humidity})
        Else
            ' Humidity arrives as an Integer, so 45 shows as "45%" with no decimals.
            lblCurrentHumidity.Text = Humidity.ToString() & "%"
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
