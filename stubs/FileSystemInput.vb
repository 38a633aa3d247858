Option Strict Off
Option Explicit On
''' <summary>
''' Stand-in for one member of the Visual Basic runtime, FileSystem.Input for a Single, which the
''' form's unqualified Input calls find here before the runtime's. Mono's runtime throws on a quoted
''' field such as "0.50", which is how WriteLine saves box text. The field is read as text with the
''' runtime's own Input, which strips the quotes, and then converted.
''' </summary>
Module FileSystemInput

    Public Sub Input(ByVal FileNumber As Integer, ByRef Value As Single)
        Dim Field As String = ""
        FileSystem.Input(FileNumber, Field)
        Value = CSng(Field)
    End Sub

End Module
