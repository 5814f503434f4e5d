' Stand-in for ComponentOne's C1CheckBox (C1.Win.C1Input): a CheckBox with a Value and a BorderStyle.
Namespace C1.Win.C1Input

    Public Class C1CheckBox
        Inherits CheckBox
        Public Property BorderStyle As BorderStyle

        ''' <summary>A value that reads as True ("True", True) checks the box; anything else clears it.</summary>
        Public Property Value As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Dim isTrue As Boolean
                Boolean.TryParse(Convert.ToString(value), isTrue)
                Checked = isTrue
            End Set
        End Property
    End Class

End Namespace
