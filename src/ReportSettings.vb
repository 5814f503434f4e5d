' Edits the display options for printed reports, kept in the report_settings table. When the form
' loads, Populate reads that table into checkboxes, radio buttons and text boxes. SaveComplete
' calls SaveForm, which writes the controls back in one SQL batch: it updates the existing rows,
' or inserts a row if the table is empty. Each flag is stored as 'Y' or SQL null. The footer
' height is stored as an invariant-culture decimal with a unit code of in, cm or mm. Three
' checkboxes enable or disable dependent panels, both while loading and when the user toggles
' them.
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper.dbHelper
Imports System.Data.SqlClient
Public Class ReportSettings
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Inches is checked here as the starting unit, so a row whose units_type is null or
        ' unrecognised still shows inches after Populate.
        bManualSave = True
        rbInches.Checked = True
    End Sub

    Private bLoadComplete As Boolean

    ''' <summary>
    ''' The bnew argument is not used and no data is read here; the controls are filled by the Load
    ''' event handler instead.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Me.ZTableName = "XXX"
        Return True
    End Function

    ''' <summary>
    ''' Always returns True once SaveForm finishes, because SaveForm catches its own exceptions and
    ''' reports them in message boxes.
    ''' </summary>
    Public Overrides Function SaveComplete() As Boolean
        SaveForm()
        Return True
    End Function

    ''' <summary>
    ''' The CheckedChanged handlers below also fire while Populate sets checkboxes, so panel states
    ''' are adjusted during loading.
    ''' </summary>
    Private Sub ReportSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Populate()
        bLoadComplete = True
    End Sub

    Private Sub SaveForm()
        Try
            ' Each value holds SQL text that is pasted directly into the statement. It starts as
            ' the literal null and becomes the quoted 'Y' only when its control is checked, so an
            ' unchecked option is saved as null, not 'N'.
            Dim sShowAmount As String = "null"
            Dim sUnitPrice As String = "null"
            Dim sShowCptCode As String = "null"
            Dim sShowCustomMsg As String = "null"
            Dim sShowProvider As String = "null"
            Dim sShowNpi As String = "null"
            Dim sShowLicense As String = "null"
            Dim sShowNextVisit As String = "null"
            Dim sShowConsent As String = "null"
            Dim sShowSalesTax As String = "null"
            Dim sShowTaxRate As String = "null"
            Dim sShowPatientSignature As String = "null"
            Dim sShowDxInCol As String = "null"
            Dim sShowDxInDesc As String = "null"
            Dim sShowDxCodes As String = "null"
            Dim sConsentMsg As String = "null"
            Dim sFooterHeight As String = "null"
            Dim sSqlUnits As String = "Null"

            If cbShowAmount.Checked = True Then sShowAmount = "'Y'"
            If cbShowUnitPrice.Checked = True Then sUnitPrice = "'Y'"
            If cbShowCptCodes.Checked = True Then sShowCptCode = "'Y'"
            If cbShowCustomMsg.Checked = True Then sShowCustomMsg = "'Y'"
            If cbShowProviderInfo.Checked = True Then sShowProvider = "'Y'"
            If cbShowNpi.Checked = True Then sShowNpi = "'Y'"
            If cbShowLicenseNum.Checked = True Then sShowLicense = "'Y'"
            If cbShowNextVisitDt.Checked = True Then sShowNextVisit = "'Y'"
            If cbShowConsent.Checked = True Then sShowConsent = "'Y'"
            If cbShowSalesTax.Checked = True Then sShowSalesTax = "'Y'"
            If cbShowTaxRate.Checked = True Then sShowTaxRate = "'Y'"
            If cbShowPatientSignature.Checked = True Then sShowPatientSignature = "'Y'"
            ' The two radio buttons map to two separate columns, so at most one of them is saved
            ' as 'Y'.
            If rbDxCodesInCol.Checked = True Then sShowDxInCol = "'Y'"
            If rbDxCodesInDesc.Checked = True Then sShowDxInDesc = "'Y'"
            If cbShowDxCodes.Checked = True Then sShowDxCodes = "'Y'"
            ' An empty consent box saves null. Otherwise the text goes through FixQuotesForSql and
            ' is then wrapped in single quotes.
            If txtConsent.Text <> "" Then sConsentMsg = "'" & FixQuotesForSql(txtConsent.Text) & "'"
            ' Height and units are written only for a nonzero height. For example, "2.5" with
            ' centimeters gives footer_height=2.5 and units_type='cm', while "0" leaves both null.
            ' CDec parses with the current culture, but the value is written with the invariant
            ' culture, so the SQL always uses a dot as the decimal separator.
            If CDec(txtFooterHeight.Text) <> 0.0 Then
                If rbInches.Checked = True Then
                    sSqlUnits = "'in'"
                ElseIf rbCentimeters.Checked = True Then
                    sSqlUnits = "'cm'"
                ElseIf rbMillimeters.Checked = True Then
                    sSqlUnits = "'mm'"
                End If
                sFooterHeight = CDec(txtFooterHeight.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            End If


            ' The update has no WHERE clause, so when any row exists every row gets these values;
            ' only an empty table gets a new row. The SET list, the insert column list and the
            ' values list must keep all eighteen values in step.
            Dim strSql = "if exists(select * from report_settings) update report_settings " _
            & "set show_amount=" & sShowAmount _
            & ", show_unit_price=" & sUnitPrice _
            & ",show_cpt_code=" & sShowCptCode _
            & ", show_custom_msg=" & sShowCustomMsg _
            & ", show_provider_info=" & sShowProvider _
            & ",show_npi=" & sShowNpi _
            & ", show_license=" & sShowLicense _
            & ", show_next_visit_dt=" & sShowNextVisit _
            & ", show_consent=" & sShowConsent _
            & ", show_sales_tax=" & sShowSalesTax _
            & ",  show_tax_rate=" & sShowTaxRate _
            & ", show_patient_signature=" & sShowPatientSignature _
            & ", show_dxcodes_in_col=" & sShowDxInCol _
            & ", show_dxcodes_in_desc=" & sShowDxInDesc _
            & ", show_dxcodes=" & sShowDxCodes _
            & ",consent_msg= " & sConsentMsg _
            & ",  footer_height=" & sFooterHeight _
            & ",units_type=" & sSqlUnits _
            & " Else insert into report_settings(show_amount, show_unit_price, show_cpt_code, " _
            & "show_custom_msg, show_provider_info,show_npi, show_license, show_next_visit_dt, " _
            & "show_consent, show_sales_tax,  show_tax_rate, show_patient_signature, " _
            & "show_dxcodes_in_col, show_dxcodes_in_desc, show_dxcodes,consent_msg, " _
            & "footer_height, units_type) " _
            & "values (" & sShowAmount & ", " & sUnitPrice & "," & sShowCptCode & "," _
            & sShowCustomMsg & "," & sShowProvider & "," & sShowNpi & "," _
            & sShowLicense & "," & sShowNextVisit & "," & sShowConsent & "," _
            & sShowSalesTax & "," & sShowTaxRate & "," & sShowPatientSignature & "," _
            & sShowDxInCol & "," & sShowDxInDesc & "," & sShowDxCodes & "," _
            & sConsentMsg & "," & sFooterHeight & "," & sSqlUnits & ")"
            ' The batch runs on the shared gDBConnection1 connection.
            ExecuteNonQuery(gDBConnection1, CommandType.Text, strSql)
        Catch ex As Exception
            MessageBox.Show("Error. Failed to save report settings.")
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub Populate()
        Try
            ' These columns match the ones SaveForm writes, so any new setting must be added to
            ' both the read and the write.
            Dim strsql As String = "select show_amount, show_unit_price, show_cpt_code, " _
            & "show_custom_msg, show_provider_info,show_npi,show_license, show_next_visit_dt, " _
            & "show_consent, show_sales_tax,  show_tax_rate, show_patient_signature, " _
            & "show_dxcodes_in_col, show_dxcodes_in_desc, show_dxcodes, consent_msg, " _
            & "footer_height,units_type from report_settings"
            Dim dr As SqlDataReader
            dr = ExecuteReader(gDBConnection1, CommandType.Text, strsql)
            ' Every row returned is applied in turn, so for the text boxes and units the last row
            ' wins. Checkboxes are only ever set to True here, never cleared.
            Do While dr.Read
                ' The prices panel follows the show_amount flag directly, because setting Checked
                ' to True raises CheckedChanged only if the box was not already checked.
                If sNullToEmpty(dr.Item("show_amount")) = "Y" Then
                    cbShowAmount.Checked = True
                    pnlPrices.Enabled = True
                Else
                    pnlPrices.Enabled = False
                End If
                If sNullToEmpty(dr.Item("show_unit_price")) = "Y" _
                Then cbShowUnitPrice.Checked = True
                If sNullToEmpty(dr.Item("show_cpt_code")) = "Y" Then cbShowCptCodes.Checked = True
                If sNullToEmpty(dr.Item("show_custom_msg")) = "Y" Then cbShowCustomMsg.Checked = True
                If sNullToEmpty(dr.Item("show_provider_info")) = "Y" Then
                    cbShowProviderInfo.Checked = True
                    pnlProviderInfo.Enabled = True
                Else
                    pnlProviderInfo.Enabled = False
                End If
                If sNullToEmpty(dr.Item("show_npi")) = "Y" Then cbShowNpi.Checked = True
                If sNullToEmpty(dr.Item("show_license")) = "Y" Then cbShowLicenseNum.Checked = True
                If sNullToEmpty(dr.Item("show_next_visit_dt")) = "Y" _
                Then cbShowNextVisitDt.Checked = True
                If sNullToEmpty(dr.Item("show_consent")) = "Y" Then cbShowConsent.Checked = True
                If sNullToEmpty(dr.Item("show_sales_tax")) = "Y" Then cbShowSalesTax.Checked = True
                If sNullToEmpty(dr.Item("show_tax_rate")) = "Y" Then cbShowTaxRate.Checked = True
                If sNullToEmpty(dr.Item("show_patient_signature")) = "Y" _
                Then cbShowPatientSignature.Checked = True
                If sNullToEmpty(dr.Item("show_dxcodes")) = "Y" Then
                    cbShowDxCodes.Checked = True
                    pnlDxCodes.Enabled = True
                Else
                    pnlDxCodes.Enabled = False
                End If
                ' Any value other than 'Y' in show_dxcodes_in_desc selects the column option,
                ' including null in both columns.
                If sNullToEmpty(dr.Item("show_dxcodes_in_desc")) = "Y" Then
                    rbDxCodesInDesc.Checked = True

                Else
                    rbDxCodesInCol.Checked = True
                End If
                txtConsent.Text = sNullToEmpty(dr.Item("consent_msg"))
                ' The stored decimal is shown through decNullToZero using the current culture's
                ' formatting, which is the same culture CDec uses to parse it back in SaveForm.
                txtFooterHeight.Text = decNullToZero(dr.Item("footer_height")).ToString
                ' units_type is matched exactly against in, cm and mm; anything else leaves the
                ' unit selected in the constructor.
                If sNullToEmpty(dr.Item("units_type")) = "in" Then
                    rbInches.Checked = True
                ElseIf sNullToEmpty(dr.Item("units_type")) = "cm" Then
                    rbCentimeters.Checked = True
                ElseIf sNullToEmpty(dr.Item("units_type")) = "mm" Then
                    rbMillimeters.Checked = True
                End If
            Loop
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("Error. Failed to load report settings.")
            MessageBox.Show(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' This handler and the two below pair each checkbox with its panel, the same pairing Populate
    ''' applies when it reads the stored flags.
    ''' </summary>
    Private Sub cbShowDxCodes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowDxCodes.CheckedChanged
        If cbShowDxCodes.Checked = True Then
            pnlDxCodes.Enabled = True
        Else
            pnlDxCodes.Enabled = False
        End If
    End Sub

    Private Sub cbShowProviderInfo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowProviderInfo.CheckedChanged
        If cbShowProviderInfo.Checked = True Then
            pnlProviderInfo.Enabled = True
        Else
            pnlProviderInfo.Enabled = False
        End If
    End Sub

    Private Sub cbShowAmount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowAmount.CheckedChanged
        If cbShowAmount.Checked = True Then
            pnlPrices.Enabled = True
        Else
            pnlPrices.Enabled = False
        End If
    End Sub
End Class
