' Lets the user assign identifiers to the valves of a test result in a grid of ResultValveID rows,
' or to its thermocouple channels when RecordType is anything other than "VALVE". The caller sets
' ProfileKey, ResultMstrKey and RecordType before the form loads, because Load reads them once to
' fill the profile and result tables. When no result rows exist, Load creates one row per expected
' channel; when the count is wrong, it hands over to AddMissing. Each of these passes writes to
' the database and then refills the table. Save and Exit drop rows whose ID is null or blank
' before writing back.
Imports RenleTro.Logger

Public Class frmValveID
    Private taProfMstr As New dsSolvenexEnvironmentTestTableAdapters.ProfileMasterTableAdapter
    Private taProfValveTestDtl As New dsSolvenexEnvironmentTestTableAdapters.ProfileValveTestDtlTableAdapter
    ''' <summary>
    ''' Set only by Load when ProfileKey is non-zero; the valve branches of Load and AddMissing read
    ''' ValveCount from it, so those branches need ProfileKey set first or they fail into the Catch
    ''' handler.
    ''' </summary>
    Private rwProfMstr As dsSolvenexEnvironmentTest.ProfileMasterRow
    Private rwResultValveID As dsSolvenexEnvironmentTest.ResultValveIDRow

    Private mProfileKey As Integer = 0
    Private mResultMstrKey As Integer = 0
    ''' <summary>
    ''' Any value other than "VALVE" puts the form in thermocouple mode; the same string filters the
    ''' rows that are loaded and is stamped on every row created here.
    ''' </summary>
    Private mRecordType As String = "VALVE"


#Region " Properties "

    Public Property ProfileKey() As Integer
        Get
            Return mProfileKey
        End Get
        Set(ByVal Value As Integer)
            mProfileKey = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero means no result rows are loaded or created by Load.
    ''' </summary>
    Public Property ResultMstrKey() As Integer
        Get
            Return mResultMstrKey
        End Get
        Set(ByVal Value As Integer)
            mResultMstrKey = Value
        End Set
    End Property

    Public Property RecordType() As String
        Get
            Return mRecordType
        End Get
        Set(ByVal Value As String)
            mRecordType = Value
        End Set
    End Property

#End Region
#Region " Load events "

    '<historical>
    '2014/03/19 - Add else clause to check for missing TC record.  In some cases the intittial fill
    '             Determines that no TC records exist and I currently have code to add them.  
    '             However there is a condition where one record exists but the other(s) does not.
    '             Now I need to run AddMissing as long as the record count != gTCTemperatur.size
    '             Save the count in tmpTCCnt prior to calling AddMissing and use it in lieu of mProfMstr.ValveCount
    '</historical>
    Private Sub frmValveID_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Set_DBConnectionString()

            ' Valve mode keeps the designer's captions; every other record type only relabels the
            ' form and the grid headers, and the data logic below branches on the same test.
            If mRecordType = "VALVE" Then
                'ok
            Else
                BackColor = System.Drawing.Color.LightSkyBlue
                Text = "Assign Thermal Couple ID's"
                lblValveID.Text = "Assign Thermal Couple Identification"
                ' Recentres the label after its text changes; the Double from / is rounded when
                ' stored in Left, so a width of 500 and a label of 201 give 149.5, which rounds to
                ' 150.
                lblValveID.Left = (Me.Width - lblValveID.Width) / 2

                For Each col As DataGridViewColumn In dgvValveID.Columns
                    If col.Name.StartsWith("ValveID") Then
                        col.HeaderText = "Thermal Couple ID"
                    End If
                    If col.Name.StartsWith("ValveNbr") Then
                        col.HeaderText = "Thermal Couple Channel"
                    End If
                    If col.Name.StartsWith("ValveDescription") Then
                        col.HeaderText = "Thermal Couple Description"
                    End If

                Next
            End If

            If mProfileKey <> 0 Then
                taProfMstr.FillByProfileKey(DsSolvenexEnvironmentTest.ProfileMaster, mProfileKey)
                ' Exactly one profile row is required; zero or several rows throw into the Catch
                ' handler, which logs the error and skips the rest of the load.
                If DsSolvenexEnvironmentTest.ProfileMaster.Rows.Count = 1 Then
                    rwProfMstr = DsSolvenexEnvironmentTest.ProfileMaster.Rows(0)
                Else
                    Throw New Exception("Profile Master record exception.  Record Count = " & _
                                        DsSolvenexEnvironmentTest.ProfileMaster.Rows.Count)
                End If
                taProfValveTestDtl.FillByProfileKey(DsSolvenexEnvironmentTest.ProfileValveTestDtl, mProfileKey)
            End If

            ' Without a result key the grid stays empty and nothing is seeded.
            If mResultMstrKey <> 0 Then
                ResultValveIDTableAdapter.FillByMstrKeyRecType(DsSolvenexEnvironmentTest.ResultValveID, _
                                                               mResultMstrKey, mRecordType)
                ' Verify that we have the correct number of records
                ' If not then add missing ones
                ' eg. valve count record = 0 then we need to add as many records as are needed
                ' eg. valve count record < 0 then we need to add as many records as are needed
                If DsSolvenexEnvironmentTest.ResultValveID.Rows.Count = 0 Then
                    If mRecordType = "VALVE" Then
                        ' ValveNbr is zero-based here, so a ValveCount of 3 gives rows 0, 1 and 2;
                        ' a count of zero or less adds nothing.
                        For nVal As Integer = 0 To rwProfMstr.ValveCount - 1
                            rwResultValveID = DsSolvenexEnvironmentTest.ResultValveID.NewResultValveIDRow
                            With rwResultValveID
                                .ResultMstrKey = mResultMstrKey
                                .ValveNbr = nVal
                                .TimeStamp = Now
                                .RecordType = mRecordType
                                .EndEdit()
                            End With
                            DsSolvenexEnvironmentTest.ResultValveID.AddResultValveIDRow(rwResultValveID)
                        Next
                        ' Writes the new rows and reloads them from the database, so the grid
                        ' holds only stored rows in the Unchanged state before the user edits.
                        ResultValveIDTableAdapter.Update(DsSolvenexEnvironmentTest.ResultValveID)
                        DsSolvenexEnvironmentTest.ResultValveID.Clear()
                        ResultValveIDTableAdapter.FillByMstrKeyRecType(DsSolvenexEnvironmentTest.ResultValveID, _
                                                                       mResultMstrKey, mRecordType)
                    Else
                        ' for tc
                        AppLogger.LogMsgUncond(LogLevel.Debug, "frmValveID.Load - Retreived 0 ValveId Recs for TC")
                        ' Thermocouple numbers are one-based positions in gTCTemperature.
                        Dim nTC As Integer = 1
                        For Each tmp As Double In gTCTemperature
                            AppLogger.LogMsgUncond(LogLevel.Debug, "frmValveID.Load - Looping throught temps in gTCTemperature")
                            ' Entries equal to Double.MaxValue get no row, but nTC still advances,
                            ' so the channel numbers keep their positions: with the values {t,
                            ' MaxValue, t, t}, the rows are 1, 3 and 4.
                            If tmp <> Double.MaxValue Then
                                rwResultValveID = DsSolvenexEnvironmentTest.ResultValveID.NewResultValveIDRow
                                With rwResultValveID
                                    .ResultMstrKey = mResultMstrKey
                                    .ValveNbr = nTC
                                    .TimeStamp = Now
                                    .RecordType = mRecordType
                                    .EndEdit()
                                End With
                                DsSolvenexEnvironmentTest.ResultValveID.AddResultValveIDRow(rwResultValveID)
                                AppLogger.LogMsgUncond(LogLevel.Debug, "frmValveID.Load - DsSolvenexEnvironmentTest.ResultValveID.AddResultValveIDRow(rwResultValveID)")
                            End If
                            nTC = nTC + 1
                        Next
                        ResultValveIDTableAdapter.Update(DsSolvenexEnvironmentTest.ResultValveID)
                        AppLogger.LogMsgUncond(LogLevel.Debug, "frmValveID.Load - ResultValveIDTableAdapter.Update(DsSolvenexEnvironmentTest.ResultValveID)")
                        DsSolvenexEnvironmentTest.ResultValveID.Clear()
                        ResultValveIDTableAdapter.FillByMstrKeyRecType(DsSolvenexEnvironmentTest.ResultValveID, _
                                                                       mResultMstrKey, mRecordType)
                    End If
                Else
                    If mRecordType = "VALVE" Then
                        If rwProfMstr.ValveCount <> DsSolvenexEnvironmentTest.ResultValveID.Rows.Count Then
                            ' Add the missing records - missing could be zero while existing records
                            ' is not zero.  It could be less than zero indicating a missing total count
                            ' or less than the total indicating that we need to add the missing rows.
                            AddMissing()
                        End If
                    Else
                        ' Counts the usable thermocouples the same way the seeding loop does; with
                        ' the example above the expected count is 3.
                        Dim tmpTCCount As Integer = 0
                        For Each tmp As Double In gTCTemperature
                            If tmp <> Double.MaxValue Then
                                tmpTCCount = tmpTCCount + 1
                            End If
                        Next
                        ' Any difference, higher or lower, calls AddMissing, which can only add
                        ' rows and never removes extra ones.
                        If tmpTCCount <> DsSolvenexEnvironmentTest.ResultValveID.Rows.Count Then
                            AddMissing()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' Every failure in Load ends here and is only logged, so the form still opens with
            ' whatever was filled before the error.
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmValveID_Load:  {0}", ex.ToString())
        End Try

    End Sub

#End Region
#Region " Data Connectionstring and missing Id Adder "
    Private Sub Set_DBConnectionString()
        ' All three adapters must point at the configured database before any Fill in Load runs.
        ResultValveIDTableAdapter.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfMstr.Connection.ConnectionString = My.Settings.SettingsConnectionString
        taProfValveTestDtl.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub

    '<history>
    '2012/08/02 - Add this sub to automatically add missing ValveID records.  This is done when one
    '             or more of the ValveID records exists but not all of them
    '</history>
    Private Sub AddMissing()
        ' found is reused for each expected number and is reset at the end of every pass of the
        ' outer loop.
        Dim found As Boolean = False
        Dim maxChk As Integer = 0
        Dim curIdx As Integer = 0
        Try
            If mRecordType = "VALVE" Then
                ' For valves the range comes from the profile; for thermocouples it is the full
                ' array length, including the MaxValue positions, which are filtered out further
                ' down.
                maxChk = rwProfMstr.ValveCount
            Else
                maxChk = gTCTemperature.Length
            End If

            ' The expected numbers are 0 to ValveCount-1 for valves and the 1-based gTCTemperature
            ' positions for thermocouples, skipping Double.MaxValue entries: with the example above
            ' it looks for 1 and 3.
            For nCtr As Integer = 1 To maxChk
                ' Scans all loaded rows, plus any added earlier in this loop, for the expected
                ' number, so an existing number is never added twice.
                For Each vlvRw As dsSolvenexEnvironmentTest.ResultValveIDRow In _
                                        DsSolvenexEnvironmentTest.ResultValveID
                    If mRecordType = "VALVE" Then
                        curIdx = nCtr - 1
                    Else
                        curIdx = nCtr
                    End If
                    If vlvRw.ValveNbr = curIdx Then
                        found = True
                    End If

                Next
                ' For thermocouples, gTCTemperature(nCtr - 1) is the zero-based slot for channel
                ' nCtr, so the channels whose reading is MaxValue are skipped, just as they are
                ' when Load seeds the rows.
                If found = False AndAlso Not (mRecordType <> "VALVE" AndAlso gTCTemperature(nCtr - 1) = Double.MaxValue) Then
                    rwResultValveID = DsSolvenexEnvironmentTest.ResultValveID.NewResultValveIDRow
                    With rwResultValveID
                        .ResultMstrKey = mResultMstrKey
                        If mRecordType = "VALVE" Then
                            .ValveNbr = nCtr - 1
                        Else
                            .ValveNbr = nCtr
                        End If
                        .TimeStamp = Now
                        .RecordType = mRecordType
                        .EndEdit()
                    End With
                    DsSolvenexEnvironmentTest.ResultValveID.AddResultValveIDRow(rwResultValveID)
                End If
                found = False
            Next
            ' The same write-then-reload sequence as in Load, so the grid shows the complete
            ' stored set.
            ResultValveIDTableAdapter.Update(DsSolvenexEnvironmentTest.ResultValveID)
            DsSolvenexEnvironmentTest.ResultValveID.Clear()
            ResultValveIDTableAdapter.FillByMstrKeyRecType(DsSolvenexEnvironmentTest.ResultValveID, _
                                                           mResultMstrKey, mRecordType)
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmValveID.AddMissing:  {0}", ex.ToString())
        End Try

    End Sub

#End Region


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim deletedRecords As Boolean = False
        ' Select() returns an array copy, so deleting rows while looping does not disturb the
        ' enumeration.
        For Each vlvRw As dsSolvenexEnvironmentTest.ResultValveIDRow In DsSolvenexEnvironmentTest.ResultValveID.Select()
            If vlvRw.IsValveIDNull Then
                ' A row counts as unassigned when its ID is null or only whitespace, and it is
                ' removed rather than saved empty.
                vlvRw.Delete()
                deletedRecords = True
                vlvRw.EndEdit()
            Else
                If vlvRw.ValveID.Trim = "" Then
                    vlvRw.Delete()
                    deletedRecords = True
                    vlvRw.EndEdit()
                End If
            End If
        Next
        ' Update sends every pending change in the table, so edits to other rows are written on
        ' Exit only when at least one blank row was deleted; otherwise they are discarded when the
        ' form closes.
        If deletedRecords Then
            ResultValveIDTableAdapter.Update(DsSolvenexEnvironmentTest.ResultValveID)
        End If

        Me.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Uses the same blank-ID rule as Exit, but Update always runs here, so every edit is
            ' written.
            For Each vlvRw As dsSolvenexEnvironmentTest.ResultValveIDRow In DsSolvenexEnvironmentTest.ResultValveID.Select()
                If vlvRw.IsValveIDNull Then
                    vlvRw.Delete()
                    vlvRw.EndEdit()
                Else
                    If vlvRw.ValveID.Trim = "" Then
                        vlvRw.Delete()
                        vlvRw.EndEdit()
                    End If
                End If
            Next
            ' Failures are logged and not shown, and the table keeps its pending changes for
            ' another try.
            ResultValveIDTableAdapter.Update(DsSolvenexEnvironmentTest.ResultValveID)

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmValveID.btnSave_Click:  {0}", ex.ToString())
        End Try

    End Sub
End Class
