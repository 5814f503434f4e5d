<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportViewer
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportViewer))
        Me.c1BreakByReport = New C1.C1Report.C1Report()
        Me.PrintPreview = New C1.Win.C1Preview.C1PrintPreviewControl()
        Me.c1WeekDayReport = New C1.C1Report.C1Report()
        Me.c1CompletedApptsReport = New C1.C1Report.C1Report()
        Me.c1MissedApptsReport = New C1.C1Report.C1Report()
        Me.c1Labels = New C1.C1Report.C1Report()
        Me.pbViewGraph = New System.Windows.Forms.Button()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1BreakByReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrintPreview.SuspendLayout()
        CType(Me.c1WeekDayReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1CompletedApptsReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1MissedApptsReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1Labels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbViewGraph)
        Me.pnlStandard.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 735)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbViewGraph, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        '
        'swButtonClose
        '
        Me.swButtonClose.Location = New System.Drawing.Point(8, 11)
        Me.swButtonClose.Margin = New System.Windows.Forms.Padding(4)
        '
        'c1BreakByReport
        '
        Me.c1BreakByReport.ReportDefinition = resources.GetString("c1BreakByReport.ReportDefinition")
        Me.c1BreakByReport.ReportName = "BreakByReport"
        '
        'PrintPreview
        '
        Me.PrintPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreview.Location = New System.Drawing.Point(80, 0)
        Me.PrintPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.PrintPreview.Name = "PrintPreview"
        '
        '
        '
        Me.PrintPreview.PreviewOutlineView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreview.PreviewOutlineView.Location = New System.Drawing.Point(0, 0)
        Me.PrintPreview.PreviewOutlineView.Margin = New System.Windows.Forms.Padding(4)
        Me.PrintPreview.PreviewOutlineView.Name = "OutlineView"
        Me.PrintPreview.PreviewOutlineView.Size = New System.Drawing.Size(165, 662)
        Me.PrintPreview.PreviewOutlineView.TabIndex = 0
        '
        '
        '
        Me.PrintPreview.PreviewPane.IntegrateExternalTools = True
        Me.PrintPreview.PreviewPane.PageLayout = C1.Win.C1Preview.PageLayoutEnum.Continuous
        Me.PrintPreview.PreviewPane.TabIndex = 0
        '
        '
        '
        Me.PrintPreview.PreviewTextSearchPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.PrintPreview.PreviewTextSearchPanel.Location = New System.Drawing.Point(795, 0)
        Me.PrintPreview.PreviewTextSearchPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.PrintPreview.PreviewTextSearchPanel.MinimumSize = New System.Drawing.Size(300, 332)
        Me.PrintPreview.PreviewTextSearchPanel.Name = "PreviewTextSearchPanel"
        Me.PrintPreview.PreviewTextSearchPanel.Size = New System.Drawing.Size(300, 627)
        Me.PrintPreview.PreviewTextSearchPanel.TabIndex = 0
        Me.PrintPreview.PreviewTextSearchPanel.Visible = False
        '
        '
        '
        Me.PrintPreview.PreviewThumbnailView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreview.PreviewThumbnailView.Location = New System.Drawing.Point(0, 0)
        Me.PrintPreview.PreviewThumbnailView.Margin = New System.Windows.Forms.Padding(4)
        Me.PrintPreview.PreviewThumbnailView.Name = "ThumbnailView"
        Me.PrintPreview.PreviewThumbnailView.Size = New System.Drawing.Size(165, 657)
        Me.PrintPreview.PreviewThumbnailView.TabIndex = 0
        Me.PrintPreview.PreviewThumbnailView.UseImageAsThumbnail = False
        Me.PrintPreview.Size = New System.Drawing.Size(964, 735)
        Me.PrintPreview.TabIndex = 0
        Me.PrintPreview.Text = "C1PrintPreviewControl1"
        Me.PrintPreview.ToolBars.Text.Find.Image = CType(resources.GetObject("PrintPreview.ToolBars.Text.Find.Image"), System.Drawing.Image)
        Me.PrintPreview.ToolBars.Text.Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreview.ToolBars.Text.Find.Name = "btnFind"
        Me.PrintPreview.ToolBars.Text.Find.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreview.ToolBars.Text.Find.Tag = "C1PreviewActionEnum.Find"
        Me.PrintPreview.ToolBars.Text.Find.ToolTipText = "Find Text"
        '
        'c1WeekDayReport
        '
        Me.c1WeekDayReport.ReportDefinition = resources.GetString("c1WeekDayReport.ReportDefinition")
        Me.c1WeekDayReport.ReportName = "WeekDayReport"
        '
        'c1CompletedApptsReport
        '
        Me.c1CompletedApptsReport.ReportDefinition = resources.GetString("c1CompletedApptsReport.ReportDefinition")
        Me.c1CompletedApptsReport.ReportName = "CompletedApptsReport"
        '
        'c1MissedApptsReport
        '
        Me.c1MissedApptsReport.ReportDefinition = resources.GetString("c1MissedApptsReport.ReportDefinition")
        Me.c1MissedApptsReport.ReportName = "MissedApptsReport"
        '
        'c1Labels
        '
        Me.c1Labels.ReportDefinition = resources.GetString("c1Labels.ReportDefinition")
        Me.c1Labels.ReportName = "Labels"
        '
        'pbViewGraph
        '
        Me.pbViewGraph.Location = New System.Drawing.Point(9, 96)
        Me.pbViewGraph.Name = "pbViewGraph"
        Me.pbViewGraph.Size = New System.Drawing.Size(64, 72)
        Me.pbViewGraph.TabIndex = 1
        Me.pbViewGraph.Text = "View Graph"
        Me.pbViewGraph.UseVisualStyleBackColor = True
        '
        'ReportViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1044, 735)
        Me.Controls.Add(Me.PrintPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ReportViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Viewer"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.PrintPreview, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1BreakByReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrintPreview.ResumeLayout(False)
        Me.PrintPreview.PerformLayout()
        CType(Me.c1WeekDayReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1CompletedApptsReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1MissedApptsReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1Labels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents c1BreakByReport As C1.C1Report.C1Report
    Friend WithEvents PrintPreview As C1.Win.C1Preview.C1PrintPreviewControl
    Friend WithEvents c1WeekDayReport As C1.C1Report.C1Report
    Friend WithEvents c1CompletedApptsReport As C1.C1Report.C1Report
    Friend WithEvents c1MissedApptsReport As C1.C1Report.C1Report
    Friend WithEvents c1Labels As C1.C1Report.C1Report
    Friend WithEvents pbViewGraph As System.Windows.Forms.Button
End Class
