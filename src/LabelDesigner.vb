' A form that lists report labels, refills the list whenever the unit choice changes, and opens
' the first selected label in a report viewer when run.
Imports Melralin.Solutions.swfrmBase
Imports Melralin.Solutions.swfrmStandard
Imports Melralin.Solutions.swfrmStandardSave

Public Class LabelDesigner
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    Private currentReportLabel As ReportLabel
    Private bMetric As Boolean
    Private bLoadComplete As Boolean

    Private Sub LabelDesigner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is first filled with bMetric still at its default False, before any unit button
        ' is set.
        Call ReportLabel.Fill(lvLabels, bMetric, False)
        rbEnglish.Checked = True 'set english as default selected
    End Sub
    Private Sub pbRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRun.Click
        If (lvLabels.SelectedItems.Count > 0) Then
            Call Close()
            ' Only the first selected item is used, and its Tag must hold a ReportLabel or the
            ' CType cast throws.
            Dim Report As New ReportViewer(Nothing, Nothing, ReportViewer.ReportType.Labels, 0, CType(lvLabels.SelectedItems.Item(0).Tag, ReportLabel))
            Report.StartPosition = FormStartPosition.CenterScreen
            Report.Show()
        End If

    End Sub
    Private Sub rbMetric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMetric.CheckedChanged
        'if metric unit button is clicked
        If (rbMetric.Checked = True) Then
            bMetric = True
        Else
            bMetric = False
        End If
        ' The list is refilled on every change, whether rbMetric was checked or unchecked, so it
        ' always follows the current bMetric value.
        Call ReportLabel.Fill(lvLabels, bMetric, False)
    End Sub

End Class
