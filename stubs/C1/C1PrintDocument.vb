' Stand-in for ComponentOne's print document (C1.C1Preview): C1PrintDocument and the render objects
' that the receipt and the payment history build. Nothing is drawn: styles only hold what is set, and
' the document gives its content to the preview as plain text.
Namespace C1.C1Preview

    Public Enum AlignHorzEnum
        Left
        Center
        Right
    End Enum

    Public Enum AlignVertEnum
        Top
        Center
    End Enum

    Public Class LineDef
        Public Shared ReadOnly Empty As New LineDef(0, System.Drawing.Color.Empty)
        Public Shared ReadOnly [Default] As New LineDef("1pt", System.Drawing.Color.Black)
        Friend ReadOnly Width As Object
        Friend ReadOnly LineColor As Color

        Public Sub New(width As Object, color As Color)
            Me.Width = width
            LineColor = color
        End Sub
    End Class

    Public Class LineDefs
        Public Property Left As LineDef
        Public Property Top As LineDef
        Public Property Right As LineDef
        Public Property Bottom As LineDef
        Public Property All As LineDef
        Public Property Horz As LineDef
        Public Property Vert As LineDef
    End Class

    Public Class Style
        Public Property Font As Font
        Public Property FontSize As Single
        Public Property FontBold As Boolean
        Public Property TextAlignHorz As AlignHorzEnum
        Public Property TextAlignVert As AlignVertEnum
        Public ReadOnly Property Borders As New LineDefs
        Public ReadOnly Property GridLines As New LineDefs
    End Class

    ''' <summary>
    ''' Height is stored but never read in this stub, unlike C1PrintDocument, where it sets how tall
    ''' the object is on the page.
    ''' </summary>
    Public MustInherit Class RenderObject
        Public ReadOnly Property Style As New Style
        Public Property Height As Object
        Friend MustOverride Function ToText() As String
    End Class

    Public Class RenderText
        Inherits RenderObject
        Public Property Text As String = ""

        Public Sub New()
        End Sub

        Public Sub New(doc As C1PrintDocument)
        End Sub

        Public Sub New(text As String, align As AlignHorzEnum)
            Me.Text = text
            Style.TextAlignHorz = align
        End Sub

        Public Sub New(text As String, font As Font, align As AlignHorzEnum)
            Me.New(text, align)
            Style.Font = font
        End Sub

        Friend Overrides Function ToText() As String
            Return Text
        End Function
    End Class

    Public Class RenderField
        Inherits RenderText
    End Class

    Public Class RenderArea
        Inherits RenderObject
        Public ReadOnly Property Children As New List(Of RenderObject)

        Public Sub New()
        End Sub

        Public Sub New(doc As C1PrintDocument)
        End Sub

        Friend Overrides Function ToText() As String
            Return String.Join(vbCrLf, Children.Select(Function(child) child.ToText()))
        End Function
    End Class

    Public Class ParagraphContent
        Friend ReadOnly Text As New System.Text.StringBuilder

        Public Sub AddText(text As String)
            Me.Text.Append(text)
        End Sub
    End Class

    Public Class RenderParagraph
        Inherits RenderObject
        Public ReadOnly Property Content As New ParagraphContent

        Public Sub New(doc As C1PrintDocument)
        End Sub

        Friend Overrides Function ToText() As String
            Return Content.Text.ToString()
        End Function
    End Class

    Public Class TableCell
        Public Property RenderObject As RenderObject
        Public Property SpanCols As Integer = 1
        Public Property SpanRows As Integer = 1
        Public ReadOnly Property Style As New Style

        ''' <summary>Setting the text gives a cell with no RenderText one that holds it.</summary>
        Public Property Text As String
            Get
                Return If(RenderObject Is Nothing, "", RenderObject.ToText())
            End Get
            Set(value As String)
                If TypeOf RenderObject Is RenderText Then
                    CType(RenderObject, RenderText).Text = value
                Else
                    RenderObject = New RenderText With {.Text = value}
                End If
            End Set
        End Property
    End Class

    ''' <summary>A table's rows or columns. Width is what the code set on a column.</summary>
    Public Class TableVector
        Public Property Width As Object
    End Class

    Public Class TableVectorCollection
        Private ReadOnly _items As New Dictionary(Of Integer, TableVector)
        Private _count As Integer

        Public Property Count As Integer
            Get
                Return _count
            End Get
            Friend Set(value As Integer)
                _count = value
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As TableVector
            Get
                If Not _items.ContainsKey(index) Then _items(index) = New TableVector
                Return _items(index)
            End Get
        End Property
    End Class

    Public Class TableGroup
        Public ReadOnly Property Style As New Style
    End Class

    Public Class UserCellGroup
        Public ReadOnly Property Style As New Style
        Friend ReadOnly Cells As Rectangle()

        Public Sub New(cells As Rectangle())
            Me.Cells = cells
        End Sub
    End Class

    Public Class RenderTable
        Inherits RenderObject
        Private ReadOnly _cells As New Dictionary(Of Point, TableCell)
        Private ReadOnly _rowGroups As New Dictionary(Of Point, TableGroup)
        Public ReadOnly Property Rows As New TableVectorCollection
        Public ReadOnly Property Cols As New TableVectorCollection
        Public ReadOnly Property UserCellGroups As New List(Of UserCellGroup)

        Public Sub New(doc As C1PrintDocument)
        End Sub

        ''' <summary>Touching a cell grows the table to take it in.</summary>
        Public ReadOnly Property Cells(row As Integer, col As Integer) As TableCell
            Get
                Rows.Count = Math.Max(Rows.Count, row + 1)
                Cols.Count = Math.Max(Cols.Count, col + 1)
                Dim key As New Point(col, row)
                If Not _cells.ContainsKey(key) Then _cells(key) = New TableCell
                Return _cells(key)
            End Get
        End Property

        ''' <summary>The group of count rows starting at row.</summary>
        Public ReadOnly Property RowGroups(row As Integer, count As Integer) As TableGroup
            Get
                Dim key As New Point(row, count)
                If Not _rowGroups.ContainsKey(key) Then _rowGroups(key) = New TableGroup
                Return _rowGroups(key)
            End Get
        End Property

        ''' <summary>
        ''' Row by row, each column padded to its widest line and set off by " | ", right-aligned cells to
        ''' the right; a cell of several lines makes its row as high. Columns and rows with no text are left out.
        ''' </summary>
        Friend Overrides Function ToText() As String
            ' Only cell text and right alignment reach this output. Column widths set through
            ' Cols, cell spans, row groups, user cell groups, borders, grid lines and fonts are
            ' all left out, whereas C1PrintDocument lays a table out with those settings and draws
            ' its lines.
            Dim texts = New String(Rows.Count - 1, Cols.Count - 1)() {}
            Dim widths(Cols.Count - 1) As Integer
            For Each cell In _cells
                Dim lines = cell.Value.Text.Replace(vbCr, "").Split(CChar(vbLf)).Select(Function(l) l.Trim()).Where(Function(l) l <> "").ToArray()
                texts(cell.Key.Y, cell.Key.X) = lines
                widths(cell.Key.X) = Math.Max(widths(cell.Key.X), lines.Select(Function(l) l.Length).DefaultIfEmpty(0).Max())
            Next
            Dim out As New List(Of String)
            For row = 0 To Rows.Count - 1
                Dim height = 0
                For col = 0 To Cols.Count - 1
                    If texts(row, col) IsNot Nothing Then height = Math.Max(height, texts(row, col).Length)
                Next
                For line = 0 To height - 1
                    Dim parts As New List(Of String)
                    For col = 0 To Cols.Count - 1
                        If widths(col) = 0 Then Continue For
                        Dim text = If(texts(row, col) IsNot Nothing AndAlso line < texts(row, col).Length, texts(row, col)(line), "")
                        Dim cell As TableCell = Nothing
                        Dim right = _cells.TryGetValue(New Point(col, row), cell) AndAlso cell.Style.TextAlignHorz = AlignHorzEnum.Right
                        parts.Add(If(right, text.PadLeft(widths(col)), text.PadRight(widths(col))))
                    Next
                    out.Add(String.Join(" | ", parts))
                Next
            Next
            Return String.Join(vbCrLf, out)
        End Function
    End Class

    ''' <summary>
    ''' Orientation and margins are only held in this stub and never shape the text, whereas in
    ''' C1PrintDocument they set the page's orientation and margins.
    ''' </summary>
    Public Class PageSettings
        Public Property Landscape As Boolean
        Public Property LeftMargin As Object
        Public Property TopMargin As Object
        Public Property RightMargin As Object
    End Class

    Public Class PageLayout
        Public ReadOnly Property PageSettings As New PageSettings
        Public Property PageFooter As RenderObject
        Public Property Overlay As RenderObject
    End Class

    Public Class PageLayouts
        Public Property [Default] As New PageLayout
        Public Property LastPage As PageLayout
    End Class

    Public Class C1PrintDocument
        Public ReadOnly Property Body As New RenderArea
        Public ReadOnly Property PageLayout As New PageLayout
        Public ReadOnly Property PageLayouts As New PageLayouts

        ''' <summary>
        ''' The body, then the last page's footer, then the page footer and overlay. The text is one
        ''' page, so [PageNo] and [PageCount] both become 1.
        ''' </summary>
        Friend Function ToText() As String
            Dim parts As New List(Of String) From {Body.ToText()}
            Dim lastPage = If(PageLayouts.LastPage Is Nothing, Nothing, PageLayouts.LastPage.PageFooter)
            ' A last-page footer and the default footer are both printed here, one after the
            ' other, whereas C1PrintDocument uses the LastPage layout in place of the default one
            ' on the final page.
            For Each part In {lastPage, PageLayouts.Default.PageFooter, PageLayouts.Default.Overlay}
                If part IsNot Nothing Then parts.AddRange({"", part.ToText()})
            Next
            Return PlainText.Tidy(parts).Replace("[PageNo]", "1").Replace("[PageCount]", "1")
        End Function
    End Class

    Friend Module PlainText
        ''' <summary>Joins the parts that are not Nothing, trims line ends and keeps one blank line at most.</summary>
        Friend Function Tidy(parts As IEnumerable(Of String)) As String
            Dim lines As New List(Of String)
            For Each line In String.Join(vbLf, parts.Where(Function(p) p IsNot Nothing)).Replace(vbCr, "").Split(CChar(vbLf))
                Dim trimmed = line.TrimEnd()
                If trimmed <> "" OrElse (lines.Count > 0 AndAlso lines(lines.Count - 1) <> "") Then lines.Add(trimmed)
            Next
            Return String.Join(vbCrLf, lines).TrimEnd()
        End Function
    End Module

End Namespace
