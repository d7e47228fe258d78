Public Class frmCalendar
    ''' <summary>Shows a month calendar at d; on OK sets d to the chosen day and returns True.</summary>
    Public Shared Function GetDate(ByRef d As Date) As Boolean
        Using calendar As New frmCalendar
            calendar.MonthCalendar1.SetDate(d)
            If calendar.ShowDialog() <> DialogResult.OK Then Return False
            d = calendar.MonthCalendar1.SelectionStart
            Return True
        End Using
    End Function

    ''' <summary>The calendar takes the size its font needs: the buttons go below it and the form fits both.</summary>
    Private Sub frmCalendar_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        cmdOk.Top = MonthCalendar1.Bottom + 12
        cmdCancel.Top = cmdOk.Top
        ClientSize = New Size(Math.Max(MonthCalendar1.Right, cmdOk.Right) + 12, cmdOk.Bottom + 12)
    End Sub
End Class
