' Builds and previews printable reports: appointment status counts broken down by provider, visit
' type or service type, the same counts split by weekday, lists of completed, missed and cancelled
' appointments, a sheet of mailing labels, a single-payment receipt and a patient transaction
' history. One of two constructors stores the report parameters in fields, the form's Load event
' calls Populate, and Populate dispatches on the report type to one Run method. Each appointment
' method queries through gDBConnection1, fills a ReportDataSet table and binds it to a designer
' report. The receipt and history paths build a C1PrintDocument instead and share class-level flex
' grids and running totals. CalculateTotals must follow the billed-code grid fill, and
' GetFeeHistory must fill the history grid and totals before RunPaymentHistory lays them out.
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper

Partial Public Class ReportViewer

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' Constructor for the appointment reports and the label sheet. The dates arrive as strings and
    ''' are parsed later with CType, so they must be in a form the current culture can turn into a
    ''' Date, or the chosen report method throws before its Try block. reportBy picks the breakdown:
    ''' 1 provider, 2 visit type, 3 service type.
    ''' </summary>
    Public Sub New(ByVal startDate As String, ByVal endDate As String, ByVal rptType As ReportType, ByVal reportBy As Integer, ByVal labelType As ReportLabel)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The fields are assigned after InitializeComponent so the designer's controls already
        ' exist. Nothing is queried here; Populate runs the report only when the form loads.
        _startDate = startDate
        _endDate = endDate
        _labelType = labelType
        _reportBy = reportBy
        _rptType = rptType
        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Constructor for the receipt and payment-history views. paymentId selects the payment a
    ''' receipt is printed for, while patientId with fromDate and toDate bounds the transaction
    ''' history.
    ''' </summary>
    Public Sub New(ByVal rptType As ReportType, ByVal patientId As Integer, ByVal paymentId As Integer, ByVal fromDate As String, ByVal toDate As String, _
     ByVal caseId As Integer)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        _rptType = rptType
        _patientId = patientId
        _paymentId = paymentId
        _fromDate = fromDate
        _toDate = toDate
        ' caseId is kept only for payment history. A receipt reads its case from the
        ' patient_payment row in CreateReciept, which overwrites _caseId anyway.
        If _rptType = ReportType.PaymentHistory Then
            _caseId = caseId
        End If
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Declarations"
    ''' <summary>
    ''' The numeric values are what Populate compares _rptType against. Labels, Reciept and
    ''' PaymentHistory hide the graph button and build their output without the appointment queries.
    ''' </summary>
    Public Enum ReportType As Integer
        standard = 1
        Weekly = 2
        CompletedAppts = 3
        MissedAppts = 4
        CancelledAppt = 5
        Labels = 6
        Reciept = 7
        PaymentHistory = 8
    End Enum

    ''' <summary>
    ''' Label geometry (orientation, margins, size, spacing, labels across) read by Labels to lay
    ''' out c1Labels.
    ''' </summary>
    Private _labelType As ReportLabel
    ''' <summary>
    ''' Breakdown selector for the appointment reports: 1, 2 or 3. Any other value leaves the query
    ''' text empty.
    ''' </summary>
    Private _reportBy As Integer
    ''' <summary>
    ''' Held as Integer although both constructors pass a ReportType. The comparisons in Populate
    ''' and RunReciept work through the enum's underlying Integer values.
    ''' </summary>
    Private _rptType As Integer
    ''' <summary>
    ''' Both dates stay strings. Each appointment report overwrites _endDate with the following day,
    ''' so after a report has run this field no longer holds the date the caller passed.
    ''' </summary>
    Private _startDate As String
    Private _endDate As String
    ''' <summary>
    ''' Display switches for the receipt. CreateReciept sets them from report_settings and only ever
    ''' sets them to True, so a switch stays on once any settings row turns it on.
    ''' </summary>
    Private bShowAmount As Boolean
    Private bShowUnitPrice As Boolean
    Private bShowCode As Boolean
    Private bShowCustomMsg As Boolean
    Private bShowProviderInfo As Boolean
    Private bShowNPI As Boolean
    Private bShowNextVisitDt As Boolean
    Private bShowConsent As Boolean
    Private bShowSalesTax As Boolean
    Private bShowTaxRate As Boolean
    Private bShowPatientSignature As Boolean
    Private bShowLicense As Boolean
    ''' <summary>
    ''' Identifies the patient_payment row and its detail lines that the receipt prints.
    ''' </summary>
    Private _paymentId As Integer
    Private _patientId As Integer
    ''' <summary>
    ''' History range bounds kept exactly as passed. GetFeeHistory escapes the start and moves the
    ''' end one day forward before querying, while the page header prints both as they stand.
    ''' </summary>
    Private _fromDate As String
    Private _toDate As String
    ''' <summary>
    ''' At most one of these becomes True. The ElseIf in CreateReciept gives the below-description
    ''' layout priority when both settings are "Y".
    ''' </summary>
    Private bShowDxCodesBelowDesc As Boolean
    Private bShowDxCodesAsCol As Boolean
    ''' <summary>
    ''' Filled from the patient_payment row in CreateReciept. _caseId then selects the provider and
    ''' office printed on the receipt.
    ''' </summary>
    Private _appointmentId As Integer
    Private _feeProfileId As Integer
    Private _caseId As Integer
    ''' <summary>
    ''' Read from patient_payment.payment_dt and printed on the receipt as the date of service.
    ''' </summary>
    Private PaymentDt As Date
    ''' <summary>
    ''' The payment's tax rate as a percentage; CalculateTotals divides it by 100 when it computes
    ''' tax.
    ''' </summary>
    Private _taxRate As Decimal
    ''' <summary>
    ''' Off-screen grid for a receipt's billed codes. Columns: 0 code id, 1 code, 2 alternate code,
    ''' 3 description, 4 units, 5 amount, 6 taxable flag. Row 0 is skipped by every reader.
    ''' </summary>
    Private fgBilledCodes As New C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Off-screen grid for a receipt's payment lines: column 0 description, column 1 amount. Row 0
    ''' is skipped by CalculateTotals.
    ''' </summary>
    Private fgPayments As New C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Off-screen grid that GetFeeHistory fills and RunPaymentHistory prints. It mixes date header
    ''' rows with detail rows; _headerRowIndexes tells them apart.
    ''' </summary>
    Private fgFeeHistory As New C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Grid indexes of the date header rows added by GetFeeHistory. RunPaymentHistory skips these
    ''' rows so only detail lines reach the table. The list is never cleared.
    ''' </summary>
    Private _headerRowIndexes As New ArrayList
    ''' <summary>
    ''' Totals shared by both document paths. CalculateTotals sets them for the receipt, and
    ''' GetFeeHistory sets charges, credits and due for the history.
    ''' </summary>
    Private totalDue As Double = 0
    Private totalCharges As Double = 0
    Private totalCredits As Double = 0
    Private totalPaid As Double = 0
    ''' <summary>
    ''' The two paths use this field differently. CalculateTotals stores the percentage (8 for 8%)
    ''' so the receipt prints "8%", while GetFeeHistory stores the fraction (0.08) and multiplies by
    ''' it directly.
    ''' </summary>
    Private taxRate As Double = 0
    Private salesTax As Double = 0
    Private outstandingDue As Double = 0

#End Region

#Region "Frame Code"

    ''' <summary>
    ''' The report is built once when the form first loads, after the constructor has stored every
    ''' parameter Populate reads.
    ''' </summary>
    Private Sub ReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Populate()
    End Sub

    Private Sub pbViewGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbViewGraph.Click
    End Sub

#End Region

#Region "Populate"

    ''' <summary>
    ''' Routes the stored report type to its builder. A value matching no branch leaves the preview
    ''' empty. Receipt and payment history share RunReciept, which chooses the layout again.
    ''' </summary>
    Private Sub Populate()

        If _rptType = ReportType.standard Then
            RunCategoryByRpt()
        ElseIf _rptType = ReportType.Weekly Then
            RunWeekDayRpt()
        ElseIf _rptType = ReportType.CompletedAppts Then
            RunCompletedApptsReport()
        ElseIf _rptType = ReportType.MissedAppts Then
            RunMissedApptsReport()
        ElseIf _rptType = ReportType.CancelledAppt Then
            RunCancelledApptsReport()
        ElseIf _rptType = ReportType.Labels Then
            ' The graph button has no use for labels, receipts or history, so it is hidden before
            ' the document is built.
            pbViewGraph.Visible = False
            Labels()
        ElseIf _rptType = ReportType.Reciept Or _rptType = ReportType.PaymentHistory Then
            pbViewGraph.Visible = False
            RunReciept()
        End If

    End Sub

    ''' <summary>
    ''' Summarises appointments per breakdown value into Completed, Cancelled, Missed and New
    ''' counts. One UNION ALL query returns one row per (name, status) pair sorted by name, and a
    ''' control-break loop folds each name's rows into one AppointmentData row. The grand totals go
    ''' only on the last row, which is bound to c1BreakByReport in landscape.
    ''' </summary>
    Private Sub RunCategoryByRpt()

        Dim UName As String = ""
        Dim command As New SqlClient.SqlCommand
        Dim totalCompleted, totalMissed, totalCancelled, totalNew, newCount, Completed, cancelled, missed As Integer
        Dim sqlStr, unionDesc As String
        Dim sqlStr2 As String = ""
        Dim sqlStrNew As String = ""
        Dim sqlOrderBy As String = ""
        Dim rowName As String = ""
        Dim _dt As DateTime
        Dim breakByRow As DataRow
        Dim dr As SqlClient.SqlDataReader
        Dim ds As New ReportDataSet
        Dim startDate As String
        sqlStr = ""

        ' Parsed before _endDate is overwritten; the parsed value is reused on the next lines. An
        ' unparseable end date throws here, outside the Try.
        _dt = CType(_endDate, Date)
        ' A single OfficeData row is added to the local dataset, but only AppointmentData is bound
        ' to the report below.
        breakByRow = ds.OfficeData.NewRow()
        breakByRow("name") = "Officename"
        ds.OfficeData.AddOfficeDataRow(breakByRow)
        c1BreakByReport.Fields("lblRptCode").Text = "SCH 001"
        c1BreakByReport.Fields("lblTitle").Text = "Sample Wellness Practice"
        c1BreakByReport.Fields("pageHeader").Text = "Appointment Status"
        c1BreakByReport.Fields("lblPrintDate").Text = "Print Date: " & Now().ToString("MM/dd/yyyy  h:mm tt")
        ' The printed range uses both dates as the caller gave them, before the end date is moved
        ' forward.
        c1BreakByReport.Fields("dtpFromTo").Text = _startDate & "  -  " & _endDate
        ' BETWEEN is inclusive and compares full date-times, so an end of day D would admit only
        ' midnight on D. Moving it to midnight of D+1 keeps every appointment on D, at the cost of
        ' also matching one at exactly midnight on D+1.
        _endDate = _dt.AddDays(1).ToShortDateString
        ' Single quotes are doubled so the start date stays inside its SQL string literal; the end
        ' date is rebuilt from a parsed Date.
        startDate = Replace(_startDate, "'", "''")

        ' These hold one name's counts between control breaks and are zeroed again each time a row
        ' is flushed.
        Completed = 0
        missed = 0
        cancelled = 0
        newCount = 0
        Try
            ' Each breakdown has three parts: counted statuses, missed appointments and new
            ' appointments. All three return the same three columns so UNION ALL can stack them.
            ' Any _reportBy other than 1, 2 or 3 leaves sqlStr empty, the empty command fails, and
            ' the Catch reports it.
            If _reportBy = 1 Then
                c1BreakByReport.Fields("lblBreakBy").Text = "Provider"
                ' Status id 1 is left out of the status counts. Grouping by name and status
                ' description yields one count per provider per status, read back by description
                ' text.
                sqlStr = "select p.first_name + ' ' + p.last_name nam, a_s.description, count(*) cnt" & _
                    " from appointments a, providers p, appointment_status a_s where a.start_dt between  '" & startDate & "' and '" & _endDate & "'" & _
                    " and a.provider_id=p.provider_id and a.status_id=a_s.status_id and a_s.status_id!=1 group by p.last_name, p.first_name, a_s.description "
                ' An appointment counts as missed when it has no status at all and its start is
                ' already in the past. The literal 'Missed' lets the loop treat these rows like
                ' status rows.
                sqlStr2 = "union all select p.first_name + ' ' + p.last_name nam, 'Missed', count(*) " & _
                    "from appointments a , providers p where a.start_dt between '" & startDate & "' and '" & _endDate & "' " & _
                    " and a.start_dt<getdate() and a.provider_id=p.provider_id and a.status_id is NULL group by p.last_name, p.first_name "
                ' New appointments are filtered by create_dt, not start_dt, so an appointment is
                ' counted as new in the range it was entered, whatever its visit date.
                sqlStrNew = "union all select p.first_name + ' ' + p.last_name nam, 'New', count(*) from appointments a, providers p" & _
                    " where a.create_dt between '" & startDate & "' and '" & _endDate & "' and a.provider_id=p.provider_id group by p.last_name, p.first_name  "
                ' Sorting on the name column is what the loop relies on: every row of one name
                ' must arrive together, or that name is split across several report rows.
                sqlOrderBy = " order by 1,2 "
            ElseIf _reportBy = 2 Then
                c1BreakByReport.Fields("lblBreakBy").Text = "Visit Type"
                sqlStr = "select v.description nam, a_s.description, count(*) cnt" & _
                    " from appointments a, appointment_status a_s, visit_type v " & _
                    " where a.start_dt between '" & startDate & "' and '" & _endDate & "'" & _
                    " and a.status_id=a_s.status_id and a_s.status_id!=1 and a.visit_type_id=v.visit_type_id group by v.description, a_s.description "
                sqlStr2 = "union all select v.description , 'Missed', count(*) from appointments a , visit_type v" & _
                    " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.visit_type_id=v.visit_type_id" & _
                    " and a.start_dt<getdate() and a.status_id is NULL group by v.description "
                sqlStrNew = "union all select v.description , 'New', count(*) from appointments a, visit_type v" & _
                    " where a.create_dt between '" & startDate & "' and '" & _endDate & "' and a.visit_type_id=v.visit_type_id" & _
                    " group by v.description "
                sqlOrderBy = " order by 1,2 "
            ElseIf _reportBy = 3 Then
                c1BreakByReport.Fields("lblBreakBy").Text = "Service Type"
                sqlStr = "select s.description nam, a_s.description , count(*) cnt" & _
                    " from appointments a, appointment_status a_s, service_type s where a.start_dt between '" & startDate & "' and '" & _endDate & "'" & _
                    " and a.status_id=a_s.status_id and a_s.status_id!=1 and a.service_type_id=s.service_type_id" & _
                    " group by s.description, a_s.description "
                sqlStr2 = "union all select s.description , 'Missed', count(*) from appointments a , service_type s" & _
                    " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.service_type_id=s.service_type_id" & _
                    " and a.start_dt<getdate() and a.status_id is NULL group by s.description "
                sqlStrNew = "union all select s.description , 'New', count(*) from appointments a, service_type s" & _
                    " where a.create_dt between '" & startDate & "' and '" & _endDate & "'" & " and a.service_type_id=s.service_type_id group by s.description "
                sqlOrderBy = " order by 1,2 "
            End If
            ' The three parts are joined with no separator beyond their own spaces; each later
            ' part already begins with "union all".
            unionDesc = sqlStr & sqlStr2 & sqlStrNew & sqlOrderBy
            ' Allows 90 seconds for the query, above the 30-second SqlCommand default.
            command.CommandTimeout = 90
            command.CommandText = unionDesc
            command.Connection = gDBConnection1
            command.CommandType = CommandType.Text
            dr = command.ExecuteReader()
            ' Control break: when the name changes, the counts gathered for the previous name are
            ' written out and reset. UName is empty only before the first row, so nothing is
            ' flushed on the first read.
            Do While dr.Read()
                rowName = sNullToEmpty(dr("nam"))
                ' Example: rows (P, Completed, 5), (P, Missed, 2), (Q, New, 1). Reading Q's row
                ' flushes P as Completed 5, Missed 2, then starts Q from zero.
                If rowName <> UName And UName <> "" Then
                    breakByRow = ds.AppointmentData.NewRow()
                    breakByRow("Completed") = Completed
                    breakByRow("Cancelled") = cancelled
                    breakByRow("New") = newCount
                    breakByRow("Missed") = missed
                    breakByRow("breakby") = UName
                    ds.AppointmentData.AddAppointmentDataRow(breakByRow)
                    Completed = 0
                    missed = 0
                    cancelled = 0
                    newCount = 0
                End If
                ' Plain assignment is enough because the grouping gives each name at most one row
                ' per description. Descriptions other than these four are read but ignored.
                If sNullToEmpty(dr("description")) = "Completed" Then
                    Completed = intNullToEmpty(dr("cnt"))
                    totalCompleted += intNullToEmpty(dr("cnt"))
                End If
                If sNullToEmpty(dr("description")) = "Cancelled" Then
                    cancelled = intNullToEmpty(dr("cnt"))
                    totalCancelled += intNullToEmpty(dr("cnt"))
                End If
                If sNullToEmpty(dr("description")) = "Missed" Then
                    missed = intNullToEmpty(dr("cnt"))
                    totalMissed += intNullToEmpty(dr("cnt"))
                End If
                If sNullToEmpty(dr("description")) = "New" Then
                    newCount = intNullToEmpty(dr("cnt"))
                    totalNew += intNullToEmpty(dr("cnt"))
                End If
                ' Remembered after the counts so the next row can detect the change of name.
                UName = sNullToEmpty(dr("nam"))
            Loop
            dr.Close()
            command.Parameters.Clear()
            ' The last name is never flushed inside the loop, so it is written here together with
            ' the grand totals. With no rows at all this still adds one row with an empty name and
            ' zero counts.
            breakByRow = ds.AppointmentData.NewRow()
            breakByRow("Completed") = Completed
            breakByRow("Cancelled") = cancelled
            breakByRow("New") = newCount
            breakByRow("Missed") = missed
            breakByRow("breakby") = UName
            breakByRow("TotalCompleted") = totalCompleted
            breakByRow("TotalCancelled") = totalCancelled
            breakByRow("TotalNew") = totalNew
            breakByRow("TotalMissed") = totalMissed
            ds.AppointmentData.AddAppointmentDataRow(breakByRow)
        Catch ex As Exception
            MessageBox.Show("SCH 001 Error. Failed to retrieve report data.")
            MessageBox.Show(ex.ToString)
        End Try
        ' The report's data source takes the AppointmentData table directly; the form's
        ' PrintPreview then shows it landscape at 100% zoom.
        c1BreakByReport.DataSource.Recordset = ds.AppointmentData
        PrintPreview.Document = c1BreakByReport
        PrintPreview.PreviewPane.PageSettings.Landscape = True
        PrintPreview.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.ActualSize
    End Sub
    ''' <summary>
    ''' Same counts as RunCategoryByRpt, split into the seven weekdays per breakdown value and
    ''' written to AppointmentDataByWeek. Unlike that method, counts are added with += and the
    ''' per-name totals reset at every break, so each row carries its own totals, not grand totals.
    ''' </summary>
    Private Sub RunWeekDayRpt()

        Dim command As New SqlClient.SqlCommand
        Dim UName, sqlStr, sqlStr2, sqlStrNew, sqlOrderBy, unionDesc, rowName As String
        Dim _dt As DateTime
        Dim breakByRow As DataRow
        Dim dr As SqlClient.SqlDataReader
        Dim ds As New ReportDataSet
        Dim totalCompleted As Integer = 0
        Dim totalCancelled As Integer = 0
        Dim totalNew As Integer = 0
        Dim totalMissed As Integer = 0
        Dim CompMon As Integer = 0
        Dim CompTue As Integer = 0
        Dim CompWed As Integer = 0
        Dim CompThurs As Integer = 0
        Dim CompFri As Integer = 0
        Dim CnlMon As Integer = 0
        Dim CnlTue As Integer = 0
        Dim CnlWed As Integer = 0
        Dim CnlThurs As Integer = 0
        Dim CnlFri As Integer = 0
        Dim NewMon As Integer = 0
        Dim NewTue As Integer = 0
        Dim NewWed As Integer = 0
        Dim NewThurs As Integer = 0
        Dim NewFri As Integer = 0
        Dim MissMon As Integer = 0
        Dim MissTue As Integer = 0
        Dim MissWed As Integer = 0
        Dim MissThurs As Integer = 0
        Dim MissFri As Integer = 0
        Dim SatComp As Integer = 0
        Dim SatCnl As Integer = 0
        Dim SatNew As Integer = 0
        Dim SatMiss As Integer = 0
        Dim SunComp As Integer = 0
        Dim SunCnl As Integer = 0
        Dim SunNew As Integer = 0
        Dim SunMiss As Integer = 0
        Dim startDate As String
        sqlStr = ""
        sqlStrNew = ""
        sqlStr2 = ""
        sqlOrderBy = ""
        UName = ""
        rowName = ""

        ' Same date handling as RunCategoryByRpt: parse, print the original range, then move the
        ' end to the next midnight and escape the start.
        _dt = CType(_endDate, Date)
        breakByRow = ds.OfficeData.NewRow()
        breakByRow("name") = "Officename"
        ds.OfficeData.AddOfficeDataRow(breakByRow)
        c1WeekDayReport.Fields("lblRptCode").Text = "SCH 002"
        c1WeekDayReport.Fields("lblTitle").Text = "Sample Wellness Practice"
        c1WeekDayReport.Fields("pageHeader").Text = "Appointment Status"
        c1WeekDayReport.Fields("lblPrintDate").Text = "Print Date: " & Now().ToString("MM/dd/yyyy  h:mm tt")
        c1WeekDayReport.Fields("dtpFromTo").Text = _startDate & "  -  " & _endDate
        _endDate = _dt.AddDays(1).ToShortDateString
        startDate = Replace(_startDate, "'", "''")
        'Run Report here
        Try
            If _reportBy = 1 Then
                c1WeekDayReport.Fields("lblBreakBy").Text = "Provider"
                ' The grouping includes a.start_dt itself, so the query returns one row per
                ' distinct start time rather than per weekday. The loop therefore adds each row's
                ' count into its weekday bucket.
                sqlStr = "select p.first_name + ' ' + p.last_name nam, a_s.description , count(*) cnt, datepart(dw, a.start_dt) weekday from appointments a, appointment_status a_s, providers p" & _
                " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.status_id=a_s.status_id and a_s.status_id!=1" & _
                 " and a.provider_id=p.provider_id group by p.last_name, p.first_name, a_s.description, a.start_dt  "
                sqlStr2 = "union all select p.first_name + ' ' + p.last_name nam, 'Missed', count(*), datepart(dw, a.start_dt) weekday from appointments a , providers p" & _
                " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.start_dt<getdate() and a.provider_id=p.provider_id" & _
                " and a.status_id is NULL group by p.last_name, p.first_name, a.start_dt "
                ' New rows are filtered by create_dt, yet their weekday comes from start_dt, so a
                ' new appointment lands on the weekday of its visit.
                sqlStrNew = "union all select p.first_name + ' ' + p.last_name nam, 'New', count(*), datepart(dw, a.start_dt) weekday from appointments a, providers p" & _
                " where a.create_dt between '" & startDate & "' and '" & _endDate & "' and a.provider_id=p.provider_id group by p.last_name, p.first_name, a.start_dt "
                ' Only name and description are sorted on; the weekday buckets make the order of
                ' rows within a name irrelevant.
                sqlOrderBy = " order by 1,2 "
            ElseIf _reportBy = 2 Then
                c1WeekDayReport.Fields("lblBreakBy").Text = "Visit Type"
                sqlStr = "select v.description nam, a_s.description , count(*) cnt, datepart(dw, a.start_dt) weekday from appointments a, appointment_status a_s, visit_type v" & _
                    " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.status_id=a_s.status_id and a_s.status_id !=1" & _
                    " and a.visit_type_id=v.visit_type_id group by v.description, a_s.description, a.start_dt "
                sqlStr2 = "union all select v.description , 'Missed', count(*), datepart(dw, a.start_dt) weekday from appointments a , visit_type v " & _
                    " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.visit_type_id=v.visit_type_id and a.status_id is NULL" & _
                    " and a.start_dt<getdate() group by v.description, a.start_dt   "
                sqlStrNew = "union all select v.description , 'New', count(*), datepart(dw, a.start_dt) weekday from appointments a, visit_type v" & _
                   " where a.create_dt between '" & startDate & "' and '" & _endDate & "' and a.visit_type_id=v.visit_type_id group by v.description, a.start_dt "
                sqlOrderBy = " order by 1,2 "
            ElseIf _reportBy = 3 Then
                c1WeekDayReport.Fields("lblBreakBy").Text = "Service Type"
                sqlStr = "select s.description nam, a_s.description , count(*) cnt, datepart(dw, a.start_dt) weekday from appointments a, appointment_status a_s, service_type s" & _
                " where a.start_dt between   '" & startDate & "' and '" & _endDate & "' and a.status_id=a_s.status_id and a_s.status_id!=1" & _
                " and a.service_type_id=s.service_type_id group by s.description, a_s.description, a.start_dt "
                sqlStr2 = "union all select s.description , 'Missed', count(*), datepart(dw, a.start_dt) weekday from appointments a , service_type s" & _
                " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.service_type_id=s.service_type_id and a.start_dt<getdate()" & _
                " and a.status_id is NULL group by s.description, a.start_dt  "
                sqlStrNew = "union all select s.description , 'New', count(*), datepart(dw, a.start_dt) weekday  from appointments a, service_type s" & _
                " where a.create_dt between '" & startDate & "' and '" & _endDate & "'" & " and a.service_type_id=s.service_type_id group by s.description, a.start_dt  "
                sqlOrderBy = " order by 1,2 "
            End If
            unionDesc = sqlStr & sqlStr2 & sqlStrNew & sqlOrderBy
            command.CommandTimeout = 90
            command.CommandText = unionDesc
            command.Connection = gDBConnection1
            command.CommandType = CommandType.Text
            dr = command.ExecuteReader()
            Do While dr.Read()
                rowName = sNullToEmpty(dr("nam"))
                ' Flushes the previous name's 28 weekday counts and its totals, then zeroes all of
                ' them. Resetting the totals here is what makes them per-name values.
                If rowName <> UName And UName <> "" Then
                    breakByRow = ds.AppointmentDataByWeek.NewRow()
                    breakByRow("MondayCompleted") = CompMon
                    breakByRow("MondayCancelled") = CnlMon
                    breakByRow("MondayNew") = NewMon
                    breakByRow("MondayMissed") = MissMon
                    breakByRow("TuesdayCompleted") = CompTue
                    breakByRow("TuesdayCancelled") = CnlTue
                    breakByRow("TuesdayNew") = NewTue
                    breakByRow("TuesdayMissed") = MissTue
                    breakByRow("WednesdayCompleted") = CompWed
                    breakByRow("WednesdayCancelled") = CnlWed
                    breakByRow("WednesdayNew") = NewWed
                    breakByRow("WednesdayMissed") = MissWed
                    breakByRow("ThursdayCompleted") = CompThurs
                    breakByRow("ThursdayCancelled") = CnlThurs
                    breakByRow("ThursdayNew") = NewThurs
                    breakByRow("ThursdayMissed") = MissThurs
                    breakByRow("FridayCompleted") = CompFri
                    breakByRow("FridayCancelled") = CnlFri
                    breakByRow("FridayNew") = NewFri
                    breakByRow("FridayMissed") = MissFri
                    breakByRow("SaturdayCompleted") = SatComp
                    breakByRow("SaturdayCancelled") = SatCnl
                    breakByRow("SaturdayNew") = SatNew
                    breakByRow("SaturdayMissed") = SatMiss
                    breakByRow("SundayCompleted") = SunComp
                    breakByRow("SundayCancelled") = SunCnl
                    breakByRow("SundayNew") = SunNew
                    breakByRow("SundayMissed") = SunMiss
                    breakByRow("breakby") = UName
                    breakByRow("TotalCompleted") = totalCompleted
                    breakByRow("TotalCancelled") = totalCancelled
                    breakByRow("TotalNew") = totalNew
                    breakByRow("TotalMissed") = totalMissed
                    ds.AppointmentDataByWeek.AddAppointmentDataByWeekRow(breakByRow)
                    CompMon = 0
                    MissMon = 0
                    CnlMon = 0
                    NewMon = 0
                    CompTue = 0
                    CnlTue = 0
                    NewTue = 0
                    MissTue = 0
                    CompWed = 0
                    CnlWed = 0
                    NewWed = 0
                    MissWed = 0
                    CompThurs = 0
                    CnlThurs = 0
                    NewThurs = 0
                    MissThurs = 0
                    CompFri = 0
                    CnlFri = 0
                    NewFri = 0
                    MissFri = 0
                    SatComp = 0
                    SatCnl = 0
                    SatNew = 0
                    SatMiss = 0
                    SunComp = 0
                    SunCnl = 0
                    SunNew = 0
                    SunMiss = 0
                    totalCancelled = 0
                    totalCompleted = 0
                    totalMissed = 0
                    totalNew = 0
                End If
                ' With SQL Server's default DATEFIRST of 7, datepart(dw) gives 1 for Sunday
                ' through 7 for Saturday. Subtracting 1 maps Sunday to 0, Monday to 1 and Saturday
                ' to 6, matching the cases below.
                Select Case intNullToEmpty(dr("weekday")) - 1
                    Case 1
                        If sNullToEmpty(dr("description")) = "Completed" Then
                            CompMon += intNullToEmpty(dr("cnt"))
                            totalCompleted += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Cancelled" Then
                            CnlMon += intNullToEmpty(dr("cnt"))
                            totalCancelled += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Missed" Then
                            MissMon += intNullToEmpty(dr("cnt"))
                            totalMissed += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "New" Then
                            NewMon += intNullToEmpty(dr("cnt"))
                            totalNew += intNullToEmpty(dr("cnt"))
                        End If
                    Case 2
                        If sNullToEmpty(dr("description")) = "Completed" Then
                            CompTue += intNullToEmpty(dr("cnt"))
                            totalCompleted += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Cancelled" Then
                            CnlTue += intNullToEmpty(dr("cnt"))
                            totalCancelled += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Missed" Then
                            MissTue += intNullToEmpty(dr("cnt"))
                            totalMissed += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "New" Then
                            NewTue += intNullToEmpty(dr("cnt"))
                            totalNew += intNullToEmpty(dr("cnt"))
                        End If
                    Case 3
                        If sNullToEmpty(dr("description")) = "Completed" Then
                            CompWed += intNullToEmpty(dr("cnt"))
                            totalCompleted += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Cancelled" Then
                            CnlWed += intNullToEmpty(dr("cnt"))
                            totalCancelled += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Missed" Then
                            MissWed += intNullToEmpty(dr("cnt"))
                            totalMissed += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "New" Then
                            NewWed += intNullToEmpty(dr("cnt"))
                            totalNew += intNullToEmpty(dr("cnt"))
                        End If
                    Case 4
                        If sNullToEmpty(dr("description")) = "Completed" Then
                            CompThurs += intNullToEmpty(dr("cnt"))
                            totalCompleted += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Cancelled" Then
                            CnlThurs += intNullToEmpty(dr("cnt"))
                            totalCancelled += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Missed" Then
                            MissThurs += intNullToEmpty(dr("cnt"))
                            totalMissed += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "New" Then
                            NewThurs += intNullToEmpty(dr("cnt"))
                            totalNew += intNullToEmpty(dr("cnt"))
                        End If
                    Case 5
                        If sNullToEmpty(dr("description")) = "Completed" Then
                            CompFri += intNullToEmpty(dr("cnt"))
                            totalCompleted += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Cancelled" Then
                            CnlFri += intNullToEmpty(dr("cnt"))
                            totalCancelled += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Missed" Then
                            MissFri += intNullToEmpty(dr("cnt"))
                            totalMissed += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "New" Then
                            NewFri += intNullToEmpty(dr("cnt"))
                            totalNew += intNullToEmpty(dr("cnt"))
                        End If
                    Case 6
                        If sNullToEmpty(dr("description")) = "Completed" Then
                            SatComp += intNullToEmpty(dr("cnt"))
                            totalCompleted += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Cancelled" Then
                            SatCnl += intNullToEmpty(dr("cnt"))
                            totalCancelled += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Missed" Then
                            SatMiss += intNullToEmpty(dr("cnt"))
                            totalMissed += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "New" Then
                            SatNew += intNullToEmpty(dr("cnt"))
                            totalNew += intNullToEmpty(dr("cnt"))
                        End If
                    ' Sunday arrives as 0 after the subtraction above. A weekday of NULL would
                    ' become -1 and match no case, so that row is left out of every count.
                    Case 0
                        If sNullToEmpty(dr("description")) = "Completed" Then
                            SunComp += intNullToEmpty(dr("cnt"))
                            totalCompleted += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Cancelled" Then
                            SunCnl += intNullToEmpty(dr("cnt"))
                            totalCancelled += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "Missed" Then
                            SunMiss += intNullToEmpty(dr("cnt"))
                            totalMissed += intNullToEmpty(dr("cnt"))
                        End If
                        If sNullToEmpty(dr("description")) = "New" Then
                            SunNew += intNullToEmpty(dr("cnt"))
                            totalNew += intNullToEmpty(dr("cnt"))
                        End If
                End Select
                ' Stored after the weekday update so the next row can tell when the name changes.
                UName = sNullToEmpty(dr("nam"))
            Loop
            dr.Close()
            command.Parameters.Clear()
            ' The final name is flushed here. Column names in lower case still resolve because
            ' DataRow lookup by name falls back to a case-insensitive match.
            breakByRow = ds.AppointmentDataByWeek.NewRow()
            breakByRow("mondayCompleted") = CompMon
            breakByRow("mondayCancelled") = CnlMon
            breakByRow("mondayNew") = NewMon
            breakByRow("mondayMissed") = MissMon
            breakByRow("tuesdayCompleted") = CompTue
            breakByRow("tuesdayCancelled") = CnlTue
            breakByRow("tuesdayNew") = NewTue
            breakByRow("tuesdayMissed") = MissTue
            breakByRow("wednesdayCompleted") = CompWed
            breakByRow("wednesdayCancelled") = CnlWed
            breakByRow("wednesdayNew") = NewWed
            breakByRow("wednesdayMissed") = MissWed
            breakByRow("thursdayCompleted") = CompThurs
            breakByRow("thursdayCancelled") = CnlThurs
            breakByRow("thursdayNew") = NewThurs
            breakByRow("thursdayMissed") = MissThurs
            breakByRow("fridayCompleted") = CompFri
            breakByRow("fridayCancelled") = CnlFri
            breakByRow("fridayNew") = NewFri
            breakByRow("fridayMissed") = MissFri
            breakByRow("saturdayCompleted") = SatComp
            breakByRow("saturdayCancelled") = SatCnl
            breakByRow("saturdayNew") = SatNew
            breakByRow("saturdayMissed") = SatMiss
            breakByRow("sundayCompleted") = SunComp
            breakByRow("sundayCancelled") = SunCnl
            breakByRow("sundayNew") = SunNew
            breakByRow("sundayMissed") = SunMiss
            breakByRow("breakby") = UName
            breakByRow("TotalCompleted") = totalCompleted
            breakByRow("TotalCancelled") = totalCancelled
            breakByRow("TotalNew") = totalNew
            breakByRow("TotalMissed") = totalMissed
            ds.AppointmentDataByWeek.AddAppointmentDataByWeekRow(breakByRow)
        Catch ex As Exception
            MessageBox.Show("SCH 002 Error. Failed to retrieve report data.")
            MessageBox.Show(ex.ToString)
        End Try
        ' Bound and previewed in landscape like the other appointment reports.
        c1WeekDayReport.DataSource.Recordset = ds.AppointmentDataByWeek
        PrintPreview.Document = c1WeekDayReport
        PrintPreview.PreviewPane.PageSettings.Landscape = True
        PrintPreview.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.ActualSize

    End Sub
    ''' <summary>
    ''' Lists each completed appointment (status id 2) with patient and check-out date, grouped by a
    ''' break-by value. Each reader row becomes one AppointmentData row, written one iteration late,
    ''' and a count decides whether the totals fields are shown.
    ''' </summary>
    Private Sub RunCompletedApptsReport()
        Dim command As New SqlClient.SqlCommand
        Dim unionDesc, sqlStr As String
        Dim _dt As DateTime
        Dim breakByRow As DataRow
        Dim dr As SqlClient.SqlDataReader
        Dim ds As New ReportDataSet
        Dim Completed As String = ""
        Dim patientFirstAndLastName As String = ""
        Dim BreakByUserName As String = ""
        Dim sqlOrderBy As String = ""
        Dim totalCount As Integer = 0
        Dim startDate As String
        sqlStr = ""
        ' Same date preparation as the other appointment reports.
        _dt = CType(_endDate, Date)
        breakByRow = ds.OfficeData.NewRow()
        breakByRow("name") = "Officename"
        ds.OfficeData.AddOfficeDataRow(breakByRow)
        c1CompletedApptsReport.Fields("lblRptCode").Text = "SCH 003"
        c1CompletedApptsReport.Fields("lblTitle").Text = "Sample Wellness Practice"
        c1CompletedApptsReport.Fields("pageHeader").Text = "Completed Appointments"
        c1CompletedApptsReport.Fields("lblPrintDate").Text = "Print Date: " & Now().ToString("MM/dd/yyyy  h:mm tt")
        c1CompletedApptsReport.Fields("dtpFromTo").Text = _startDate & "  -  " & _endDate
        _endDate = _dt.AddDays(1).ToShortDateString
        startDate = Replace(_startDate, "'", "''")

        Try
            If _reportBy = 1 Then
                c1CompletedApptsReport.Fields("lblBreakBy").Text = "Provider"
                ' In this mode the first column is the patient name and the second the provider,
                ' so order by 2,1 sorts by provider, then patient. In the other two modes the
                ' first column is the visit or service description.
                sqlStr = "select p.first_name + ' ' + p.last_name nam, pro.first_name+' '+pro.last_name pro_name,a_s.description, a.check_out_time" & _
                " from appointment_status a_s, patient p, appointments a ,providers pro" & _
                " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a_s.status_id=2" & _
                " and a.status_id=a_s.status_id and a.patient_id=p.patient_id and a.provider_id=pro.provider_id group by pro.first_name, pro.last_name,p.last_name, p.first_name, a_s.description, a.check_out_time "
                sqlOrderBy = " order by 2,1 "
            ElseIf _reportBy = 2 Then
                c1CompletedApptsReport.Fields("lblBreakBy").Text = "Visit Type"
                ' In the visit and service modes the description is aliased pro_name, so the loop
                ' below reads the break-by value from pro_name in all three modes.
                sqlStr = "select v.description pro_name, a_s.description, p.first_name + ' ' + p.last_name nam, a.check_out_time" & _
                " from appointments a, appointment_status a_s, visit_type v, patient p" &
                " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a_s.status_id=2" & _
                " and a.visit_type_id=v.visit_type_id and a.status_id=a_s.status_id and a.patient_id=p.patient_id" & _
                " group by v.description, a_s.description, p.first_name, p.last_name, a.check_out_time "
                sqlOrderBy = " order by 1,2 "
            ElseIf _reportBy = 3 Then
                c1CompletedApptsReport.Fields("lblBreakBy").Text = "Service Type"
                sqlStr = "select s.description pro_name,p.first_name + ' ' + p.last_name nam, a_s.description, a.check_out_time" & _
                " from appointment_status a_s, patient p, appointments a, service_type s" & _
                " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a_s.status_id=2" & _
                " and a.service_type_id=s.service_type_id and a.status_id=a_s.status_id and a.patient_id=p.patient_id group by s.description, a_s.description, p.first_name, p.last_name, a.check_out_time "
                sqlOrderBy = " order by 1,2 "
            End If
            unionDesc = sqlStr & sqlOrderBy
            command.CommandTimeout = 90
            command.CommandText = unionDesc
            command.Connection = gDBConnection1
            command.CommandType = CommandType.Text
            dr = command.ExecuteReader()
            ' Each row is written on the following iteration: the values captured from row N are
            ' added when row N+1 is read, and the last row is added after the loop.
            Do While dr.Read()
                If BreakByUserName <> "" Then
                    breakByRow = ds.AppointmentData.NewRow()
                    breakByRow("Completed") = Completed
                    breakByRow("breakby") = BreakByUserName
                    breakByRow("PatientName") = patientFirstAndLastName
                    ' The text makes the total's label name its own group, such as "Total
                    ' Completed for Visit A".
                    breakByRow("TotalCompleted") = "Total Completed for " & BreakByUserName
                    ds.AppointmentData.AddAppointmentDataRow(breakByRow)
                    Completed = ""
                    patientFirstAndLastName = ""
                End If
                ' The where clause already restricts to status id 2; the description test
                ' additionally needs its text to be exactly "Completed".
                If sNullToEmpty(dr("description")) = "Completed" Then
                    ' Only the date part of the check-out time is kept, as a short date string.
                    Completed = dtNullToEmpty(dr("check_out_time")).ToShortDateString
                    patientFirstAndLastName = sNullToEmpty(dr("nam"))
                    totalCount = totalCount + 1
                End If
                BreakByUserName = sNullToEmpty(dr("pro_name"))
            Loop
            dr.Close()
            command.Parameters.Clear()
            ' Adds the final pending row. With no data it adds a row with empty fields, and the
            ' test below hides the count fields.
            breakByRow = ds.AppointmentData.NewRow()
            breakByRow("Completed") = Completed
            breakByRow("PatientName") = patientFirstAndLastName
            breakByRow("breakby") = BreakByUserName
            breakByRow("TotalCompleted") = "Total Completed for " & BreakByUserName
            ' With no completed rows the count labels are hidden and the total label says so,
            ' leaving the single empty row to print.
            If totalCount < 1 Then
                c1CompletedApptsReport.Fields("lblCompleted").Visible = False
                c1CompletedApptsReport.Fields("countfield").Visible = False
                c1CompletedApptsReport.Fields("totalCountField").Visible = False
                c1CompletedApptsReport.Fields("lblTotalCompleted").Text = "No Known Completed Appointments."
            End If
            ds.AppointmentData.AddAppointmentDataRow(breakByRow)
        Catch ex As Exception
            MessageBox.Show("SCH 003 Error. Failed to retrieve report data.")
            MessageBox.Show(ex.ToString)
        End Try

        c1CompletedApptsReport.DataSource.Recordset = ds.AppointmentData
        PrintPreview.Document = c1CompletedApptsReport
        PrintPreview.PreviewPane.PageSettings.Landscape = True
        PrintPreview.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.ActualSize
    End Sub
    ''' <summary>
    ''' Lists appointments with no status whose start is already past, with patient contact details,
    ''' grouped by break-by value. It uses the same one-row-late writing pattern and empty-result
    ''' handling as the completed report.
    ''' </summary>
    Private Sub RunMissedApptsReport()
        Dim command As New SqlClient.SqlCommand
        Dim _dt As DateTime
        Dim unionDesc, sqlStr As String
        Dim dr As SqlClient.SqlDataReader
        Dim breakByRow As DataRow
        Dim ds As New ReportDataSet
        Dim Missed As String = ""
        Dim Contact As String = ""
        Dim patientFirstAndLastName As String = ""
        Dim BreakByUserName As String = ""
        Dim sqlOrderBy As String = ""
        Dim totalCount As Integer = 0
        Dim startDate As String
        sqlStr = ""
        _dt = CType(_endDate, Date)
        breakByRow = ds.OfficeData.NewRow()
        breakByRow("name") = "Officename"
        ds.OfficeData.AddOfficeDataRow(breakByRow)
        c1MissedApptsReport.Fields("lblRptCode").Text = "SCH 004"
        c1MissedApptsReport.Fields("lblTitle").Text = "Sample Wellness Practice"
        c1MissedApptsReport.Fields("pageHeader").Text = "Missed Appointments"
        c1MissedApptsReport.Fields("lblPrintDate").Text = "Print Date: " & Now().ToString("MM/dd/yyyy  h:mm tt")
        c1MissedApptsReport.Fields("dtpFromTo").Text = _startDate & "  -  " & _endDate
        _endDate = _dt.AddDays(1).ToShortDateString
        startDate = Replace(_startDate, "'", "''")
        Try
            If _reportBy = 1 Then
                c1MissedApptsReport.Fields("lblBreakBy").Text = "Provider"
                ' Status is the literal 'Missed' in every mode, so the test in the loop matches
                ' every row.
                sqlStr = "select pro.first_name+' '+pro.last_name pro_name, p.first_name + ' ' + p.last_name nam, 'Missed' status, " & _
                "a.start_dt, p.phone_1,p.address_1,p.city,p.state,p.zip from appointments a , patient p, providers pro" & _
                " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.patient_id=p.patient_id and a.provider_id=pro.provider_id" & _
                " and a.start_dt<getdate() and a.status_id is NULL group by pro.first_name, pro.last_name, p.last_name, p.first_name,a.start_dt, p.phone_1,p.address_1,p.city,p.state,p.zip "
                sqlOrderBy = " order by 1,2 "
            ElseIf _reportBy = 2 Then
                c1MissedApptsReport.Fields("lblBreakBy").Text = "Visit Type"
                sqlStr = "select v.description pro_name,p.first_name+' '+p.last_name nam, 'Missed' status, a.start_dt,p.phone_1,p.address_1,p.city,p.state,p.zip" & _
                " from appointments a, visit_type v ,patient p where a.start_dt between '" & startDate & "' and '" & _endDate & "' " & _
                " and a.visit_type_id=v.visit_type_id and a.patient_id=p.patient_id and a.start_dt<getdate()" & _
                "and a.status_id is NULL group by v.description, p.first_name,p.last_name, p.phone_1, a.start_dt,p.address_1,p.city,p.state,p.zip "
                sqlOrderBy = " order by 1,2 "
            ElseIf _reportBy = 3 Then
                c1MissedApptsReport.Fields("lblBreakBy").Text = "Service Type"
                sqlStr = "select s.description pro_name, p.first_name+' '+p.last_name nam, 'Missed' status, a.start_dt, p.phone_1,p.address_1,p.city,p.state,p.zip" & _
                " from appointments a , service_type s, patient p" & _
                " where a.start_dt between '" & startDate & "' and '" & _endDate & "' and a.service_type_id=s.service_type_id and a.patient_id=p.patient_id" & _
                " and a.start_dt<getdate() and a.status_id is NULL group by s.description, p.first_name, p.last_name, p.phone_1, a.start_dt,p.address_1,p.city,p.state,p.zip  "
                sqlOrderBy = " order by 1,2 "
            End If
            unionDesc = sqlStr & sqlOrderBy
            command.CommandTimeout = 90
            command.CommandText = unionDesc
            command.Connection = gDBConnection1
            command.CommandType = CommandType.Text
            dr = command.ExecuteReader()
            Do While dr.Read()
                ' The pending row from the previous read is written before the current row's
                ' values replace it.
                If BreakByUserName <> "" Then
                    breakByRow = ds.AppointmentData.NewRow()
                    breakByRow("Missed") = Missed
                    breakByRow("breakby") = BreakByUserName
                    breakByRow("Contact") = Contact
                    breakByRow("PatientName") = patientFirstAndLastName
                    breakByRow("TotalMissed") = "Total Missed for " & BreakByUserName
                    ds.AppointmentData.AddAppointmentDataRow(breakByRow)
                    Missed = ""
                    patientFirstAndLastName = ""
                End If
                If sNullToEmpty(dr("status")) = "Missed" Then
                    Missed = dtNullToEmpty(dr("start_dt")).ToShortDateString
                    ' Contact is a three-line block: street, then city, state and zip, then phone.
                    ' It is not cleared after a flush, although the next read overwrites it.
                    Contact = sNullToEmpty(dr("address_1")) & vbNewLine & sNullToEmpty(dr("city")) & ", " & sNullToEmpty(dr("state")) & " " & sNullToEmpty(dr("zip")) & vbNewLine & sNullToEmpty(dr("phone_1"))
                    patientFirstAndLastName = sNullToEmpty(dr("nam"))
                    totalCount = totalCount + 1
                End If
                BreakByUserName = sNullToEmpty(dr("pro_name"))
            Loop
            dr.Close()
            command.Parameters.Clear()
            ' The last pending row, added after the loop.
            breakByRow = ds.AppointmentData.NewRow()
            breakByRow("Missed") = Missed
            breakByRow("breakby") = BreakByUserName
            breakByRow("Contact") = Contact
            breakByRow("PatientName") = patientFirstAndLastName
            breakByRow("TotalMissed") = "Total Missed for " & BreakByUserName
            ' When nothing was missed, the counts are hidden and the total label reads "No Known
            ' Missed Appointments.".
            If totalCount < 1 Then
                c1MissedApptsReport.Fields("lblMissed").Visible = False
                c1MissedApptsReport.Fields("countfield").Visible = False
                c1MissedApptsReport.Fields("totalCountField").Visible = False
                c1MissedApptsReport.Fields("lblTotalMissed").Text = "No Known Missed Appointments."
            End If
            ds.AppointmentData.AddAppointmentDataRow(breakByRow)
        Catch ex As Exception
            MessageBox.Show("SCH 004 Error. Failed to retrieve report data.")
            MessageBox.Show(ex.ToString)
        End Try

        c1MissedApptsReport.DataSource.Recordset = ds.AppointmentData
        PrintPreview.Document = c1MissedApptsReport
        PrintPreview.PreviewPane.PageSettings.Landscape = True
        PrintPreview.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.ActualSize
    End Sub
    ''' <summary>
    ''' Lists appointments with status id 3 and their patient contact details, filling the
    ''' c1MissedApptsReport layout. Cancelled data goes into its Missed and TotalMissed columns and
    ''' the headings are retitled. This method has no Try, so a query failure propagates to the Load
    ''' handler.
    ''' </summary>
    Private Sub RunCancelledApptsReport()

        Dim unionDesc, sqlStr As String
        Dim _dt As DateTime
        Dim breakByRow As DataRow
        Dim dr As SqlClient.SqlDataReader
        Dim ds As New ReportDataSet
        Dim Missed As String = ""
        Dim Contact As String = ""
        Dim patientFirstAndLastName As String = ""
        Dim BreakByUserName As String = ""
        Dim sqlOrderBy As String = ""
        Dim totalCount As Integer = 0
        Dim startDate As String
        sqlStr = ""
        ' Same date preparation as the other appointment reports.
        _dt = CType(_endDate, Date)
        breakByRow = ds.OfficeData.NewRow()
        breakByRow("name") = "Officename"
        ds.OfficeData.AddOfficeDataRow(breakByRow)
        ' Each of these headings is set on c1MissedApptsReport, the report this method binds at
        ' the end.
        c1MissedApptsReport.Fields("lblRptCode").Text = "SCH 005"
        c1MissedApptsReport.Fields("lblTitle").Text = "Sample Wellness Practice"
        c1MissedApptsReport.Fields("pageHeader").Text = "Cancelled Appointments"
        c1MissedApptsReport.Fields("lblPrintDate").Text = "Print Date: " & Now().ToString("MM/dd/yyyy  h:mm tt")
        c1MissedApptsReport.Fields("dtpFromTo").Text = _startDate & "  -  " & _endDate
        _endDate = _dt.AddDays(1).ToShortDateString
        startDate = Replace(_startDate, "'", "''")
        If _reportBy = 1 Then
            c1MissedApptsReport.Fields("lblBreakBy").Text = "Provider"
            sqlStr = "select pro.first_name+' '+pro.last_name pro_name, p.first_name + ' ' + p.last_name nam, " & _
            "a_s.description status, a.start_dt, p.phone_1,p.address_1,p.city,p.state,p.zip from appointments a , patient p, providers pro, appointment_status a_s" & _
            " where a.start_dt between  '" & startDate & "' and '" & _endDate & "' and a.patient_id=p.patient_id and a.provider_id=pro.provider_id " & _
            "and a.status_id=a_s.status_id and a_s.status_id=3 group by pro.first_name, pro.last_name, p.last_name, p.first_name,a.start_dt, p.phone_1,a_s.description,p.address_1,p.city,p.state,p.zip "
            sqlOrderBy = " order by 1,2 "
        ElseIf _reportBy = 2 Then
            c1MissedApptsReport.Fields("lblBreakBy").Text = "Visit Type"
            sqlStr = "select v.description pro_name,p.first_name+' '+p.last_name nam, a_s.description status, a.start_dt,p.phone_1," & _
            "p.address_1,p.city,p.state,p.zip from appointments a, visit_type v ,patient p, appointment_status a_s where a.start_dt " & _
            "between '" & startDate & "' and '" & _endDate & "' and a.visit_type_id=v.visit_type_id and a.patient_id=p.patient_id and a.status_id=a_s.status_id and a_s.status_id=3 " & _
            "group by v.description, p.first_name,p.last_name,a_s.description, p.phone_1, a.start_dt,p.address_1,p.city,p.state,p.zip "
            sqlOrderBy = " order by 1,2 "
        ElseIf _reportBy = 3 Then
            c1MissedApptsReport.Fields("lblBreakBy").Text = "Service Type"
            sqlStr = "select s.description pro_name, p.first_name+' '+p.last_name nam, a_s.description status, a.start_dt, p.phone_1, " & _
            "p.address_1,p.city,p.state,p.zip from appointments a , service_type s, patient p, appointment_status a_s where a.start_dt between '" & startDate & "' and " & _
            "'" & _endDate & "' and a.service_type_id=s.service_type_id and a.patient_id=p.patient_id and a_s.status_id=3 and a.status_id=a_s.status_id group by s.description, p.first_name, p.last_name," & _
            "a_s.description, p.phone_1, a.start_dt,p.address_1,p.city,p.state,p.zip "
            sqlOrderBy = " order by 1,2 "
        End If
        unionDesc = sqlStr & sqlOrderBy
        ' Runs the query through dbHelper instead of a hand-built SqlCommand, so the 90-second
        ' timeout used by the other reports is not set here.
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, unionDesc)
        Do While dr.Read()
            ' Same one-row-late writing as the missed report; the variable named Missed holds the
            ' cancellation date.
            If BreakByUserName <> "" Then
                breakByRow = ds.AppointmentData.NewRow()
                breakByRow("Missed") = Missed
                breakByRow("breakby") = BreakByUserName
                breakByRow("Contact") = Contact
                breakByRow("PatientName") = patientFirstAndLastName
                breakByRow("TotalMissed") = "Total Cancelled for " & BreakByUserName
                ds.AppointmentData.AddAppointmentDataRow(breakByRow)
                Missed = ""
                patientFirstAndLastName = ""
            End If
            ' Only rows whose status description text is exactly "Cancelled" fill the pending
            ' values and the count.
            If sNullToEmpty(dr("status")) = "Cancelled" Then
                Missed = dtNullToEmpty(dr("start_dt")).ToShortDateString
                Contact = sNullToEmpty(dr("address_1")) & vbNewLine & sNullToEmpty(dr("city")) & ", " & sNullToEmpty(dr("state")) & " " & sNullToEmpty(dr("zip")) & vbNewLine & sNullToEmpty(dr("phone_1"))
                patientFirstAndLastName = sNullToEmpty(dr("nam"))
                totalCount = totalCount + 1
            End If
            BreakByUserName = sNullToEmpty(dr("pro_name"))
        Loop
        dr.Close()
        breakByRow = ds.AppointmentData.NewRow()
        breakByRow("Missed") = Missed
        breakByRow("breakby") = BreakByUserName
        breakByRow("Contact") = Contact
        breakByRow("PatientName") = patientFirstAndLastName
        breakByRow("TotalMissed") = "Total Cancelled for " & BreakByUserName
        ' Replaces the missed report's total label. It is overwritten again just below when no
        ' cancellations were found.
        c1MissedApptsReport.Fields("lblTotalMissed").Text = "Total Cancelled"
        If totalCount < 1 Then
            c1MissedApptsReport.Fields("lblMissed").Visible = False
            c1MissedApptsReport.Fields("countfield").Visible = False
            c1MissedApptsReport.Fields("totalCountField").Visible = False
            c1MissedApptsReport.Fields("lblTotalMissed").Text = "No Known Cancelled Appointments."
        End If
        ds.AppointmentData.AddAppointmentDataRow(breakByRow)
        c1MissedApptsReport.DataSource.Recordset = ds.AppointmentData
        PrintPreview.Document = c1MissedApptsReport
        PrintPreview.PreviewPane.PageSettings.Landscape = True
        PrintPreview.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.ActualSize
    End Sub
    ''' <summary>
    ''' Builds a label sheet from 25 rows of one fixed address block and sizes the c1Labels layout
    ''' and detail section from _labelType. Each label's cell is its size plus the gap to the next
    ''' label.
    ''' </summary>
    Private Sub Labels()
        Dim ct As Integer = 0
        Dim ds As New ReportDataSet
        Dim breakByRow As DataRow = Nothing
        ' Adds exactly 25 LabelData rows, each with the same three-line address.
        While ct < 25
            breakByRow = ds.LabelData.NewRow()
            breakByRow("Address") = "Jane Roe " & vbNewLine & "100 Sample Street, Anytown XX 00001 " & vbNewLine & "Othertown, XX 00002"
            ds.LabelData.AddLabelDataRow(breakByRow)
            ct = ct + 1
        End While
        c1Labels.DataSource.Recordset = ds.LabelData
        With c1Labels.Layout
            ' IIf evaluates both enum values and returns an Object, which is converted to the
            ' Orientation type on assignment.
            .Orientation = IIf(_labelType._portrait, C1.C1Report.OrientationEnum.Portrait, C1.C1Report.OrientationEnum.Landscape)
            .MarginLeft = _labelType._mleft
            .MarginTop = _labelType._mtop
            .MarginRight = _labelType._mright
            ' The bottom margin is half the top margin, not a separate setting. For example, a top
            ' margin of 720 gives 360.
            .MarginBottom = _labelType._mtop / 2
            ' Width holds one label plus its horizontal gap. With Columns set to _across and
            ' ColumnLayout Across, labels fill each row left to right.
            .Width = _labelType._wid + _labelType._xspc
            .Columns = _labelType._across
            .ColumnLayout = C1.C1Report.ColumnLayoutEnum.Across
            .LabelSpacingX = _labelType._xspc
            .LabelSpacingY = _labelType._yspc
        End With
        ' The detail section is fixed in size, neither growing nor shrinking, so every label takes
        ' the same cell whatever its text.
        With c1Labels.Sections(C1.C1Report.SectionTypeEnum.Detail)
            .Visible = True
            .CanGrow = False
            .CanShrink = False
            ' Example: a label height of 1440 with a vertical gap of 180 gives a 1620-high
            ' section, one label plus the gap below it.
            .Height = _labelType._hei + _labelType._yspc
        End With

        PrintPreview.Document = c1Labels
        PrintPreview.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.ActualSize

    End Sub
    ''' <summary>
    ''' Builds a fresh C1PrintDocument for either the receipt or the payment history and then sets
    ''' page settings. These settings are applied after the builders run and override what they
    ''' leave in place.
    ''' </summary>
    Private Sub RunReciept()
        Dim doc As New C1.C1Preview.C1PrintDocument
        If _rptType = ReportType.Reciept Then
            CreateReciept(doc)
        Else
            RunPaymentHistory(doc)
        End If
        ' bShowDxCodesAsCol is set while CreateReciept runs, so this test only means something
        ' after that call. The four diagnosis columns are why the receipt turns landscape.
        If bShowDxCodesAsCol And _rptType = ReportType.Reciept Then
            doc.PageLayout.PageSettings.Landscape = True
            doc.PageLayout.PageSettings.TopMargin = "0.5in"
        ElseIf _rptType = ReportType.PaymentHistory Then
            doc.PageLayout.PageSettings.TopMargin = "0.5in"
            doc.PageLayout.PageSettings.RightMargin = "0.5in"
            doc.PageLayout.PageSettings.LeftMargin = "0.5in"
        End If
        PrintPreview.Document = doc
        PrintPreview.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.ActualSize
    End Sub
    ''' <summary>
    ''' Prints a receipt for one payment. It reads the display switches, lays out a header table
    ''' whose column positions depend on them, loads the payment's detail lines into fgBilledCodes
    ''' and fgPayments, and writes one table line per billed code. CalculateTotals then supplies the
    ''' summary rows, and the office, patient, date of service and optional footer texts are added
    ''' around the table.
    ''' </summary>
    Private Sub CreateReciept(ByVal doc As C1.C1Preview.C1PrintDocument)
        Dim dr As System.Data.SqlClient.SqlDataReader = Nothing
        Dim i, j As Integer
        Dim para As C1.C1Preview.RenderParagraph
        Dim footerHeightStr, strSql As String
        Dim DESCRIPTIONCOL As Integer
        Dim CodeCol As Integer
        Dim dxCodeCol1, dxCodeCol2, dxCodeCol3, dxCodeCol4 As Integer
        Dim fgrow As C1.Win.C1FlexGrid.Row
        Dim payTotalPrice As Double = 0.0
        Dim unitCount As Integer = 0
        Dim amount As Double = 0.0
        Dim codeDescEntry As String = ""
        Dim codeDescription As String = ""
        Dim QuanitityCol As Integer
        Dim PriceCol As Integer
        Dim amountCol As Integer
        Dim footer As New C1.C1Preview.RenderArea
        Dim pageFooter As C1.C1Preview.RenderArea
        Dim c As Integer = 0
        Dim grp1 As C1.C1Preview.UserCellGroup
        Dim table1 As C1.C1Preview.RenderTable
        Dim tblCol, tblRow, row As Integer
        Dim arr(0) As Rectangle
        Dim officeName, doctorInfo, serviceDate, patientInfo, signature As C1.C1Preview.RenderField
        Dim footerHeightUnit As String

        officeName = New C1.C1Preview.RenderField
        doctorInfo = New C1.C1Preview.RenderField
        serviceDate = New C1.C1Preview.RenderField
        patientInfo = New C1.C1Preview.RenderField
        para = New C1.C1Preview.RenderParagraph(doc)
        pageFooter = New C1.C1Preview.RenderArea(doc)
        signature = New C1.C1Preview.RenderField
        table1 = New C1.C1Preview.RenderTable(doc)
        ' The table starts with rows 0 to 6 and columns 0 to tblCol pre-filled; billed lines are
        ' appended after these rows.
        tblRow = 6
        tblCol = 10
        ' Wide layout positions: description spans 0 to 2, code 3, diagnosis 4 to 7, quantity 8,
        ' unit price 9, amount 10. The narrow layout below moves quantity, price and amount down
        ' to 4, 5 and 6.
        DESCRIPTIONCOL = 0
        CodeCol = 3
        dxCodeCol1 = 4
        dxCodeCol2 = 5
        dxCodeCol3 = 6
        dxCodeCol4 = 7
        QuanitityCol = 8
        PriceCol = 9
        amountCol = 10
        footerHeightStr = ""
        footerHeightUnit = ""
        ' Reads every row of report_settings. Each column is compared with "Y", so any other
        ' value, including NULL, leaves that switch as it was.
        strSql = "select show_amount, show_unit_price, show_cpt_code, show_custom_msg, show_provider_info," & _
        "show_npi, show_license, show_next_visit_dt, show_consent, show_sales_tax, " & _
        " show_tax_rate, show_patient_signature, show_dxcodes_in_col, show_dxcodes_in_desc, show_dxCodes, footer_height,units_type from report_settings"
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)

        ' With several settings rows, a switch is on if any row says "Y", and the footer height
        ' comes from the last row read.
        Do While dr.Read()
            If sNullToEmpty(dr("show_amount")) = "Y" Then
                bShowAmount = True
            End If
            If sNullToEmpty(dr("show_unit_price")) = "Y" Then
                bShowUnitPrice = True
            End If
            If sNullToEmpty(dr("show_cpt_code")) = "Y" Then
                bShowCode = True
            End If
            If sNullToEmpty(dr("show_custom_msg")) = "Y" Then
                bShowCustomMsg = True
            End If
            If sNullToEmpty(dr("show_provider_info")) = "Y" Then
                bShowProviderInfo = True
            End If
            If sNullToEmpty(dr("show_npi")) = "Y" Then
                bShowNPI = True
            End If
            If sNullToEmpty(dr("show_license")) = "Y" Then
                bShowLicense = True
            End If
            If sNullToEmpty(dr("show_next_visit_dt")) = "Y" Then
                bShowNextVisitDt = True
            End If
            If sNullToEmpty(dr("show_consent")) = "Y" Then
                bShowConsent = True
            End If
            If sNullToEmpty(dr("show_sales_tax")) = "Y" Then
                bShowSalesTax = True
            End If
            If sNullToEmpty(dr("show_tax_rate")) = "Y" Then
                bShowTaxRate = True
            End If
            If sNullToEmpty(dr("show_patient_signature")) = "Y" Then
                bShowPatientSignature = True
            End If
            ' Diagnosis codes need show_dxcodes plus one placement. In-description wins when both
            ' placements are "Y".
            If sNullToEmpty(dr("show_dxcodes")) = "Y" Then
                If sNullToEmpty(dr("show_dxcodes_in_desc")) = "Y" Then
                    bShowDxCodesBelowDesc = True
                ElseIf sNullToEmpty(dr("show_dxcodes_in_col")) = "Y" Then
                    bShowDxCodesAsCol = True
                End If
            End If
            ' decNullToZero makes a NULL height read as zero, so this string is non-empty whenever
            ' a settings row exists. The footer height is applied only when units_type is also
            ' non-empty.
            footerHeightStr = decNullToZero(dr("footer_height")).ToString
            footerHeightUnit = sNullToEmpty(dr("units_type"))
        Loop
        dr.Close()
        'Dx Codes not shown in separate cols if false
        If bShowDxCodesAsCol = False Then
            ' Setting the diagnosis columns to 0 is harmless because they are read only when
            ' bShowDxCodesAsCol is True. The narrow layout then ends at column 6.
            dxCodeCol1 = 0
            dxCodeCol2 = 0
            dxCodeCol3 = 0
            dxCodeCol4 = 0
            QuanitityCol = 4
            PriceCol = 5
            amountCol = 6
            tblCol = 6
        End If

        ' Every cell in rows 0 to tblRow and columns 0 to tblCol gets a RenderText object, so the
        ' CType casts on header cells below find a RenderText.
        For i = 0 To tblRow
            For j = 0 To tblCol
                Dim cellText As New C1.C1Preview.RenderText(doc)
                table1.Cells(i, j).RenderObject = cellText
            Next
        Next

        ' Black 1pt grid lines are set on all, horizontal and vertical lines of the table.
        table1.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        table1.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        table1.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        'description col
        CType(table1.Cells(0, DESCRIPTIONCOL).RenderObject, C1.C1Preview.RenderText).Text = "Description"
        ' Description takes columns 0 to 2. If the code column is hidden it widens to 4 and covers
        ' column 3.
        table1.Cells(0, DESCRIPTIONCOL).SpanCols = 3
        CType(table1.Cells(0, CodeCol).RenderObject, C1.C1Preview.RenderText).Text = "Code"
        If bShowCode = False Then
            CType(table1.Cells(0, CodeCol).RenderObject, C1.C1Preview.RenderText).Text = ""
            table1.Cells(0, DESCRIPTIONCOL).SpanCols = 4
        End If
        If bShowDxCodesAsCol Then
            CType(table1.Cells(0, dxCodeCol1).RenderObject, C1.C1Preview.RenderText).Text = "Dx1"
            CType(table1.Cells(0, dxCodeCol2).RenderObject, C1.C1Preview.RenderText).Text = "Dx2"
            CType(table1.Cells(0, dxCodeCol3).RenderObject, C1.C1Preview.RenderText).Text = "Dx3"
            CType(table1.Cells(0, dxCodeCol4).RenderObject, C1.C1Preview.RenderText).Text = "Dx4"
        End If
        CType(table1.Cells(0, QuanitityCol).RenderObject, C1.C1Preview.RenderText).Text = "Quantity"
        CType(table1.Cells(0, PriceCol).RenderObject, C1.C1Preview.RenderText).Text = "Unit Price"
        CType(table1.Cells(0, amountCol).RenderObject, C1.C1Preview.RenderText).Text = "Amount"
        ' The header spans follow the line layout below. With no amounts, quantity spans three
        ' columns; with amounts but no unit price, quantity spans two and takes over the price
        ' column.
        If bShowAmount = False Then
            CType(table1.Cells(0, amountCol).RenderObject, C1.C1Preview.RenderText).Text = ""
            CType(table1.Cells(0, PriceCol).RenderObject, C1.C1Preview.RenderText).Text = ""
            table1.Cells(0, QuanitityCol).SpanCols = 3
        ElseIf bShowUnitPrice = False Then
            table1.Cells(0, QuanitityCol).SpanCols = 2
        End If

        ' A cell group over column 5, full height, centres its text both ways. Column 5 is the
        ' unit price in the narrow layout and the second diagnosis column in the wide one.
        arr(0) = New Rectangle(5, 0, 1, table1.Rows.Count)
        grp1 = New C1.C1Preview.UserCellGroup(arr)
        grp1.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        grp1.Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        table1.UserCellGroups.Add(grp1)
        arr = New Rectangle(0) {}
        ' The second group covers the whole header row and sets it in 12pt bold Arial, centred.
        arr(0) = New Rectangle(0, 0, table1.Cols.Count, 1)
        grp1 = New C1.C1Preview.UserCellGroup(arr)
        grp1.Style.Font = New Font("Arial", 12, FontStyle.Bold)
        grp1.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        grp1.Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        ' With both code and diagnosis columns the table has its widest content, so the header
        ' group and the table drop to 10pt.
        If bShowDxCodesAsCol And bShowCode Then
            grp1.Style.FontSize = 10
            table1.Style.FontSize = 10
        End If
        table1.UserCellGroups.Add(grp1)

        'Get paymentTotalPrice, Quantity, cpt code, taxable, pmt description
        fgBilledCodes.Rows.RemoveRange(0, fgBilledCodes.Rows.Count - 1)
        ' RemoveRange starts at 0 and removes Count - 1 rows, leaving one row in each grid. The
        ' readers below skip row 0, so that leftover row is never printed or totalled.
        fgPayments.Rows.RemoveRange(0, fgPayments.Rows.Count - 1)
        ' The payment id is an Integer formatted into the SQL text.
        strSql = "select appointment_id, fee_profile_id, payment_dt, case_id, tax_rate "
        strSql += " from patient_payment "
        strSql += " where payment_id = " & _paymentId.ToString
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        ' Only the first row is read. If the payment id has no row, these fields keep whatever
        ' values they already held.
        If dr.Read Then
            _appointmentId = intNullToEmpty(dr("appointment_id"))
            _feeProfileId = intNullToEmpty(dr("fee_profile_id"))
            _caseId = intNullToEmpty(dr("case_id"))
            PaymentDt = dtNullToEmpty(dr("payment_dt"))
            _taxRate = decNullToZero(dr("tax_rate"))
        End If
        dr.Close()
        ' The *= operator is the old T-SQL left outer join, so detail lines with no matching code
        ' still come back with NULL code columns. Ordering by detail_id keeps lines in entry
        ' order.
        strSql = "select a.units, a.amt, a.cpt_code_id, b.cpt_code, b.alternate_code, b.description, b.taxable, a.description payment_description " & _
                " from patient_payment_detail a, cpt_codes b"
        strSql += " where a.payment_id = " & _paymentId.ToString
        strSql += " and a.cpt_code_id *= b.cpt_code_id "
        strSql += " order by detail_id"
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        Do While dr.Read
            ' A positive code id marks a billed service. Anything else, including a NULL id read
            ' as zero, is treated as a payment line.
            If intNullToEmpty(dr("cpt_code_id")) > 0 Then
                'billed code
                fgrow = fgBilledCodes.Rows.Add
                fgBilledCodes(fgrow.Index, 0) = intNullToEmpty(dr("cpt_code_id"))
                fgBilledCodes(fgrow.Index, 1) = sNullToEmpty(dr("cpt_code"))
                fgBilledCodes(fgrow.Index, 2) = sNullToEmpty(dr("alternate_code"))
                fgBilledCodes(fgrow.Index, 3) = sNullToEmpty(dr("description"))
                fgBilledCodes(fgrow.Index, 4) = intNullToEmpty(dr("units"))
                fgBilledCodes(fgrow.Index, 5) = decNullToZero(dr("amt"))
                fgBilledCodes(fgrow.Index, 6) = sNullToEmpty(dr("taxable"))
            Else
                'Payment line
                fgrow = fgPayments.Rows.Add
                fgrow(0) = sNullToEmpty(dr("payment_description"))
                fgrow(1) = decNullToZero(dr("amt"))
            End If
        Loop
        dr.Close()

        'Populate billed codes...
        ' row is the last pre-filled row until a billed code is added below it.
        row = tblRow
        ' Walks the billed-code grid, skipping row 0, and appends one table line per code. Each
        ' line spans two table rows in most of its cells.
        For Each fgrow In fgBilledCodes.Rows
            If fgrow.Index > 0 Then
                codeDescription = fgrow(3)
                ' Prints the code when it is set and the alternate code otherwise. An empty code
                ' string counts as Nothing in this comparison, so the alternate code is used then.
                If Not fgrow(1) = Nothing Then
                    codeDescEntry = fgrow(1)
                Else
                    codeDescEntry = fgrow(2)
                End If
                payTotalPrice = fgrow(5)
                unitCount = fgrow(4)
                ' Amount is price times units, so 45.00 charged for 2 units prints 90.00. The
                ' amount column holds the unit price.
                amount = payTotalPrice * unitCount
                ' Row count is read afresh for each line, so each code lands below everything
                ' already placed in the table.
                row = table1.Rows.Count
                table1.Cells(row, DESCRIPTIONCOL).Text = codeDescription
                table1.Cells(row, DESCRIPTIONCOL).SpanCols = 3
                table1.Cells(row, DESCRIPTIONCOL).SpanRows = 2
                table1.Cells(row, DESCRIPTIONCOL).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                If bShowCode Then
                    table1.Cells(row, CodeCol).Text = codeDescEntry
                    table1.Cells(row, CodeCol).SpanRows = 2
                    table1.Cells(row, CodeCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                    table1.Cells(row, CodeCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                Else
                    table1.Cells(row, DESCRIPTIONCOL).SpanCols = 4
                End If

                ' In the column layout each of the four diagnosis cells gets the same fixed code
                ' text, centred.
                If bShowDxCodesAsCol Then
                    table1.Cells(row, dxCodeCol1).Text = "S52.321A"
                    table1.Cells(row, dxCodeCol1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                    table1.Cells(row, dxCodeCol1).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                    table1.Cells(row, dxCodeCol2).Text = "S52.321A"
                    table1.Cells(row, dxCodeCol2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                    table1.Cells(row, dxCodeCol2).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                    table1.Cells(row, dxCodeCol3).Text = "S52.321A"
                    table1.Cells(row, dxCodeCol3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                    table1.Cells(row, dxCodeCol3).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                    table1.Cells(row, dxCodeCol4).Text = "S52.321A"
                    table1.Cells(row, dxCodeCol4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                    table1.Cells(row, dxCodeCol4).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                ElseIf bShowDxCodesBelowDesc Then
                    Dim dxcodeText As New C1.C1Preview.RenderText
                    Dim descriptionText As New C1.C1Preview.RenderText
                    Dim area As New C1.C1Preview.RenderArea
                    descriptionText.Text = codeDescription
                    dxcodeText.Text = "Dx1:S52.321A, Dx2:S52.321A, Dx3:S52.321A, Dx4:S52.321A"
                    dxcodeText.Style.FontSize = 10
                    dxcodeText.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                    dxcodeText.Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Top
                    area.Children.Add(descriptionText)
                    area.Children.Add(dxcodeText)
                    table1.Cells(row, DESCRIPTIONCOL).RenderObject = area
                End If
                table1.Cells(row, QuanitityCol).Text = unitCount.ToString
                table1.Cells(row, QuanitityCol).SpanRows = 2
                table1.Cells(row, QuanitityCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                table1.Cells(row, QuanitityCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                ' When the unit price is hidden but the amount shown, quantity spans two columns
                ' to cover the empty price cell. With no amounts at all it spans three.
                If bShowAmount = True Then
                    If bShowUnitPrice = True Then
                        table1.Cells(row, PriceCol).Text = payTotalPrice.ToString("f2")
                        table1.Cells(row, PriceCol).SpanRows = 2
                        table1.Cells(row, PriceCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                        table1.Cells(row, PriceCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                    Else
                        table1.Cells(row, QuanitityCol).SpanCols = 2
                    End If
                    table1.Cells(row, amountCol).Text = amount.ToString("f2")
                    table1.Cells(row, amountCol).SpanRows = 2
                    table1.Cells(row, amountCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                    table1.Cells(row, amountCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                Else
                    table1.Cells(row, QuanitityCol).SpanCols = 3
                End If
                ' The bottom border of each line's group is cleared, and the line after the loop
                ' restores it on the last line. The table then shows one rule under the block of
                ' lines.
                table1.RowGroups(row, amountCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
                ' A running total of line amounts; CalculateTotals recomputes totalCharges from
                ' the grid and replaces this value.
                totalCharges = totalCharges + amount
            End If
        Next

        ' When no billed code was added, row is still tblRow, so the restored border falls on the
        ' last pre-filled row.
        table1.RowGroups(row, amountCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        'subtotal Of Charges
        If bShowAmount Then
            ' The summary rows exist only when amounts are shown. Each starts one past the current
            ' row count and first clears that row's borders across columns 0 to tblCol - 1.
            row = table1.Rows.Count
            For c = 0 To tblCol - 1
                table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            Next
            ' Totals are computed here, after the billed and payment grids are filled and before
            ' any summary row prints them.
            CalculateTotals()
            table1.Cells(row, QuanitityCol).SpanCols = 2
            table1.Cells(row, QuanitityCol).Text = vbTab & vbTab & vbTab & "Total Charges"
            table1.Cells(row, QuanitityCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            table1.Cells(row, QuanitityCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            table1.Cells(row, QuanitityCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
            table1.Cells(row, QuanitityCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            ' The "c" format uses the current culture's currency symbol and two decimals.
            table1.Cells(row, amountCol).Text = totalCharges.ToString("c")
            table1.Cells(row, amountCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            table1.Cells(row, amountCol).Style.Borders.All = C1.C1Preview.LineDef.Default

            'tax rate
            row = table1.Rows.Count
            ' The tax-rate row is reserved and its borders cleared even when bShowTaxRate is
            ' False, so the rows below keep their positions and the row-offset clean-up stays
            ' aligned.
            For c = 0 To tblCol - 1
                table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            Next

            If bShowTaxRate Then
                table1.Cells(row, QuanitityCol).SpanCols = 2
                table1.Cells(row, QuanitityCol).Text = vbTab & vbTab & vbTab & vbTab & "  Tax Rate"
                table1.Cells(row, QuanitityCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                table1.Cells(row, QuanitityCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
                table1.Cells(row, QuanitityCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
                table1.Cells(row, QuanitityCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
                ' taxRate holds the percentage from CalculateTotals, so a rate of 8 prints as
                ' "8%".
                table1.Cells(row, amountCol).Text = taxRate.ToString() & "%"
                table1.Cells(row, amountCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                table1.Cells(row, amountCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                table1.Cells(row, amountCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
                table1.Cells(row, amountCol).Style.Borders.Left = C1.C1Preview.LineDef.Default
            End If
            'sales tax
            row = table1.Rows.Count
            ' The sales-tax row is likewise reserved whether or not it is filled.
            For c = 0 To tblCol - 1
                table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            Next
            If bShowSalesTax Then
                table1.Cells(row, QuanitityCol).SpanCols = 2
                table1.Cells(row, QuanitityCol).Text = vbTab & vbTab & vbTab & vbTab & "Sales Tax"
                table1.Cells(row, QuanitityCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                table1.Cells(row, QuanitityCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
                table1.Cells(row, QuanitityCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
                table1.Cells(row, QuanitityCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
                table1.Cells(row, amountCol).Text = salesTax.ToString("c")
                table1.Cells(row, amountCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                table1.Cells(row, amountCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                table1.Cells(row, amountCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
                table1.Cells(row, amountCol).Style.Borders.Left = C1.C1Preview.LineDef.Default
            End If
            'total due
            row = table1.Rows.Count
            For c = 0 To tblCol - 1
                table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            Next
            table1.Cells(row, QuanitityCol).SpanCols = 2
            table1.Cells(row, QuanitityCol).Text = vbTab & vbTab & vbTab & vbTab & " Total Due"
            table1.Cells(row, QuanitityCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            table1.Cells(row, QuanitityCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            table1.Cells(row, QuanitityCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
            table1.Cells(row, QuanitityCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            ' Total due is total charges plus sales tax, as CalculateTotals computes it.
            table1.Cells(row, amountCol).Text = totalDue.ToString("c")
            table1.Cells(row, amountCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            table1.Cells(row, amountCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            table1.Cells(row, amountCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
            table1.Cells(row, amountCol).Style.Borders.Left = C1.C1Preview.LineDef.Default
            'total paid
            row = table1.Rows.Count
            For c = 0 To tblCol - 1
                table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            Next
            table1.Cells(row, QuanitityCol).SpanCols = 2
            table1.Cells(row, QuanitityCol).Text = vbTab & vbTab & vbTab & vbTab & "Total Paid"
            table1.Cells(row, QuanitityCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            table1.Cells(row, QuanitityCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            table1.Cells(row, QuanitityCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
            table1.Cells(row, QuanitityCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            ' Total paid is the sum of the positive payment lines.
            table1.Cells(row, amountCol).Text = totalPaid.ToString("c")
            table1.Cells(row, amountCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            table1.Cells(row, amountCol).Style.Borders.All = C1.C1Preview.LineDef.Default
            table1.Cells(row, amountCol).Style.Borders.All = C1.C1Preview.LineDef.Default
            'outstanding due
            row = table1.Rows.Count
            For c = 0 To tblCol - 1
                table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
                table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            Next
            table1.Cells(row, QuanitityCol).SpanCols = 2
            table1.Cells(row, QuanitityCol).Text = vbTab & "     Outstanding Due"
            table1.Cells(row, QuanitityCol).Style.FontBold = True
            table1.Cells(row, QuanitityCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            table1.Cells(row, QuanitityCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            table1.Cells(row, QuanitityCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
            table1.Cells(row, QuanitityCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            ' Outstanding due is total due minus total paid. Example: charges 100.00, tax 7.20,
            ' paid 50.00 gives 57.20.
            table1.Cells(row, amountCol).Text = outstandingDue.ToString("c")
            table1.Cells(row, amountCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            table1.Cells(row, amountCol).Style.Borders.All = C1.C1Preview.LineDef.Default
            table1.Cells(row, amountCol).Style.Borders.All = C1.C1Preview.LineDef.Default
        End If
        ' A 2pt rule is drawn on top of the header row group.
        table1.RowGroups(0, amountCol).Style.Borders.Top = New C1.C1Preview.LineDef("2pt", Color.Black)
        ' These offsets count back from the last row written. With the summary block present, row
        ' - 4 to row cover its five rows, and borders left by the pre-filled cells there are
        ' cleared.
        table1.Cells(row - 4, CodeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 4, QuanitityCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 4, PriceCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty

        table1.Cells(row - 3, DESCRIPTIONCOL).Style.Borders.Right = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, DESCRIPTIONCOL).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, 1).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, 1).Style.Borders.Right = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, CodeCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, CodeCol).Style.Borders.Right = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, CodeCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, CodeCol).Style.Borders.Right = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, PriceCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, PriceCol).Style.Borders.Right = C1.C1Preview.LineDef.Empty


        table1.Cells(row - 2, DESCRIPTIONCOL).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 2, 1).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 2, CodeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 2, QuanitityCol).Style.Borders.All = C1.C1Preview.LineDef.Empty

        table1.Cells(row - 1, DESCRIPTIONCOL).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 1, 1).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 1, CodeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 1, QuanitityCol).Style.Borders.All = C1.C1Preview.LineDef.Empty

        table1.Cells(row, 1).Style.Borders.All = C1.C1Preview.LineDef.Empty
        ' The table goes into the footer area, which the lines below extend with the optional
        ' messages.
        footer.Children.Add(table1)

        ' The custom message is fixed text padded with blank lines above and below.
        If bShowCustomMsg Then
            Dim custMsg As New C1.C1Preview.RenderText
            custMsg.Text = vbCrLf & vbCrLf & "Custom Message: This would be for instructions and such." & _
            " the RenderObject types provided by C1PrintDocument are included: RenderArea, RenderText, RenderGraphics," & _
            " RenderEmpty, RenderImage, RenderRichText, RenderPolygon, RenderTable, RenderParagraph. " & vbCrLf & vbCrLf
            footer.Children.Add(custMsg)
        End If

        If bShowNextVisitDt Then
            Dim visitDate As New C1.C1Preview.RenderText
            visitDate.Style.FontBold = True
            visitDate.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            ' Uses the global gnCurrentPatientId, not _patientId, and takes the earliest
            ' appointment that starts after the server's current time.
            strSql = "select min(start_dt) visit from appointments where patient_id=" & gnCurrentPatientId.ToString & " and start_dt>getdate()"
            dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
            Do While dr.Read

                ' MIN over no matching rows still returns one row holding NULL, so the else branch
                ' writes the no-future-visits text.
                If Not dr.IsDBNull(0) Then
                    visitDate.Text = "Your next visit date is " & dtNullToEmpty(dr("visit")).ToShortDateString & "." & vbCrLf & vbCrLf
                Else
                    visitDate.Text = "You have no known future visit dates."
                End If
            Loop
            dr.Close()
            footer.Children.Add(visitDate)
        End If
        If bShowProviderInfo Then
            Dim providerInfo As New C1.C1Preview.RenderText
            Dim title As String = ""
            ' The provider is found through the case read from the payment. If more than one row
            ' comes back, the last one's text is kept.
            strSql = "select p.first_name,p.last_name,p.license_no,p.npi from providers p, cases c where p.provider_id=c.provider_id and c.case_id=" & _
            _caseId.ToString
            dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
            Do While dr.Read
                title = vbCrLf & vbTab & "Provider Information" & vbCrLf & vbTab & "Provider Name: " & sNullToEmpty(dr("first_name")) & " " & sNullToEmpty(dr("last_name")) & vbCrLf
                If bShowLicense Then
                    ' Ordinals 2 and 3 are license_no and npi in this select. Without a value the
                    ' receipt prints N/A instead of leaving the field blank.
                    If Not dr.IsDBNull(2) Then
                        title = title & vbTab & "License: " & sNullToEmpty(dr("license_no")) & vbCrLf
                    Else
                        title = title & vbTab & "License: N/A" & vbCrLf
                    End If
                End If
                If bShowNPI Then
                    If Not dr.IsDBNull(3) Then
                        title = title & vbTab & "Npi: " & sNullToEmpty(dr("npi"))
                    Else
                        title = title & vbTab & "Npi: N/A"
                    End If
                End If
                providerInfo.Text = title
            Loop
            dr.Close()
            footer.Children.Add(providerInfo)

        End If

        ' The consent text comes from the last report_settings row read. It goes into pageFooter,
        ' which is attached only to the last page.
        If bShowConsent Then
            Dim consentMsg As String = Nothing
            strSql = "select consent_msg from report_settings"

            dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
            Do While dr.Read
                consentMsg = sNullToEmpty(dr("consent_msg"))
            Loop
            dr.Close()
            ' The consent font is set on the paragraph, so it does not follow the 11pt font given
            ' to the body footer area.
            para.Style.Font = New Font("Arial", 11, FontStyle.Regular) 'Consent Msg Font
            para.Content.AddText(consentMsg & vbNewLine & vbNewLine)
            pageFooter.Children.Add(para)
        End If
        If bShowPatientSignature Then
            signature.Style.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Bold)
            signature.Text = "Patient Signature: ____________________________________________________"
            pageFooter.Children.Add(signature)
        End If
        officeName.Style.Font = New System.Drawing.Font("Arial", 20, System.Drawing.FontStyle.Regular)
        officeName.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center

        'doctor info
        doctorInfo.Style.Font = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Regular)
        doctorInfo.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The office is read through the case. When the case has no office row, officeName and
        ' doctorInfo stay empty.
        strSql = "select o.name, o.address1, o.city, o.state, o.zip, o.phone1 from offices o, cases c where c.case_id=" & _caseId.ToString & " and o.office_id=c.office_id"
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        Do While dr.Read
            officeName.Text = sNullToEmpty(dr("name")) & vbNewLine
            doctorInfo.Text = sNullToEmpty(dr("address1")) & vbNewLine & sNullToEmpty(dr("city")) & ", " + sNullToEmpty(dr("state")) + " " & sNullToEmpty(dr("zip")) + vbNewLine + sNullToEmpty(dr("phone1"))
        Loop
        dr.Close()

        patientInfo.Style.Font = New System.Drawing.Font("Arial", 11, System.Drawing.FontStyle.Regular)
        ' The patient block reads last name first, then address lines and phone.
        strSql = "select first_name,last_name, address_1, city, state, zip, phone_1 from patient where patient_id=" & _patientId.ToString
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        Do While dr.Read
            patientInfo.Text = vbNewLine & sNullToEmpty(dr("last_name")) & ", " & sNullToEmpty(dr("first_name")) & vbNewLine & sNullToEmpty(dr("address_1")) & _
            vbNewLine & sNullToEmpty(dr("city")) & ", " + sNullToEmpty(dr("state")) + " " & sNullToEmpty(dr("zip")) + vbNewLine + sNullToEmpty(dr("phone_1"))
        Loop
        dr.Close()
        serviceDate.Style.Font = New Font("Arial", 11, FontStyle.Regular)
        ' The date of service printed is the payment's date, PaymentDt.
        serviceDate.Text = vbNewLine & "Date of Service:  " & PaymentDt.ToString("MM/dd/yyyy") & vbNewLine & vbNewLine
        footer.Style.Font = New Font("Arial", 11, FontStyle.Regular)
        ' Body order: office name, office address, patient, date of service, then the footer area
        ' with the table and optional texts.
        doc.Body.Children.Add(officeName)
        doc.Body.Children.Add(doctorInfo)
        doc.Body.Children.Add(patientInfo)
        doc.Body.Children.Add(serviceDate)
        doc.Body.Children.Add(footer)

        ' A separate layout for the last page carries pageFooter, so consent and signature print
        ' only at the end of the receipt.
        doc.PageLayouts.LastPage = New C1.C1Preview.PageLayout
        doc.PageLayouts.LastPage.PageFooter = pageFooter
        ' The stored height and unit are joined into one size string, so "1.5" and "in" give
        ' "1.5in".
        If footerHeightStr <> "" And footerHeightUnit <> "" Then
            doc.PageLayouts.LastPage.PageFooter.Height = footerHeightStr & footerHeightUnit
        End If


    End Sub
    ''' <summary>
    ''' Prints the patient's transaction history for the date range. GetFeeHistory fills
    ''' fgFeeHistory and the totals, then every non-header row becomes a two-row table line with
    ''' date, code, description, charge and credit. Rows for charges, credits and total follow, and
    ''' the table is set under the office, patient and range headers.
    ''' </summary>
    Private Sub RunPaymentHistory(ByVal doc As C1.C1Preview.C1PrintDocument)
        Dim fgrow As C1.Win.C1FlexGrid.Row
        Dim dr As System.Data.SqlClient.SqlDataReader = Nothing
        Dim i, j As Integer
        Dim unitPrice As Double = 0.0
        Dim charge As Decimal = 0 ' a line total with tax
        Dim credit As Decimal = 0
        Dim codeDescEntry As String = ""
        Dim codeDescription As String = ""
        Dim paymentDate As String = ""
        Dim DESCRIPTIONCOL, CodeCol As Integer
        Dim PaymentDescriptionCol, ChargeCol, CreditCol, RefundReceivedCol As Integer
        Dim c As Integer = 0
        Dim title As C1.C1Preview.RenderText
        Dim grp1 As C1.C1Preview.UserCellGroup
        Dim table1 As C1.C1Preview.RenderTable
        Dim tblCol, tblRow, row As Integer
        Dim arr(0) As Rectangle
        Dim officeName, doctorInfo, dateRange, patientInfo As C1.C1Preview.RenderField
        Dim strSql As String
        Dim tableArea As New C1.C1Preview.RenderArea ' area that holds table and package info
        Dim topInfoArea As C1.C1Preview.RenderArea ' area holding top info such as patient/dr offices, account number, date of service


        officeName = New C1.C1Preview.RenderField
        doctorInfo = New C1.C1Preview.RenderField
        dateRange = New C1.C1Preview.RenderField
        patientInfo = New C1.C1Preview.RenderField
        table1 = New C1.C1Preview.RenderTable(doc)
        topInfoArea = New C1.C1Preview.RenderArea(doc)
        ' Columns: 0 date, 1 code, 2 to 6 description, 7 charges, 8 credits. RefundReceivedCol
        ' shares column 7 with ChargeCol.
        tblRow = 6
        tblCol = 8
        DESCRIPTIONCOL = 0
        PaymentDescriptionCol = 2
        CodeCol = 1
        ChargeCol = 7
        RefundReceivedCol = 7
        CreditCol = 8
        ' Pre-fills rows 0 to 6 and columns 0 to 8 with RenderText objects, so the casts on header
        ' cells find one.
        For i = 0 To tblRow
            For j = 0 To tblCol
                Dim cellText As New C1.C1Preview.RenderText(doc)
                table1.Cells(i, j).RenderObject = cellText
            Next
        Next
        table1.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        table1.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        table1.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        'date col
        CType(table1.Cells(0, DESCRIPTIONCOL).RenderObject, C1.C1Preview.RenderText).Text = "Date"
        table1.Cells(0, DESCRIPTIONCOL).SpanCols = 1
        CType(table1.Cells(0, PaymentDescriptionCol).RenderObject, C1.C1Preview.RenderText).Text = "Description"
        ' Description takes columns 2 through 6 so the two money columns stay narrow.
        table1.Cells(0, PaymentDescriptionCol).SpanCols = 5
        'Code Col
        CType(table1.Cells(0, CodeCol).RenderObject, C1.C1Preview.RenderText).Text = "Code"
        'Charge col
        CType(table1.Cells(0, ChargeCol).RenderObject, C1.C1Preview.RenderText).Text = "Charges"
        table1.Cells(0, ChargeCol).SpanCols = 1
        'Credit col
        CType(table1.Cells(0, CreditCol).RenderObject, C1.C1Preview.RenderText).Text = "Credits"
        ' Centres column 5 for the whole table, a column covered by the description span.
        arr(0) = New Rectangle(5, 0, 1, table1.Rows.Count)
        grp1 = New C1.C1Preview.UserCellGroup(arr)
        grp1.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        grp1.Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        table1.UserCellGroups.Add(grp1)
        'header row
        arr = New Rectangle(0) {}
        arr(0) = New Rectangle(0, 0, table1.Cols.Count, 1)
        grp1 = New C1.C1Preview.UserCellGroup(arr)
        grp1.Style.Font = New Font("Arial", 12, FontStyle.Bold)
        grp1.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        grp1.Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        table1.UserCellGroups.Add(grp1)
        ' Fixed shares of page width are given to the date and code columns; the rest share the
        ' remaining width.
        table1.Cols(DESCRIPTIONCOL).Width = "13%width"
        table1.Cols(CodeCol).Width = "10%width"


        ' Fill in paymentHistory Data
        GetFeeHistory()
        ' Walks every history row in grid order. Grid order is payment date then detail id, as
        ' GetFeeHistory sorted it.
        For Each fgrow In fgFeeHistory.Rows

            ' Row 0 and the date header rows are skipped, so only payment and charge lines print.
            If fgrow.Index > 0 And _headerRowIndexes.Contains(fgrow.Index) = False Then
                codeDescription = fgrow(3)
                ' Code if present, otherwise the alternate code, as on the receipt.
                If Not fgrow(1) = Nothing Then
                    codeDescEntry = fgrow(1)
                Else
                    codeDescEntry = fgrow(2)
                End If
                ' credit keeps its earlier value when this row has no credit. The credit cell
                ' tests column 12 again, so a stale value is never printed.
                If Not fgrow(12) = 0.0 Then
                    credit = fgrow(12)
                End If
                paymentDate = fgrow(13)
                unitPrice = fgrow(5)
                ' Column 11 is the line total including tax; payment rows leave it empty.
                charge = fgrow(11)
                row = table1.Rows.Count
                table1.Cells(row, DESCRIPTIONCOL).Text = paymentDate
                table1.Cells(row, DESCRIPTIONCOL).SpanCols = 1
                table1.Cells(row, DESCRIPTIONCOL).SpanRows = 2
                table1.Cells(row, DESCRIPTIONCOL).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                table1.Cells(row, DESCRIPTIONCOL).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                table1.Cells(row, PaymentDescriptionCol).Text = codeDescription
                table1.Cells(row, PaymentDescriptionCol).SpanCols = 5
                table1.Cells(row, PaymentDescriptionCol).SpanRows = 2
                table1.Cells(row, PaymentDescriptionCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                table1.Cells(row, CodeCol).Text = codeDescEntry
                table1.Cells(row, CodeCol).SpanRows = 2
                table1.Cells(row, CodeCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                table1.Cells(row, CodeCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                'Charge Col
                If Not charge = 0.0 Then
                    table1.Cells(row, ChargeCol).Text = charge.ToString("c")
                    table1.Cells(row, ChargeCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                    table1.Cells(row, ChargeCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                Else
                    ' A dash marks lines with no charge, such as payments.
                    table1.Cells(row, ChargeCol).Text = "-"
                    table1.Cells(row, ChargeCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                    table1.Cells(row, ChargeCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                End If
                table1.Cells(row, ChargeCol).SpanRows = 2
                table1.Cells(row, ChargeCol).SpanCols = 1
                If Not fgrow(12) = 0.0 Then
                    table1.Cells(row, CreditCol).Text = credit.ToString("c")
                    table1.Cells(row, CreditCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                    table1.Cells(row, CreditCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                Else
                    table1.Cells(row, CreditCol).Text = "-"
                    table1.Cells(row, CreditCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
                    table1.Cells(row, CreditCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
                End If
                table1.Cells(row, CreditCol).SpanRows = 2
                ' Bottom borders are cleared per line and restored on the last line after the
                ' loop.
                table1.RowGroups(row, CreditCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
            End If
        Next
        table1.RowGroups(row, CreditCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        ' Summary rows start here; each clears the borders of columns 0 to 7 of its row.
        row = table1.Rows.Count
        For c = 0 To tblCol - 1
            table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
            table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
            table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
        Next
        'subtotal Of Charges
        table1.Cells(row, ChargeCol).SpanCols = 1
        table1.Cells(row, ChargeCol).Text = "    Charges"
        table1.Cells(row, ChargeCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        table1.Cells(row, ChargeCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        table1.Cells(row, ChargeCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row, ChargeCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
        ' The label sits in the charges column and the value in the credits column, so all summary
        ' figures line up in the rightmost column.
        table1.Cells(row, CreditCol).Text = totalCharges.ToString("c") & " "
        table1.Cells(row, CreditCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        table1.Cells(row, CreditCol).Style.Borders.All = C1.C1Preview.LineDef.Default
        row = table1.Rows.Count
        For c = 0 To tblCol - 1
            table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
            table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
            table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
        Next
        ' The Credits row is placed at the current row count, after the blank row set up above.
        row = table1.Rows.Count
        For c = 0 To tblCol - 1
            table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
            table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
            table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
        Next
        'Credits
        table1.Cells(row, ChargeCol).SpanCols = 1
        table1.Cells(row, ChargeCol).Text = "      Credits"
        table1.Cells(row, ChargeCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        table1.Cells(row, ChargeCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        table1.Cells(row, ChargeCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row, ChargeCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
        ' totalCredits is the sum of payment amounts from GetFeeHistory.
        table1.Cells(row, CreditCol).Text = totalCredits.ToString("c")
        table1.Cells(row, CreditCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        table1.Cells(row, CreditCol).Style.Borders.All = C1.C1Preview.LineDef.Default
        table1.Cells(row, CreditCol).Style.Borders.All = C1.C1Preview.LineDef.Default
        'blank area
        row = table1.Rows.Count
        For c = 0 To tblCol - 1
            table1.Cells(row, c).Style.Borders.Left = C1.C1Preview.LineDef.Empty
            table1.Cells(row, c).Style.Borders.Right = C1.C1Preview.LineDef.Empty
            table1.Cells(row, c).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
        Next

        'Total
        table1.Cells(row, ChargeCol).SpanCols = 1
        table1.Cells(row, ChargeCol).Text = "        Total"
        table1.Cells(row, ChargeCol).Style.FontBold = True
        table1.Cells(row, ChargeCol).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        table1.Cells(row, ChargeCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        table1.Cells(row, ChargeCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row, ChargeCol).Style.Borders.Bottom = C1.C1Preview.LineDef.Empty
        ' Total is charges minus credits. Example: charges 97.20 and credits 50.00 print 47.20.
        table1.Cells(row, CreditCol).Text = totalDue.ToString("c")
        table1.Cells(row, CreditCol).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        table1.Cells(row, CreditCol).Style.Borders.All = C1.C1Preview.LineDef.Default
        table1.Cells(row, CreditCol).Style.Borders.All = C1.C1Preview.LineDef.Default
        table1.RowGroups(0, CreditCol).Style.Borders.Top = New C1.C1Preview.LineDef("2pt", Color.Black)
        ' The row - 4 to row offsets count back from the Total row and clear borders around the
        ' summary rows.
        table1.Cells(row - 4, CodeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 4, ChargeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 4, RefundReceivedCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty

        table1.Cells(row - 3, PaymentDescriptionCol).Style.Borders.Right = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, PaymentDescriptionCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, 1).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, 1).Style.Borders.Right = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, CodeCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, CodeCol).Style.Borders.Right = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, CodeCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, CodeCol).Style.Borders.Right = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, RefundReceivedCol).Style.Borders.Left = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 3, RefundReceivedCol).Style.Borders.Right = C1.C1Preview.LineDef.Empty


        table1.Cells(row - 2, PaymentDescriptionCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 2, 1).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 2, CodeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 2, ChargeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty

        table1.Cells(row - 1, PaymentDescriptionCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 1, 1).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 1, CodeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty
        table1.Cells(row - 1, ChargeCol).Style.Borders.All = C1.C1Preview.LineDef.Empty

        table1.Cells(row, 1).Style.Borders.All = C1.C1Preview.LineDef.Empty
        tableArea.Children.Add(table1)
        ' The top area opens with a right-aligned printed date.
        title = New C1.C1Preview.RenderText("Printed Date: " & Now.ToShortDateString, New Font("Arial", 12, FontStyle.Regular), C1.C1Preview.AlignHorzEnum.Right)
        officeName.Style.Font = New Font("Arial", 20, FontStyle.Regular)
        officeName.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center

        'doctor info
        doctorInfo.Style.Font = New Font("Arial", 12, FontStyle.Regular)
        doctorInfo.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' This query selects office_id 1 and ignores the case. When several rows come back, the
        ' loop keeps the last one read.
        strSql = "select o.name, o.address1, o.city, o.state, o.zip, o.phone1 from offices o, cases c where o.office_id=1"
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        Do While dr.Read
            officeName.Text = vbNewLine & sNullToEmpty(dr("name")) & vbNewLine
            doctorInfo.Text = sNullToEmpty(dr("address1")) & vbNewLine & sNullToEmpty(dr("city")) & ", " + sNullToEmpty(dr("state")) + " " & sNullToEmpty(dr("zip")) + vbNewLine + sNullToEmpty(dr("phone1"))
        Loop
        dr.Close()
        topInfoArea.Children.Add(title)
        topInfoArea.Children.Add(officeName)
        topInfoArea.Children.Add(doctorInfo)
        patientInfo.Style.Font = New Font("Arial", 11, FontStyle.Regular)
        ' The patient block is read for _patientId.
        strSql = "select first_name,last_name, address_1, city, state, zip, phone_1 from patient where patient_id=" & _patientId.ToString
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        Do While dr.Read
            patientInfo.Text = vbNewLine & sNullToEmpty(dr("last_name")) & ", " & sNullToEmpty(dr("first_name")) & vbNewLine & sNullToEmpty(dr("address_1")) & _
            vbNewLine & sNullToEmpty(dr("city")) & ", " + sNullToEmpty(dr("state")) + " " & sNullToEmpty(dr("zip")) + vbNewLine + sNullToEmpty(dr("phone_1"))
        Loop
        dr.Close()
        'Date and patient info
        dateRange.Style.Font = New Font("Arial", 11, FontStyle.Regular)
        ' The printed range uses both dates exactly as the caller passed them, before
        ' GetFeeHistory's adjustment.
        dateRange.Text = "From:  " & _fromDate & vbTab & "To:" & _toDate & vbNewLine & vbNewLine
        dateRange.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tableArea.Style.Font = New Font("Arial", 11, FontStyle.Regular)
        Dim title2 As New C1.C1Preview.RenderText("Transaction Listing", New Font("Arial", 14, FontStyle.Regular), C1.C1Preview.AlignHorzEnum.Center)
        doc.Body.Children.Add(topInfoArea)
        doc.Body.Children.Add(patientInfo)
        doc.Body.Children.Add(title2)
        doc.Body.Children.Add(dateRange)
        doc.Body.Children.Add(tableArea)
        ' The default page layout adds an overlay on every page. The "u" format starts with
        ' yyyy-MM-dd, and Substring(0, 10) keeps just that date.
        doc.PageLayouts.Default = New C1.C1Preview.PageLayout
        doc.PageLayouts.Default.Overlay = New C1.C1Preview.RenderText("Date Printed: " & Now.ToString("u").Substring(0, 10), C1.C1Preview.AlignHorzEnum.Right)

        ' [PageNo] and [PageCount] are C1PrintDocument tags filled in when the document is
        ' rendered.
        doc.PageLayouts.Default.PageFooter = New C1.C1Preview.RenderText("Page [PageNo] of [PageCount]", C1.C1Preview.AlignHorzEnum.Center)
    End Sub

#End Region


#Region "calculateTotals"
    ''' <summary>
    ''' Computes receipt totals from fgBilledCodes and fgPayments. Charges are price times units
    ''' summed over billed rows, and tax is that product times _taxRate / 100 on rows flagged "Y".
    ''' Paid is the sum of positive payment amounts, and the results go into the shared total
    ''' fields.
    ''' </summary>
    Private Sub CalculateTotals()
        Dim c As Integer
        Dim fgrow As C1.Win.C1FlexGrid.Row
        Dim amount, amount2, taxAmount, paidAmount As Decimal
        amount = 0
        paidAmount = 0
        Dim cCount As Integer = 0
        For Each fgrow In fgBilledCodes.Rows
            ' The position counter c skips the first grid row, the row left behind by RemoveRange.
            If c > 0 Then
                ' Only rows with a positive code id count as billed services.
                If fgrow(0) > 0 Then
                    amount = fgrow(5)
                    cCount = fgrow(4)
                    amount2 = amount2 + (amount * cCount)
                    If fgrow(6) = "Y" Then
                        ' Example: a taxable line of 45.00 for 2 units at 8% adds 45 × 2 × 8 / 100
                        ' = 7.20. Tax is summed unrounded.
                        taxAmount = taxAmount + (amount * cCount * _taxRate / 100)
                    End If
                End If
            End If
            c = c + 1
        Next

        ' Replaces the running sum CreateReciept built, with the same price-times-units total.
        totalCharges = amount2
        taxRate = _taxRate
        salesTax = taxAmount
        ' Total due is charges plus tax, such as 100.00 + 7.20 = 107.20.
        totalDue = totalCharges + salesTax
        'code for getting credits
        c = 0
        ' c restarts at 0 so the payment grid's first row is also skipped.
        For Each fgrow In fgPayments.Rows
            If c > 0 Then
                ' Zero and negative payment amounts are left out of the paid total.
                If fgrow(1) > 0 Then
                    paidAmount = paidAmount + fgrow(1)
                End If
            End If
            c = c + 1
        Next
        totalPaid = paidAmount
        ' Outstanding due can be negative when payments exceed charges plus tax.
        outstandingDue = totalDue - totalPaid
    End Sub
#End Region

#Region "GetFeeHistory"


    ''' <summary>
    ''' Loads the patient's payments and payment details in the date range into fgFeeHistory,
    ''' grouped under one header row per distinct payment date-time. Charge lines get tax and a line
    ''' total, payment lines a credit. Each header ends up showing its group's balance, and the
    ''' totals are written to the shared fields for RunPaymentHistory.
    ''' </summary>
    Public Sub GetFeeHistory()
        ' get all the information from the patient_payment table
        Dim dr As System.Data.SqlClient.SqlDataReader = Nothing
        Dim unitPrice, chargesTotal, creditsTotal, totalDueForDate As Decimal
        Dim firstVisit As Boolean = True
        Dim strSql As String = ""
        Dim currentRow As C1.Win.C1FlexGrid.Row = Nothing
        Dim objRow As C1.Win.C1FlexGrid.Row
        Dim _date As DateTime
        Dim tax As Decimal
        Dim unitCount As Integer
        Dim fromDate, toDate As String

        ' Column layout: 0 header text, 1 code, 2 alternate code, 3 description or balance, 4
        ' units, 5 amount, 6 to 9 ids, 10 tax, 11 line total, 12 credit, 13 payment date text.
        fgFeeHistory.Cols.Count = 14
        ' All rows after row 0 are removed, so row 0 stays and is skipped when printing.
        fgFeeHistory.Rows.RemoveRange(1, fgFeeHistory.Rows.Count - 1)
        fgFeeHistory.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes


        ' get all payments, payment details, fees and cpt codes
        strSql = "select a.payment_dt, cpt_code, alternate_code, c.description, b.amt, b.units, a.payment_id, a.case_id, fee_profile_id, b.description payment_description, e.description visit_description, a.tax_rate, c.taxable, a.appointment_id "
        strSql += " from patient_payment a "
        strSql += " inner join patient_payment_detail b on a.payment_id = b.payment_id "
        strSql += " left join cpt_codes c on b.cpt_code_id = c.cpt_code_id "
        strSql += " Left Join "
        strSql += " (appointments d inner join visit_type e on d.visit_type_id = e.visit_type_id ) "
        strSql += " on a.appointment_id = d.appointment_id "
        ' Quotes in the start date are doubled to keep it inside the SQL literal.
        fromDate = Replace(_fromDate, "'", "''")
        ' The end date is taken whole, as in the appointment reports: payments before midnight
        ' after it count, whatever their time of day.
        toDate = CType(_toDate, Date).AddDays(1).ToShortDateString
        ' The range is half-open: from the start date up to, but not including, midnight after the
        ' end date.
        strSql += " where a.patient_id = " & _patientId.ToString & " and a.payment_dt >= '" & fromDate & "' AND a.payment_dt < '" & toDate & "'"
        strSql += " order by a.payment_dt Asc, detail_id "


        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        Do While dr.Read

            ' _date begins as the default Date, so the first record opens a header. Comparison is
            ' on the full date-time, so two payments on the same day at different times get
            ' separate groups.
            If Not _date = dtNullToEmpty(dr("payment_dt")) Then
                ' Before a new group opens, the balance gathered so far is written into column 3
                ' of the previous header row.
                If Not firstVisit Then  ' put in total below
                    fgFeeHistory(currentRow.Index, 3) = "Balance Due: " & totalDueForDate.ToString("c")
                End If

                objRow = fgFeeHistory.Rows.Add
                ' collect header rows in a list for use during printing
                currentRow = objRow
                ' The header's grid index is recorded so RunPaymentHistory can skip it.
                _headerRowIndexes.Add(currentRow.Index)

                If Not sNullToEmpty(dr("visit_description")) = "" Then
                    ' The header shows the payment date, plus the visit type when the payment has
                    ' an appointment.
                    fgFeeHistory(objRow.Index, 0) = dtNullToEmpty(dr(0)).ToShortDateString & " - " & sNullToEmpty(dr("visit_description"))
                Else
                    fgFeeHistory(objRow.Index, 0) = dtNullToEmpty(dr(0)).ToShortDateString
                End If
                fgFeeHistory(objRow.Index, 6) = intNullToEmpty(dr("payment_id")) 'payment id
                fgFeeHistory(objRow.Index, 7) = intNullToEmpty(dr("case_id")) 'case id
                fgFeeHistory(objRow.Index, 8) = intNullToEmpty(dr("fee_profile_id")) 'fee profile_id
                fgFeeHistory(objRow.Index, 9) = intNullToEmpty(dr("appointment_id")) 'appointment_id
                objRow.Style = fgFeeHistory.Styles("DateRow")
                _date = dtNullToEmpty(dr(0)) 'pat_payment.payment_dt
                ' The rate is stored as a fraction here, so 8 becomes 0.08, and it applies to
                ' every line in the group.
                taxRate = decNullToZero(dr("tax_rate")) * 0.01
                firstVisit = False
                totalDueForDate = 0
            End If
            objRow = fgFeeHistory.Rows.Add

            fgFeeHistory(objRow.Index, 1) = sNullToEmpty(dr("cpt_code"))
            fgFeeHistory(objRow.Index, 2) = sNullToEmpty(dr("alternate_code"))
            ' A line with neither code nor alternate code is a payment. Its amount is a credit
            ' that lowers the group balance and adds to creditsTotal.
            If sNullToEmpty(dr("cpt_code")) = "" And sNullToEmpty(dr("alternate_code")) = "" Then
                fgFeeHistory(objRow.Index, 3) = sNullToEmpty(dr("payment_description"))
                ' Ordinal 4 is b.amt. GetDecimal needs a non-null value there.
                fgFeeHistory(objRow.Index, 12) = decNullToZero(dr.GetDecimal(4))
                totalDueForDate = totalDueForDate - decNullToZero(dr.GetDecimal(4))
                objRow.Style = fgFeeHistory.Styles("PaymentRow")
                creditsTotal = creditsTotal + decNullToZero(dr.GetDecimal(4))
            Else
                fgFeeHistory(objRow.Index, 3) = sNullToEmpty(dr("description")) 'cpt description or payment description
                fgFeeHistory(objRow.Index, 4) = intNullToEmpty(dr("units")) ' unit
                fgFeeHistory(objRow.Index, 5) = decNullToZero(dr.GetDecimal(4)) ' there's no unit price in the payment_patient_detail table--> total price (with tax) is just placed there for now
                ' The line total below is units times amount.
                unitCount = intNullToEmpty(dr("units")) ' unit
                unitPrice = decNullToZero(dr.GetDecimal(4)) 'amt
                If sNullToEmpty(dr("taxable")) = "Y" Then
                    ' Example: 2 units of 45.00 taxable at 0.08 give tax Math.Round(7.20, 2) =
                    ' 7.20 and a line total of 97.20. Unlike the receipt, tax is rounded per line.
                    tax = Math.Round(unitCount * unitPrice * taxRate, 2) 'tax amount
                Else
                    tax = 0
                End If
                fgFeeHistory(objRow.Index, 10) = tax 'tax
                ' Line total with tax, read by RunPaymentHistory as the charge.
                fgFeeHistory(objRow.Index, 11) = (unitCount * unitPrice) + tax
                totalDueForDate = totalDueForDate + (unitCount * unitPrice) + tax
                chargesTotal = chargesTotal + (unitCount * unitPrice) + tax
            End If
            fgFeeHistory(objRow.Index, 6) = intNullToEmpty(dr("payment_id")) 'payment id
            fgFeeHistory(objRow.Index, 7) = intNullToEmpty(dr("case_id")) 'case id
            fgFeeHistory(objRow.Index, 8) = intNullToEmpty(dr("fee_profile_id")) 'fee profile_id
            fgFeeHistory(objRow.Index, 9) = intNullToEmpty(dr("appointment_id")) 'appointment_id
            ' hidden column for sorting
            fgFeeHistory(objRow.Index, 13) = dtNullToEmpty(dr("payment_dt")).ToShortDateString 'payment date

        Loop
        dr.Close()
        ' The last group's balance is written here, since no later date change triggers it. With
        ' no records firstVisit is still True and nothing is written.
        If Not firstVisit Then ' put in total below
            fgFeeHistory(currentRow.Index, 3) = "Balance Due: " & totalDueForDate.ToString("c")
        End If
        totalCharges = chargesTotal
        totalCredits = creditsTotal

        ' Total due is all charges including tax minus all credits, the figure printed as Total on
        ' the history.
        totalDue = chargesTotal - creditsTotal
    End Sub

#End Region


End Class
