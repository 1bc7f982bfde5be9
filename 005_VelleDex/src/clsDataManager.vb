' Provides SQL Server data access for the typed dataset dsSolvenexEnvironmentTest. It holds one
' shared connection built from a connection string, helpers that turn DataTable columns and
' DataRow values into SqlParameter lists, and nested classes whose Shared methods read, insert,
' update and delete rows of ProfileMaster, CanBusCommands, CanProfileDtl and ResultDetail. Every
' nested method works through the Shared mConnection, so a clsDataManager must be constructed, or
' Connection set, before any of them is called. Each call opens that connection, runs one
' parameterised command, closes the connection and returns a Boolean. Exceptions are logged
' through AppLogger and become False instead of propagating.
Imports System.Data.SqlClient
Imports RenleTro.Logger

Public Class clsDataManager
    Inherits RenleTro.Data.SqlConnectionManager

    ''' <summary>
    ''' Shared across all instances and all nested classes. Constructing a second clsDataManager
    ''' replaces the connection that every nested Shared method uses. Because each method opens and
    ''' closes this single object, calls are expected to run one at a time.
    ''' </summary>
    Private Shared mConnection As SqlClient.SqlConnection

    ''' <summary>
    ''' Instance property backed by the Shared field, so setting it through any instance changes the
    ''' connection for every caller, including the nested data classes.
    ''' </summary>
    Public Property Connection() As SqlClient.SqlConnection
        Get
            Return mConnection
        End Get
        Set(ByVal value As SqlClient.SqlConnection)
            mConnection = value
        End Set
    End Property

    Private mConnectionString As String

    ''' <summary>
    ''' Stores the string and builds the shared connection without opening it. If the SqlConnection
    ''' constructor rejects a malformed string, the exception is only logged, and mConnection keeps
    ''' whatever value it had before: Nothing on first use, or the previous instance's connection.
    ''' </summary>
    Public Sub New(pConnectionString As String)
        Try
            mConnectionString = pConnectionString
            ' Assigning the Shared field here is what makes this connection visible to the nested
            ' classes' methods.
            mConnection = New System.Data.SqlClient.SqlConnection(mConnectionString)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.New(pConnectionString) Error={0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the connection could be opened, was reported Open, and was closed
    ''' again. It returns False when no connection exists, when Open throws (for example an
    ''' unreachable server or rejected login), or when the connection is already open, since Open
    ''' then throws and the Catch logs it.
    ''' </summary>
    Public Function TestDBConnection() As Boolean
        Dim bRtn As Boolean = False
        Try
            If mConnection IsNot Nothing Then
                ' The connection is closed again right away on success, so a passing test leaves
                ' the shared connection in the Closed state that the nested methods expect before
                ' they call Open.
                mConnection.Open()
                If mConnection.State = ConnectionState.Open Then
                    mConnection.Close()
                    bRtn = True
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.TestDBConnection Error={0}", ex.Message)
        End Try
        Return bRtn
    End Function

    ''' <summary>
    ''' Maps a .NET type name, as given by Type.Name (for example "Int32"), to a SqlDbType. Int16,
    ''' Int32 map to Int, and Int64 maps to BigInt. Any name not listed here falls through to NVarChar.
    ''' </summary>
    Public Shared Function ConvertType(ByVal SystemDataType As String) As SqlDbType
        ' Assigning the function name sets the return value, so this preset is what the caller
        ' gets for any unmatched name; for example "Boolean" or "Double" yields NVarChar.
        ConvertType = SqlDbType.NVarChar
        Try
            Select Case SystemDataType
                Case "Int16", "Int32"
                    ConvertType = SqlDbType.Int
                Case "Int64"
                    ConvertType = SqlDbType.BigInt
                Case "Decimal"
                    ConvertType = SqlDbType.Decimal
                Case "String"
                    ConvertType = SqlDbType.NVarChar
                ' Byte maps to TinyInt, which SQL Server stores as an unsigned 0 to 255 value,
                ' matching the range of .NET Byte.
                Case "Byte"
                    ConvertType = SqlDbType.TinyInt
                Case "DateTime"
                    ConvertType = SqlDbType.DateTime
            End Select
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.ConvertType Error={0}", ex.Message)
        End Try
    End Function

    Public Shared Function CreateParms(ByVal tbl As DataTable) As List(Of SqlClient.SqlParameter)
        CreateParms = New List(Of SqlClient.SqlParameter)
        Try
            For Each col As DataColumn In tbl.Columns
                Dim parm As SqlClient.SqlParameter
                Dim sdt As SqlDbType = ConvertType(col.DataType.Name)
                ' DataColumn.MaxLength is -1 for columns with no length limit, so non-string
                ' columns get a size of -1 here.
                parm = New SqlClient.SqlParameter("@" & col.ColumnName, sdt, col.MaxLength, col.ColumnName)
                CreateParms.Add(parm)
            Next
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.CreateParms(table) Error={0}", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Produces one parameter per column of tbl, named "@" plus the column name and holding the
    ''' value of the same-named column in rw. SqlDbType is inferred from the value. The callers pass
    ''' a fresh empty table of the row's own typed kind, so the columns line up with the row. Every
    ''' column becomes a parameter, including ones the SQL text does not reference, such as Ident in
    ''' the inserts. A missing column throws, is logged, and the partial list is returned.
    ''' </summary>
    Public Shared Function CreateParms(ByVal rw As DataRow, ByVal tbl As DataTable) As List(Of SqlClient.SqlParameter)
        CreateParms = New List(Of SqlClient.SqlParameter)
        Try
            For Each col As DataColumn In tbl.Columns
                ' Null columns come through as DBNull.Value, so the statement receives SQL NULL
                ' for them.
                Dim parm As New SqlClient.SqlParameter("@" & col.ColumnName, rw.Item(col.ColumnName))
                CreateParms.Add(parm)
            Next
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.CreateParms(row, table) Error={0}", ex.Message)
        End Try
    End Function

    Public Class dmProfileMaster

        ''' <summary>
        ''' Reads the ProfileMaster row for one key into a new detached row that is never added to a
        ''' table. Returns True even when nothing matches; the row then holds only the values a
        ''' freshly created typed row has. If several rows matched, later rows' non-null values
        ''' would overwrite earlier ones in this same row object.
        ''' </summary>
        Public Shared Function GetByProfileKey(pProfileKEy As Int32, ByRef rwProfileMaster As dsSolvenexEnvironmentTest.ProfileMasterRow) As Boolean
            Dim bRtn As Boolean = False
            Dim tblProfileMaster As dsSolvenexEnvironmentTest.ProfileMasterDataTable = Nothing
            Dim rwPM As dsSolvenexEnvironmentTest.ProfileMasterRow = Nothing
            Try
                Dim sSql As String = "SELECT * FROM ProfileMaster WHERE ProfileKey = @ProfileKey"
                Dim parm As SqlParameter = Nothing
                If parm IsNot Nothing Then parm = Nothing
                parm = New SqlClient.SqlParameter("@ProfileKey", pProfileKEy)
                parm.Direction = ParameterDirection.Input

                ' The command is bound to the Shared connection of the outer class. If no
                ' clsDataManager has been constructed, cmd.Connection is Nothing, Open throws, and
                ' the method returns False.
                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Parameters.Add(parm)
                cmd.Connection.Open()
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()

                tblProfileMaster = New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
                ' One row object is created before the loop and reused for every record read,
                ' unlike the table readers below, which create a row per record.
                rwPM = tblProfileMaster.NewProfileMasterRow()
                While rdr.Read()
                    For Each col As DataColumn In tblProfileMaster.Columns
                        ' The null check uses the typed column's ordinal while the value is read
                        ' by name. This relies on SELECT * returning columns in the same order as
                        ' the dataset table defines them. Null database values are skipped, so
                        ' those columns keep the new row's defaults.
                        If Not rdr.IsDBNull(col.Ordinal) Then
                            ' Convert.ChangeType coerces the database value to the typed column's
                            ' .NET type before assignment. For example, an Int16 from the database
                            ' becomes Int32 for an Int32 column, so the typed row's setter accepts
                            ' it.
                            rwPM.Item(col.ColumnName) = Convert.ChangeType(rdr(col.ColumnName), col.DataType)
                        End If
                    Next
                End While
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                ' The ByRef argument is assigned only on success; on failure the caller's variable
                ' is left as it was.
                rwProfileMaster = rwPM
                bRtn = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmProfileMaster.Get_ProfileMaster Error={0}", ex.Message)
                ' A failure after Open would otherwise leave the shared connection open, and the
                ' next method's Open call would then throw.
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()
            End Try
            Return bRtn
        End Function
    End Class

    Public Class dmCanBusCommands
        ''' <summary>
        ''' Fills a new CanBusCommands table with every row whose Ident matches. The result is
        ''' usually zero or one row, and an empty table still returns True. The caller's ByRef table
        ''' is replaced only on success.
        ''' </summary>
        Public Shared Function GetByIdent(Ident As Int32, ByRef tblCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsDataTable) As Boolean
            GetByIdent = False

            Dim rwCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsRow = Nothing
            Dim tblCBC As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
            Dim sSql As String = "SELECT * FROM CanBusCommands WHERE Ident = @Ident"
            Try
                Dim parm As SqlParameter = Nothing
                If parm IsNot Nothing Then parm = Nothing
                parm = New SqlClient.SqlParameter("@Ident", Ident)
                parm.Direction = ParameterDirection.Input

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Parameters.Add(parm)
                cmd.Connection.Open()
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()

                tblCBC = New dsSolvenexEnvironmentTest.CanBusCommandsDataTable()
                rwCanBusCommands = tblCBC.NewCanBusCommandsRow()
                While rdr.Read()
                    ' A new row per record. Rows must be created from, and added to, the same
                    ' typed table.
                    rwCanBusCommands = tblCBC.NewCanBusCommandsRow()
                    For Each col As DataColumn In tblCBC.Columns
                        If Not rdr.IsDBNull(col.Ordinal) Then
                            rwCanBusCommands.Item(col.ColumnName) = Convert.ChangeType(rdr(col.ColumnName), col.DataType)
                        End If
                    Next
                    ' Null columns that were skipped above keep their defaults. If a column
                    ' disallows nulls and has no default, this Add throws and the whole call
                    ' returns False.
                    tblCBC.AddCanBusCommandsRow(rwCanBusCommands)
                    ' Marks every row Unchanged, so the table handed back reports no pending
                    ' additions. A later adapter update or GetChanges on it therefore sees nothing
                    ' to insert.
                    tblCBC.AcceptChanges()
                    rwCanBusCommands = Nothing
                End While
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                tblCanBusCommands = tblCBC
                GetByIdent = True

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanBusCommands.GetByIdent Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()
            End Try
            Return GetByIdent

        End Function

        ''' <summary>
        ''' Same reading pattern as GetByIdent, but with no filter. ORDER BY CommandName makes the
        ''' table's row order alphabetical by command name.
        ''' </summary>
        Public Shared Function Get_All(ByRef tblCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsDataTable) As Boolean
            Get_All = False

            Dim rwCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsRow = Nothing
            Dim tblCBC As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
            Dim sSql As String = "SELECT * FROM CanBusCommands ORDER BY CommandName"
            Try
                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Connection.Open()
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()

                tblCBC = New dsSolvenexEnvironmentTest.CanBusCommandsDataTable()
                rwCanBusCommands = tblCBC.NewCanBusCommandsRow()
                While rdr.Read()
                    rwCanBusCommands = tblCBC.NewCanBusCommandsRow()
                    For Each col As DataColumn In tblCBC.Columns
                        If Not rdr.IsDBNull(col.Ordinal) Then
                            rwCanBusCommands.Item(col.ColumnName) = Convert.ChangeType(rdr(col.ColumnName), col.DataType)
                        End If
                    Next
                    tblCBC.AddCanBusCommandsRow(rwCanBusCommands)
                    tblCBC.AcceptChanges()
                    rwCanBusCommands = Nothing
                End While
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                tblCanBusCommands = tblCBC
                Get_All = True

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanBusCommands.GetByIdent Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()
            End Try
            Return Get_All

        End Function

        ''' <summary>
        ''' Matches CommandName exactly under the database column's collation and returns every
        ''' matching row. An empty result is still True.
        ''' </summary>
        Public Shared Function GetByCommandName(CommandName As String, ByRef tblCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsDataTable) As Boolean
            GetByCommandName = False

            Dim rwCanBusCommands As dsSolvenexEnvironmentTest.CanBusCommandsRow = Nothing
            Dim tblCBC As dsSolvenexEnvironmentTest.CanBusCommandsDataTable = Nothing
            Dim sSql As String = "SELECT * FROM CanBusCommands WHERE CommandName = @CommandName"
            Try
                Dim parm As SqlParameter = Nothing
                If parm IsNot Nothing Then parm = Nothing
                parm = New SqlClient.SqlParameter("@CommandName", CommandName)
                parm.Direction = ParameterDirection.Input

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Parameters.Add(parm)
                cmd.Connection.Open()
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()

                tblCBC = New dsSolvenexEnvironmentTest.CanBusCommandsDataTable()
                rwCanBusCommands = tblCBC.NewCanBusCommandsRow()
                While rdr.Read()
                    rwCanBusCommands = tblCBC.NewCanBusCommandsRow()
                    For Each col As DataColumn In tblCBC.Columns
                        If Not rdr.IsDBNull(col.Ordinal) Then
                            rwCanBusCommands.Item(col.ColumnName) = Convert.ChangeType(rdr(col.ColumnName), col.DataType)
                        End If
                    Next
                    tblCBC.AddCanBusCommandsRow(rwCanBusCommands)
                    tblCBC.AcceptChanges()
                    rwCanBusCommands = Nothing
                End While
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                tblCanBusCommands = tblCBC
                GetByCommandName = True

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanBusCommands.GetByCommandName Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()
            End Try
            Return GetByCommandName

        End Function

        ''' <summary>
        ''' Writes every listed column of the row back to the record with the same Ident. Returns
        ''' True only when exactly one row is affected: no matching Ident gives 0 and False, and
        ''' more than one affected row also gives False.
        ''' </summary>
        Public Shared Function Update(rw As dsSolvenexEnvironmentTest.CanBusCommandsRow) As Boolean
            Dim bRtn As Boolean = False
            Dim sSql As String = "UPDATE [dbo].[CanBusCommands]" & _
                " SET [CommandName] = @CommandName" & _
                "  ,[Description] = @Description" & _
                "  ,[Command] = @Command" & _
                "  ,[HasDirection] = @HasDirection" & _
                "  ,[HasPosition] = @HasPosition" & _
                "  ,[HasResult] = @HasResult" & _
                "  ,[TimeStamp] = @TimeStamp" & _
                "  WHERE Ident = @Ident"

            Try
                Dim nRows As Integer = -1
                ' The empty table serves only as a column list for CreateParms; its columns name
                ' the parameters taken from rw.
                Dim tbl As New dsSolvenexEnvironmentTest.CanBusCommandsDataTable()
                Dim parms As New List(Of SqlClient.SqlParameter)
                parms = clsDataManager.CreateParms(rw, tbl)

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                For Each parm As SqlParameter In parms
                    cmd.Parameters.Add(parm)
                Next
                cmd.Connection.Open()
                ' ExecuteNonQuery returns the affected-row count for UPDATE, INSERT and DELETE.
                ' The -1 preset stays only if execution never happens, and that path is the Catch.
                nRows = cmd.ExecuteNonQuery()
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                ' Any count other than 1 counts as failure, even though the statement ran and the
                ' connection was closed normally.
                If nRows = 1 Then
                    bRtn = True
                End If

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanBusCommands.Update Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()

            End Try
            Return bRtn
        End Function

        ''' <summary>
        ''' Inserts the row's values without Ident, so the database supplies that column. The
        ''' caller's row is not updated with the new key. Success means exactly one inserted row.
        ''' </summary>
        Public Shared Function Insert(rw As dsSolvenexEnvironmentTest.CanBusCommandsRow) As Boolean
            Dim bRtn As Boolean = False
            Dim sSql As String = "INSERT INTO [dbo].[CanBusCommands] " & _
                "   ([CommandName] " & _
                "   ,[Description] " & _
                "   ,[Command] " & _
                "   ,[HasDirection] " & _
                "   ,[HasPosition] " & _
                "   ,[HasResult] " & _
                "   ,[TimeStamp]) " & _
                "  VALUES " & _
                "   (@CommandName " & _
                "   ,@Description " & _
                "   ,@Command " & _
                "   ,@HasDirection " & _
                "   ,@HasPosition " & _
                "   ,@HasResult " & _
                "   ,@TimeStamp ) "

            Try
                Dim nRows As Integer = -1
                Dim tbl As New dsSolvenexEnvironmentTest.CanBusCommandsDataTable()
                Dim parms As New List(Of SqlClient.SqlParameter)
                ' Every dataset column, Ident included, becomes a parameter, though only the names
                ' in VALUES are used by the statement.
                parms = clsDataManager.CreateParms(rw, tbl)

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                For Each parm As SqlParameter In parms
                    cmd.Parameters.Add(parm)
                Next
                cmd.Connection.Open()
                nRows = cmd.ExecuteNonQuery()
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                If nRows = 1 Then
                    bRtn = True
                End If

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanBusCommands.Insert Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()

            End Try
            Return bRtn
        End Function

        ''' <summary>
        ''' Deletes by Ident. It returns False both on error and when no row has that Ident, so a
        ''' caller cannot tell a missing row from a failure by the result alone.
        ''' </summary>
        Public Shared Function Delete(Ident As Int32) As Boolean
            Dim bRtn As Boolean = False
            Dim sSql As String = "DELETE FROM [dbo].[CanBusCommands]" & _
                " WHERE [Ident] = @Ident "
            Dim parm As SqlParameter = Nothing
            Try
                Dim nRows As Integer = -1
                If parm IsNot Nothing Then parm = Nothing
                parm = New SqlClient.SqlParameter("@Ident", Ident)
                parm.Direction = ParameterDirection.Input

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Parameters.Add(parm)
                cmd.Connection.Open()
                nRows = cmd.ExecuteNonQuery()
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                If nRows = 1 Then
                    bRtn = True
                End If

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanBusCommands.Delete Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()

            End Try
            Return bRtn
        End Function
    End Class

    Public Class dmCanProfileDtl

        ''' <summary>
        ''' Loads the CanProfileDtl row with this key into a detached row that is never added to a
        ''' table. It follows the same rules as dmProfileMaster.GetByProfileKey: True with a
        ''' default-valued row when nothing matches, and later matches overwrite earlier values in
        ''' the one row object.
        ''' </summary>
        Public Shared Function GetByCanDtlKey(pCanDtlKey As Int32, ByRef rwCanProfileDtl As dsSolvenexEnvironmentTest.CanProfileDtlRow) As Boolean
            Dim bRtn As Boolean = False
            Dim tblCanProfileDtl As dsSolvenexEnvironmentTest.CanProfileDtlDataTable = Nothing
            Dim rwCPD As dsSolvenexEnvironmentTest.CanProfileDtlRow = Nothing
            Try
                Dim sSql As String = "SELECT * FROM CanProfileDtl WHERE CanDtlKey = @CanDtlKey"
                Dim parm As SqlParameter = Nothing
                If parm IsNot Nothing Then parm = Nothing
                parm = New SqlClient.SqlParameter("@CanDtlKey", pCanDtlKey)
                parm.Direction = ParameterDirection.Input

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Parameters.Add(parm)
                cmd.Connection.Open()
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()

                tblCanProfileDtl = New dsSolvenexEnvironmentTest.CanProfileDtlDataTable()
                rwCPD = tblCanProfileDtl.NewCanProfileDtlRow()
                While rdr.Read()
                    For Each col As DataColumn In tblCanProfileDtl.Columns
                        If Not rdr.IsDBNull(col.Ordinal) Then
                            rwCPD.Item(col.ColumnName) = Convert.ChangeType(rdr(col.ColumnName), col.DataType)
                        End If
                    Next
                End While
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                rwCanProfileDtl = rwCPD
                bRtn = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanProfileDtl.Get_CanProfileDtlRow Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()
            End Try
            Return bRtn
        End Function

        Public Shared Function GetByProfileKey(pCanProfileKey As Int32, ByRef CanProfileDtl As dsSolvenexEnvironmentTest.CanProfileDtlDataTable) As Boolean
            Dim bRtn As Boolean = False

            Dim rwCPD As dsSolvenexEnvironmentTest.CanProfileDtlRow = Nothing
            Dim tblCPD As dsSolvenexEnvironmentTest.CanProfileDtlDataTable = Nothing
            Try
                ' ORDER BY Step returns a profile's detail rows in step order, and the table keeps
                ' that order, so callers can walk it as the sequence of steps.
                Dim sSql As String = "SELECT * FROM CanProfileDtl WHERE CanProfileKey = @CanProfileKey ORDER BY Step"
                Dim parm As SqlParameter = Nothing
                If parm IsNot Nothing Then parm = Nothing
                parm = New SqlClient.SqlParameter("@CanProfileKey", pCanProfileKey)
                parm.Direction = ParameterDirection.Input

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Parameters.Add(parm)
                cmd.Connection.Open()
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()

                tblCPD = New dsSolvenexEnvironmentTest.CanProfileDtlDataTable()
                ' Unlike the single-row readers, no row is created before the loop, so a query
                ' with no matches leaves an empty table and still returns True.
                While rdr.Read()
                    rwCPD = tblCPD.NewCanProfileDtlRow()
                    For Each col As DataColumn In tblCPD.Columns
                        If Not rdr.IsDBNull(col.Ordinal) Then
                            rwCPD.Item(col.ColumnName) = Convert.ChangeType(rdr(col.ColumnName), col.DataType)
                        End If
                    Next
                    tblCPD.AddCanProfileDtlRow(rwCPD)
                    tblCPD.AcceptChanges()
                    rwCPD = Nothing
                End While
                If cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
                CanProfileDtl = tblCPD
                bRtn = True


            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanProfileDtl.Get_CanProfileDtlRow Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()
            End Try
            Return bRtn
        End Function


        ''' <summary>
        ''' Writes the row back by CanDtlKey. Parameters come from every dataset column, so each
        ''' placeholder in the SET list must match a column name for a value to be bound.
        ''' </summary>
        Public Shared Function Update(rw As dsSolvenexEnvironmentTest.CanProfileDtlRow) As Boolean
            Dim bRtn As Boolean = False
            Dim sSql As String = "UPDATE [dbo].[CanProfileDtl]" & _
            " SET [CanProfileKey] = @CanProfileKEy" & _
            "   ,[Step] = @Step" & _
            "   ,[CommandCode] = @CommandCode" & _
            "   ,[CommandTime] = @CommandTime" & _
            "   ,[CommandDirection] = @CommandDirection" & _
            "   ,[CommandPosition] = @CommandPosition" & _
            "   ,[CommandType] = @CommandType" & _
            "   ,[TimeOut] = @TimeOut" & _
            "   ,[Frequency] = @Frequency" & _
            "   ,[LogResult] = @LogResult" & _
            "   ,[TimeStamp] = @TimeStamp" & _
            "  WHERE CanDtlKey = @CanDtlKey "

            Try
                Dim nRows As Integer = -1
                Dim tbl As New dsSolvenexEnvironmentTest.CanProfileDtlDataTable()
                Dim parms As New List(Of SqlClient.SqlParameter)
                ' Parameter values are taken from rw by column name. A row whose table lacks one
                ' of these columns makes CreateParms stop early, and the command then runs with
                ' only the parameters built so far.
                parms = clsDataManager.CreateParms(rw, tbl)

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                For Each parm As SqlParameter In parms
                    cmd.Parameters.Add(parm)
                Next
                cmd.Connection.Open()
                nRows = cmd.ExecuteNonQuery()
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                If nRows = 1 Then
                    bRtn = True
                End If
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanProfileDtl.Update Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()
            End Try
            Return bRtn
        End Function


        ''' <summary>
        ''' Inserts one CanProfileDtl row without CanDtlKey and returns True only for exactly one
        ''' inserted row.
        ''' </summary>
        Public Shared Function Insert(rw As dsSolvenexEnvironmentTest.CanProfileDtlRow) As Boolean
            Dim bRtn As Boolean = False
            Dim sSql As String = "INSERT INTO [dbo].[CanProfileDtl] " & _
            " ([CanProfileKey] " & _
            " ,[Step] " & _
            " ,[CommandName] " & _
            " ,[CommandCode] " & _
            " ,[CommandTime] " & _
            " ,[CommandDirection] " & _
            " ,[CommandPosition] " & _
            " ,[CommandType] " & _
            " ,[TimeOut] " & _
            " ,[Frequency] " & _
            " ,[LogResult] " & _
            " ,[TimeStamp]) " & _
            " VALUES " & _
            " (@CanProfileKey " & _
            " ,@Step " & _
            " ,@CommandName " & _
            " ,@CommandCode " & _
            " ,@CommandTime" & _
            " ,@CommandDirection " & _
            " ,@CommandPosition " & _
            " ,@CommandType " & _
            " ,@TimeOut " & _
            " ,@Frequency " & _
            " ,@LogResult " & _
            " ,@TimeStamp) "
            ' Declared outside Try so the Catch can reach the command's connection and close it
            ' after a failure.
            Dim cmd As SqlClient.SqlCommand = Nothing
            Try
                Dim nRows As Integer = -1
                Dim tbl As New dsSolvenexEnvironmentTest.CanProfileDtlDataTable()
                Dim parms As New List(Of SqlClient.SqlParameter)
                parms = clsDataManager.CreateParms(rw, tbl)

                cmd = New SqlClient.SqlCommand(sSql, mConnection)
                For Each parm As SqlParameter In parms
                    cmd.Parameters.Add(parm)
                Next
                cmd.Connection.Open()
                nRows = cmd.ExecuteNonQuery()
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                If nRows = 1 Then
                    bRtn = True
                End If
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanProfileDtl.Insert Error={0}", ex.Message)
                ' Closes through cmd.Connection, which is the same Shared mConnection, and only if
                ' the command was created and actually left it open.
                If (cmd IsNot Nothing) AndAlso (cmd.Connection IsNot Nothing) AndAlso (cmd.Connection.State = ConnectionState.Open) Then
                    cmd.Connection.Close()
                End If
            End Try
            Return bRtn
        End Function
        ''' <summary>
        ''' Deletes one detail row by key. As with the other deletes, 0 rows affected returns False.
        ''' </summary>
        Public Shared Function Delete(CanDtlKey As Int32) As Boolean
            Dim bRtn As Boolean = False
            Dim sSql As String = "DELETE FROM [dbo].[CanProfileDtl] WHERE [CanDtlKey] = @CanDtlKey "
            Dim parm As SqlParameter = Nothing
            Try
                Dim nRows As Integer = -1
                If parm IsNot Nothing Then parm = Nothing
                parm = New SqlClient.SqlParameter("@CanDtlKey", CanDtlKey)
                parm.Direction = ParameterDirection.Input

                Dim cmd As New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Parameters.Add(parm)
                cmd.Connection.Open()
                nRows = cmd.ExecuteNonQuery()
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                If nRows = 1 Then
                    bRtn = True
                End If
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataMgr.dmCanProfileDtl.Delete Error={0}", ex.Message)
                If mConnection IsNot Nothing AndAlso mConnection.State = ConnectionState.Open Then mConnection.Close()
            End Try
            Return bRtn
        End Function
    End Class

    Public Class dmCanResultDetail

        ''' <summary>
        ''' Collects all ResultDetail rows for one result master into a new table. Unlike the other
        ''' readers, the connection is closed in Finally, on both the success and the failure path.
        ''' An empty table still returns True.
        ''' </summary>
        Public Shared Function GetByResultMaster(pRsltMstrKey As Int32, ByRef CanResultDtl As dsSolvenexEnvironmentTest.ResultDetailDataTable) As Boolean
            Dim bRtn As Boolean = False
            Dim rwRslt As dsSolvenexEnvironmentTest.ResultDetailRow
            Dim cmd As SqlClient.SqlCommand = Nothing
            Dim tblRslt As dsSolvenexEnvironmentTest.ResultDetailDataTable = Nothing
            Try
                Dim sSql As String = "SELECT * FROM ResultDetail WHERE ResultMstrKey = @ResultMstrKey"
                Dim parm As SqlParameter = Nothing
                If parm IsNot Nothing Then parm = Nothing
                parm = New SqlClient.SqlParameter("@ResultMstrKey", pRsltMstrKey)
                parm.Direction = ParameterDirection.Input


                ' Assigned to the outer cmd variable so the Finally block can see it even when a
                ' later step throws.
                cmd = New SqlClient.SqlCommand(sSql, mConnection)
                cmd.Parameters.Add(parm)
                cmd.Connection.Open()
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()

                tblRslt = New dsSolvenexEnvironmentTest.ResultDetailDataTable()
                While rdr.Read()
                    rwRslt = tblRslt.NewResultDetailRow()
                    For Each col As DataColumn In tblRslt.Columns
                        If Not rdr.IsDBNull(col.Ordinal) Then
                            rwRslt.Item(col.ColumnName) = Convert.ChangeType(rdr(col.ColumnName), col.DataType)
                        End If
                    Next
                    tblRslt.AddResultDetailRow(rwRslt)
                    tblRslt.AcceptChanges()
                    rwRslt = Nothing
                End While
                CanResultDtl = tblRslt
                bRtn = True
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataManager.dmCanResultDetail.GetByResultMaster Error={0}", ex.Message)
            Finally
                ' The closing point for this method: success does not close the connection
                ' earlier, so this block must stay in Finally.
                If (cmd IsNot Nothing) AndAlso (cmd.Connection IsNot Nothing) AndAlso (cmd.Connection.State = ConnectionState.Open) Then
                    cmd.Connection.Close()
                End If
            End Try
            Return bRtn
        End Function


        ''' <summary>
        ''' Inserts one ResultDetail row without its own key column and returns True only when
        ''' exactly one row is inserted.
        ''' </summary>
        Public Shared Function Insert(rw As dsSolvenexEnvironmentTest.ResultDetailRow) As Boolean
            Dim bRtn As Boolean = False
            Dim sSql As String = "INSERT INTO [ResultDetail] " & _
                "   ([ResultMstrKey] " & _
                ",[ProfileStep] " & _
                ",[ValveNbr] " & _
                ",[ValveID] " & _
                ",[ValveTestResult] " & _
                ",[RecordType]     " & _
                ",[Temperature] " & _
                ",[Humidity] " & _
                ",[Pressure] " & _
                ",[ValveResponseTime] " & _
                ",[Description] " & _
                ",[TimeStamp])" & _
                "   VALUES " & _
                "   (@ResultMstrKey " & _
                ",@ProfileStep " & _
                ",@ValveNbr " & _
                ",@ValveID " & _
                ",@ValveTestResult " & _
                ",@RecordType    " & _
                ",@Temperature " & _
                ",@Humidity " & _
                ",@Pressure " & _
                ",@ValveResponseTime " & _
                ",@Description " & _
                ",@TimeStamp) "
            Dim cmd As SqlClient.SqlCommand = Nothing
            Try
                Dim nRows As Integer = -1
                Dim tbl As New dsSolvenexEnvironmentTest.ResultDetailDataTable()
                Dim parms As New List(Of SqlClient.SqlParameter)
                ' The parameter list is built from an empty ResultDetail table's columns and the
                ' caller's row values, so a column added to the dataset also needs its placeholder
                ' in the INSERT text to be stored.
                parms = clsDataManager.CreateParms(rw, tbl)
                cmd = New SqlClient.SqlCommand(sSql, mConnection)
                For Each parm As SqlParameter In parms
                    cmd.Parameters.Add(parm)
                Next
                cmd.Connection.Open()
                nRows = cmd.ExecuteNonQuery()
                If cmd.Connection.State = ConnectionState.Open Then
                    cmd.Connection.Close()
                End If
                If nRows = 1 Then
                    bRtn = True
                End If
            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, "Exception in clsDataManager.dmCanResultDetail.Insert Error={0}", ex.Message)
            Finally
                ' Runs after the explicit close on success, where the state is already Closed, so
                ' it only acts after a failure left the connection open.
                If (cmd IsNot Nothing) AndAlso (cmd.Connection IsNot Nothing) AndAlso (cmd.Connection.State = ConnectionState.Open) Then
                    cmd.Connection.Close()
                End If
            End Try
            Return bRtn
        End Function
    End Class

End Class
