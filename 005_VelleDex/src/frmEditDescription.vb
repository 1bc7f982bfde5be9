' Loads one result master record by its key, lets the user edit its description and saves it back.
' The caller sets ResultMstrKey before the form loads. Load points the table adapter at the
' settings connection string, fills the private table and keeps its single row in mrwResultMstr.
' Save writes the text box into that same row and sends the table through the adapter, so it
' relies on the row Load kept. Exit drops the table, closes the adapter's connection and closes
' the form.
Imports RenleTro
Imports RenleTro.Logger

Public Class frmEditDescription
    ' ----------------------------------------------------------------------------------------------------
    ' class variables
    ' ----------------------------------------------------------------------------------------------------
    Private taResultMstr As New dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter 'result master
    Private tblResultMstr As New dsSolvenexEnvironmentTest.ResultMasterDataTable
    Private mrwResultMstr As dsSolvenexEnvironmentTest.ResultMasterRow
    ''' <summary>
    ''' Zero means no key was given, and Load then fetches nothing and leaves the text box as it is.
    ''' </summary>
    Private mResultMstrKey As Integer = 0

    ' ----------------------------------------------------------------------------------------------------
    ' Properties
    ' ----------------------------------------------------------------------------------------------------
    Public Property rwResultMstr As dsSolvenexEnvironmentTest.ResultMasterRow
        Get
            Return (mrwResultMstr)
        End Get
        Set(value As dsSolvenexEnvironmentTest.ResultMasterRow)
            mrwResultMstr = value
        End Set
    End Property

    Property ResultMstrKey As Integer
        Get
            Return (mResultMstrKey)
        End Get
        Set(value As Integer)
            mResultMstrKey = value
        End Set
    End Property

    Private Sub frmEditDescription_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Runs before the fill so the query goes to the connection named in the application
            ' settings.
            Set_DBConnectionString()

            If mResultMstrKey <> 0 Then
                taResultMstr.FillByResultMstrKey(tblResultMstr, mResultMstrKey)
                ' Only an exact single match is shown; zero or several rows leave mrwResultMstr
                ' and the text box unchanged.
                If tblResultMstr.Rows.Count = 1 Then
                    mrwResultMstr = tblResultMstr.Rows(0)
                    If mrwResultMstr IsNot Nothing Then
                        txtDescription.Text = mrwResultMstr.Description
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("Error Loading Result Master", MsgBoxStyle.Critical, Me.Text + "Load Error")
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmEditDescription_Load:  {0}", ex.ToString())
        End Try
    End Sub

    Private Sub Set_DBConnectionString()
        taResultMstr.Connection.ConnectionString = My.Settings.SettingsConnectionString
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        If tblResultMstr IsNot Nothing Then
            tblResultMstr = Nothing
        End If


        If taResultMstr IsNot Nothing Then
            taResultMstr.Connection.Close()

            taResultMstr = Nothing
        End If
        Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            mrwResultMstr.Description = txtDescription.Text
            ' Ending the edit commits the new description on the row, so Update below treats it as
            ' modified and writes it to the database.
            mrwResultMstr.EndEdit()
            taResultMstr.Update(tblResultMstr)
        Catch ex As Exception
            MsgBox("Error Saving Result Master", MsgBoxStyle.Critical, Me.Text + "Save Error")
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in frmEditDescription.btnSave_Click:  {0}", ex.ToString())
        End Try
    End Sub
End Class
