''' <summary>
''' Attendance report form that, on load, sets up "checkinc" period reports shown through
''' frmShowCheckinC.
''' </summary>
Public Class frmCheckinRptC

    Private Sub frmCheckinRptC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniPeriodReports("checkinc", GetType(frmShowCheckinC))
    End Sub
End Class
