' Stand-in for the Melralin.Solutions framework's standard forms: a base form with a button
' panel down the left side, a Close button in it and a data set, and the same with a Save button.
Namespace Melralin.Solutions.swfrmBase
    Public Class swfrmBase
        Inherits Form
    End Class
End Namespace

Namespace Melralin.Solutions.swfrmStandard
    Public Class swfrmStandard
        Inherits swfrmBase.swfrmBase

        Public WithEvents pnlStandard As New Panel With {.Dock = DockStyle.Left, .Width = 80}
        Public WithEvents swButtonClose As New Button With {.Text = "Close", .Size = New Drawing.Size(64, 72), .Location = New Drawing.Point(8, 11)}
        Public myDataset As New DataSet

        Public Sub New()
            pnlStandard.Controls.Add(swButtonClose)
            Controls.Add(pnlStandard)
        End Sub

        Private Sub swButtonClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles swButtonClose.Click
            Close()
        End Sub
    End Class
End Namespace

Namespace Melralin.Solutions.swfrmStandardSave
    Public Class swfrmStandardSave
        Inherits swfrmStandard.swfrmStandard

        Public WithEvents swButtonSave As New Button With {.Text = "Save", .Size = New Drawing.Size(64, 72), .Location = New Drawing.Point(8, 91)}
        ''' <summary>True when the form saves its own data in SaveComplete.</summary>
        Public bManualSave As Boolean
        Public Property ZTableName As String

        Public Sub New()
            pnlStandard.Controls.Add(swButtonSave)
        End Sub

        Public Overridable Function LoadComplete(ByVal bnew As Boolean) As Boolean
            Return True
        End Function

        Public Overridable Function SaveComplete() As Boolean
            Return True
        End Function

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            LoadComplete(True)
        End Sub

        ' The framework's own saving of myDataset by ZTableName is not rebuilt: only a form that
        ' saves itself (bManualSave) is served.
        Private Sub swButtonSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles swButtonSave.Click
            If bManualSave Then SaveComplete()
        End Sub
    End Class
End Namespace
