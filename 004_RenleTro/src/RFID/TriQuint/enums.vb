' Declares the fixed codes for tag commands, statuses, error and write results, protocol choice
' and memory banks. Most are Byte-backed, so each value fits in one byte; RFIDProtocol uses the
' default Integer base and is numbered 0 to 4 in declaration order.
Namespace RFID.TriQuint

#Region "Enumeration definitions"

    ' Gen2 Commands
    Public Enum Gen2Subcommands As Byte
        ''' <summary>
        ''' Codes group by high nibble: &amp;H1x for the select operations and &amp;H2x for the tag
        ''' access commands.
        ''' </summary>
        Inventory = &H1
        SelectAdd = &H10
        SelectRemove = &H11
        SelectRead = &H12
        Read = &H20
        Write = &H21
        G2Erase = &H22
        Lock = &H23
        Kill = &H24
    End Enum

    Public Enum StatusCode As Byte
        [Error] = &HFF
        Complete = &H0
        InProgress = &H1
        unknown = &H2
    End Enum

    Public Enum RFIDProtocol
        EPCClass0
        EPCClass1
        EPCGen2                    ' Define Each value for protocol
        ISO180006B
        Unknown
    End Enum

    ' Target switch A/B
    Public Enum Target As Byte
        A = 0
        B = 1
    End Enum

    ' Session select flag
    Public Enum Session As Byte
        S0 = 0
        S1 = 1
        S2 = 2
        S3 = 3
    End Enum

    ' Tag size for class 1
    Public Enum TagType As Byte
        ''' <summary>
        ''' Each member equals its bit count, so the value can serve directly as a length in bits.
        ''' </summary>
        BIT_64 = 64
        BIT_96 = 96
    End Enum

    ' Gen2 Error codes
    Public Enum Gen2ErrorCodes As Byte
        Other = &H0
        MemoryOverrun = &H3
        MemoryLocked = &H4
        InsufficientPower = &HB
        NonSpecific = &HF
    End Enum

    ' Gen2 Write result codes
    Public Enum Gen2WriteResultCode As Byte
        OK = &H0
        NotVerified = &H1
        EraseError = &H2
        LockError = &H3
    End Enum


    ' Memory Bank IDs
    Public Enum MemoryBank As Byte
        RESERVED = &H0
        EPC = &H1
        TID = &H2
        USER = &H3
    End Enum

#End Region


End Namespace
