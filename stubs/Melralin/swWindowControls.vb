' Stand-in for the Melralin.Solutions framework's swTextBox: a TextBox that holds the data-binding
' and validation settings that the designers set.
Namespace Melralin.Solutions.swWindowControls
    Public Class swTextBox
        Inherits TextBox

        Public Enum RegularExpressionModes
            None
        End Enum

        Public Enum ValidationModes
            None
            [Decimal]
        End Enum

        Public Property Z_Val_FieldReference As Object
        Public Property Z_Val_MaskEdit As String
        Public Property Z_Val_RegExPattern As RegularExpressionModes
        Public Property Z_Val_Required As Boolean
        Public Property Z_Val_ShowErrorIcon As Boolean
        Public Property Z_Val_ValidationMode As ValidationModes
        Public Property Z_Val_ValidText As String
        Public Property ZColumnName As String
        Public Property ZControlId As Integer
        Public Property ZDataType As Object
        Public Property ZIsKey As Boolean
        Public Property ZNotesMiscKey As Boolean
        Public Property ZScreenPartId As Integer
        Public Property ZTableName As String
    End Class
End Namespace
