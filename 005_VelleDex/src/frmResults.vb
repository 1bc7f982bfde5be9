''' <summary>
''' Creates a result master record for the profile the caller supplies, then lets the user open the
''' valve or thermocouple ID form for that record. The form closes with OK, exposing the saved row
''' through rwResultMstr, or with Cancel, which deletes the saved record and its valve-ID rows. The
''' caller must set ProfileKey and ProfileName before Save is pressed. Load lists recent result
''' names, Save inserts the record and enables the remaining buttons, and Continue or Exit ends the
''' dialog. dsSolvenex.ResultMaster, mResultMstrRow and mResultMstrKey carry the saved record
''' between these handlers.
''' </summary>
Public Class frmResults
    ''' <summary>
    ''' Save clears ResultMaster before adding its row, so this table holds at most the row from the
    ''' latest Save; Continue and Exit branch on its row count.
    ''' </summary>
    Private dsSolvenex As New dsSolvenexEnvironmentTest
    Private taResultMstr As New dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter
    Private taResultValveId As New dsSolvenexEnvironmentTestTableAdapters.ResultValveIDTableAdapter

    Private mProfileKey As Integer
    Private mProfileName As String

    Private mResultMstrRow As dsSolvenexEnvironmentTest.ResultMasterRow
    ''' <summary>
    ''' Stays 0 until a Save succeeds with one row; Exit deletes the master row only when its key
    ''' equals this value.
    ''' </summary>
    Private mResultMstrKey As Integer

    Public Property ProfileKey() As Integer
        Get
            Return mProfileKey
        End Get
        Set(ByVal value As Integer)
            mProfileKey = value
        End Set
    End Property

    Public Property ProfileName() As String
        Get
            Return mProfileName
        End Get
        Set(ByVal value As String)
            mProfileName = value
        End Set
    End Property

    ''' <summary>
    ''' Exit sets the backing field to Nothing, so a caller that gets Cancel reads Nothing here.
    ''' </summary>
    Public ReadOnly Property rwResultMstr() As dsSolvenexEnvironmentTest.ResultMasterRow
        Get
            Return Me.mResultMstrRow
        End Get
    End Property

    Private Sub frmResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call Set_DBConnectionString()
            ' These buttons stay disabled until Save has set mResultMstrRow, because their
            ' handlers read that row.
            Me.btnContinue.Enabled = False
            Me.btnValveID.Enabled = False
            Me.btnTCId.Enabled = False
            Dim dtResultMstr As New dsSolvenexEnvironmentTest.ResultMasterDataTable

            'Get the last 10 result names that have been created.
            Call taResultMstr.FillByAllRows(dtResultMstr)

            ' The 11th row raises counter to 11 and ends the loop, so at most the first 10 rows,
            ' in the order returned, reach the list.
            Dim counter As Integer = 0
            For Each rwResultMstr As dsSolvenexEnvironmentTest.ResultMasterRow In dtResultMstr
                counter += 1
                If counter >= 11 Then
                    Exit For
                End If
                Me.lbxRecentResults.Items.Add(rwResultMstr.ResultName)
            Next

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "Error in frmResults_Load:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub Set_DBConnectionString()
        ' Both adapters must get the connection string before any fill or update, which is why
        ' Load calls this first.
        Me.taResultMstr.Connection.ConnectionString = My.Settings.SettingsConnectionString
        Me.taResultValveId.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Try
            ' The row from Save is normally already assigned; either way the dialog returns OK.
            If Me.dsSolvenex.ResultMaster.Rows.Count = 1 Then
                Me.mResultMstrRow = Me.dsSolvenex.ResultMaster.Rows.Item(0)
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "Error in frmResults.btnContinue_Click:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            'Being it down to use just one row returned from the database to decide whether there are results at this point for this result name and profile key.
            If Me.dsSolvenex.ResultMaster.Rows.Count = 1 Then
                ' The valve-ID rows for this key are deleted first, so none are left referring to
                ' the master record.
                Dim dtResultValveId As New dsSolvenexEnvironmentTest.ResultValveIDDataTable
                Call Me.taResultValveId.FillByResultMstrKey(dtResultValveId, Me.mResultMstrKey)
                If dtResultValveId.Rows.Count > 0 Then
                    For Each rwResultVId As DataRow In dtResultValveId
                        ' Rows loaded by Fill are only marked deleted, so the collection does not
                        ' shrink during the loop; Update then sends one delete per marked row.
                        rwResultVId.Delete()
                        rwResultVId.EndEdit()
                    Next
                    Call Me.taResultValveId.Update(dtResultValveId)
                End If

                'Being it down to just 1 row I delete it here.
                Dim tmpResultMstrRow As dsSolvenexEnvironmentTest.ResultMasterRow = Me.dsSolvenex.ResultMaster.Rows.Item(0)
                ' The row is removed only if it is the one whose key Save recorded.
                If tmpResultMstrRow.ResultMstrKey = Me.mResultMstrKey Then
                    tmpResultMstrRow.Delete()
                    tmpResultMstrRow.EndEdit()

                    Call taResultMstr.Update(Me.dsSolvenex.ResultMaster)
                End If
            ElseIf Me.dsSolvenex.ResultMaster.Rows.Count > 1 Then
                ' With more than one row, nothing is deleted, and the form still closes with
                ' Cancel.
                Dim msgResponse As MsgBoxResult = MsgBox("There were multiple Result Master records found.  Record not deleted.", MsgBoxStyle.OkOnly, Me.Text + " - Error")
                If msgResponse <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' Clearing the row keeps a cancelled dialog from handing back a record that was just
            ' deleted.
            If Me.mResultMstrRow IsNot Nothing Then
                Me.mResultMstrRow = Nothing
            End If

            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "Error in frmResults.btnExit_Click:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Each Save inserts a new database record, and clearing the table means Exit can later
            ' remove only the latest one.
            Me.dsSolvenex.ResultMaster.Clear()

            Dim tmpResultMstrRow As dsSolvenexEnvironmentTest.ResultMasterRow = Me.dsSolvenex.ResultMaster.NewResultMasterRow
            With tmpResultMstrRow
                ' Time parts are not zero-padded: a name "Run1 " saved at 9:05:03 ends in " 9:5:3"
                ' after the trimmed "Run1_" and the date parts.
                .ResultName = Me.txtResultName.Text.Trim + "_" + Now.Year.ToString + "-" + Now.Month.ToString + "-" + Now.Day.ToString + " " + Now.Hour.ToString + ":" + Now.Minute.ToString + ":" + Now.Second.ToString
                .Description = Me.txtDescription.Text
                .ProfileKey = mProfileKey
                .ProfileName = mProfileName
                .StartTime = Now
                .EndTime = #1/1/1900#
                .TimeStamp = Now
                .EndEdit()
            End With

            Me.dsSolvenex.ResultMaster.AddResultMasterRow(tmpResultMstrRow)

            Call taResultMstr.Update(Me.dsSolvenex.ResultMaster)

            ' After Clear and a single Add, index 0 is the row just inserted.
            Me.mResultMstrRow = Me.dsSolvenex.ResultMaster.Rows.Item(0)

            'Enable the continue button if only 1 record is returned.
            If Me.dsSolvenex.ResultMaster.Rows.Count = 1 Then
                ' The key is read from the row after Update has run.
                Me.mResultMstrKey = Me.mResultMstrRow.ResultMstrKey
                Me.btnContinue.Enabled = True
                Me.btnValveID.Enabled = True
                Me.btnTCId.Enabled = True
            End If
        Catch ex As Exception
            ' A failed Save leaves no row that Continue or Exit may act on.
            Me.dsSolvenex.ResultMaster.Clear()
            Me.btnContinue.Enabled = False
            Me.btnValveID.Enabled = False
            Me.btnTCId.Enabled = False
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "Error in frmResults.btnSave_Click:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub btnValveID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValveID.Click
        Try
            Dim frmValve As New frmValveID
            frmValve.ProfileKey = Me.mProfileKey
            ' This handler relies on mResultMstrRow, which is set only once Save has enabled this
            ' button.
            frmValve.ResultMstrKey = Me.mResultMstrRow.ResultMstrKey
            ' Both ID buttons open the same form and differ only in this RecordType value.
            frmValve.RecordType = "VALVE"
            frmValve.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            frmValve.Dispose()
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "Error in frmResults.btnValveID_Click:  {0}", ex.ToString)
        End Try
    End Sub

    Private Sub btnTCId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTCId.Click
        Try
            Dim frmValve As New frmValveID
            frmValve.ProfileKey = Me.mProfileKey
            frmValve.ResultMstrKey = Me.mResultMstrRow.ResultMstrKey
            frmValve.RecordType = "THERMALCOUPLE"
            frmValve.ShowDialog()
            frmValve.Dispose()
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsgUncond(RenleTro.Logger.LogLevel.Error, "Error in frmResults.btnTCId_Click:  {0}", ex.ToString)
        End Try
    End Sub
End Class
