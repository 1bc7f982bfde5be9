''' <summary>
''' Holds the settings of one command as eleven public fields, each filled once by the constructor
''' from its matching argument, with no checks or conversion. The fields stay public and writable,
''' so any caller can change them after construction; the step is kept as a Decimal and the
''' log-result value as a Byte, exactly as passed.
''' </summary>
Public Class clsCanBusCommand
    Public mDtlKey As Integer
    Public mProfileKey As Integer
    Public mStep As Decimal
    Public mCommandCode As String
    Public mCommandTime As Integer
    Public mCommandDirection As String
    Public mCommandPosition As Integer
    Public mCommandType As String
    Public mTimeOut As Integer
    Public mFrequency As Integer
    Public mLogResult As Byte

    Public Sub New(ByVal pDtlKey As Integer, ByVal pProfileKey As Integer, ByVal pStep As Decimal, _
                   ByVal pCmdCode As String, ByVal pCmdTime As Integer, ByVal pCmdDirection As String, _
                   ByVal pCmdPosition As Integer, ByVal pCmdType As String, ByVal pTimeOut As Integer, _
                   ByVal pFrequency As Integer, ByVal pLogResult As Byte)

        mDtlKey = pDtlKey
        mProfileKey = pProfileKey
        mStep = pStep
        mCommandCode = pCmdCode
        mCommandTime = pCmdTime
        mCommandDirection = pCmdDirection
        mCommandPosition = pCmdPosition
        mCommandType = pCmdType
        mTimeOut = pTimeOut
        mFrequency = pFrequency
        mLogResult = pLogResult

    End Sub

End Class
