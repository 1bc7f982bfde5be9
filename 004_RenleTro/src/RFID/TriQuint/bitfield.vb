' Declares three Byte-sized flag sets whose members are separate powers of two, so options combine
' with Or and are tested with And.
Namespace RFID.TriQuint

    <Flags()> _
    Public Enum ZumaProgramOptions As Byte
        None = 0
        CheckEPC = 1
        LockFP = 2
        LockEPC = 4
        ProgramKill = 8
        LockKill = 16
    End Enum


    ''' <summary>
    ''' The values fill all eight bits, so combining every member gives 255, the Byte maximum.
    ''' </summary>
    <System.Flags()> Public Enum LockOptions As Byte
        NONE = 0
        PERMA_LOCK_MEMORY_BANK_1 = 1
        USE_PERMA_LOCK_BIT_1 = 2
        PWD_WRITE_MEMORY_BANK_1 = 4
        USE_PWD_WRITE_BIT_1 = 8
        PERMA_LOCK_MEMORY_BANK_2 = 16
        USE_PERMA_LOCK_BIT_2 = 32
        PWD_WRITE_MEMORY_BANK_2 = 64
        USE_PWD_WRITE_BIT_2 = 128
    End Enum

    <System.Flags()> Public Enum WriteOptions As Byte
        NONE = 0
        USE_BLOCK_WRITE = 1
        BLOCK_ERASE_FIRST = 2
    End Enum
End Namespace
