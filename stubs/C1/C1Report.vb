' Stand-in for ComponentOne's C1Report (C1.C1Report). The report engine is not rebuilt: the report
' reads a definition in this stand-in's own plain XML format and gives itself to the preview as text.
Namespace C1.C1Report

    Public Enum OrientationEnum
        Portrait
        Landscape
    End Enum

    Public Enum ColumnLayoutEnum
        Across
    End Enum

    Public Enum SectionTypeEnum
        Detail
    End Enum

    ''' <summary>
    ''' ReportDefinition is a Report element holding Field elements. A field has a Name, a Section
    ''' (Header, GroupHeader, Detail, GroupFooter or Footer), a Line within that section and a Width in
    ''' characters, and shows its Text, the value of the recordset Column, or the number of rows whose
    ''' column named by Count is not empty. The Report's GroupBy column starts a new group when it changes.
    ''' </summary>
    Public Class C1Report
        Inherits Component
        Implements ISupportInitialize

        Private _definition As String
        Private _groupBy As String = ""
        Public Property ReportName As String
        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property DataSource As New ReportDataSource
        Public ReadOnly Property Layout As New ReportLayout
        Public ReadOnly Property Sections As New SectionCollection

        Public Property ReportDefinition As String
            Get
                Return _definition
            End Get
            Set(value As String)
                Dim xml As New XmlDocument
                xml.LoadXml(value)
                _definition = value
                _groupBy = xml.DocumentElement.GetAttribute("GroupBy")
                Fields.Clear()
                For Each node As XmlElement In xml.DocumentElement.SelectNodes("Field")
                    Fields.Add(New Field With {.Name = node.GetAttribute("Name"), .Section = node.GetAttribute("Section"),
                        .Text = node.GetAttribute("Text"), .Column = node.GetAttribute("Column"), .Count = node.GetAttribute("Count"),
                        .Line = CInt(Val(node.GetAttribute("Line"))), .Width = CInt(Val(node.GetAttribute("Width")))})
                Next
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' The report as text: the header, each row's detail inside its group's header and footer, then
        ''' the footer. A report whose Layout has a Width (the label sheet) first lists its layout numbers
        ''' and lays the details out Layout.Columns across.
        ''' </summary>
        Friend Function ToText() As String
            Dim rows As New List(Of DataRow)
            If TypeOf DataSource.Recordset Is DataTable Then rows.AddRange(CType(DataSource.Recordset, DataTable).Rows.Cast(Of DataRow))
            ' Groups come in the order of their values; the rows of a group keep theirs.
            rows = rows.OrderBy(Function(r) GroupOf(r), StringComparer.CurrentCulture).ToList()
            Dim detail = Sections(SectionTypeEnum.Detail)
            Dim out As New List(Of String)
            If Layout.Width > 0 Then
                out.Add("Label layout (lengths in twips)")
                out.Add(String.Format("Orientation: {0}   Margins left/top/right/bottom: {1} / {2} / {3} / {4}",
                    Layout.Orientation, Layout.MarginLeft, Layout.MarginTop, Layout.MarginRight, Layout.MarginBottom))
                out.Add(String.Format("Column width: {0}   Columns: {1} ({2})   Label spacing X/Y: {3} / {4}",
                    Layout.Width, Layout.Columns, Layout.ColumnLayout, Layout.LabelSpacingX, Layout.LabelSpacingY))
                out.Add(String.Format("Detail height: {0}   Can grow: {1}   Can shrink: {2}", detail.Height, detail.CanGrow, detail.CanShrink))
                out.Add("")
            End If
            out.Add(SectionText("Header", rows))
            out.Add("")
            Dim labels As New List(Of String)
            Dim group As New List(Of DataRow)
            For i = 0 To rows.Count - 1
                group.Add(rows(i))
                If group.Count = 1 Then out.Add(SectionText("GroupHeader", group))
                Dim text = If(detail.Visible, SectionText("Detail", New List(Of DataRow) From {rows(i)}), Nothing)
                If Layout.Width > 0 Then labels.Add(text) Else out.Add(text)
                If i = rows.Count - 1 OrElse GroupOf(rows(i)) <> GroupOf(rows(i + 1)) Then
                    out.Add(SectionText("GroupFooter", group))
                    out.Add("")
                    group = New List(Of DataRow)
                End If
            Next
            out.AddRange(Across(labels))
            out.Add(SectionText("Footer", rows))
            Return C1Preview.PlainText.Tidy(out)
        End Function

        Private Function GroupOf(row As DataRow) As String
            Return If(_groupBy = "", "", Convert.ToString(row(_groupBy)))
        End Function

        ''' <summary>
        ''' A section's lines, each field starting Width characters after the one before it (or after
        ''' its text, when that is longer). A value of several lines continues below in its own column.
        ''' Nothing when the section shows nothing.
        ''' </summary>
        Private Function SectionText(section As String, rows As List(Of DataRow)) As String
            Dim lines As New List(Of String)
            For Each line In Fields.Where(Function(f) f.Section = section).GroupBy(Function(f) f.Line).OrderBy(Function(g) g.Key)
                Dim parts As New List(Of String)
                Dim position = 0
                For Each field In line
                    Dim values = field.Value(rows).Replace(vbCr, "").Split(CChar(vbLf))
                    For k = 0 To values.Length - 1
                        If parts.Count <= k Then parts.Add("")
                        parts(k) = parts(k).PadRight(position) & values(k)
                    Next
                    position += Math.Max(field.Width, values.Max(Function(v) v.Length) + 1)
                Next
                lines.AddRange(parts.Select(Function(p) p.TrimEnd()).Where(Function(p) p <> ""))
            Next
            Return If(lines.Count = 0, Nothing, String.Join(vbCrLf, lines))
        End Function

        ''' <summary>Lays the labels out side by side, Layout.Columns to a row of labels.</summary>
        Private Function Across(labels As List(Of String)) As List(Of String)
            Dim blocks = labels.Select(Function(l) If(l, "").Split(New String() {vbCrLf}, StringSplitOptions.None)).ToList()
            Dim width = blocks.SelectMany(Function(b) b).DefaultIfEmpty("").Max(Function(s) s.Length) + 3
            Dim out As New List(Of String)
            For first = 0 To blocks.Count - 1 Step Math.Max(1, Layout.Columns)
                Dim sheetRow = blocks.Skip(first).Take(Math.Max(1, Layout.Columns)).ToList()
                For k = 0 To sheetRow.Max(Function(b) b.Length) - 1
                    Dim line As New System.Text.StringBuilder
                    For Each block In sheetRow
                        line.Append(If(k < block.Length, block(k), "").PadRight(width))
                    Next
                    out.Add(line.ToString())
                Next
                out.Add("")
            Next
            Return out
        End Function
    End Class

    Public Class Field
        Friend Name, Section, Column, Count As String
        Friend Line, Width As Integer
        Public Property Text As String
        Public Property Visible As Boolean = True

        ''' <summary>What the field shows for these rows: a column's value comes from the last row.</summary>
        Friend Function Value(rows As List(Of DataRow)) As String
            If Not Visible Then Return ""
            If Count <> "" Then Return rows.Where(Function(r) Convert.ToString(r(Count)) <> "").Count().ToString()
            If Column <> "" Then Return If(rows.Count = 0, "", Convert.ToString(rows(rows.Count - 1)(Column)))
            Return Text
        End Function
    End Class

    Public Class FieldCollection
        Inherits List(Of Field)

        Default Public Overloads ReadOnly Property Item(name As String) As Field
            Get
                Dim found = Find(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then Throw New ArgumentException("The report has no field " & name)
                Return found
            End Get
        End Property
    End Class

    Public Class ReportDataSource
        Public Property Recordset As Object
    End Class

    Public Class ReportLayout
        Public Property Orientation As OrientationEnum
        Public Property MarginLeft As Double
        Public Property MarginTop As Double
        Public Property MarginRight As Double
        Public Property MarginBottom As Double
        Public Property Width As Double
        Public Property Columns As Integer = 1
        Public Property ColumnLayout As ColumnLayoutEnum
        Public Property LabelSpacingX As Double
        Public Property LabelSpacingY As Double
    End Class

    Public Class Section
        Public Property Visible As Boolean = True
        Public Property CanGrow As Boolean
        Public Property CanShrink As Boolean
        Public Property Height As Double
    End Class

    Public Class SectionCollection
        Private ReadOnly _sections As New Dictionary(Of SectionTypeEnum, Section)

        Default Public ReadOnly Property Item(type As SectionTypeEnum) As Section
            Get
                If Not _sections.ContainsKey(type) Then _sections(type) = New Section
                Return _sections(type)
            End Get
        End Property
    End Class

End Namespace
