<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LabelDesigner
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard


    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.lvLabels = New System.Windows.Forms.ListView()
        Me.LabelName = New System.Windows.Forms.ColumnHeader()
        Me.Description = New System.Windows.Forms.ColumnHeader()
        Me.Across = New System.Windows.Forms.ColumnHeader()
        Me.pbRun = New System.Windows.Forms.Button()
        Me.rbEnglish = New System.Windows.Forms.RadioButton()
        Me.rbMetric = New System.Windows.Forms.RadioButton()
        Me.gbUnit = New System.Windows.Forms.GroupBox()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUnit.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbRun)
        Me.pnlStandard.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 371)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbRun, 0)
        '
        'swButtonClose
        '
        Me.swButtonClose.Location = New System.Drawing.Point(8, 11)
        Me.swButtonClose.Margin = New System.Windows.Forms.Padding(4)
        '
        'lvLabels
        '
        Me.lvLabels.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LabelName, Me.Description, Me.Across})
        Me.lvLabels.FullRowSelect = True
        Me.lvLabels.Location = New System.Drawing.Point(89, 12)
        Me.lvLabels.Name = "lvLabels"
        Me.lvLabels.Size = New System.Drawing.Size(421, 287)
        Me.lvLabels.TabIndex = 6
        Me.lvLabels.UseCompatibleStateImageBehavior = False
        Me.lvLabels.View = System.Windows.Forms.View.Details
        '
        'LabelName
        '
        Me.LabelName.Text = "Label Name"
        Me.LabelName.Width = 93
        '
        'Description
        '
        Me.Description.Text = "Description"
        Me.Description.Width = 227
        '
        'Across
        '
        Me.Across.Text = "Across"
        Me.Across.Width = 77
        '
        'pbRun
        '
        Me.pbRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbRun.Location = New System.Drawing.Point(8, 101)
        Me.pbRun.Margin = New System.Windows.Forms.Padding(4)
        Me.pbRun.Name = "pbRun"
        Me.pbRun.Size = New System.Drawing.Size(64, 72)
        Me.pbRun.TabIndex = 27
        Me.pbRun.Text = "Run"
        Me.pbRun.UseVisualStyleBackColor = True
        '
        'rbEnglish
        '
        Me.rbEnglish.AutoSize = True
        Me.rbEnglish.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEnglish.Location = New System.Drawing.Point(6, 43)
        Me.rbEnglish.Name = "rbEnglish"
        Me.rbEnglish.Size = New System.Drawing.Size(72, 21)
        Me.rbEnglish.TabIndex = 1
        Me.rbEnglish.TabStop = True
        Me.rbEnglish.Text = "English"
        Me.rbEnglish.UseVisualStyleBackColor = True
        '
        'rbMetric
        '
        Me.rbMetric.AutoSize = True
        Me.rbMetric.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMetric.Location = New System.Drawing.Point(6, 19)
        Me.rbMetric.Name = "rbMetric"
        Me.rbMetric.Size = New System.Drawing.Size(64, 21)
        Me.rbMetric.TabIndex = 0
        Me.rbMetric.TabStop = True
        Me.rbMetric.Text = "Metric"
        Me.rbMetric.UseVisualStyleBackColor = True
        '
        'gbUnit
        '
        Me.gbUnit.BackColor = System.Drawing.Color.Transparent
        Me.gbUnit.Controls.Add(Me.rbEnglish)
        Me.gbUnit.Controls.Add(Me.rbMetric)
        Me.gbUnit.Location = New System.Drawing.Point(89, 300)
        Me.gbUnit.Name = "gbUnit"
        Me.gbUnit.Size = New System.Drawing.Size(200, 66)
        Me.gbUnit.TabIndex = 8
        Me.gbUnit.TabStop = False
        Me.gbUnit.Text = "Unit"
        '
        'LabelDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 371)
        Me.Controls.Add(Me.lvLabels)
        Me.Controls.Add(Me.gbUnit)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "LabelDesigner"
        Me.Text = "Label Designer"
        Me.Controls.SetChildIndex(Me.gbUnit, 0)
        Me.Controls.SetChildIndex(Me.lvLabels, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUnit.ResumeLayout(False)
        Me.gbUnit.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvLabels As System.Windows.Forms.ListView
    Friend WithEvents LabelName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents Across As System.Windows.Forms.ColumnHeader
    Friend WithEvents pbRun As System.Windows.Forms.Button
    Friend WithEvents rbEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents rbMetric As System.Windows.Forms.RadioButton
    Friend WithEvents gbUnit As System.Windows.Forms.GroupBox
End Class
