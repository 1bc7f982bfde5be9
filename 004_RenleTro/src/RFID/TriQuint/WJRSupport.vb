' Turns reader command and error byte codes into readable names, and parses the fixed 12-byte
' inventory summary that a completed Gen2 inventory, read or write response can carry. The two
' name lookups keep no state and differ in how they handle an unknown code: CommandIdToString
' relies on the enum's own text, while ErrorIdToString uses hand-written phrases with a hex
' fallback. InventorySummary.TryParse reads six 16-bit counters in a fixed order and returns
' Nothing for input of the wrong size, so callers must check the result before reading its fields.
Option Explicit On
Option Strict On

'/ \Namespace RenleTro.RFID.TriQuint
Namespace RFID.TriQuint

Public Module WJRSupport

    ''' <summary>
    ''' Convert a Command Id Into String Name
    ''' </summary>
    ''' <param name="CmdId">Target Command, should be a member of RenleTro.RFID.TriQuint.CmdId</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CommandIdToString(ByVal CmdId As Byte) As String
        ' Converting a Byte to the enum does no range check, so a value that CmdId does not define
        ' keeps its number instead of failing.
        Dim Id As RenleTro.RFID.TriQuint.CmdId = CType(CmdId, RenleTro.RFID.TriQuint.CmdId)

        ' Enum ToString gives the member name for a defined value and plain decimal digits
        ' otherwise, so an undefined byte 200 comes back as "200" rather than an error.
        Dim Msg As String = CType(Id, RenleTro.RFID.TriQuint.CmdId).ToString
        Return Msg
    End Function

    ''' <summary>
    ''' Convert an Error Id Into String Name
    ''' </summary>
    ''' <param name="ErrId">Target Error, should be a member of RenleTro.RFID.TriQuint.ErrorCode</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ErrorIdToString(ByVal ErrId As Byte) As String
        ' The byte is cast to ErrorCode so each Case compares against a named member; any value
        ' with no matching Case falls through to the hex message below.
        Select Case CType(ErrId, ErrorCode)
            Case ErrorCode.NoError
                Return "No Error"
            Case ErrorCode.Gen2SelectListFull
                Return "Gen 2 Select List Full"
            Case ErrorCode.Gen2UnknownSelectRecord
                Return "Gen 2 Unknown Select Record"
            Case ErrorCode.PingMaskOverflow
                Return "Ping Mask Overflow"

            Case ErrorCode.PingMaskNegativeShift
                Return "Ping Mask Negative Shift"

            Case ErrorCode.PingJobOverflow
                Return "Ping Job Overflow"

            Case ErrorCode.CurrentOutOfRange
                Return "Current Out Of Range"
            Case ErrorCode.VoltageOutOfRange
                Return "Voltage Out Of Range"
            Case ErrorCode.AppHeaderAccessError
                Return "App Header Access Error"
            Case ErrorCode.Class0PlusErrorErasingPage
                Return "Class 0+ Error Erasing Page"
            Case ErrorCode.Class0PlusErrorProgrammingPage
                Return "Class 0+ Error Programming Page"
            Case ErrorCode.Class0PlusErrorProgrammingTIB
                Return "Class 0+ Error Programming TIB"
            Case ErrorCode.Class0PlusErrorLockingPage
                Return "Class 0+ Error Locking Page"
            Case ErrorCode.Class0PlusErrorPageLocked
                Return "Class 0+ Error Page Locked"
            Case ErrorCode.Class0PlusErrorVerifyFailed
                Return "Class 0+ Error Verify Failed"
            Case ErrorCode.Class0PlusErrorReadingPage
                Return "Class 0+ Error Reading Page"
            Case ErrorCode.Class0PlusErrorNoTagSingulated
                Return "Class 0+ Error No Tag Singulated"
            Case ErrorCode.InvalidParams
                Return "Invalid Parameters"
            Case ErrorCode.InsufficientData
                Return "Insufficient Data"
            Case ErrorCode.UnsupportedCommand
                Return "Unsupported Command"
            Case ErrorCode.UnsupportedPowerLevel
                Return "Unsupported Power Level"
            Case ErrorCode.PLLLockFail
                Return "PLL Lock Fail"
            Case ErrorCode.AntennaFault
                Return "Antenna Fault"
            Case ErrorCode.UnsupportedSubcommand
                Return "Unsupported Sub Command"
            Case ErrorCode.InvalidSubCommandParameter
                Return "Invalid Sub Command Parameter"
            Case ErrorCode.InvalidNVSTable
                Return "Invalid NVS Table"
            Case ErrorCode.NVSAlignError
                Return "NVS Align Error"
            Case ErrorCode.NVSProtectionViolation
                Return "NVS Protection Violation"
            Case ErrorCode.NVSAccessError
                Return "NVS Access Error"
            Case ErrorCode.NVSWriteVerifyFail
                Return "NVS Write Verify Failed"
            Case ErrorCode.IncorrectPasscode
                Return "Incorrect Passcode"
            Case ErrorCode.InvalidCommand
                Return "Invalid Command"
            Case ErrorCode.UndefinedError
                Return "Undefined Error"
            Case Else
                ' The X2 format gives two uppercase hex digits, so ErrId 171 yields "Unknown Error
                ' Id: AB" and ErrId 5 yields "Unknown Error Id: 05".
                Return String.Format("Unknown Error Id: {0:X2}", ErrId)
        End Select
    End Function

End Module

''' <summary>
''' Holds the six counters from one summary block as public mutable fields, filled only by TryParse.
''' </summary>
Public Class InventorySummary
    Public Tags As UInt16
    Public Slots As UInt16
    Public EPC_CRC_Errors As UInt16
    Public Response_CRC_Errors As UInt16
    Public Collisions As UInt16
    Public Rounds As UInt16

    ''' <summary>
    ''' Returns Nothing when Data is Nothing or its length is anything but 12, so an 11- or 13-byte
    ''' payload gives no object at all.
    ''' </summary>
    Public Shared Function TryParse(ByVal Data() As Byte) As InventorySummary
        If (Data Is Nothing) OrElse (Data.Length <> 12) Then
            ' Can't Parse Data
            Return Nothing
        End If

        ' Parse the Data and Return InventorySummary Object
        ' Get The Inventory Summary Data From The Response Cmd Frame
        ' Byte 0-1 - Tag Found
        ' Byte 2-3 - Total Slots
        ' Byte 4-5 - Total EPC CRC Errors
        ' Byte 6-7 - Total Response CRC Errors
        ' Byte 8-9 - Total Collisions
        ' Byte 10-11 - Total Rounds
        Dim Summary As InventorySummary = Nothing

        ' If the reader throws after the object is created, the warning is logged and the partly
        ' filled object is still returned, with unread counters left at zero.
        Try
            Dim ByteRdr As New Utility.ByteReader(Data)
            Summary = New InventorySummary
            Summary.Tags = ByteRdr.ReadUInt16
            Summary.Slots = ByteRdr.ReadUInt16
            Summary.EPC_CRC_Errors = ByteRdr.ReadUInt16
            Summary.Response_CRC_Errors = ByteRdr.ReadUInt16
            Summary.Collisions = ByteRdr.ReadUInt16
            ' After this sixth two-byte read, all 12 input bytes have been consumed, which is why
            ' the length check above requires exactly 12.
            Summary.Rounds = ByteRdr.ReadUInt16
        Catch exp As Exception
            ' Exception Converting Calc
            RenleTro.Logger.AppLogger.LogMsg(Logger.LogLevel.Warning, "Exception: in InventorySummary.TryParse: {0}", exp.Message)
        End Try
        Return Summary
    End Function
End Class

End Namespace
