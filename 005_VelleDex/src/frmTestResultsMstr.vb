''' <summary>
''' On load, points both ResultMaster table adapters at the configured connection string, then fills
''' the form's ResultMaster table through FillByAllRows.
''' </summary>
Public Class frmTestResultsMstr


    Private taResultMstr As New VelleDex.dsSolvenexEnvironmentTestTableAdapters.ResultMasterTableAdapter

    Private dsSolvenex As New dsSolvenexEnvironmentTest

    Private Sub frmTestResultsMstr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Must run before the fill so the query uses the configured database.
        Set_DBConnectionString()

        ResultMasterTableAdapter.FillByAllRows(DsSolvenexEnvironmentTest.ResultMaster)

    End Sub

    Private Sub Set_DBConnectionString()

        ResultMasterTableAdapter.Connection.ConnectionString = My.Settings.SettingsConnectionString
        ' taResultMstr is a separate instance, so it needs its own connection setting.
        taResultMstr.Connection.ConnectionString = My.Settings.SettingsConnectionString


    End Sub
End Class
