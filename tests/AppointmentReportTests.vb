
''' <summary>The five appointment reports, SCH 001 to SCH 005, over November 2026.</summary>
Public Class AppointmentReportTests
    Inherits Harness

    ''' <summary>
    ''' Gives every row of the DataTable behind the report's data source; the tests then pick groups
    ''' by position and read counts as text, such as "2".
    ''' </summary>
    Private Shared Function RecordsOf(ByVal report As C1.C1Report.C1Report) As DataRow()
        Return CType(report.DataSource.Recordset, DataTable).Select()
    End Function

    ''' <summary>
    ''' The arguments go straight to the harness's Open: report kind, first and last date as
    ''' MM/dd/yyyy, and the grouping, which these asserts show as provider for "1" and visit type
    ''' for "2".
    ''' </summary>
    Private Shared Function OpenViewer(ByVal ParamArray args() As String) As ReportViewer
        Return CType(Open(args), ReportViewer)
    End Function

    <Fact> Public Sub StatusReportCountsEachProviderAndCarriesGrandTotalsOnTheLastGroup()
        FillAppointments()
        Dim rows As DataRow() = RecordsOf(OpenViewer("standard", "11/01/2026", "11/30/2026", "1").c1BreakByReport)
        Assert.Equal(2, rows.Length)
        Assert.Equal({"Ann Lee", "2", "1", "1", "1"}, {rows(0)("BreakBy"), rows(0)("Completed"), rows(0)("Cancelled"), rows(0)("Missed"), rows(0)("New")})
        ' The grand totals stay null on every group but the last.
        Assert.True(IsDBNull(rows(0)("TotalCompleted")))
        Assert.Equal({"Bob Ray", "1", "0", "0", "0"}, {rows(1)("BreakBy"), rows(1)("Completed"), rows(1)("Cancelled"), rows(1)("Missed"), rows(1)("New")})
        ' The grand totals sum the groups above: completed 2 + 1 = 3, while cancelled, missed and
        ' new each give 1 + 0 = 1.
        Assert.Equal({"3", "1", "1", "1"}, {rows(1)("TotalCompleted"), rows(1)("TotalCancelled"), rows(1)("TotalMissed"), rows(1)("TotalNew")})
    End Sub

    <Fact> Public Sub StatusReportGroupsByVisitTypeAndTakesTheWholeLastDay()
        FillAppointments()
        ' Grouping "2" breaks by visit type, and the asserts expect Home Visit before Office
        ' Visit.
        Dim rows As DataRow() = RecordsOf(OpenViewer("standard", "11/02/2026", "11/09/2026", "2").c1BreakByReport)
        Assert.Equal({"Home Visit", "Office Visit"}, rows.Select(Function(r) r("BreakBy")))
        ' The Home Visit on the last day at 9:00 counts although the range ends on 11/09.
        Assert.Equal({"1", "1"}, {rows(0)("Completed"), rows(0)("Missed")})
        Assert.Equal({"2", "1"}, {rows(1)("Completed"), rows(1)("Cancelled")})
    End Sub

    <Fact> Public Sub AnEmptyRangeStillGivesOneZeroRowAndTheNoneMessage()
        FillAppointments()
        ' With no appointments in the range, the status report still yields one row with an empty
        ' BreakBy and zeros. The completed list still yields one record, whose total label carries
        ' the none message while the count field is hidden.
        Dim status As DataRow() = RecordsOf(OpenViewer("standard", "12/01/2025", "12/31/2025", "3").c1BreakByReport)
        Assert.Equal({"", "0", "0", "0"}, {status(0)("BreakBy"), status(0)("Completed"), status(0)("TotalCompleted"), status(0)("TotalMissed")})
        Dim completed As ReportViewer = OpenViewer("CompletedAppts", "12/01/2025", "12/31/2025", "1")
        Assert.Single(RecordsOf(completed.c1CompletedApptsReport))
        Assert.Equal("No Known Completed Appointments.", completed.c1CompletedApptsReport.Fields("lblTotalCompleted").Text)
        Assert.False(completed.c1CompletedApptsReport.Fields("countfield").Visible)
        Assert.Contains("No Known Completed Appointments.", completed.PrintPreview.Text)
    End Sub

    <Fact> Public Sub WeekdayReportSplitsCountsFromSundayToSaturdayWithEachGroupsTotals()
        FillAppointments()
        ' Both extra visits go to the second provider. The first falls on a Sunday and the second
        ' on the Saturday of that week, so they land in SundayCompleted and SaturdayCancelled.
        ' That raises that provider's month totals from 1 completed and 0 cancelled to 2 and 1.
        Appointment(7, 2, 2, 1, 2, #11/1/2026 9:00:00 AM#, #10/1/2026#)
        Appointment(8, 2, 2, 1, 3, #11/7/2026 9:00:00 AM#, #10/1/2026#)
        Dim rows As DataRow() = RecordsOf(OpenViewer("Weekly", "11/01/2026", "11/30/2026", "1").c1WeekDayReport)
        Assert.Equal({"Ann Lee", "Bob Ray"}, rows.Select(Function(r) r("BreakBy")))
        Dim ann As DataRow = rows(0)
        ' The first provider's five one-count cells spread from Monday to Friday, and the totals
        ' match the status report's counts for the same month.
        Assert.Equal({"1", "1", "1", "1", "1"}, {ann("MondayCompleted"), ann("TuesdayCompleted"), ann("WednesdayCancelled"), ann("ThursdayMissed"), ann("FridayNew")})
        Assert.Equal({"2", "1", "1", "1"}, {ann("TotalCompleted"), ann("TotalCancelled"), ann("TotalMissed"), ann("TotalNew")})
        Dim bob As DataRow = rows(1)
        Assert.Equal({"1", "1", "1", "0"}, {bob("SundayCompleted"), bob("MondayCompleted"), bob("SaturdayCancelled"), bob("SaturdayCompleted")})
        Assert.Equal({"2", "1"}, {bob("TotalCompleted"), bob("TotalCancelled")})
    End Sub

    <Fact> Public Sub CompletedAppointmentsListPatientsAndCheckOutDatesUnderEachProvider()
        FillAppointments()
        Dim report As C1.C1Report.C1Report = OpenViewer("CompletedAppts", "11/01/2026", "11/30/2026", "1").c1CompletedApptsReport
        ' Each record is joined as group|patient|date. Expected dates go through
        ' ToShortDateString, so they follow the current culture, as the report's text does.
        Dim lines As String() = RecordsOf(report).Select(Function(r) CStr(r("BreakBy") & "|" & r("PatientName") & "|" & r("Completed"))).ToArray()
        Assert.Equal({"Ann Lee|Jane Roe|" & #11/2/2026#.ToShortDateString, "Ann Lee|John Doe|" & #11/3/2026#.ToShortDateString, _
                      "Bob Ray|Jane Roe|" & #11/9/2026#.ToShortDateString}, lines)
        ' In this list, TotalCompleted holds the group's caption rather than a count.
        Assert.Equal("Total Completed for Bob Ray", RecordsOf(report)(2)("TotalCompleted"))
        Assert.Equal("SCH 003", report.Fields("lblRptCode").Text)
    End Sub

    <Fact> Public Sub MissedAppointmentsShowPastUnmarkedVisitsWithAddressAndPhone()
        FillAppointments()
        ' This visit is three days ahead, inside a range that ends ten days ahead. Single still
        ' expects only the earlier unmarked visit, so a visit not yet due must not show as missed.
        Appointment(9, 1, 1, 1, Nothing, Now.AddDays(3), #10/1/2026#)
        Dim report As C1.C1Report.C1Report = OpenViewer("MissedAppts", "11/01/2026", Now.AddDays(10).ToString("MM/dd/yyyy"), "1").c1MissedApptsReport
        Dim row As DataRow = RecordsOf(report).Single()
        Assert.Equal({"Ann Lee", "John Doe", #11/5/2026#.ToShortDateString, "Total Missed for Ann Lee"}, {row("BreakBy"), row("PatientName"), row("Missed"), row("TotalMissed")})
        ' Contact joins the street, the city line and the phone with vbNewLine.
        Assert.Equal("2 Oak Ave" & vbNewLine & "Shelbyville, IL 62565" & vbNewLine & "555-0102", row("Contact"))
    End Sub

    <Fact> Public Sub CancelledAppointmentsUseTheMissedLayoutForStatusThree()
        FillAppointments()
        ' CancelledAppt fills the missed-appointments report, retitled by its page header and
        ' break label, and its date column keeps the name Missed.
        Dim viewer As ReportViewer = OpenViewer("CancelledAppt", "11/01/2026", "11/30/2026", "2")
        Dim row As DataRow = RecordsOf(viewer.c1MissedApptsReport).Single()
        Assert.Equal({"Office Visit", "Jane Roe", #11/4/2026#.ToShortDateString, "Total Cancelled for Office Visit"}, {row("BreakBy"), row("PatientName"), row("Missed"), row("TotalMissed")})
        Assert.Equal("Cancelled Appointments", viewer.c1MissedApptsReport.Fields("pageHeader").Text)
        Assert.Equal("Visit Type", viewer.c1MissedApptsReport.Fields("lblBreakBy").Text)
        Assert.Contains("Jane Roe", viewer.PrintPreview.Text)
    End Sub
End Class
