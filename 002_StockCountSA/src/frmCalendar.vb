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
End Class
