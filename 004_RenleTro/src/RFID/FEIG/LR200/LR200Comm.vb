' Defines the result types of the ISO 15693 methods: ISOTransponderData for inventory records,
' SLITransponderData for inventory records with block contents, and ISOSystemInfo for
' system-information replies. SLITransponderData wraps an ISOTransponderData and sizes its status
' and data arrays from a block count. ISOSystemInfo.TryParse turns a reply into fields or Nothing.
Option Strict On
Option Explicit On

Imports System
Imports RenleTro.Utility
Imports RenleTro.Logger

Namespace RFID.FEIG.LR200
    Partial Public Class LR200Comm
        Public Class SLITransponderData
            ''' <summary>
            ''' Pre-typed as ISO15693, so ISO15693SLIInventoryRead fills only DSFID and UID.
            ''' </summary>
            Public ISOTransponder As New ISOTransponderData With {.Type = TransponderType.ISO15693}
            Public SecurityStatus() As Byte
            Public BlockData() As Byte
            Public Sub New()

            End Sub
            ''' <summary>
            ''' One status byte and four data bytes per block, so 3 blocks give arrays of 3 and 12
            ''' bytes. The parameterless constructor leaves both arrays Nothing.
            ''' </summary>
            Public Sub New(ByVal NumberofBlocks As Byte)
                Me.New()
                SecurityStatus = New Byte(NumberofBlocks - 1) {}
                BlockData = New Byte((NumberofBlocks * 4) - 1) {}
            End Sub
        End Class

        Public Class ISOTransponderData
            Public Type As TransponderType
            Public ISO15693DSFID As Byte
            Public UID As UInt64

            Public Function UIDAsString() As String
                ' Sixteen zero-padded hex digits; 0x1A2B gives "0000000000001A2B".
                Return UID.ToString("X16")
            End Function

            Public Function Copy() As ISOTransponderData
                Dim Data As New ISOTransponderData
                Data.Type = Type
                Data.ISO15693DSFID = ISO15693DSFID
                Data.UID = UID
                Return Data
            End Function

            Public Overrides Function ToString() As String
                Return UID.ToString("X16")
            End Function
        End Class

        Public Class ISOSystemInfo
            Public DSFID As Byte
            Public UID As UInt64
            Public AFI As Byte
            Public BlockSize As Byte
            Public NumBlocks As Byte
            Public ICRef As Byte

            ''' <summary>
            ''' The stored size and count are each one less than the actual values. BlockSize 3 and
            ''' NumBlocks 27 give 4-byte blocks, 28 blocks and a TotalMemory of 112 bytes.
            ''' </summary>
            Public ReadOnly Property ActualBlockSize As Integer
                Get
                    Return BlockSize + 1
                End Get
            End Property

            Public ReadOnly Property ActualNumBlocks As Integer
                Get
                    Return NumBlocks + 1
                End Get
            End Property

            Public ReadOnly Property TotalMemory As UInt16
                Get
                    Return CUShort(ActualBlockSize) * CUShort(ActualNumBlocks)
                End Get
            End Property

            Public Overrides Function ToString() As String
                Return UID.ToString("X16")
            End Function

            ''' <summary>
            ''' Any exception from Parse yields Nothing, which ISO15693GetSystemInformation reports
            ''' as failure.
            ''' </summary>
            Friend Shared Function TryParse(ByVal Rsp As Byte()) As ISOSystemInfo
                Try
                    Return Parse(Rsp)
                Catch ex As Exception

                End Try

                Return Nothing
            End Function

            ''' <summary>
            ''' Reads DSFID, an 8-byte UID, AFI, BlockSize, NumBlocks and ICRef in that order, 13
            ''' bytes in all; bytes after these are ignored.
            ''' </summary>
            Friend Shared Function Parse(ByVal Rsp As Byte()) As ISOSystemInfo
                Dim r As ByteReader
                Dim Info As New ISOSystemInfo

                r = New ByteReader(Rsp, False)
                Info.DSFID = r.ReadByte()
                Info.UID = r.ReadUInt64()
                Info.AFI = r.ReadByte()
                Info.BlockSize = r.ReadByte()
                Info.NumBlocks = r.ReadByte()
                Info.ICRef = r.ReadByte()

                Return Info
            End Function
        End Class
    End Class
End Namespace
