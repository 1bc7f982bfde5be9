Imports System.Windows.Forms
Imports Xunit
Imports VelleDex
Imports VelleDex.dsSolvenexEnvironmentTestTableAdapters

''' <summary>
''' The program's own start (My.MyApplication, main form frmMain) under Xvfb against the stand-ins.
''' It opens the sensor ports and the IO board.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MyApplication_OpensFrmMain_WithActiveProfilesInSelectTest()
        Dim ta As New ProfileMasterTableAdapter()
        ta.Connection.ConnectionString = Global.VelleDex.My.Settings.SettingsConnectionString
        Dim name = "START-" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim dt As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        dt.AddProfileMasterRow(name, Now, "start test", 10, 1, 1, "", Now, "Minutes", 1, "Active", 1, "Minutes", "Maximum Time", "Regular")
        ta.Update(dt)

        ' The main form's Load runs inside Run; this timer ticks on the same message loop once Load
        ' is done, reads the list and closes the form, which ends Run (AfterMainFormCloses).
        Dim listed As New List(Of String)
        Dim ticks = 0
        Dim t As New Timer With {.Interval = 250}
        AddHandler t.Tick,
            Sub()
                ticks += 1
                Dim f = Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()
                If f IsNot Nothing AndAlso f.Visible Then
                    t.Stop()
                    For Each item In f.cboSelectTest.Items
                        listed.Add(f.cboSelectTest.GetItemText(item))
                    Next
                    f.Close()
                ElseIf ticks > 120 Then
                    ' A dialog that Load opened (e.g. its error box) would hold Run.
                    For Each o In Application.OpenForms.OfType(Of Form)().Where(Function(x) TypeOf x IsNot frmMain).ToList()
                        o.Close()
                    Next
                End If
            End Sub
        t.Start()
        Global.VelleDex.My.MyProject.Application.Run(New String() {})

        Dim all As New dsSolvenexEnvironmentTest.ProfileMasterDataTable()
        ta.Fill(all)
        all.Single(Function(r) r.ProfileName = name).Delete()
        ta.Update(all)
        Assert.Contains(name, listed)
    End Sub

End Class
