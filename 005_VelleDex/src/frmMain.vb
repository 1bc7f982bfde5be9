Imports Omega.Daq
Imports System.Threading
Imports System.ComponentModel
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTCValue1 As System.Windows.Forms.Label
    Friend WithEvents lblTC8 As System.Windows.Forms.Label
    Friend WithEvents lblTC7 As System.Windows.Forms.Label
    Friend WithEvents lblTC6 As System.Windows.Forms.Label
    Friend WithEvents lblTC5 As System.Windows.Forms.Label
    Friend WithEvents lblTC4 As System.Windows.Forms.Label
    Friend WithEvents lblTC3 As System.Windows.Forms.Label
    Friend WithEvents lblTC2 As System.Windows.Forms.Label
    Friend WithEvents lblTC1 As System.Windows.Forms.Label
    Friend WithEvents lblTestCompleteConstraint As System.Windows.Forms.Label

    ''' <summary>
    ''' This is a separate DataSet instance from the designer's DsSolvenexEnvironmentTest field, so
    ''' rows filled into one are not visible through the other.
    ''' </summary>
    Private WithEvents dsSolvenex As New dsSolvenexEnvironmentTest
    ''' <summary>
    ''' Likewise a separate adapter from the designer's ProfileMasterTableAdapter; both are created
    ''' when the form is constructed.
    ''' </summary>
    Dim taProfileMaster As New dsSolvenexEnvironmentTestTableAdapters.ProfileMasterTableAdapter
    Dim rwProfileMaster As dsSolvenexEnvironmentTest.ProfileMasterRow
    Dim taProfileDetail As New dsSolvenexEnvironmentTestTableAdapters.ProfileDetailTableAdapter
    Dim rwProfileDetail As dsSolvenexEnvironmentTest.ProfileDetailRow
    Dim taProfileValveTestDtl As New dsSolvenexEnvironmentTestTableAdapters.ProfileValveTestDtlTableAdapter

    Dim taResultMstr As New dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
    Dim rwResultMstr As dsSolvenexEnvironmentTest.ResultMasterRow

    Private mPressureCtrl As OmegaSensorControl
    ''' <summary>
    ''' The status starts at Initializing while mPressureCtrl is still Nothing, so code that reads
    ''' the status before a controller is created sees Initializing rather than a default enum
    ''' value.
    ''' </summary>
    Private mPressureCtrlStatus As OmegaSensorControl.CtrlState = OmegaSensorControl.CtrlState.Initializing
    Private mTempHumCtrl As WatchportSensorControl
    ''' <summary>
    ''' Same arrangement as the pressure status: Initializing is set before any Watchport controller
    ''' object exists.
    ''' </summary>
    Private mTempHumCtrlStatus As WatchportSensorControl.CtrlState = _
        WatchportSensorControl.CtrlState.Initializing
    Private mValveTestMgr As clsValveTestManager

    'Created a new object instance of EnvironmentManager
    Private mEnvironmentMgr As New clsEnvironmentManager

    'Digital IO Controller
    Private mDigIOctrl As DigitalIO

    'Omega 2401 Data Acquisition Engine
    Private mOmegaDAQ As clsOmega2401DAQ

    ''' <summary>
    ''' Connection state is kept apart from mOmegaDAQ, so a created DAQ object does not by itself
    ''' mean it is connected.
    ''' </summary>
    Private mOmegaDAQIsConnected As Boolean = False

    'Input Register with Boolean values for test valves
    Private mInputReg() As Boolean

    'Public Boolean to alert when the IP Address has changed
    Public IPAddrChanged As Boolean = False

    'Integer property to keep track of the last executed step
    Private ProfileDtl_LastStep As Integer

    ' Array to store the current state of all the test inputs.
    Dim CurntInputState(10) As Integer

    'Boolean variables to keep track of the Heat, Cool and Mist states
    Dim HeatIsOn As Boolean = False
    Dim CoolIsOn As Boolean = False
    Dim MistIsOn As Boolean = False

    'TestStep variables to keep track of Current step and last step executed
    Dim CurStep As TestStep
    Dim PrevStep As TestStep

    ' Pressure sensor error count
    Dim SensorErrorCnt As Decimal = 0

    'Boolean variable to set if the user clicks on Manual Test so that different fill color can be used for the buttons
    Dim ManualTestButton As Boolean = False

    'Variables used to monitor and display the length of time since the profile test started.
    Dim TimeLeft As TimeSpan
    ''' <summary>
    ''' Holds a fixed starting value until a test start assigns the real time; elapsed or remaining
    ''' time worked out from it only means something after that.
    ''' </summary>
    Dim StartTestTime As DateTime = #1/1/1900#
    Dim StopTestOn As String = ""
    ''' <summary>
    ''' Starts at -1, a value no count of zero or more can take.
    ''' </summary>
    Dim TestCycles As Integer = -1

    ''' <summary>
    ''' VB runs the field initializers above before this body, so the DataSet, table adapters and
    ''' environment manager already exist when InitializeComponent runs. Without
    ''' InitializeComponent, every control field stays Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer added no components, and disposing is False
            ' when called from the finalizer; in both cases only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In the Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
