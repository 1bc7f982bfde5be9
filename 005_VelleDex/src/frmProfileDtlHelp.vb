''' <summary>
''' Positions this form at a screen location chosen by the caller and closes it from the exit
''' button. The caller must set tmpLeft and tmpTop before showing the form, because the Shown
''' handler copies them once; changing them after the form appears does not move it.
''' </summary>
Public Class frmProfileDtlHelp
    Public tmpTop As Integer = 0
    Public tmpLeft As Integer = 0

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmProfileDtlHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub frmProfileDtlHelp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Left = Me.tmpLeft
        Me.Top = Me.tmpTop
    End Sub
End Class
