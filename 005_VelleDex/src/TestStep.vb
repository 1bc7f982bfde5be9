' Builds one step of an environmental test profile from a ProfileDetail data row, with a
' temperature part and a humidity part side by side. The row constructor replaces null columns
' with defaults, works out midpoint targets for "Maintain" actions, and decides whether each part
' ends on elapsed time or on reaching its target. Run status and the two phase statuses start at
' Idle. Whatever executes the step then changes them through the Status, TempPhaseStat and
' HumidPhaseStat properties.
Imports RenleTro.Logger

Public Class TestStep

    Public Enum StepStatus
        Idle
        Running
        Complete
        Stopped
        Failed
    End Enum

    Public Enum PhaseStatus
        Idle
        Running
        Complete
        Failed
    End Enum

    ''' <summary>
    ''' Step number copied straight from the row's _Step column.
    ''' </summary>
    Public _Step As Integer = 0
    Public Action As String = ""
    Public Source As String = ""
    Public ActionHumid As String = ""
    Public SourceHumid As String = ""
    Public MinTargetTemp As Decimal = 0.0
    Public MaxTargetTemp As Decimal = 0.0
    ''' <summary>
    ''' Stays 0 unless Action is "Maintain" and both temperature bounds are non-zero; the
    ''' constructor is the only place it is set.
    ''' </summary>
    Public MidTargetTemp As Decimal = 0.0
    Public MinTargetPctHumid As Decimal = 0.0
    Public MaxTargetPctHumid As Decimal = 0.0
    Public MidTargetPctHumid As Decimal = 0.0

    Public NbrMinutes As Integer = 0
    Public TimeInterval As String = ""
    Public NbrMinutesHumid As Integer = 0
    Public TimeIntervalHumid As String = ""
    Public TimeLeft As Integer = 0
    Public Desc As String = ""

    Public mTempPhaseStat As PhaseStatus
    Public mHumidPhaseStat As PhaseStatus


    ''' <summary>
    ''' StepStartTime is stamped when the object is built from a row; neither constructor sets
    ''' StepEndTime.
    ''' </summary>
    Public StepStartTime As Date
    Public StepEndTime As Date

    ''' <summary>
    ''' Chosen once in the row constructor from the prefix of Action (and ActionHumid for the
    ''' humidity event).
    ''' </summary>
    Public StepEvent As StepActionEvent
    Public StepEventHumid As StepActionEventHumid

    Public mStatus As StepStatus = StepStatus.Idle

    Public rwProfileDetail As dsSolvenexEnvironmentTest.ProfileDetailRow

    Public Property Status() As StepStatus
        Get
            Return mStatus
        End Get
        Set(ByVal Value As StepStatus)
            mStatus = Value
        End Set
    End Property

    Public Property TempPhaseStat() As PhaseStatus
        Get
            Return mTempPhaseStat
        End Get
        Set(ByVal Value As PhaseStatus)
            mTempPhaseStat = Value
        End Set
    End Property

    Public Property HumidPhaseStat() As PhaseStatus
        Get
            Return mHumidPhaseStat
        End Get
        Set(ByVal Value As PhaseStatus)
            mHumidPhaseStat = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves every field at its declared default, with rwProfileDetail as Nothing and the step
    ''' events at their first members (Temperature, Humidity).
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Keeps a reference to the source row and copies its columns into fields, so later code reads
    ''' the fields rather than the nullable row.
    ''' </summary>
    Public Sub New(ByVal rwDtlRow As dsSolvenexEnvironmentTest.ProfileDetailRow)

        rwProfileDetail = rwDtlRow


        _Step = rwDtlRow._Step

        ' A null action becomes "None". That is neither "Maintain" nor a "Turn" prefix, so it gets
        ' no midpoint and falls to the Temperature event below.
        If rwDtlRow.IsActionNull() Then
            Action = "None"
        Else
            Action = rwDtlRow.Action
        End If

        If rwDtlRow.IsSourceNull() Then
            Source = ""

        Else
            Source = rwDtlRow.Source

        End If

        ' A null bound leaves the field at 0, and a zero bound suppresses the midpoint calculation
        ' below.
        If Not rwDtlRow.IsMinTargetTempNull Then
            MinTargetTemp = rwDtlRow.MinTargetTemp
        End If

        If Not rwDtlRow.IsMaxTargetTempNull Then
            MaxTargetTemp = rwDtlRow.MaxTargetTemp
        End If

        ' Half the span is rounded to one decimal and added to the minimum. For 70 and 75 this
        ' gives 70 + 2.5 = 72.5. For 70 and 75.3 the half-span 2.65 rounds to even (2.6), giving
        ' 72.6. A bound that really is 0 also skips this step.
        If Action = "Maintain" AndAlso (Not MinTargetTemp = 0) And (Not MaxTargetTemp = 0) Then
            MidTargetTemp = MinTargetTemp + Math.Round((MaxTargetTemp - MinTargetTemp) / 2, 1)
        End If

        If rwDtlRow.IsNbrMinutesNull() Then
            NbrMinutes = 0
        Else
            NbrMinutes = rwDtlRow.NbrMinutes
        End If

        ' The interval is stored upper-case so callers can compare against one spelling; a null
        ' value becomes "MINUTES".
        If rwDtlRow.IsTimeIntervalNull() Then
            TimeInterval = "MINUTES"
        Else
            TimeInterval = rwDtlRow.TimeInterval.ToUpper
        End If

        '---------------------HUMIDITY-------------

        If rwDtlRow.IsActionHumidNull() Then
            ActionHumid = "None"
        Else
            ActionHumid = rwDtlRow.ActionHumid
        End If

        If rwDtlRow.IsSourceHumidNull() Then
            SourceHumid = ""

        Else
            SourceHumid = rwDtlRow.SourceHumid

        End If

        If Not rwDtlRow.IsMinTargetHumidNull Then
            MinTargetPctHumid = rwDtlRow.MinTargetHumid
        End If

        If Not rwDtlRow.IsMaxTargetHumidNull Then
            MaxTargetPctHumid = rwDtlRow.MaxTargetHumid
        End If

        ' Same midpoint rule for humidity. For example, 40 and 60 give 40 + 10.0 = 50.
        If ActionHumid = "Maintain" AndAlso (Not MinTargetPctHumid = 0) And (Not MaxTargetPctHumid = 0) Then
            MidTargetPctHumid = MinTargetPctHumid + Math.Round((MaxTargetPctHumid - MinTargetPctHumid) / 2, 1)
        End If

        If rwDtlRow.IsNbrMinutesHumidNull() Then
            NbrMinutesHumid = 0
        Else
            NbrMinutesHumid = rwDtlRow.NbrMinutesHumid
        End If

        If rwDtlRow.IsTimeIntervalHumidNull() Then
            TimeIntervalHumid = "MINUTES"
        Else
            TimeIntervalHumid = rwDtlRow.TimeIntervalHumid.ToUpper
        End If

        If rwDtlRow.IsDescriptionNull Then
            Desc = ""
        Else
            Desc = rwDtlRow.Description()
        End If

        StepStartTime = Now()

        ' Actions beginning with "Turn" end on elapsed time. Every other action, including "None"
        ' and "Maintain", is tracked by temperature.
        If Action.StartsWith("Turn") Then
            StepEvent = StepActionEvent.Time
        Else
            StepEvent = StepActionEvent.Temperature
        End If

        ' Same split for humidity: a "Turn" prefix means Time, and anything else means Humidity.
        If ActionHumid.StartsWith("Turn") Then
            StepEventHumid = StepActionEventHumid.Time
        Else
            StepEventHumid = StepActionEventHumid.Humidity
        End If

        ' A freshly loaded step is Idle until its runner changes it.
        Status = StepStatus.Idle


    End Sub

    Public Enum StepActionEvent
        Temperature
        Time
    End Enum

    Public Enum StepActionEventHumid
        Humidity
        Time
    End Enum


End Class
