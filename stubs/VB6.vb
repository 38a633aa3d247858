Option Strict Off
Option Explicit On
''' <summary>
''' Stand-in for VB6.Format from the Visual Basic 6 compatibility library, which is not to be had
''' here. Numeric text is formatted as its number, so "1.5" with "0.000" gives "1.500"; anything
''' else goes to the runtime's own Format.
''' </summary>
Namespace Global.Microsoft.VisualBasic.Compatibility

    Public NotInheritable Class VB6
        Public Shared Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is String AndAlso IsNumeric(Expression) Then Expression = CDbl(Expression)
            Return Strings.Format(Expression, Style)
        End Function
    End Class

End Namespace
