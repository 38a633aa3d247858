Option Strict Off
Option Explicit On
''' <summary>
''' Stand-in for the Excel interop library, which is not to be had here. It holds only what this
''' program calls through ExcelGlobal_definst: WorksheetFunction.RoundUp, worked out here.
''' </summary>
Namespace Global.Microsoft.Office.Interop.Excel

    Public Class [Global]
        Public ReadOnly Property WorksheetFunction As New WorksheetFunction
    End Class

    Public Class GlobalClass
        Inherits [Global]
    End Class

    Public Class WorksheetFunction
        ''' <summary>
        ''' Rounds away from zero to the given number of decimal places, as the worksheet's
        ''' ROUNDUP does. For example, 2.1 rounds up to 3 and -2.1 to -3 with no places.
        ''' </summary>
        Public Function RoundUp(ByVal Arg1 As Double, ByVal Arg2 As Double) As Double
            Dim Scale As Double = 10 ^ Arg2
            Return Math.Sign(Arg1) * Math.Ceiling(Math.Abs(Arg1) * Scale) / Scale
        End Function
    End Class

End Namespace
