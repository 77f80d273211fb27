Option Explicit On

Partial Public Class Form1

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

#End Region

    Private Sub calcMatWkDy(ByVal mode As String, ByVal bDate As String, ByVal dtNow As String)
        Dim dtTo As Object = dtNow
        Dim days As Int64 = 0
        ' An empty date gives 0 weeks 0 days.
        If (bDate = "") Then
            mDay = 0
            WeekNumber = 0
        Else
            Dim dtStart As Date
            Dim dtBirth As DateTime = CDate(bDate)
            '斷產後幾天
            If (mode = "3") Then
                ' Counting starts 280 days (40 weeks) before the expected delivery date, so a
                ' dtNow 200 days after that start gives 28 weeks 4 days. The date has no year:
                ' it is the first such day on or after dtNow.
                dtBirth = DateSerial(Year(CDate(dtTo)), dtBirth.Month, dtBirth.Day)
                If dtBirth < CDate(dtTo) Then dtBirth = dtBirth.AddYears(1)
                dtStart = DateAdd(DateInterval.Day, -280, dtBirth)
                days = DateDiff(DateInterval.Day, dtStart, CDate(dtTo))
                '斷孕期(生產當日)
            ElseIf (mode = "4") Then
                dtStart = DateSerial(dtBirth.Year, dtBirth.Month, dtBirth.Day)
                days = DateDiff(DateInterval.Day, dtStart, CDate(dtTo))
                ' If dtNow falls before bDate, the count starts from the same day one year earlier
                ' instead.
                If days < 0 Then
                    dtStart = DateSerial(dtBirth.Year - 1, dtBirth.Month, dtBirth.Day)
                Else
                    dtStart = DateSerial(dtBirth.Year, dtBirth.Month, dtBirth.Day)
                End If
                days = DateDiff(DateInterval.Day, dtStart, CDate(dtTo))
            End If
            ' Any mode other than 3 or 4 leaves days at 0, and a negative count gives a negative
            ' remainder.
            mDay = days Mod 7
            WeekNumber = (days - mDay) / 7
        End If
    End Sub
End Class
