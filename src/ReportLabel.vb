''' <summary>
''' One sheet of mailing labels, measured in twips (1/1440 inch), the unit a report layout uses.
''' LabelDesigner lists the sheets of one unit system and hands the chosen one to ReportViewer.
''' </summary>
Public Class ReportLabel
    Public _name As String
    Public _description As String
    Public _portrait As Boolean = True
    Public _across As Integer
    Public _wid, _hei, _mleft, _mtop, _mright, _xspc, _yspc As Integer

    ''' <summary>Sizes are in inches, or in millimetres when bMetric is set.</summary>
    Private Sub New(ByVal name As String, ByVal description As String, ByVal across As Integer, ByVal wid As Double, ByVal hei As Double, _
     ByVal mleft As Double, ByVal mtop As Double, ByVal mright As Double, ByVal xspc As Double, ByVal yspc As Double, ByVal bMetric As Boolean)
        Dim twips As Double = IIf(bMetric, 1440 / 25.4, 1440)
        _name = name
        _description = description
        _across = across
        _wid = CInt(wid * twips)
        _hei = CInt(hei * twips)
        _mleft = CInt(mleft * twips)
        _mtop = CInt(mtop * twips)
        _mright = CInt(mright * twips)
        _xspc = CInt(xspc * twips)
        _yspc = CInt(yspc * twips)
    End Sub

    Private Shared Function Sheets(ByVal bMetric As Boolean) As ReportLabel()
        If bMetric Then
            Return New ReportLabel() { _
                New ReportLabel("L7160", "Address 63.5 x 38.1 mm, 21 per A4 sheet", 3, 63.5, 38.1, 7.25, 15.15, 7.25, 2.5, 0, True), _
                New ReportLabel("L7159", "Address 63.5 x 33.9 mm, 24 per A4 sheet", 3, 63.5, 33.9, 7.25, 12.9, 7.25, 2.5, 0, True), _
                New ReportLabel("L7163", "Address 99.1 x 38.1 mm, 14 per A4 sheet", 2, 99.1, 38.1, 4.65, 15.15, 4.65, 2.5, 0, True)}
        End If
        Return New ReportLabel() { _
            New ReportLabel("5160", "Address 1 x 2 5/8 in, 30 per sheet", 3, 2.625, 1, 0.1875, 0.5, 0.1875, 0.125, 0, False), _
            New ReportLabel("5161", "Address 1 x 4 in, 20 per sheet", 2, 4, 1, 0.15625, 0.5, 0.15625, 0.1875, 0, False), _
            New ReportLabel("5163", "Shipping 2 x 4 in, 10 per sheet", 2, 4, 2, 0.15625, 0.5, 0.15625, 0.1875, 0, False)}
    End Function

    ''' <summary>
    ''' Lists the label sheets of one unit system in lv (Label Name, Description, Across), each row
    ''' tagged with its ReportLabel. The list is cleared first unless bAppend is set.
    ''' </summary>
    Public Shared Sub Fill(ByVal lv As ListView, ByVal bMetric As Boolean, ByVal bAppend As Boolean)
        If Not bAppend Then lv.Items.Clear()
        For Each sheet As ReportLabel In Sheets(bMetric)
            Dim item As ListViewItem = lv.Items.Add(sheet._name)
            item.SubItems.Add(sheet._description)
            item.SubItems.Add(sheet._across.ToString)
            item.Tag = sheet
        Next
    End Sub
End Class
