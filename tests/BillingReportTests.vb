Imports System.Reflection

''' <summary>The receipt and the payment history, both printed through one C1PrintDocument.</summary>
Public Class BillingReportTests
    Inherits Harness

    ''' <summary>
    ''' The expected figures come from FillBilling: 97124 is billed 2 × 40.00 = 80.00 and the add-on
    ''' 1 × 60.00, so charges are $140.00. Only 97124 is taxable, so tax is 80.00 × 8.25% = $6.60
    ''' and the total is $146.60. After the $100.00 credit, $46.60 is still due.
    ''' </summary>
    <Fact> Public Sub ReceiptPrintsBilledCodesTotalsTaxPaymentsAndTheChosenOptions()
        FillBilling()
        Settings("I agree to treatment.", "show_amount", "show_unit_price", "show_cpt_code", "show_tax_rate", "show_sales_tax", _
                 "show_consent", "show_next_visit_dt", "show_provider_info", "show_npi")
        ' A 2099 appointment for the same patient is the one the receipt must name as the next
        ' visit.
        Appointment(10, 1, 1, 1, Nothing, #1/5/2099 9:00:00 AM#, #10/1/2026#)
        ' The third argument picks the payment, as the second test shows by passing 2 to reach
        ' payment 2.
        Dim text As String = CType(Open("Reciept", "1", "1"), ReportViewer).PrintPreview.Text
        ' "X42" must print for the add-on code, whose cpt_code is empty and whose alternate_code
        ' carries it.
        For Each expected As String In {"Sample Wellness Practice", "Roe, Jane", "Date of Service:  11/02/2026", "Therapeutic massage", "97124", "40.00", "80.00", _
                                        "Hot stone add-on", "X42", "60.00", "$140.00", "8.25%", "$6.60", "$146.60", "$100.00", "$46.60", _
                                        "I agree to treatment.", "Provider Name: Ann Lee", "Npi: 1234567890", _
                                        "Your next visit date is " & #1/5/2099#.ToShortDateString}
            Assert.Contains(expected, text)
        Next
        ' The credit's amount is printed but its detail description is not.
        Assert.DoesNotContain("Visa payment", text)
    End Sub

    <Fact> Public Sub ReceiptWithoutAmountsOrCodesHidesThoseColumnsAndTheTotals()
        FillBilling()
        ' Only show_unit_price is set, and the consent message is empty.
        Settings("", "show_unit_price")
        Dim text As String = CType(Open("Reciept", "1", "1"), ReportViewer).PrintPreview.Text
        Assert.Contains("Quantity", text)
        Assert.Contains("Therapeutic massage", text)
        ' "Unit Price" must stay hidden even though show_unit_price is set, because show_amount is
        ' off.
        For Each hidden As String In {"Amount", "Unit Price", "Code", "97124", "40.00", "Total Charges", "Outstanding Due", "Your next visit"}
            Assert.DoesNotContain(hidden, text)
        Next
        ' A payment with no billed code still prints its receipt.
        Payment(2, #11/20/2026#, 0D)
        ' The detail has no code and no units, so the payment bills nothing.
        Detail(4, 2, Nothing, Nothing, 20D, "Cash")
        Assert.Contains("Roe, Jane", CType(Open("Reciept", "1", "2"), ReportViewer).PrintPreview.Text)
    End Sub

    <Fact> Public Sub PaymentHistoryListsChargesWithTaxAndCentsCreditsAndTheTotal()
        FillBilling()
        ' The two dates bound the payment dates that are listed.
        Dim text As String = CType(Open("PaymentHistory", "1", "11/01/2026", "11/30/2026", "1"), ReportViewer).PrintPreview.Text
        ' 2 x 40.00 taxed at 8.25% is 86.60 with tax; 60.00 is not taxable.
        For Each expected As String In {"Transaction Listing", "Roe, Jane", "Therapeutic massage", "$86.60", "$60.00", "Visa payment", _
                                        "$100.00", "$146.60", "$46.60", "From:  11/01/2026"}
            Assert.Contains(expected, text)
        Next
        ' The history prints charges, credits and totals, but never the "Balance Due" text.
        Assert.DoesNotContain("Balance Due", text)
    End Sub

    ''' <summary>
    ''' Payment 2 charges 1 × 45.00 at a 0% rate and credits 20.00, so its own balance is 25.00, not
    ''' the running 71.60. Payment 3 falls after the range and adds nothing. The totals are 146.60 +
    ''' 45.00 = 191.60 charged and 100.00 + 20.00 = 120.00 credited, leaving 71.60.
    ''' </summary>
    <Fact> Public Sub FeeHistoryKeepsABalanceForEachPaymentDateAndCountsCredits()
        FillBilling()
        ' Paid in the afternoon of the range's last day.
        Payment(2, #11/30/2026 2:30:00 PM#, 0D)
        Detail(4, 2, 1, 1, 45D, Nothing)
        Detail(5, 2, Nothing, Nothing, 20D, "Cash")
        Payment(3, #12/20/2026#, 0D)
        Detail(6, 3, 2, 1, 60D, Nothing)
        Dim viewer As ReportViewer = CType(Open("PaymentHistory", "1", "11/01/2026", "11/30/2026", "1"), ReportViewer)
        ' The fee history grid is a private field, so it is read through reflection.
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = GetType(ReportViewer).GetField("fgFeeHistory", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(viewer)
        ' Column 3 holds each payment date's balance text.
        Dim balances As String() = grid.Rows.Cast(Of C1.Win.C1FlexGrid.Row).Where(Function(r) CStr(r(3)) Like "Balance Due:*").Select(Function(r) CStr(r(3))).ToArray()
        Assert.Equal({"Balance Due: $46.60", "Balance Due: $25.00"}, balances)
        Assert.Contains("$191.60", viewer.PrintPreview.Text)
        Assert.Contains("$120.00", viewer.PrintPreview.Text)
        Assert.Contains("$71.60", viewer.PrintPreview.Text)
    End Sub
End Class
