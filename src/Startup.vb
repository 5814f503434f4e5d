Imports melralin.solutions.globals.swglobals

''' <summary>
''' The start: opens the practice database and the form that the first command-line word names,
''' then runs until the last open form closes.
''' </summary>
Module Startup

    <STAThread()> _
    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        gDBConnection1 = New SqlClient.SqlConnection(My.Settings.ConnectionString)
        gDBConnection1.Open()
        ' The Label Designer closes itself before it shows the label sheet, so the program ends
        ' only when no form is left open, not when the first form closes.
        AddHandler Application.Idle, AddressOf ExitWhenNoFormIsOpen
        CreateForm(args).Show()
        Application.Run()
    End Sub

    Private Sub ExitWhenNoFormIsOpen(ByVal sender As Object, ByVal e As EventArgs)
        If Application.OpenForms.Count = 0 Then Application.ExitThread()
    End Sub

    ''' <summary>
    ''' No word, or LabelDesigner, opens the Label Designer; ReportSettings its form; any other word
    ''' is a ReportViewer.ReportType with its arguments: start, end and grouping for the appointment
    ''' reports, patient and payment for Reciept, patient, from, to and case for PaymentHistory.
    ''' </summary>
    Function CreateForm(ByVal args As String()) As Form
        If args.Length = 0 OrElse args(0) = "LabelDesigner" Then Return New LabelDesigner
        If args(0) = "ReportSettings" Then Return New ReportSettings
        Dim rptType As ReportViewer.ReportType = [Enum].Parse(GetType(ReportViewer.ReportType), args(0))
        If rptType = ReportViewer.ReportType.Reciept Then
            gnCurrentPatientId = CInt(args(1))
            Return New ReportViewer(rptType, gnCurrentPatientId, CInt(args(2)), Nothing, Nothing, 0)
        ElseIf rptType = ReportViewer.ReportType.PaymentHistory Then
            gnCurrentPatientId = CInt(args(1))
            Return New ReportViewer(rptType, gnCurrentPatientId, 0, args(2), args(3), CInt(args(4)))
        End If
        Return New ReportViewer(args(1), args(2), rptType, CInt(args(3)), Nothing)
    End Function

End Module
