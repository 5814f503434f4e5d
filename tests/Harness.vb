Imports System.Data.SqlClient
Imports melralin.solutions.globals.swglobals

''' <summary>
''' Opens the test database the way the start opens the practice's, fills it with each test's own
''' rows, and opens the program's forms as the start does.
''' </summary>
Public MustInherit Class Harness
    Implements IDisposable

    ''' <summary>
    ''' The connection lives in a shared global, so it is opened once and reused by every later test
    ''' instance. Its catalog is swapped from the configured one to practice_test.
    ''' </summary>
    Protected Sub New()
        If gDBConnection1 Is Nothing Then
            Dim builder As New SqlConnectionStringBuilder(Global.ReportingViewer.My.MySettings.Default.ConnectionString)
            builder.InitialCatalog = "practice_test"
            gDBConnection1 = New SqlConnection(builder.ConnectionString)
            gDBConnection1.Open()
        End If
        ' Every table the fill methods write is emptied before each test, so rows never carry over
        ' between tests.
        For Each table As String In {"appointments", "providers", "visit_type", "service_type", "patient", "report_settings", _
                                     "patient_payment", "patient_payment_detail", "cpt_codes", "cases", "offices"}
            Execute("delete from " & table)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is a copy, because closing a form removes it from Application.OpenForms during
        ' the loop.
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Close()
        Next
    End Sub

    Protected Shared Sub Execute(ByVal sql As String)
        Using command As New SqlCommand(sql, gDBConnection1)
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Inserts one row; columns is a comma-separated list matching values.</summary>
    Protected Shared Sub Insert(ByVal table As String, ByVal columns As String, ByVal ParamArray values() As Object)
        ' Each column name becomes its own parameter name. For example, "a,b" gives "insert into t
        ' (a,b) values (@a, @b)", so the names must have no spaces. values needs an item for each
        ' name; a shorter array throws.
        Dim names As String() = columns.Split(","c)
        Using command As New SqlCommand("insert into " & table & " (" & columns & ") values (@" & String.Join(", @", names) & ")", gDBConnection1)
            For i As Integer = 0 To names.Length - 1
                ' Nothing is sent as DBNull.Value, so passing Nothing stores SQL NULL in the
                ' column.
                command.Parameters.AddWithValue("@" & names(i), If(values(i), DBNull.Value))
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub

    Protected Shared Function Scalar(ByVal sql As String) As Object
        Using command As New SqlCommand(sql, gDBConnection1)
            ' It returns the first column of the first row. A NULL comes back as DBNull, and no
            ' rows at all as Nothing.
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Creates the form for a command line as the start does, and shows it.</summary>
    Protected Shared Function Open(ByVal ParamArray args() As String) As Form
        ' The arguments go through the same factory as the program's command line. DoEvents then
        ' lets Load and any pending messages run before the test reads controls.
        Dim form As Form = Global.ReportingViewer.Startup.CreateForm(args)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Runs action, closing every message box it shows; returns how many it showed.</summary>
    Protected Shared Function MessageBoxesShownBy(ByVal action As Action) As Integer
        ' Any form not open before the action counts as a shown box, whether or not it is a
        ' message box.
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim shown As Integer = 0
        Dim timer As New Timer With {.Interval = 100}
        ' A modal message box runs its own message loop, so this Windows Forms timer still ticks
        ' every 100 ms and closes the box while the action is blocked.
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).Except(before).ToList()
                                       shown += 1
                                       box.Close()
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Stop()
        Return shown
    End Function

    ''' <summary>Two providers, two patients and six November 2026 appointments (Nov 1 is a Sunday).</summary>
    Protected Shared Sub FillAppointments()
        Insert("providers", "provider_id,first_name,last_name,license_no,npi", 1, "Ann", "Lee", "LMT-77", "1234567890")
        Insert("providers", "provider_id,first_name,last_name,license_no,npi", 2, "Bob", "Ray", Nothing, Nothing)
        Insert("visit_type", "visit_type_id,description", 1, "Office Visit")
        Insert("visit_type", "visit_type_id,description", 2, "Home Visit")
        Insert("service_type", "service_type_id,description", 1, "Massage")
        Insert("patient", "patient_id,first_name,last_name,address_1,city,state,zip,phone_1", 1, "Jane", "Roe", "1 Elm St", "Springfield", "IL", "62701", "555-0101")
        Insert("patient", "patient_id,first_name,last_name,address_1,city,state,zip,phone_1", 2, "John", "Doe", "2 Oak Ave", "Shelbyville", "IL", "62565", "555-0102")
        ' Every appointment except number 5 is created on this date; number 5 is created on 11/10.
        Dim old As Date = #10/1/2026#
        Appointment(1, 1, 1, 1, 2, #11/2/2026 9:00:00 AM#, old)
        Appointment(2, 2, 1, 1, 2, #11/3/2026 9:00:00 AM#, old)
        Appointment(3, 1, 1, 1, 3, #11/4/2026 9:00:00 AM#, old)
        Appointment(4, 2, 1, 2, Nothing, #11/5/2026 9:00:00 AM#, old)
        Appointment(5, 1, 1, 1, 1, #11/6/2026 9:00:00 AM#, #11/10/2026#)
        Appointment(6, 1, 2, 2, 2, #11/9/2026 9:00:00 AM#, old)
    End Sub

    Protected Shared Sub Appointment(ByVal id As Integer, ByVal patient As Integer, ByVal provider As Integer, ByVal visitType As Integer, _
     ByVal status As Object, ByVal start As Date, ByVal created As Date)
        ' Service type is always 1, and checkout is one hour after start, so 9:00 AM gives 10:00
        ' AM.
        Insert("appointments", "appointment_id,patient_id,provider_id,visit_type_id,service_type_id,status_id,start_dt,create_dt,check_out_time", _
               id, patient, provider, visitType, 1, status, start, created, start.AddHours(1))
    End Sub

    ''' <summary>Office, case, billing codes and one payment with its detail lines.</summary>
    Protected Shared Sub FillBilling()
        FillAppointments()
        Insert("offices", "office_id,name,address1,city,state,zip,phone1", 1, "Sample Wellness Practice", "9 Main St", "Springfield", "IL", "62701", "555-0199")
        Insert("cases", "case_id,provider_id,office_id", 1, 1, 1)
        Insert("cpt_codes", "cpt_code_id,cpt_code,alternate_code,description,taxable", 1, "97124", Nothing, "Therapeutic massage", "Y")
        ' The code is empty here, so only the alternate code X42 identifies this row. It is marked
        ' non-taxable.
        Insert("cpt_codes", "cpt_code_id,cpt_code,alternate_code,description,taxable", 2, "", "X42", "Hot stone add-on", "N")
        ' The tax rate is stored as a percent, so 8.25 means 8.25%.
        Payment(1, #11/2/2026#, 8.25D)
        Detail(1, 1, 1, 2, 40D, Nothing)
        Detail(2, 1, 2, 1, 60D, Nothing)
        Detail(3, 1, Nothing, Nothing, 100D, "Visa payment")
    End Sub

    Protected Shared Sub Payment(ByVal id As Integer, ByVal paid As Date, ByVal taxRate As Decimal)
        ' Every payment uses patient 1, appointment 1, fee profile 1 and case 1; only the id, date
        ' and rate vary.
        Insert("patient_payment", "payment_id,patient_id,appointment_id,fee_profile_id,payment_dt,case_id,tax_rate", id, 1, 1, 1, paid, 1, taxRate)
    End Sub

    Protected Shared Sub Detail(ByVal id As Integer, ByVal payment As Integer, ByVal code As Object, ByVal units As Object, ByVal amount As Decimal, ByVal description As String)
        ' code and units are Object so Nothing can pass through as NULL; the tests use such lines
        ' as credits.
        Insert("patient_payment_detail", "detail_id,payment_id,cpt_code_id,units,amt,description", id, payment, code, units, amount, description)
    End Sub

    ''' <summary>A report_settings row with the given flags set to Y.</summary>
    Protected Shared Sub Settings(ByVal consent As String, ByVal ParamArray flags() As String)
        ' The row always starts with a 1.5 footer height in cm; the listed flags are then set to
        ' "Y".
        Insert("report_settings", "consent_msg,footer_height,units_type", consent, 1.5D, "cm")
        For Each flag As String In flags
            ' The flag is a column name joined into the SQL, and only its value is a parameter. No
            ' where clause is used, which works because the constructor leaves this as the only
            ' row.
            Using command As New SqlCommand("update report_settings set " & flag & " = @flag", gDBConnection1)
                command.Parameters.AddWithValue("@flag", "Y")
                command.ExecuteNonQuery()
            End Using
        Next
    End Sub
End Class
