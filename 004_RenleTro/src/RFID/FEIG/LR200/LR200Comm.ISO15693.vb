' Builds ISO 15693 requests, sends them through the reader's ISO15693Command or ISO15693Inventory
' control bytes, and parses the replies into transponder lists, block arrays, security-status
' bytes and system information. Each command method packs its payload with ByteWriter and passes
' the frame to TxCmdRxRsp from the reader part of this class. It then reads the reply with
' ByteReader or by direct indexing. Several methods first reset mLastStatus and
' mLastISO15693Error, then record the reply's status code and, on an ISO15693Error status, the
' tag's error byte, so LastStatus and LastISO15693Error describe the latest such call. The
' TagBuffer methods split long block ranges into chunks and call ReadMultipleBlocks or
' WriteMultipleBlocks once per chunk.
Imports RenleTro.Utility
Imports RenleTro.Logger

Namespace RFID.FEIG.LR200
    Partial Public Class LR200Comm

#Region "ISO Constants"
        Public Const ISOAddressModeMask As Byte = &H7
        Public Const ISOMoreDataReqest As Byte = &H80
        ''' <summary>
        ''' Set in the mode byte by ReadMultipleBlocks whenever the caller passes a SecurityStatus
        ''' array; only the array's presence matters, not its contents.
        ''' </summary>
        Public Const ISOGetSecurityStatus As Byte = &H8
#End Region

#Region "ISO15693Inventory Command"
        ''' <summary>
        ''' InventoryList is replaced with a new list up front, so the caller gets an empty list,
        ''' not Nothing, on any failure. Success needs TxCmdRxRsp to accept the reply, the status to
        ''' be one of the listed codes, and the first data byte (the record count) to be above zero,
        ''' so an empty field returns False with an empty list.
        ''' </summary>
        Public Function ISO15693Inventory(ByRef InventoryList As List(Of ISOTransponderData)) As Boolean
            InventoryList = New List(Of ISOTransponderData)
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H1))
            w.Write(CByte(&H0))
            Cmd.SetData(w.Data)

            ' Cleared before the exchange so a status from an earlier call is not reported if no
            ' reply gets parsed; an exception inside TxCmdRxRsp overwrites it with
            ' InternalClassError.
            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            If TxCmdRxRsp(Cmd, Rsp) Then
                mLastStatus = Rsp.StatCode
                Dim r As ByteReader
                Dim DataSets As Integer
                Dim Transponder As ISOTransponderData

                Select Case Rsp.StatCode
                    ' These statuses are treated as carrying usable records, so results that come
                    ' with an RF warning or a MoreData status are still parsed.
                    Case StatusCode.OK, StatusCode.RFCommunicationError, StatusCode.RFWarning, StatusCode.SynchronizationError, StatusCode.MoreData
                        r = New ByteReader(Rsp.Data, False)
                        DataSets = r.ReadByte()
                        If DataSets > 0 Then
                            ' Records are read until the reply is exhausted rather than DataSets
                            ' times; DataSets only decides whether the result counts as success.
                            Do While Not r.EndOfData
                                Transponder = New ISOTransponderData
                                ' Each record starts with a type byte, and only ISO15693 records
                                ' carry a DSFID byte before the UID, so the read position depends
                                ' on the type. ICODE1, TagIt, ISO15693 and EPC records then yield
                                ' an 8-byte UID; other types consume no UID bytes.
                                Transponder.Type = CType(r.ReadByte(), TransponderType)
                                If Transponder.Type = TransponderType.ISO15693 Then
                                    Transponder.ISO15693DSFID = r.ReadByte()
                                End If

                                Select Case Transponder.Type
                                    Case TransponderType.ICODE1, TransponderType.TagIt, TransponderType.ISO15693
                                        Transponder.UID = r.ReadUInt64()
                                    Case TransponderType.EPC
                                        Transponder.UID = r.ReadUInt64()
                                End Select

                                InventoryList.Add(Transponder)
                            Loop
                            RetVal = True
                        End If
                    Case StatusCode.ISO15693Error
                        ' On an ISO error the first data byte is the tag's error code; it feeds
                        ' LastISO15693Error and LastStatusMessage.
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function
#End Region ' ISO15693Inventory Command

#Region "ISO15693SLIInventoryRead Command"
        ''' <summary>
        ''' Runs an inventory that also reads DBNum blocks from each tag, starting at DBAdrs. It
        ''' uses the ISO15693Inventory control byte, which TxCmdRxRsp accepts even when the reply
        ''' comes back under ISO15693Command. Each record is expected to be a skipped byte, a DSFID,
        ''' an 8-byte UID, then DBNum pairs of a security byte and four data bytes. For DBNum 2 that
        ''' is 1+1+8+2*5 = 20 bytes.
        ''' </summary>
        Public Function ISO15693SLIInventoryRead(ByVal DBAdrs As Byte, ByVal DBNum As Byte, ByRef InventoryList As List(Of SLITransponderData)) As Boolean
            InventoryList = New List(Of SLITransponderData)
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Inventory)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            ' Three fixed bytes precede the start address and block count in the payload.
            w.Write(CByte(&H4))
            w.Write(CByte(&HA1))
            w.Write(CByte(&H78))
            w.Write(DBAdrs)
            w.Write(DBNum)
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            If TxCmdRxRsp(Cmd, Rsp) Then
                mLastStatus = Rsp.StatCode
                Dim r As ByteReader
                Dim DataSets As Integer
                Dim Transponder As SLITransponderData

                Select Case Rsp.StatCode
                    Case StatusCode.OK, StatusCode.RFCommunicationError, StatusCode.RFWarning, StatusCode.SynchronizationError, StatusCode.MoreData
                        r = New ByteReader(Rsp.Data, False)
                        DataSets = r.ReadByte()
                        If DataSets > 0 Then
                            ' Unlike ISO15693Inventory, this loop runs exactly DataSets times and
                            ' reads each record at its full expected length.
                            For n As Integer = 0 To DataSets - 1
                                r.ReadByte()
                                ' The DBNum constructor sizes SecurityStatus to DBNum and
                                ' BlockData to DBNum*4. Block BlockIndex therefore lands at byte
                                ' BlockIndex*4, so block 2 fills bytes 8..11.
                                Transponder = New SLITransponderData(DBNum)
                                Transponder.ISOTransponder.ISO15693DSFID = r.ReadByte()
                                Transponder.ISOTransponder.UID = r.ReadUInt64()
                                For BlockIndex As Integer = 0 To DBNum - 1
                                    Transponder.SecurityStatus(BlockIndex) = r.ReadByte()
                                    System.Array.Copy(r.ReadBytes(4), 0, Transponder.BlockData, BlockIndex * 4, 4)
                                Next
                                InventoryList.Add(Transponder)
                            Next
                            RetVal = True
                        End If
                    Case StatusCode.ISO15693Error
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function
#End Region ' ISO15693SLIInventoryRead Command

#Region "ISO15693StayQuiet Command"
        ''' <summary>
        ''' Addressed to one tag by UID. The second byte sits where other commands put CByte(Mode);
        ''' here it is fixed, and the UID always follows it. LastStatus is not reset first, so it
        ''' changes only if TxCmdRxRsp sees an error reply or an exception.
        ''' </summary>
        Public Function ISO15693StayQuiet(ByVal UID As UInt64) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H2))
            w.Write(CByte(&H1))
            w.Write(UID)
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                RetVal = Not Rsp.IsError
            End If

            Return RetVal
        End Function
#End Region ' ISO15693StayQuiet Command

#Region "ISO15693LockMultipleBlocks Command"
        ''' <summary>
        ''' Locks DBCount blocks from DBAdrs; the UID is written only in addressed mode. The return
        ''' value of TxCmdRxRsp is ignored. TxCmdRxRsp returns False for error replies but still
        ''' hands back Rsp, so testing Rsp directly lets the ISO15693Error branch below record the
        ''' tag's error code.
        ''' </summary>
        Public Function ISO15693LockMultipleBlocks(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DBAdrs As Byte, ByVal DBCount As Byte) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H22))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(DBAdrs)
            w.Write(DBCount)
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            TxCmdRxRsp(Cmd, Rsp)
            If Rsp IsNot Nothing Then
                mLastStatus = Rsp.StatCode
                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        RetVal = True
                    Case StatusCode.ISO15693Error
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' Same as the UInt64 overload, except the UID bytes are written exactly as given, so their
        ''' order and length come from the caller.
        ''' </summary>
        Public Function ISO15693LockMultipleBlocks(ByVal Mode As ISOMode, ByVal UID As Byte(), ByVal DBAdrs As Byte, ByVal DBCount As Byte) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H22))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(DBAdrs)
            w.Write(DBCount)
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            TxCmdRxRsp(Cmd, Rsp)
            If Rsp IsNot Nothing Then
                mLastStatus = Rsp.StatCode
                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        RetVal = True
                    Case StatusCode.ISO15693Error
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function
#End Region ' ISO15693LockMultipleBlocks Command

#Region "ISO15693ReadTagBuffer"
        ''' <summary>
        ''' Byte-array form that uses the default limit of 32 blocks per request.
        ''' </summary>
        Public Function ISO15693ReadTagBuffer(ByVal UID As UInt64, ByVal StartBlock As Byte, ByVal BlocksToRead As Byte, ByRef BlockData As Byte()) As Boolean
            Dim MaxBlocksPerRead As Integer = 32
            Return ISO15693ReadTagBuffer(UID, StartBlock, BlocksToRead, BlockData, MaxBlocksPerRead)
        End Function

        ''' <summary>
        ''' Gets the UInt32 blocks from the overload below and serializes them with ByteWriter, so
        ''' the byte order within each block is ByteWriter's. BlockData is left untouched when the
        ''' read fails.
        ''' </summary>
        Public Function ISO15693ReadTagBuffer(ByVal UID As UInt64, ByVal StartBlock As Byte, ByVal BlocksToRead As Byte, ByRef BlockData As Byte(), ByVal MaxBlocksPerRead As Integer) As Boolean
            Dim Blocks As UInt32() = Nothing
            Dim RetVal As Boolean = False

            If ISO15693ReadTagBuffer(UID, StartBlock, BlocksToRead, Blocks, MaxBlocksPerRead) Then
                Dim w As New ByteWriter
                w.Write(Blocks)
                BlockData = w.Data
                RetVal = True
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' UInt32 form that uses the default limit of 32 blocks per request.
        ''' </summary>
        Public Function ISO15693ReadTagBuffer(ByVal UID As UInt64, ByVal StartBlock As Byte, ByVal BlocksToRead As Byte, ByRef BlockData As UInt32()) As Boolean
            Dim MaxBlocksPerRead As Integer = 32
            Return ISO15693ReadTagBuffer(UID, StartBlock, BlocksToRead, BlockData, MaxBlocksPerRead)
        End Function

        ''' <summary>
        ''' Reads a block range in chunks of at most MaxBlocksPerRead, clamped to 32, using
        ''' addressed ReadMultipleBlocks, and assembles one array. Example: StartBlock 10 and
        ''' BlocksToRead 70 give EndBlock 79 and requests at blocks 10, 42 and 74 for 32, 32 and 6
        ''' blocks, copied to offsets 0, 32 and 64. The first failed chunk returns False with
        ''' BlockData still Nothing. BlocksToRead 0 yields an empty array and True.
        ''' </summary>
        Public Function ISO15693ReadTagBuffer(ByVal UID As UInt64, ByVal StartBlock As Byte, ByVal BlocksToRead As Byte, ByRef BlockData As UInt32(), ByVal MaxBlocksPerRead As Integer) As Boolean
            BlockData = Nothing
            If MaxBlocksPerRead > 32 Then
                MaxBlocksPerRead = 32
            End If

            Dim EndBlock As Integer
            Dim Buffer(BlocksToRead - 1) As UInt32
            ' CInt keeps the sum in Integer, so the end of a range past block 255 does not wrap in
            ' Byte arithmetic.
            EndBlock = CInt(StartBlock) + BlocksToRead - 1

            Dim Count As Integer
            Dim Blocks As UInt32()
            Dim Offset As Integer

            For Block As Integer = StartBlock To EndBlock Step MaxBlocksPerRead
                Count = MaxBlocksPerRead
                ' The last chunk is shortened to what remains; Block 74 with EndBlock 79 gives
                ' Count 6.
                If (Block + MaxBlocksPerRead - 1) > EndBlock Then
                    Count = EndBlock - Block + 1
                End If

                Blocks = Nothing
                If Not Me.ISO15693ReadMultipleBlocks(ISOMode.Addressed, UID, CByte(Block), CByte(Count), Blocks) Then
                    Return False
                End If

                Offset = Block - StartBlock
                ' Copies as many blocks as the reader returned for this chunk, placed at the
                ' chunk's distance from StartBlock.
                System.Array.Copy(Blocks, 0, Buffer, Offset, Blocks.Length)
            Next

            BlockData = Buffer
            Return True
        End Function
#End Region ' ISO15693ReadTagBuffer

#Region "ISO15693ReadMultipleBlocks Command"
        ''' <summary>
        ''' Reads DBCount blocks from DBAdrs as UInt32 values. A non-Nothing SecurityStatus sets
        ''' ISOGetSecurityStatus in the mode byte and is replaced by the per-block status bytes. The
        ''' reply is parsed as a block count, a block-size byte, then one leading byte and a
        ''' four-byte value per block; the leading byte is discarded when no status was requested.
        ''' The block-size byte is read but not applied, so every block is taken as four bytes.
        ''' </summary>
        Public Function ISO15693ReadMultipleBlocks(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DBAdrs As Byte, ByVal DBCount As Byte, ByRef DataBlocks As UInt32(), Optional ByRef SecurityStatus As Byte() = Nothing) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H23))
            If SecurityStatus IsNot Nothing Then
                w.Write(CByte(Mode) Or ISOGetSecurityStatus)
            Else
                w.Write(CByte(Mode))
            End If
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(DBAdrs)
            w.Write(DBCount)
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            If TxCmdRxRsp(Cmd, Rsp) AndAlso Rsp IsNot Nothing Then
                mLastStatus = Rsp.StatCode
                Dim r As ByteReader
                Dim BlockReader As ByteReader
                Dim NumBlocks As Integer
                Dim BlockSize As Integer
                Dim DataWriter As ByteWriter
                Dim SecurityWriter As ByteWriter

                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        r = New ByteReader(Rsp.Data, False)
                        SecurityWriter = Nothing
                        DataWriter = New ByteWriter
                        NumBlocks = r.ReadByte()
                        BlockSize = r.ReadByte()
                        DataBlocks = New UInt32(NumBlocks - 1) {}

                        If SecurityStatus IsNot Nothing Then
                            SecurityWriter = New ByteWriter
                        End If

                        ' Pairs are read until the data ends, so the reply length sets how many
                        ' values are collected; NumBlocks then sets how many are returned.
                        Do While Not r.EndOfData
                            If SecurityStatus IsNot Nothing Then
                                SecurityWriter.Write(r.ReadByte())
                            Else
                                r.ReadByte()
                            End If
                            DataWriter.Write(r.ReadUInt32())
                        Loop

                        If SecurityStatus IsNot Nothing Then
                            SecurityStatus = SecurityWriter.Data
                        End If

                        ' Re-reading the collected values through a second ByteReader returns
                        ' exactly NumBlocks values in ByteReader's order.
                        BlockReader = New ByteReader(DataWriter.Data, False)
                        DataBlocks = BlockReader.ReadUInt32Array(NumBlocks)
                        RetVal = True
                    Case StatusCode.ISO15693Error
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' Jagged-array form that applies the block size reported in the reply, so blocks of any
        ''' size come back as separate byte arrays. Block n's status byte sits at 2 +
        ''' n*(BlockSize+1), with its data right after it. With BlockSize 4, block 0 has its status
        ''' at index 2 and data at 3..6, and block 1 has its status at 7 and data at 8..11.
        ''' </summary>
        Public Function ISO15693ReadMultipleBlocks(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DBAdrs As Byte, ByVal DBCount As Byte, ByRef DataBlocks As Byte()(), Optional ByRef SecurityStatus As Byte() = Nothing) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H23))
            If SecurityStatus IsNot Nothing Then
                w.Write(CByte(Mode) Or ISOGetSecurityStatus)
            Else
                w.Write(CByte(Mode))
            End If
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(DBAdrs)
            w.Write(DBCount)
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            TxCmdRxRsp(Cmd, Rsp)
            If Rsp IsNot Nothing Then
                mLastStatus = Rsp.StatCode
                Dim NumBlocks As Integer
                Dim BlockSize As Integer
                Dim Offset As Integer

                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        NumBlocks = Rsp.Data(0)
                        BlockSize = Rsp.Data(1)
                        DataBlocks = New Byte(NumBlocks - 1)() {}
                        If SecurityStatus IsNot Nothing Then
                            SecurityStatus = New Byte(NumBlocks - 1) {}
                        End If

                        For n As Integer = 0 To NumBlocks - 1
                            DataBlocks(n) = New Byte(BlockSize - 1) {}
                            Offset = 2 + n * (BlockSize + 1)
                            If SecurityStatus IsNot Nothing Then
                                SecurityStatus(n) = Rsp.Data(Offset)
                            End If
                            ' Throws if the reply is shorter than the computed layout; the
                            ' exception is not caught in this method.
                            System.Array.ConstrainedCopy(Rsp.Data, Offset + 1, DataBlocks(n), 0, BlockSize)
                        Next

                        RetVal = True
                    Case StatusCode.ISO15693Error
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' Reads through the jagged overload and concatenates the blocks in order, so 3 blocks of 4
        ''' bytes give a 12-byte DataArray. The total size is taken from the first block's length.
        ''' Any exception, including the one from indexing an empty block list, is logged and
        ''' returned as False.
        ''' </summary>
        Public Function ISO15693ReadMultipleBlocks(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DBAdrs As Byte, ByVal DBCount As Byte, ByRef DataArray As Byte(), Optional ByRef SecurityStatus As Byte() = Nothing) As Boolean
            Dim RetVal As Boolean
            Dim DataBlocks As Byte()()
            Dim Index As Integer

            Try
                ' Placeholder only; the jagged overload replaces it on success.
                DataBlocks = New Byte(0)() {}
                If Not ISO15693ReadMultipleBlocks(Mode, UID, DBAdrs, DBCount, DataBlocks, SecurityStatus) Then
                    Return False
                End If

                Index = 0
                DataArray = New Byte(DataBlocks.Length * DataBlocks(0).Length - 1) {}
                For n As Integer = 0 To DataBlocks.Length - 1
                    For m As Integer = 0 To DataBlocks(n).Length - 1
                        DataArray(Index) = DataBlocks(n)(m)
                        Index += 1
                    Next
                Next

                RetVal = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in LR200Comm.ISO15693ReadMultipleBlocks: {0}", ex.Message)
                RetVal = False
            End Try

            Return RetVal
        End Function
#End Region ' ISO15693ReadMultipleBlocks Command

#Region "ISO15693WriteTagBuffer"
        ''' <summary>
        ''' UInt32 form that uses the default limit of 32 blocks per request.
        ''' </summary>
        Public Function ISO15693WriteTagBuffer(ByVal UID As UInt64, ByVal StartBlock As Byte, ByVal BlocksToWrite As Integer, ByVal BlockData As UInt32()) As Boolean
            Dim MaxBlocksPerWrite As Integer = 32
            Return ISO15693WriteTagBuffer(UID, StartBlock, BlocksToWrite, BlockData, MaxBlocksPerWrite)
        End Function

        ''' <summary>
        ''' Splits the write into addressed WriteMultipleBlocks calls of at most MaxBlocksPerWrite
        ''' blocks, clamped to 32. StartBlock 0 with 40 blocks becomes a 32-block write at 0 and an
        ''' 8-block write at 32. The method stops at the first failing chunk and returns False, and
        ''' chunks already written stay on the tag. BlockData must hold at least BlocksToWrite
        ''' values.
        ''' </summary>
        Public Function ISO15693WriteTagBuffer(ByVal UID As UInt64, ByVal StartBlock As Byte, ByVal BlocksToWrite As Integer, ByVal BlockData As UInt32(), ByVal MaxBlocksPerWrite As Integer) As Boolean
            If MaxBlocksPerWrite > 32 Then
                MaxBlocksPerWrite = 32
            End If

            Dim EndBlock As Integer = StartBlock + BlocksToWrite - 1
            Dim Count As Integer
            Dim Blocks As UInt32()
            Dim Offset As Integer

            For Block As Integer = StartBlock To EndBlock Step MaxBlocksPerWrite
                Count = MaxBlocksPerWrite
                If (Block + MaxBlocksPerWrite - 1) > EndBlock Then
                    Count = EndBlock - Block + 1
                End If

                Offset = Block - StartBlock
                ' Takes the slice of BlockData at this chunk's offset from StartBlock.
                Blocks = ArrayEx.GetSubset(Of UInt32)(BlockData, Offset, Count)
                If Not ISO15693WriteMultipleBlocks(ISOMode.Addressed, UID, CByte(Block), Blocks) Then
                    Return False
                End If
            Next

            Return True
        End Function
#End Region ' ISO15693WriteTagBuffer

#Region "ISO15693WriteMultipleBlocks Command"
        ''' <summary>
        ''' Writes the UInt32 values as consecutive blocks from DBAdrs, with the block count taken
        ''' from the array length and sent as a byte. The fixed 4 after the count sits where the
        ''' jagged overload writes the block size, matching four bytes per UInt32. ByteWriter
        ''' serializes the values, so the byte order on the tag is ByteWriter's. The TxCmdRxRsp
        ''' result is ignored so error replies still reach the status handling below.
        ''' </summary>
        Public Function ISO15693WriteMultipleBlocks(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DBAdrs As Byte, ByVal DataBlocks As UInt32()) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim DBCount As Byte
            Dim w As New ByteWriter

            DBCount = CByte(DataBlocks.Length)

            w.Write(CByte(&H24))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(DBAdrs)
            w.Write(DBCount)
            w.Write(CByte(&H4))
            w.Write(DataBlocks)
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            TxCmdRxRsp(Cmd, Rsp)
            If Rsp IsNot Nothing Then
                mLastStatus = Rsp.StatCode
                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        RetVal = True
                    Case StatusCode.ISO15693Error
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' Every block must match the first block's length, which is sent as the block size. A
        ''' block of another length returns False before anything is transmitted, leaving LastStatus
        ''' and LastISO15693Error as they were.
        ''' </summary>
        Public Function ISO15693WriteMultipleBlocks(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DBAdrs As Byte, ByVal DataBlocks As Byte()()) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim DBCount As Byte
            Dim DBSize As Byte
            Dim w As New ByteWriter

            DBCount = CByte(DataBlocks.Length)
            DBSize = CByte(DataBlocks(0).Length)

            w.Write(CByte(&H24))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(DBAdrs)
            w.Write(DBCount)
            w.Write(DBSize)
            For n As Integer = 0 To DBCount - 1
                If DataBlocks(n).Length <> DBSize Then
                    Return False
                End If
                w.Write(DataBlocks(n))
            Next
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            TxCmdRxRsp(Cmd, Rsp)
            If Rsp IsNot Nothing Then
                mLastStatus = Rsp.StatCode
                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        RetVal = True
                    Case StatusCode.ISO15693Error
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function

        ''' <summary>
        ''' Splits DataArray into DBCount blocks of DBSize bytes and forwards them to the jagged
        ''' overload; DBCount 2 and DBSize 4 take bytes 0..3 and 4..7. DataArray must hold at least
        ''' DBCount*DBSize bytes, and bytes beyond that are ignored.
        ''' </summary>
        Public Function ISO15693WriteMultipleBlocks(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DBAdrs As Byte, ByVal DBCount As Integer, ByVal DBSize As Integer, ByVal DataArray As Byte()) As Boolean
            Dim DataBlocks(0)() As Byte
            Dim Index As Integer = 0

            ' Replaces the one-element placeholder with DBCount entries.
            ReDim DataBlocks(DBCount - 1)
            For n As Integer = 0 To DBCount - 1
                DataBlocks(n) = New Byte(DBSize - 1) {}
                For m As Integer = 0 To DBSize - 1
                    DataBlocks(n)(m) = DataArray(Index)
                    Index += 1
                Next
            Next

            Return ISO15693WriteMultipleBlocks(Mode, UID, DBAdrs, DataBlocks)
        End Function
#End Region ' ISO15693WriteMultipleBlocks Command

#Region "ISO15693Select Command"
        ''' <summary>
        ''' UID-addressed, with a fixed second byte where other commands place the mode. Success
        ''' means only that TxCmdRxRsp accepted a non-error reply, and LastStatus is not reset
        ''' first.
        ''' </summary>
        Public Function ISO15693Select(ByVal UID As UInt64) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H25))
            w.Write(CByte(&H1))
            w.Write(UID)
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                RetVal = Not Rsp.IsError
            End If

            Return RetVal
        End Function
#End Region ' ISO15693Select Command

#Region "ISO15693ResetToReady Command"
        ''' <summary>
        ''' The UID is sent only in addressed mode; success means TxCmdRxRsp accepted a non-error
        ''' reply.
        ''' </summary>
        Public Function ISO15693ResetToReady(ByVal Mode As ISOMode, ByVal UID As UInt64) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H26))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                RetVal = Not Rsp.IsError
            End If

            Return RetVal
        End Function
#End Region ' ISO15693ResetToReady Command

#Region "ISO15693WriteAFI Command"
        ''' <summary>
        ''' The AFI byte follows the mode and, in addressed mode, the UID.
        ''' </summary>
        Public Function ISO15693WriteAFI(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal AFI As Byte) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H27))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(AFI)
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                RetVal = Not Rsp.IsError
            End If

            Return RetVal
        End Function
#End Region ' ISO15693WriteAFI Command

#Region "ISO15693LockAFI Command"
        ''' <summary>
        ''' Takes the UID as raw bytes written exactly as given, unlike the UInt64 forms of the
        ''' neighbouring commands.
        ''' </summary>
        Public Function ISO15693LockAFI(ByVal Mode As ISOMode, ByVal UID As Byte()) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H28))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                RetVal = Not Rsp.IsError
            End If

            Return RetVal
        End Function
#End Region ' ISO15693LockAFI Command

#Region "ISO15693WriteDSFID Command"
        ''' <summary>
        ''' The DSFID byte follows the mode and, in addressed mode, the UID.
        ''' </summary>
        Public Function ISO15693WriteDSFID(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DSFID As Byte) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H29))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(DSFID)
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                RetVal = Not Rsp.IsError
            End If

            Return RetVal
        End Function
#End Region ' ISO15693WriteDSFID Command

#Region "ISO15693LockDSFID Command"
        Public Function ISO15693LockDSFID(ByVal Mode As ISOMode, ByVal UID As UInt64) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H2A))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) Then
                RetVal = Not Rsp.IsError
            End If

            Return RetVal
        End Function
#End Region ' ISO15693LockDSFID Command

#Region "ISO15693GetSystemInformation Command"
        ''' <summary>
        ''' Parses a non-error reply with ISOSystemInfo.TryParse; if parsing fails, ISOSysInfo is
        ''' set to Nothing and the method returns False. ISOSysInfo is left unchanged when the
        ''' exchange itself fails.
        ''' </summary>
        Public Function ISO15693GetSystemInformation(ByVal Mode As ISOMode, ByVal UID As UInt64, ByRef ISOSysInfo As ISOSystemInfo) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H2B))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            Cmd.SetData(w.Data)
            If TxCmdRxRsp(Cmd, Rsp) AndAlso Not Rsp.IsError Then
                ISOSysInfo = ISOSystemInfo.TryParse(Rsp.Data)
                RetVal = Not (ISOSysInfo Is Nothing)
            End If

            Return RetVal
        End Function
#End Region ' ISO15693GetSystemInformation Command

#Region "ISO15693GetMultipleBlockSecurityStatus Command"
        ''' <summary>
        ''' The reply's first byte is a block count, followed by one status byte per block, so
        ''' status n is at index 1+n. SecurityStatus is sized from that count, not from DBCount.
        ''' </summary>
        Public Function ISO15693GetMultipleBlockSecurityStatus(ByVal Mode As ISOMode, ByVal UID As UInt64, ByVal DBAdrs As Byte, ByVal DBCount As Byte, ByRef SecurityStatus As Byte()) As Boolean
            Dim RetVal As Boolean = False
            Dim Cmd As New OBIDCommand(ControlByte.ISO15693Command)
            Dim Rsp As OBIDResponse = Nothing
            Dim w As New ByteWriter

            w.Write(CByte(&H2C))
            w.Write(CByte(Mode))
            If Mode = ISOMode.Addressed Then
                w.Write(UID)
            End If
            w.Write(DBAdrs)
            w.Write(DBCount)
            Cmd.SetData(w.Data)

            mLastStatus = StatusCode.OK
            mLastISO15693Error = ISOErrorCode.NoError
            TxCmdRxRsp(Cmd, Rsp)
            If Rsp IsNot Nothing Then
                mLastStatus = Rsp.StatCode
                Dim NumBlocks As Integer
                Dim Offset As Integer

                Select Case Rsp.StatCode
                    Case StatusCode.OK
                        NumBlocks = Rsp.Data(0)
                        SecurityStatus = New Byte(NumBlocks - 1) {}
                        For n As Integer = 0 To NumBlocks - 1
                            Offset = 1 + n
                            SecurityStatus(n) = Rsp.Data(Offset)
                        Next
                        RetVal = True
                    Case StatusCode.ISO15693Error
                        mLastISO15693Error = CType(Rsp.Data(0), ISOErrorCode)
                End Select
            End If

            Return RetVal
        End Function

        Public Function ISO15693GetMultipleBlockSecurityStatus(ByVal Mode As ISOMode, ByVal UID As Byte(), ByVal DBAdrs As Byte, ByVal DBCount As Byte, ByRef SecurityStatus As Byte()) As Boolean
            ' Converts the UID bytes to a UInt64 with ByteReader's default settings, and the
            ' overload above writes it back with ByteWriter. The bytes sent therefore match the
            ' input only if those two orders agree.
            Dim r As New ByteReader(UID)
            Return ISO15693GetMultipleBlockSecurityStatus(Mode, r.ReadUInt64(), DBAdrs, DBCount, SecurityStatus)
        End Function
#End Region ' ISO15693GetMultipleBlockSecurityStatus Command

    End Class
End Namespace
