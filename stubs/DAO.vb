Option Strict Off
Option Explicit On
Imports System.Globalization
''' <summary>
''' Stand-in for the DAO library, which is not to be had here. It holds only the members this
''' program calls through DAODBEngine_definst, and opens a table the way Jet's text driver does:
''' the database is a folder, and a table named "Cores#csv" is the file Cores.csv in it, with the
''' field names on its first line. Numeric fields come back as Double, the rest as text.
''' </summary>
Namespace Global.DAO

    Public Class DBEngine
        Public Function OpenDatabase(ByVal Name As String, ByVal Options As Object, ByVal [ReadOnly] As Object, ByVal Connect As Object) As Database
            Return New Database(Name)
        End Function
    End Class

    Public Class DBEngineClass
        Inherits DBEngine
    End Class

    Public Class Database
        Private ReadOnly Folder As String

        Friend Sub New(ByVal Folder As String)
            Me.Folder = Folder
        End Sub

        Public Function OpenRecordset(ByVal Name As String) As Recordset
            Return New Recordset(IO.File.ReadAllLines(IO.Path.Combine(Folder, Name.Replace("#", "."))))
        End Function
    End Class

    Public Class Recordset
        Private ReadOnly Names As String()
        Private ReadOnly Lines As String()
        Private Row As Integer = 1

        Friend Sub New(ByVal Lines As String())
            Me.Lines = Array.FindAll(Lines, Function(Line) Line.Trim() <> "")
            Names = Me.Lines(0).Split(","c)
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return Row >= Lines.Length
            End Get
        End Property

        Public Sub MoveNext()
            Row += 1
        End Sub

        Public ReadOnly Property Fields(ByVal Name As String) As Field
            Get
                Dim Index As Integer = Array.FindIndex(Names, Function(Item) String.Equals(Item.Trim(), Name, StringComparison.OrdinalIgnoreCase))
                If Index < 0 Then Throw New ArgumentException("Item not found in this collection: " & Name)
                Return New Field(Lines(Row).Split(","c)(Index).Trim())
            End Get
        End Property

        Public Sub Close()
            Row = Lines.Length
        End Sub
    End Class

    Public Class Field
        Public ReadOnly Value As Object

        Friend Sub New(ByVal Text As String)
            Dim Number As Double
            If Double.TryParse(Text, NumberStyles.Float, CultureInfo.InvariantCulture, Number) Then
                Value = Number
            Else
                Value = Text
            End If
        End Sub
    End Class

End Namespace
