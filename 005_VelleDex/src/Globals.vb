' Holds process-wide state shared across the program: the latest environment sensor readings, a
' sensor error count, a flag for disabling shutdown on sensor errors, and the Omega DAQ's
' connection flag and control state. Each value sits in a private backing field behind a public
' property that reads and writes it with no checks. The module also has a helper that inverts a
' 0/1 input for "CLOSE" checks, and a routine that rebuilds the application logger from the
' LogLevel setting.
Imports RenleTro
Imports RenleTro.Logger

Module Globals
    ' Heat / Cool Temperature data
    Public gTCTemperature As Double()
    ''' <summary>
    ''' The DAQ control state starts as Stopped until gOmegaDAQState is set.
    ''' </summary>
    Private gmOmegaDAQState As clsOmega2401DAQ.CtrlState = clsOmega2401DAQ.CtrlState.Stopped
    Private gmEnvSensorErrorCnt As Decimal
    Private gmDisableShutdownOnSensorErrors As Boolean
    Private gmOmegaDAQIsConnected As Boolean

    ' Current data stream sensor values
    Private gmCurrentTemperature As Double
    Private gmCurrentHumidity As Double
    Private gmCurrentPressure As Double

    Public Property gCurrentPressure As Double
        Get
            Return gmCurrentPressure
        End Get
        Set(value As Double)
            gmCurrentPressure = value
        End Set
    End Property

    Public Property gCurrentTemperature As Double
        Get
            Return gmCurrentTemperature
        End Get
        Set(value As Double)
            gmCurrentTemperature = value
        End Set
    End Property

    Public Property gCurrentHumidity As Double
        Get
            Return gmCurrentHumidity
        End Get
        Set(value As Double)
            gmCurrentHumidity = value
        End Set
    End Property

    Public Property gEnvSensorErrorCnt As Decimal
        Get
            Return gmEnvSensorErrorCnt
        End Get
        Set(value As Decimal)
            gmEnvSensorErrorCnt = value
        End Set
    End Property

    Public Property gDisableShutdownOnSensorErrors As Boolean
        Get
            Return gmDisableShutdownOnSensorErrors
        End Get
        Set(value As Boolean)
            gmDisableShutdownOnSensorErrors = value
        End Set
    End Property

    Public Property gOmegaDAQIsConnected As Boolean
        Get
            Return gmOmegaDAQIsConnected
        End Get
        Set(value As Boolean)
            gmOmegaDAQIsConnected = value
        End Set
    End Property

    Public Property gOmegaDAQState As clsOmega2401DAQ.CtrlState
        Get
            Return gmOmegaDAQState
        End Get
        Set(value As clsOmega2401DAQ.CtrlState)
            gmOmegaDAQState = value
        End Set
    End Property

    ''' <summary>
    ''' With pVerifyType "CLOSE", an input of 1 returns 0 and any other value returns 1 (0 gives 1,
    ''' and 5 also gives 1). Any other verify type returns the input unchanged.
    ''' </summary>
    Public Function InputResult(ByVal pInput As Integer, ByVal pVerifyType As String) As Integer
        If pVerifyType = "CLOSE" Then
            If pInput = 1 Then
                Return 0
            Else
                Return 1
            End If
        End If
        Return pInput
    End Function

    Public Sub SetLoggingLevel()
        Dim ll As LogLevel = LogLevel.Error 'Default

        ' ToUpper makes the match case-insensitive, so "warning" and "Warning" both select
        ' Warning.
        Select Case My.Settings.LogLevel.ToUpper
            Case "CONFIGURATION"
                ll = LogLevel.Configuration
            Case "CRITICAL"
                ll = LogLevel.Critical
            Case "ERROR"
                ll = LogLevel.Error
            Case "INFORMATION"
                ll = LogLevel.Information
            Case "NONE"
                ll = LogLevel.None
            Case "WARNING"
                ll = LogLevel.Warning
            Case Else
                ll = LogLevel.Error              'Default if settings.LogLevel is invalid
        End Select

        ' Clearing first makes each call replace the file logger rather than add another one
        ' beside it.
        AppLogger.Clear()
        AppLogger.Add(New FileLogger(ll))

    End Sub

End Module
