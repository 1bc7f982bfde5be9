' Finds controls on the valve-test form by number or name. GetPanel maps 0 to 9 onto Panel0 to
' Panel9, and the Panel overload of GetValveNbr turns a name such as Panel4 back into 4. Callers
' get -1, 0 or Nothing instead of an exception.
Partial Public Class frmValveTestDef
    Inherits System.Windows.Forms.Form

#Region " Declarations "
#End Region

#Region " Utility Methods "

    ''' <summary>
    ''' get Numeric Up-Down value
    ''' </summary>
    ''' <param name="pPnl">Panel containing nud</param>
    ''' <param name="pName">Name </param>
    Private Function GetNUDVal(ByVal pPnl As Panel, ByVal pName As String) As Integer
        ' Stays -1 when no NumericUpDown directly in the panel has a name starting with pName; if
        ' several match, the last one in the Controls order wins.
        Dim nudVal As Integer = -1
        Try
            For Each ctl As Control In pPnl.Controls
                If TypeOf (ctl) Is NumericUpDown Then
                    If ctl.Name.StartsWith(pName) Then
                        Dim nud As NumericUpDown = ctl
                        ' The Decimal Value is implicitly narrowed to Integer.
                        nudVal = nud.Value
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

        Return nudVal

    End Function

    Private Function GetValveNbr(pTabPg As TabPage) As Integer
        Dim valveNbr As Integer = 0
        Try
            ' Converts the characters after the seventh to Integer; a name that is too short or
            ' not numeric there throws, and the result falls back to 0.
            valveNbr = pTabPg.Name.Substring(7)
        Catch ex As Exception
            valveNbr = 0
        End Try
        Return valveNbr
    End Function

    Private Function GetValveNbr(pPanel As Panel) As Integer
        Dim valveNbr As Integer = 0
        Try
            ' Skips the five letters of "Panel", so "Panel7" yields 7.
            valveNbr = pPanel.Name.Substring(5)
        Catch ex As Exception
            valveNbr = 0
        End Try
        Return valveNbr
    End Function

    Private Function GetPanel(pNbr As Integer) As Panel
        Dim pnl As Panel = Nothing
        Try
            Select Case pNbr
                Case 0
                    pnl = Panel0
                Case 1
                    pnl = Panel1
                Case 2
                    pnl = Panel2
                Case 3
                    pnl = Panel3
                Case 4
                    pnl = Panel4
                Case 5
                    pnl = Panel5
                Case 6
                    pnl = Panel6
                Case 7
                    pnl = Panel7
                Case 8
                    pnl = Panel8
                Case 9
                    pnl = Panel9
            End Select
        Catch ex As Exception

        End Try
        ' Nothing for any number outside 0 to 9.
        Return pnl
    End Function

#End Region

End Class
