' Shows the detail records of one result master for a single day, filtered by record-type
' checkboxes, and exports them to CSV. The caller sets ResultMstrKey and StartDate. Load then
' points both table adapters at the configured connection, fetches the master row and seeds the
' date picker, and Shown runs the first LoadResultDetail. The checkbox handlers only rewrite the
' three record-type fields through SetParms, so a new selection takes effect on the next Refresh
' or day change. The CAN bus box is kept exclusive of the other three boxes.
Imports RenleTro.Logger

Public Class frmViewResultsDtl
    ''' <summary>
    ''' Zero means no master row is fetched in Load, and the detail fills are still run with key 0.
    ''' </summary>
    Private mResultMstrKey As Integer
    Private mStartDate As DateTime
    ''' <summary>
    ''' Load reads this and StartDate, so both must be assigned before the form loads to take
    ''' effect.
    ''' </summary>
    Public Property ResultMstrKey() As Integer
        Get
            Return mResultMstrKey
        End Get
        Set(ByVal value As Integer)
            mResultMstrKey = value
        End Set
    End Property
    Public Property StartDate() As DateTime
        Get
            Return mStartDate
        End Get
        Set(ByVal value As DateTime)
            mStartDate = value
        End Set
    End Property
    ''' <summary>
    ''' Record-type arguments for the detail fills; an empty string skips that fill. The "%" start
    ''' value makes the first load run the cycle-test fill even when its box is unchecked, until
    ''' SetParms replaces it.
    ''' </summary>
    Dim pValveCycleTestRecType As String = "%"
    Dim pValveTestRecType As String = ""
    Dim pEnvironmentRecType As String = ""
    Dim pCanBusRecType As String = "CB Log Result"

    Private taResultMstr As New dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
    Private tblResultMstr As New dsSolvenexEnvironmentTest.ResultMasterDataTable
    ''' <summary>
    ''' Stays Nothing unless exactly one master row matched, in which case the export header lines
    ''' carry empty values.
    ''' </summary>
    Private rwResultMstr As dsSolvenexEnvironmentTest.ResultMasterRow

    Private Sub frmViewResultsDtl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Runs first so that this fill and every later LoadResultDetail fill use the
            ' configured connection string.
            Set_DBConnectionString()
            If chkValveCycleTest.Checked Then
                pValveCycleTestRecType = "VCT-Complete%"
            End If
            If mResultMstrKey <> 0 Then
                taResultMstr.SetCommandTimeOut(My.Settings.DBConnectionTimeout)
                taResultMstr.FillByResultMstrKey(tblResultMstr, mResultMstrKey)
                ' Zero or several matching rows leave rwResultMstr unset rather than picking one.
                If tblResultMstr.Rows.Count = 1 Then
                    rwResultMstr = tblResultMstr.Rows(0)
                End If
            End If
            dtpParmDate.Value = mStartDate
            chkValveCycleTest.Focus()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.All, "Error in frmViewResultsDtl.frmViewResultsDtl_Load:  {0}", ex.ToString)
        End Try
    End Sub
    Private Sub Set_DBConnectionString()
        taResultMstr.Connection.ConnectionString = My.Settings.SettingsConnectionString
        ResultDetailTableAdapter.Connection.ConnectionString = My.Settings.SettingsConnectionString

    End Sub
    Private Sub frmViewResultsDtl_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown fires after Load, so the connection strings and the picker date are already in
        ' place for this first fill.
        LoadResultDetail()
        chkValveCycleTest.Focus()

    End Sub
    Private Sub LoadResultDetail()
        Try
            Dim dt As New dsSolvenexEnvironmentTest.ResultDetailDataTable

            Dim dtValveTest As New dsSolvenexEnvironmentTest.ResultDetailDataTable
            Dim dtEnvironment As New dsSolvenexEnvironmentTest.ResultDetailDataTable

            Dim dtMerge As New System.Data.DataTable
            Dim dtView As DataView

            Dim pSortExpr As String = "TimeStamp"
            ' Only the date part is used, so a picker value at 14:30 queries from midnight of that
            ' day up to midnight of the next.
            Dim pStDate As Date = dtpParmDate.Value.Date
            dt.Clear()
            dtValveTest.Clear()
            dtEnvironment.Clear()

            ResultDetailTableAdapter.SetCommandTimeOut(My.Settings.DBConnectionTimeout)
            ' Empties the bound table and repaints the grid, and DoEvents lets that blank grid
            ' show before the queries run.
            DsSolvenexEnvironmentTest.ResultDetail.Clear()
            DataGridView1.Refresh()
            My.Application.DoEvents()
            If cbCanBus.Checked Then
                ' CAN bus mode ignores the record-type fields and fills the bound table directly,
                ' with no merge or re-sort.
                ResultDetailTableAdapter.FillByMstrKeyDate(DsSolvenexEnvironmentTest.ResultDetail, mResultMstrKey, pStDate, pStDate.AddDays(1))
            Else
                If pValveTestRecType <> "" Then
                    ' Selecting valve tests suppresses the cycle-test query. pValveCycleTestRecType stays empty
                    ' until SetParms runs again.
                    pValveCycleTestRecType = ""
                    ResultDetailTableAdapter.FillByRecTypeDate(dtValveTest, mResultMstrKey, pValveTestRecType, pStDate, pStDate.AddDays(1))
                End If
                If pValveCycleTestRecType <> "" Then
                    ResultDetailTableAdapter.FillByRecTypeDate(dt, mResultMstrKey, pValveCycleTestRecType, pStDate, pStDate.AddDays(1))
                End If

                If pEnvironmentRecType <> "" Then
                    ResultDetailTableAdapter.FillByResultMstr_RecType(dtEnvironment, mResultMstrKey, pEnvironmentRecType)
                    ResultDetailTableAdapter.FillByRecTypeDate(dtEnvironment, mResultMstrKey, pEnvironmentRecType, pStDate, pStDate.AddDays(1))
                End If
                ' Valve number ordering applies only when the cycle test is the sole source; cycle
                ' plus environment, or any valve-test selection (which blanked the cycle type
                ' above), sorts by TimeStamp alone.
                If pValveCycleTestRecType <> "" And pValveTestRecType = "" And pEnvironmentRecType = "" Then
                    pSortExpr = "ValveNbr, TimeStamp"
                End If

                ' Valve-test and environment rows are appended into dt so that all sources are
                ' sorted together.
                If dtValveTest.Rows.Count > 0 Then
                    dt.Merge(dtValveTest)
                End If
                If dtEnvironment.Rows.Count > 0 Then
                    dt.Merge(dtEnvironment)
                End If

                ' ToTable yields a copy in the view's sort order, and merging it into the emptied
                ' bound table keeps that order for the grid and the export.
                dtView = dt.DefaultView
                dtView.Sort = pSortExpr
                DsSolvenexEnvironmentTest.ResultDetail.Clear()
                DsSolvenexEnvironmentTest.ResultDetail.Merge(dtView.ToTable)
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.All, "Error in frmViewResultsDtl.LoadResultDetail:  {0}", ex.ToString)
            MsgBox("Error in frmViewResultsDtl.LoadResultDetail:  " & ex.Message, , Me.Text & " - Error")
        End Try
    End Sub

    Private Sub tsbExport_Click(sender As System.Object, e As System.EventArgs) Handles tsbExport.Click
        ' The file goes under the all-users application data folder, named from the current month,
        ' day, two-digit year and 12-hour clock time.
        Dim pCSVFileName As String = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\" &
            "Export_" & Format(Now, "MMddyyhhmmss") & ".csv"
        Dim pExportString As String = ""
        Dim csvWriter As System.IO.StreamWriter = Nothing
        Dim pResultName, pResultEndTime, pResultProfileName, pResultStartTime, pResultDesc As String
        Dim pResultEndHdr As String = ""
        Dim pResultProfileHdr As String = ""
        Dim pResultStartHdr As String = ""
        Dim pResultDescHdr As String = ""
        pResultName = ""
        pResultDesc = ""
        pResultEndTime = ""
        pResultStartTime = ""
        pResultProfileName = ""
        If Not rwResultMstr Is Nothing Then
            pResultName = rwResultMstr.ResultName
            If Not rwResultMstr.IsProfileNameNull Then
                pResultProfileName = rwResultMstr.ProfileName
            End If

            If Not rwResultMstr.IsStartTimeNull Then
                pResultStartTime = rwResultMstr.StartTime.ToShortDateString & " " & rwResultMstr.StartTime.ToShortTimeString
            End If
            If Not rwResultMstr.IsEndTimeNull Then
                pResultEndTime = rwResultMstr.EndTime.ToShortDateString & " " & rwResultMstr.EndTime.ToShortTimeString
            End If
            If Not rwResultMstr.IsDescriptionNull Then
                pResultDesc = rwResultMstr.Description
            End If
            ' CrLf is replaced before lone CR or LF, so a Windows line break becomes one space
            ' rather than two, keeping the description on its CSV line.
            pResultDesc = pResultDesc.Replace(vbCrLf, " ")
            pResultDesc = pResultDesc.Replace(vbCr, " ")
            pResultDesc = pResultDesc.Replace(vbLf, " ")
        End If

        Dim pStepNbr As String = ""
        Dim pValveNbr As String = ""
        Dim pValveId As String = ""
        Dim pTestResult As String = ""
        Dim pRecType As String = ""
        Dim pTemp As String = ""
        Dim pHumidity As String = ""
        Dim pPressure As String = ""
        Dim pResultDtlDesc As String = ""
        Dim pRecTime As String = ""

        Try
            pExportString &= "Result Name," & pResultName & vbCrLf &
                "Profile Name," & pResultProfileName & vbCrLf &
                "Start Time," & pResultStartTime & vbCrLf &
                "End Time," & pResultEndTime & vbCrLf &
                "Description," & pResultDesc & vbCrLf & vbCrLf
            pExportString &= "Profile Step , Valve #, Valve ID, Test Result, Record Type, Temperature, " &
                "Humidity, Pressure, Description, Date/Time" & vbCrLf

            ' Exports the ResultDetail rows as LoadResultDetail left them, in table order, not
            ' whatever ordering the grid may display.
            For Each dtlResultRow As dsSolvenexEnvironmentTest.ResultDetailRow In DsSolvenexEnvironmentTest.ResultDetail.Rows
                ' Reset for each row so that a null field in this row doesn't inherit the previous
                ' row's value.
                pStepNbr = ""
                pValveNbr = ""
                pValveId = ""
                pTestResult = ""
                pRecType = ""
                pTemp = ""
                pHumidity = ""
                pPressure = ""
                pResultDtlDesc = ""
                pRecTime = ""
                With dtlResultRow
                    If Not .IsProfileStepNull Then
                        pStepNbr = .ProfileStep.ToString
                    End If
                    If Not .IsValveNbrNull Then
                        pValveNbr = .ValveNbr.ToString
                    End If
                    If Not .IsValveIDNull Then
                        pValveId = .ValveID
                    End If

                    If Not .IsValveTestResultNull Then
                        pTestResult = .ValveTestResult.ToString
                    End If
                    If Not .IsRecordTypeNull Then
                        pRecType = .RecordType
                    End If
                    If Not .IsTemperatureNull Then
                        ' N1 gives one decimal with group separators, so 1234.56 becomes "1,234.6"
                        ' under a comma-grouping culture, which CsvField then quotes.
                        pTemp = .Temperature.ToString("N1")
                    End If
                    If Not .IsHumidityNull Then
                        pHumidity = .Humidity.ToString("N1")
                    End If
                    If Not .IsPressureNull Then
                        pPressure = .Pressure.ToString("N1")
                    End If

                    If Not .IsDescriptionNull Then
                        pResultDtlDesc = .Description
                    End If
                    If Not .IsTimeStampNull Then
                        pRecTime = .TimeStamp.ToString("G")
                    End If
                    ' Every detail value passes through CsvField so that commas, quotes or line
                    ' breaks inside a value don't shift the columns.
                    pExportString &= CsvField(pStepNbr) & "," & CsvField(pValveNbr) & "," & CsvField(pValveId) & "," & CsvField(pTestResult) & "," &
                        CsvField(pRecType) & "," & CsvField(pTemp) & "," & CsvField(pHumidity) & "," & CsvField(pPressure) & "," & CsvField(pResultDtlDesc) & "," & CsvField(pRecTime) & vbCrLf
                End With
            Next

            If pExportString <> "" Then
                csvWriter = New System.IO.StreamWriter(pCSVFileName)
                csvWriter.Write(pExportString)
                csvWriter.Close()
            End If
            ' Process.Start opens the file with whatever application the shell associates with
            ' .csv.
            System.Diagnostics.Process.Start(pCSVFileName)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.All, "Error in frmViewResultsDtl.tsbExport_Click:  {0}", ex.ToString)
        Finally
            csvWriter = Nothing
        End Try
    End Sub

    Private Function CsvField(ByVal value As String) As String
        ' Quotes the value only if it contains a comma, double quote, CR or LF, doubling inner
        ' quotes: ab"c,d becomes "ab""c,d". A Nothing value would throw here, which is why the
        ' callers default every field to "".
        If value.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & value.Replace("""", """""") & """"
        End If
        Return value
    End Function

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            LoadResultDetail()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.All, "Error in frmViewResultsDtl.btnRefresh_Click:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub chkEnvironment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnvironment.CheckedChanged
        Try
            SetParms()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.All, "Error in frmViewResultsDtl.chkEnvironment_CheckedChanged:  {0}", ex.ToString)
        End Try

    End Sub

    Private Sub chkValveCycleTest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkValveCycleTest.CheckedChanged
        Try
            SetParms()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.All, "Error in frmViewResultsDtl.chkValveCycleTest_CheckedChanged:  {0}", ex.ToString)
        End Try

    End Sub

    Private Sub chkValveTest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkValveTest.CheckedChanged
        Try
            SetParms()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.All, "Error in frmViewResultsDtl.chkValveTest_CheckedChanged:  {0}", ex.ToString)
        End Try
    End Sub
    Private Sub SetParms()
        Try
            ' Maps each checkbox to its record-type argument or to "" so that LoadResultDetail
            ' skips that fill; the values take effect on the next load, not here.
            If chkValveCycleTest.Checked Then
                pValveCycleTestRecType = "VCT-Complete%"
            Else
                pValveCycleTestRecType = ""
            End If
            If chkValveTest.Checked Then
                pValveTestRecType = "V%"
            Else
                pValveTestRecType = ""
            End If
            If chkEnvironment.Checked Then
                pEnvironmentRecType = "Env%"
            Else
                pEnvironmentRecType = ""
            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.All, "Error in frmViewResultsDtl.SetParms:  {0}", ex.ToString)
        End Try

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNextDay_Click(sender As Object, e As EventArgs) Handles btnNextDay.Click
        ' Moves the picker one day earlier, then reloads the details for that day.
        dtpParmDate.Value = dtpParmDate.Value.AddDays(-1)
        dtpParmDate.Refresh()
        LoadResultDetail()
    End Sub

    ''' <summary>
    ''' Keeps CAN bus exclusive of the three record-type boxes. Checking CAN bus clears the others,
    ''' whose changes re-enter here as unchecked and do nothing, and also run SetParms to blank
    ''' their record types. Checking any other box clears CAN bus, which re-enters as unchecked and
    ''' stops, so there is no loop. Every sender other than cbCanBus is cast to CheckBox.
    ''' </summary>
    Private Sub cbCanBus_CheckedChanged(sender As Object, e As EventArgs) Handles cbCanBus.CheckedChanged, chkEnvironment.CheckStateChanged, chkValveCycleTest.CheckStateChanged, chkValveTest.CheckStateChanged
        If sender Is cbCanBus Then
            If cbCanBus.Checked Then
                chkValveCycleTest.Checked = False
                chkValveTest.Checked = False
                chkEnvironment.Checked = False
            End If
        Else
            If DirectCast(sender, CheckBox).Checked Then
                cbCanBus.Checked = False
            End If
        End If

    End Sub
End Class
