' Stand-in for ComponentOne's C1PrintPreviewControl (C1.Win.C1Preview). The renderer is not rebuilt:
' the control is a read-only text box that shows the document it is given as plain text.
Namespace C1.Win.C1Preview

    Public Enum ZoomModeEnum
        ActualSize
    End Enum

    Public Enum PageLayoutEnum
        Continuous
    End Enum

    Public Class C1PrintPreviewControl
        Inherits TextBox
        Implements ISupportInitialize

        Private _document As Object
        Public ReadOnly Property PreviewOutlineView As New Control
        Public ReadOnly Property PreviewPane As New C1PreviewPane
        Public ReadOnly Property PreviewTextSearchPanel As New Control
        Public ReadOnly Property PreviewThumbnailView As New C1PreviewThumbnailView
        Public ReadOnly Property ToolBars As New PreviewToolBars

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            BackColor = SystemColors.Window
            ScrollBars = System.Windows.Forms.ScrollBars.Both
            WordWrap = False
            Font = New Font(FontFamily.GenericMonospace, 10)
        End Sub

        ''' <summary>Setting a C1Report or a C1PrintDocument shows it as text.</summary>
        Public Property Document As Object
            Get
                Return _document
            End Get
            Set(value As Object)
                _document = value
                If TypeOf value Is C1.C1Report.C1Report Then
                    Text = CType(value, C1.C1Report.C1Report).ToText()
                ElseIf TypeOf value Is C1.C1Preview.C1PrintDocument Then
                    Text = CType(value, C1.C1Preview.C1PrintDocument).ToText()
                Else
                    Text = ""
                End If
                [Select](0, 0)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' The pane is never shown in this stub, so PageLayout, ZoomMode and PageSettings set on it
    ''' change nothing, while in C1PrintPreviewControl they set how and at what size pages are
    ''' shown.
    ''' </summary>
    Public Class C1PreviewPane
        Inherits Control
        Public Property IntegrateExternalTools As Boolean
        Public Property PageLayout As PageLayoutEnum
        Public Property ZoomMode As ZoomModeEnum
        Public ReadOnly Property PageSettings As New C1.C1Preview.PageSettings
    End Class

    Public Class C1PreviewThumbnailView
        Inherits Control
        Public Property UseImageAsThumbnail As Boolean
    End Class

    Public Class PreviewToolBars
        Public ReadOnly Property Text As New TextToolBar
    End Class

    Public Class TextToolBar
        Public ReadOnly Property Find As New ToolStripButton
    End Class

End Namespace
