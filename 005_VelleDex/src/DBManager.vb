' Stores and reads environment-test profiles and results in SQL Server. The constructors build a
' NapexCommon.DataAccess from a connection string. The Insert and Update methods turn typed
' dataset rows into literal SQL text through the ToInsertValue helpers and pass it to DA; the
' Delete methods do the same with a key alone. DA is the only state these methods share, so a
' constructor must have created it before any query runs. Each write method catches errors, logs
' them and returns False, and the two master Insert methods also show a message box.
' ResultSummaryCnt works apart from DA: it calls a stored procedure on its own SqlConnection and
' hands back the output parameters by reference.
Imports System.Data.SqlClient

Public Class DBManager
    ''' <summary>
    ''' Used by every query method except ResultSummaryCnt, which opens its own connection.
    ''' </summary>
    Private DA As NapexCommon.DataAccess
    Private oDS As System.Data.DataSet
    ''' <summary>
    ''' One generator shared by all instances and locked in EncodeInventoryID, so callers on several
    ''' threads draw from a single sequence instead of separately seeded generators.
    ''' </summary>
    Private Shared ReadOnly InvIDRandom As New System.Random


#Region "Methods/Functions"

    ''' <summary>
    ''' If DA cannot be created, the error is only logged and DA stays Nothing. Later calls then
    ''' fail inside their own Try blocks, or escape from GetIdentityValue and ResultSummaryCnt,
    ''' which do not catch them.
    ''' </summary>
    Sub New()
        Try
            DA = New NapexCommon.DataAccess(NapexCommon.DataAccess.enumDBType.SQLServer, _
                                    CreateConnectionString(My.Settings.DBServername, My.Settings.DBName,
                                                           My.Settings.DBUserID, My.Settings.DBPassword), False)
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError,
                                                 "Exception in DBManager.New: {0}", NapexCommon.Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    ''' <summary>
    ''' The string is used exactly as given, so the Windows-authentication setting that
    ''' CreateConnectionString reads has no effect here.
    ''' </summary>
    Sub New(ByVal CS As String)
        Try
            DA = New NapexCommon.DataAccess(NapexCommon.DataAccess.enumDBType.SQLServer, CS, False)
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError,
                                                 "Exception in DBManager.New: {0}", NapexCommon.Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    ''' <summary>
    ''' The Windows-authentication setting still decides, inside CreateConnectionString, whether
    ''' DBUserID and DBPW are used at all.
    ''' </summary>
    Sub New(ByVal DBServer As String, ByVal DBName As String, ByVal DBUserID As String, ByVal DBPW As String)
        Try
            DA = New NapexCommon.DataAccess(NapexCommon.DataAccess.enumDBType.SQLServer, CreateConnectionString(DBServer, DBName, DBUserID, DBPW), False)
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError,
                                                 "Exception in DBManager.New: {0}", NapexCommon.Utilities.getFullErrorMessage(ex))
        End Try

    End Sub

    Function CreateConnectionString(ByVal ServerName As String,
                                    ByVal DB As String,
                                    ByVal UID As String,
                                    ByVal PW As String) As String
        Dim ConnStr As String = ""
        ' With Windows authentication on, UID and PW are ignored and the process identity signs
        ' in; otherwise both are written into the string as given, with no quoting.
        If My.Settings.DBSecurityUseWindowAuth Then
            ConnStr = "Data Source=" & ServerName & ";Initial Catalog=" & DB & ";Integrated Security=SSPI"
        Else
            ConnStr = "Data Source=" & ServerName & ";Initial Catalog=" & DB & ";Persist Security Info=True;User ID=" & UID & ";Password=" & PW
        End If
        Return ConnStr
    End Function

    Function StringToInsertValue(ByVal StrVal As String,
                                 ByVal MaxLength As Integer,
                                 ByVal AllowNulls As Boolean) As String

        'Returns a string formatted to be inserted into the native table
        'Ensures a string is properly quoted. If the string is Nothing, then this function returns "''" or "NULL".
        'Before insertion, the string is modified to double any quotes in the string, and truncate the length to MaxLength.
        Dim Val As String = "''"
        Try
            If StrVal IsNot Nothing Then
                ' Truncation happens before quotes are doubled, so the result can be longer than
                ' MaxLength: "it's" with MaxLength 3 becomes "it'", then "it''", then the literal
                ' 'it'''.
                If StrVal.Length > MaxLength Then
                    StrVal = StrVal.Substring(0, MaxLength)
                End If
                If InStr(StrVal, "'") > 0 Then
                    StrVal = Replace(StrVal, "'", "''")
                End If
                Val = "'" & StrVal & "'"
            Else
                ' Here AllowNulls True gives the empty literal and False gives NULL, the opposite
                ' of how the DataRow overload reads the flag.
                If AllowNulls Then
                    Val = "''" 'return a string with no value
                Else
                    Val = "NULL"
                End If
            End If
            Return Val
        Catch ex As Exception
            Return StrVal
        End Try

    End Function

    Function StringToInsertValue(ByVal Row1 As DataRow, _
                                 ByVal pColumn As String, _
                                 ByVal MaxLength As Integer, _
                                 Optional ByVal AllowNulls As Boolean = True) As String


        'Returns a string formatted to be inserted into the native table
        'Ensures a string is properly quoted. If the column is Null, then this function returns "NULL" or "' '".
        'Before insertion, the string is modified to double any quotes in the string, and truncate the length to MaxLength.

        Dim Val As String = "''"

        ' In this overload AllowNulls True leaves a null column as NULL, and False turns it into a
        ' single-space literal at the end.
        If Row1.IsNull(pColumn) Then
            Val = "NULL"
        Else
            'If row contains a value
            Val = Row1(pColumn).ToString
            If Val IsNot Nothing Then
                If Val.Length > MaxLength Then
                    Val = Val.Substring(0, MaxLength)
                End If
                If InStr(Val, "'") > 0 Then
                    Val = Replace(Val, "'", "''")
                End If
                Val = "'" & Val & "'"
            End If
        End If

        ' Only a null column can reach here as NULL; a stored text value NULL has already been
        ' quoted as 'NULL', so it is kept.
        If Val = "NULL" And (Not AllowNulls) Then
            'modify string to pass "' '" to database
            Val = "' '"
        End If

        Return Val

    End Function


    ''' <summary>
    ''' AllowNulls is ignored because an Int32 cannot be null; 42 is returned as 42, unquoted.
    ''' </summary>
    Function IntegerToInsertValue(ByVal IntVal As Int32, Optional ByVal AllowNulls As Boolean = True) As String

        'The use of this function assumes, based on type and database consraints, that a number can be inserted
        'as requested.
        'Returns a string formatted to be inserted into the native table

        Return IntVal.ToString

    End Function

    ''' <summary>
    ''' The value is written unquoted, formatted with the invariant culture.
    ''' AllowNulls has no effect, so a null column always gives NULL.
    ''' </summary>
    Function NumberToInsertValue(ByVal Row1 As DataRow, ByVal pColumn As String, Optional ByVal AllowNulls As Boolean = True) As String

        'Function gets the value of column pColumn in Row1, converts to a string and returns the value to the caller with no formatting.

        Dim Val As String = ""

        If Row1.IsNull(pColumn) Then
            Val = "NULL"
        Else
            ' The invariant culture fixes the decimal point: a Double 1234.5 becomes 1234.5, with
            ' no group separator, even where the machine's culture writes decimals with a comma.
            Val = Convert.ToString(Row1(pColumn), System.Globalization.CultureInfo.InvariantCulture)
        End If

        Return Val

    End Function

    Function CharToInsertValue(ByVal CharVal As Char, ByVal AllowNulls As Boolean) As String
        'Returns a string formatted to be inserted into the native table
        'Ensures a Character is properly quoted. If the Character is a Null character, then this function returns "''" or "NULL"

        Dim Val As String = "''"

        ' Any other character is wrapped as it stands, so A becomes a three-character literal with
        ' a quote on each side.
        If Not CharVal = ControlChars.NullChar Then
            Val = "'" & CharVal & "'"
        Else
            If AllowNulls Then
                Val = "''" 'return a string with no value
            Else
                Val = "NULL"
            End If
        End If
        Return Val

    End Function

    ''' <summary>
    ''' The date is formatted with DateFmt under the invariant culture and wrapped in single quotes.
    ''' Callers that pass their own format control what SQL Server has to parse.
    ''' </summary>
    Function DateToInsertValue(ByVal DateVal As DateTime, Optional ByVal DateFmt As String = "MM/dd/yyy HH:mm:ss") As String
        'Returns a string formatted to be inserted into the native table
        Dim Val As String
        ' With the invariant culture, the "/" and ":" in the format are written as those
        ' characters, whatever the machine's regional settings.
        Val = "'" & DateVal.ToString(DateFmt, System.Globalization.CultureInfo.InvariantCulture) & "'"
        Return Val

    End Function

    Function GetIdentityValue() As Integer

        Dim IdentValue As String
        Dim ResultDtlIdentVal As Integer = 0

        Dim sqlCommand As String = "Select @@IDENTITY as IdentValue"
        IdentValue = DA.executeScalar(sqlCommand)

        ' There is no Catch, so a result that cannot convert to Integer, or a missing DA, raises
        ' an error to the caller.
        ResultDtlIdentVal = CInt(IdentValue)
        Return ResultDtlIdentVal

    End Function

    Function EncodeInventoryID() As String
        Dim rnd As System.Random
        Dim InvID As String = ""
        rnd = InvIDRandom

        'Create the inventory ID from the current date and randomized number
        Dim RandomInt As Integer
        ' System.Random is not thread-safe, so every draw from the shared generator goes through
        ' this lock.
        SyncLock rnd
            ' The upper bound is exclusive, so the value runs from 10000 to 99998 and always has
            ' five digits.
            RandomInt = rnd.Next(10000, 99999)
        End SyncLock
        ' The 17-digit local timestamp plus the five random digits gives a 22-digit ID. Two calls
        ' in the same millisecond differ only in their random part.
        InvID = Format(Now, "yyyyMMddHHmmssfff") + RandomInt.ToString

        Return InvID

    End Function

    ''' <summary>
    ''' Returns True only when the INSERT reports exactly one affected row; any error is logged,
    ''' shown to the user and returns False.
    ''' </summary>
    Public Function ProfileMaster_Insert(ByVal PM As dsSolvenexEnvironmentTest.ProfileMasterRow) As Boolean

        Dim SQL As String
        Try

            ' A null ProfileName becomes a single-space literal because AllowNulls is False.
            ' CreateDate and TimeStamp are read through typed properties, which throw on a DBNull
            ' column, and that error ends in the Catch.
            SQL = _
            String.Format("INSERT INTO ProfileMaster(ProfileName, CreateDate, Creator, MaxRunTime, CycleCount, ValveCount, Description, TimeStamp, LogEnvironmentUOM, LogEnvironmentFreq, Status, ValveTestCount) " & _
                          "VALUES  ( {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}, {8}, {9}, {10}, {11} )", _
                StringToInsertValue(PM, "ProfileName", 50, False),
                DateToInsertValue(PM.CreateDate),
                StringToInsertValue(PM, "Creator", 50, True),
                NumberToInsertValue(PM, "MaxRunTime", True),
                NumberToInsertValue(PM, "CycleCount", True),
                NumberToInsertValue(PM, "ValveCount", False),
                StringToInsertValue(PM, "Description", 2000, True),
                DateToInsertValue(PM.TimeStamp),
                StringToInsertValue(PM, "LogEnvironmentUOM", 50, True),
                NumberToInsertValue(PM, "LogEnvironmentFreq", True),
                StringToInsertValue(PM, "Status", 20, True),
                NumberToInsertValue(PM, "ValveTestCount", True))

            Return (DA.ExecuteNonQuery(SQL) = 1)

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.ProfileMaster_Insert: {0}", ex.ToString)
            ' The message box blocks until the user closes it; ResultMaster_Insert is the only
            ' other method here that shows one.
            MsgBox("Error adding Profile Master record:  DBManager.ProfileMasterInsert" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Database Error")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Rewrites every column of the row matched by ProfileKey and returns True when at least one
    ''' row changed.
    ''' </summary>
    Public Function ProfileMaster_Update(ByVal PM As dsSolvenexEnvironmentTest.ProfileMasterRow) As Boolean

        Dim SQL As String
        Dim RowsAffected As Boolean = False
        Try
            ' ProfileName passes AllowNulls True here, so a null name is written as NULL, whereas
            ' the Insert writes a single space. TimeStamp takes the current time, not the row's
            ' TimeStamp value.
            SQL = _
            "UPDATE ProfileMaster " & _
            " SET   ProfileName = " & StringToInsertValue(PM, "ProfileName", 50, True) & _
            " ,CreateDate = " & DateToInsertValue(PM.CreateDate) & _
            " ,Creator = " & StringToInsertValue(PM, "Creator", 50, True) & _
            " ,MaxRunTime = " & NumberToInsertValue(PM, "MaxRunTime", True) & _
            " ,CycleCount = " & NumberToInsertValue(PM, "CycleCount", True) & _
            " ,ValveCount = " & NumberToInsertValue(PM, "ValveCount", False) & _
            " ,Description = " & StringToInsertValue(PM, "Description", 2000, True) & _
            " ,TimeStamp = " & DateToInsertValue(Now) & _
            " ,LogEnvironmentUOM = " & StringToInsertValue(PM, "LogEnvironmentUOM", 50, True) & _
            " ,LogEnvironmentFreq = " & NumberToInsertValue(PM, "LogEnvironmentFreq", True) & _
            " ,Status = " & StringToInsertValue(PM, "Status", 20, True) & _
            " ,ValveTestCount = " & NumberToInsertValue(PM, "ValveTestCount", True) & _
            "  WHERE ProfileKey = " & PM.ProfileKey.ToString
            ' A ProfileKey that matches no row returns False, just as an error does, so callers
            ' cannot tell the two apart.
            RowsAffected = (DA.ExecuteNonQuery(SQL) <> 0)
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.ProfileMaster_Update: {0}", ex.ToString)
        End Try
        Return RowsAffected

    End Function

    ''' <summary>
    ''' Deletes only the ProfileMaster row; this method sends no statement for ProfileDetail rows
    ''' that carry the same ProfileKey.
    ''' </summary>
    Public Function ProfileMaster_Delete(ByVal pProfileKey As Integer) As Boolean

        Dim RowsAffected As Boolean = False
        Dim sql As String = ""
        Try
            sql = "DELETE FROM ProfileMaster WHERE ProfileKey = " & pProfileKey.ToString
            RowsAffected = (DA.ExecuteNonQuery(sql) <> 0) 'if row=0, then delete failed
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.ProfileMaster_Delete: {0}", ex.ToString)
        End Try
        Return RowsAffected
    End Function

    ''' <summary>
    ''' Returns True only for exactly one inserted row; errors are logged without a message box.
    ''' </summary>
    Public Function ProfileDetail_Insert(ByVal PD As dsSolvenexEnvironmentTest.ProfileDetailRow) As Boolean

        Dim SQL As String

        Try

            ' ProfileKey and Step are passed AllowNulls False, but NumberToInsertValue ignores the
            ' flag, so a null key still goes to the database as NULL.
            SQL = _
            String.Format("INSERT INTO ProfileDetail (ProfileKey, Step, Action, Source, MinTargetTemp, MaxTargetTemp, NbrMinutes, Description, TimeStamp) " & _
                          "VALUES ( {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}, {8} )", _
            NumberToInsertValue(PD, "ProfileKey", False),
            NumberToInsertValue(PD, "Step", False),
            StringToInsertValue(PD, "Action", 50, True),
            StringToInsertValue(PD, "Source", 50, True),
            NumberToInsertValue(PD, "MinTargetTemp", True),
            NumberToInsertValue(PD, "MaxTargetTemp", True),
            NumberToInsertValue(PD, "NbrMinutes", True),
            StringToInsertValue(PD, "Description", 500, True),
            DateToInsertValue(PD.TimeStamp))

            Return (DA.ExecuteNonQuery(SQL) = 1)

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.ProfileDetail_Insert: {0}", ex.ToString)
        End Try
        Return False
    End Function

    Public Function ProfileDetail_Update(ByVal PD As dsSolvenexEnvironmentTest.ProfileDetailRow) As Boolean

        Dim SQL As String = ""
        Dim RowsAffected As Boolean = False
        Try
            ' ProfileKey and Step are read through typed properties, not NumberToInsertValue, so a
            ' null in either throws and the method returns False instead of writing NULL.
            SQL = _
            "UPDATE ProfileDetail " & _
            " SET   ProfileKey = " & PD.ProfileKey.ToString & _
            " ,Step = " & (PD._Step).ToString & _
            " ,Action = " & StringToInsertValue(PD, "Action", 50, True) & _
            " ,Source = " & StringToInsertValue(PD, "Source", 50, True) & _
            " ,MinTargetTemp = " & NumberToInsertValue(PD, "MinTargetTemp", True) & _
            " ,MaxTargetTemp = " & NumberToInsertValue(PD, "MaxTargetTemp", True) & _
            " ,NbrMinutes = " & NumberToInsertValue(PD, "NbrMinutes", True) & _
            " ,Description = " & StringToInsertValue(PD, "Description", 500, True) & _
            " ,TimeStamp = " & DateToInsertValue(PD.TimeStamp) & _
            "WHERE ProfileDtlKey = " & PD.ProfileDtlKey.ToString

            ' True when at least one row with this ProfileDtlKey was changed.
            RowsAffected = (DA.ExecuteNonQuery(SQL) <> 0)

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.ProfileDetail_Update: {0}", ex.ToString)
        End Try
        Return RowsAffected

    End Function

    Public Function ProfileDetail_Delete(ByVal pProfileDtlKey As Integer) As Boolean

        Dim RowsAffected As Boolean = False
        Dim sql As String = ""
        Try
            ' Removes a single detail row by its own key; False means no row matched or the
            ' statement failed.
            sql = "DELETE FROM ProfileDetail WHERE ProfileDtlKey = " & pProfileDtlKey.ToString
            RowsAffected = (DA.ExecuteNonQuery(sql) <> 0) 'if row=0, then delete failed
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.ProfileDetail_Delete: {0}", ex.ToString)
        End Try
        Return RowsAffected
    End Function

    ''' <summary>
    ''' Returns True only for exactly one inserted row; on error it logs, shows a message box and
    ''' returns False.
    ''' </summary>
    Public Function ResultMaster_Insert(ByVal RM As dsSolvenexEnvironmentTest.ResultMasterRow) As Boolean

        Dim SQL As String
        Try

            ' StartTime, EndTime and TimeStamp come from typed properties, so a DBNull in any of
            ' them throws and ends in the Catch.
            SQL = _
            String.Format("INSERT INTO ResultMaster(ResultName,ProfileKey,ProfileName,StartTime,EndTime,TimeStamp) " & _
                          "VALUES  ( {0}, {1}, {2}, {3}, {4}, {5} )", _
                StringToInsertValue(RM, "ResultName", 50, False),
                NumberToInsertValue(RM, "ProfileKey", False),
                StringToInsertValue(RM, "ProfileName", 50, True),
                DateToInsertValue(RM.StartTime),
                DateToInsertValue(RM.EndTime),
                DateToInsertValue(RM.TimeStamp))


            Return (DA.ExecuteNonQuery(SQL) = 1)

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.ResultMaster_Insert: {0}", ex.ToString)
            MsgBox("Error adding Profile Master record:  DBManager.ResultMasterInsert" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Database Error")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes one reading per call; a null in any numeric column goes in as NULL, whatever
    ''' AllowNulls says.
    ''' </summary>
    Public Function ResultDetail_Insert(ByVal RD As dsSolvenexEnvironmentTest.ResultDetailRow) As Boolean

        Dim SQL As String
        Try

            SQL = _
            String.Format("INSERT INTO ResultDetail (ResultMstrKey, ProfileStep, ValveNbr, ValveID, ValveTestResult, RecordType, Temperature, Humidity, Pressure, ValveResponseTime, Description, TimeStamp) " & _
                          "VALUES ( {0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}, {8}, {9}, {10}, {11} )", _
            NumberToInsertValue(RD, "ResultMstrKey", False),
            NumberToInsertValue(RD, "ProfileStep", False),
            NumberToInsertValue(RD, "ValveNbr", True),
            StringToInsertValue(RD, "ValveID", 50, True),
            NumberToInsertValue(RD, "ValveTestResult", True),
            StringToInsertValue(RD, "RecordType", 50, True),
            NumberToInsertValue(RD, "Temperature", True),
            NumberToInsertValue(RD, "Humidity", True),
            NumberToInsertValue(RD, "Pressure", True),
            NumberToInsertValue(RD, "ValveResponseTime", True),
            StringToInsertValue(RD, "Description", 500, True),
            DateToInsertValue(RD.TimeStamp))

            ' True only for exactly one inserted row; errors are logged without a message box.
            Return (DA.ExecuteNonQuery(SQL) = 1)
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.ProfileDetail_Insert: {0}", ex.ToString)
        End Try
        Return False
    End Function

    Public Function GetResultDetail_Count(ByVal ResltMstrKey As Integer) As Integer

        Dim ResultDtlCnt As Integer = 0
        Try
            Dim sqlcmd As String = String.Format("Select count(*) from ResultDetail where ResultMstrKey = {0}", IntegerToInsertValue(ResltMstrKey, False))
            ' On error the count stays 0, the same value returned when the result has no detail
            ' rows.
            ResultDtlCnt = CInt(DA.executeScalar(sqlcmd))

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.gvError, _
                                                "Globals: Exception in DBManager.GetResultDetail_Count: {0}", ex.ToString)
        End Try
        Return ResultDtlCnt

    End Function

    ''' <summary>
    ''' Uses its own SqlConnection from SettingsConnectionString, not DA. Connect Timeout=300 covers
    ''' opening the connection, and DBConnectionTimeout covers running the procedure. There is no
    ''' Catch here, so errors reach the caller.
    ''' </summary>
    Sub ResultSummaryCnt(ByVal pMstrKey As Integer, ByVal pValveNbr As Integer, ByVal pRsltType As String, _
                         ByRef TstCnt As Integer, ByRef PassCnt As Integer, ByRef pValveID As String)

        'Get summary totals for each valve by test when returning results
        Dim DBConn As New SqlConnection(My.Settings.SettingsConnectionString + ";Connect Timeout=300")
        Dim qry As New SqlCommand

        qry.Connection = DBConn
        qry.CommandType = CommandType.StoredProcedure
        ' The parameter names set below must match the ResultSummary procedure's own parameters.
        qry.CommandText = "ResultSummary"
        qry.CommandTimeout = My.Settings.DBConnectionTimeout
        Dim mstrkeyparam As New SqlParameter
        mstrkeyparam.ParameterName = "@MstrKey"
        mstrkeyparam.DbType = DbType.Int32
        mstrkeyparam.Direction = ParameterDirection.Input
        mstrkeyparam.Value = pMstrKey
        qry.Parameters.Add(mstrkeyparam)
        Dim valvenbrparam As New SqlParameter
        valvenbrparam.ParameterName = "@ValveNbr"
        valvenbrparam.DbType = DbType.Int32
        valvenbrparam.Direction = ParameterDirection.Input
        valvenbrparam.Value = pValveNbr
        qry.Parameters.Add(valvenbrparam)
        Dim rsltTypeparam As New SqlParameter
        rsltTypeparam.ParameterName = "@RecType"
        rsltTypeparam.DbType = DbType.String
        rsltTypeparam.Direction = ParameterDirection.Input
        rsltTypeparam.Value = pRsltType
        qry.Parameters.Add(rsltTypeparam)
        Dim outParamTstCnt As New SqlParameter
        outParamTstCnt.ParameterName = "@TestCnt"
        outParamTstCnt.DbType = DbType.Int32
        outParamTstCnt.Direction = ParameterDirection.Output
        qry.Parameters.Add(outParamTstCnt)
        Dim outParamPassCnt As New SqlParameter
        outParamPassCnt.ParameterName = "@PassCnt"
        outParamPassCnt.DbType = DbType.Int32
        outParamPassCnt.Direction = ParameterDirection.Output
        qry.Parameters.Add(outParamPassCnt)
        Dim outParamValveID As New SqlParameter
        outParamValveID.ParameterName = "@ValveID"
        outParamValveID.DbType = DbType.String
        ' A variable-length output parameter needs a Size so ADO.NET can allocate room for the
        ' returned text; ValveID can return at most 50 characters.
        outParamValveID.Size = 50
        outParamValveID.Direction = ParameterDirection.Output
        qry.Parameters.Add(outParamValveID)

        Try
            If Not qry.Connection.State = ConnectionState.Open Then
                qry.Connection.Open()
            End If
            ' The scalar result is discarded; output parameter values are only filled in after the
            ' command has finished, so they are read afterwards.
            qry.ExecuteScalar()

            ' CInt raises an error if the procedure leaves a count as NULL, because DBNull does
            ' not convert to Integer.
            TstCnt = CInt(qry.Parameters("@TestCnt").Value)
            PassCnt = CInt(qry.Parameters("@PassCnt").Value)
            ' A NULL ValveID comes back as DBNull, whose ToString gives an empty string.
            pValveID = qry.Parameters("@ValveID").Value.ToString
        Finally
            ' Runs on success and on error alike, so the connection is closed and both objects are
            ' disposed before any error reaches the caller.
            If qry.Connection.State = ConnectionState.Open Then
                qry.Connection.Close()
            End If
            qry.Dispose()
            DBConn.Dispose()
        End Try

    End Sub

#End Region

End Class
