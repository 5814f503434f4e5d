
''' <summary>The Label Designer with its label sheet, and the receipt options form.</summary>
Public Class LabelAndSettingsTests
    Inherits Harness

    <Fact> Public Sub LabelDesignerListsOneUnitsSheetsAndRunsTheChosenSheet()
        ' With no arguments, the start creates the Label Designer.
        Dim designer As LabelDesigner = CType(Open(), LabelDesigner)
        Dim english As String() = designer.lvLabels.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
        designer.rbMetric.Checked = True
        Dim metric As String() = designer.lvLabels.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
        Assert.NotEmpty(english)
        Assert.NotEmpty(metric)
        ' Switching to metric must replace the whole list, with no sheet name in common.
        Assert.Empty(english.Intersect(metric))
        ' With nothing selected, Run leaves the designer open.
        designer.pbRun.PerformClick()
        Assert.True(designer.Visible)
        ' Items(1) requires at least two metric sheets.
        Dim chosen As ListViewItem = designer.lvLabels.Items(1)
        chosen.Selected = True
        designer.pbRun.PerformClick()
        Application.DoEvents()
        Dim sheet As ReportLabel = chosen.Tag
        Dim viewer As ReportViewer = Application.OpenForms.OfType(Of ReportViewer).Single()
        Assert.False(designer.Visible)
        With viewer.c1Labels.Layout
            ' Layout width is label width plus horizontal gap, and the bottom margin is half the
            ' top margin.
            Assert.Equal(New Double() {sheet._across, sheet._wid + sheet._xspc, sheet._mleft, sheet._mtop, sheet._mtop / 2}, _
                         New Double() {.Columns, .Width, .MarginLeft, .MarginTop, .MarginBottom})
        End With
        ' Detail height is label height plus vertical gap.
        Assert.Equal(CDbl(sheet._hei + sheet._yspc), CDbl(viewer.c1Labels.Sections(C1.C1Report.SectionTypeEnum.Detail).Height))
        Assert.Equal(25, CType(viewer.c1Labels.DataSource.Recordset, DataTable).Rows.Count)
        Assert.Contains("Jane Roe", viewer.PrintPreview.Text)
    End Sub

    <Fact> Public Sub ReportSettingsLoadsTheStoredOptionsAndSavesTheChangedOnes()
        ' show_dxcodes_in_desc must select the in-description radio button.
        Settings("I agree.", "show_amount", "show_dxcodes", "show_dxcodes_in_desc")
        Dim form As ReportSettings = CType(Open("ReportSettings"), ReportSettings)
        Assert.True(form.cbShowAmount.Checked)
        Assert.True(form.pnlPrices.Enabled)
        Assert.False(form.cbShowNpi.Checked)
        Assert.True(form.rbDxCodesInDesc.Checked)
        Assert.Equal("I agree.", form.txtConsent.Text)
        Assert.Equal(1.5D, CDec(form.txtFooterHeight.Text))
        Assert.True(form.rbCentimeters.Checked)
        form.cbShowAmount.Checked = False
        form.cbShowNpi.Checked = True
        form.txtConsent.Text = ""
        form.txtFooterHeight.Text = "2.25"
        form.rbMillimeters.Checked = True
        form.swButtonSave.PerformClick()
        ' Saving updates the existing row instead of adding one.
        Assert.Equal(1, CInt(Scalar("select count(*) from report_settings")))
        Assert.Equal("Y", Scalar("select show_npi from report_settings"))
        ' An unchecked option is saved as NULL, not "N", and an empty consent is saved as NULL
        ' too.
        Assert.True(IsDBNull(Scalar("select show_amount from report_settings")))
        Assert.True(IsDBNull(Scalar("select consent_msg from report_settings")))
        Assert.Equal(2.25D, Scalar("select footer_height from report_settings"))
        Assert.Equal("mm", Scalar("select units_type from report_settings"))
        form.Close()
        Dim again As ReportSettings = CType(Open("ReportSettings"), ReportSettings)
        ' On reload, the stored NULL consent reads back as empty text.
        Assert.Equal("", again.txtConsent.Text)
        Assert.True(again.cbShowNpi.Checked)
    End Sub

    <Fact> Public Sub ReportSettingsSavesANewRowAndRefusesAFooterHeightThatIsNotANumber()
        ' No settings row exists yet, so saving must insert one.
        Dim form As ReportSettings = CType(Open("ReportSettings"), ReportSettings)
        form.txtFooterHeight.Text = "0"
        form.cbShowConsent.Checked = True
        form.swButtonSave.PerformClick()
        Assert.Equal("Y", Scalar("select show_consent from report_settings"))
        ' A footer height of "0" is stored as NULL.
        Assert.True(IsDBNull(Scalar("select footer_height from report_settings")))
        form.txtFooterHeight.Text = "tall"
        form.cbShowConsent.Checked = False
        ' A non-numeric height shows two message boxes and saves nothing, so show_consent stays
        ' "Y" although it was unchecked.
        Assert.Equal(2, MessageBoxesShownBy(AddressOf form.swButtonSave.PerformClick))
        Assert.Equal("Y", Scalar("select show_consent from report_settings"))
    End Sub
End Class
