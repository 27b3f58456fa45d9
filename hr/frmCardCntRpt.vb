''' <summary>
''' Swipe records (frmShowCard) or the days' shifts (frmShowCardCnt) of a date range.
''' </summary>
Public Class frmCardCntRpt

    ''' <summary>
    ''' Runs when the form loads. It presets the start date and builds both report menus before any
    ''' report can be clicked.
    ''' </summary>
    Private Sub frmCardCntRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moves the start date to the first of the current month. On the 15th, AddDays(1 - 15)
        ' goes back 14 days to the 1st.
        txtDateFm.Value = Date.Now.Date.AddDays(1 - Date.Now.Day)
        IniReportList(s_menu_print, "ecard", AddressOf doCardReportClick)
        IniReportList(s_menu_cardcnt, "cardcnt", AddressOf doCardCntReportClick)
    End Sub

    Private Sub doCardReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The end date gets 23:59:59 added so that swipes on the last selected day still fall
        ' inside the range.
        PrintRecords("Print_Ecard", "A.empid=B.empid and B.deptcode=C.code", sender.ToString, GetType(frmShowCard), _
            "A.cardtime", ">=", Format(txtDateFm.Value, "yyyy-MM-dd"), "A.cardtime", "<=", Format(txtDateTo.Value, "yyyy-MM-dd") & " 23:59:59")
    End Sub

    Private Sub doCardCntReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' carddate is compared against the bare end date, with no time part.
        PrintRecords("Print_CardCnt", "", sender.ToString, GetType(frmShowCardCnt), _
            "A.carddate", ">=", Format(txtDateFm.Value, "yyyy-MM-dd"), "A.carddate", "<=", Format(txtDateTo.Value, "yyyy-MM-dd"))
    End Sub
End Class
