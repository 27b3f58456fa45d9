''' <summary>
''' Attendance report form that, on load, sets up "checkin" period reports shown through
''' frmShowCheckIn.
''' </summary>
Public Class frmCheckinRpt

    Private Sub frmCheckinRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniPeriodReports("checkin", GetType(frmShowCheckIn))
    End Sub
End Class
