''' <summary>
''' Answers the modal boxes that the form opens while a test drives it, as a user would. The newest
''' box is recorded as its caption and its labels' text, its text box gets the next reply, and its
''' accept button is pressed. While Cancelling is set, and past twenty boxes, each is cancelled
''' instead, so a box that keeps coming back fails the test instead of hanging it. The timer
''' ticks on the test's thread, inside the box's message loop.
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Public Cancelling As Boolean
    Private ReadOnly Replies As Queue(Of String)
    Private Answering As Form
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New(ParamArray Replies As String())
        Me.Replies = New Queue(Of String)(Replies)
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim Box As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(Open) Open.Visible AndAlso Open.AcceptButton IsNot Nothing)
        If Box Is Nothing OrElse Box Is Answering Then Exit Sub
        Answering = Box
        Seen.Add(Box.Text & ": " & String.Join(" ", Box.Controls.OfType(Of Label)().Select(Function(Caption) Caption.Text)))
        For Each Entry As TextBox In Box.Controls.OfType(Of TextBox)()
            If Replies.Count > 0 Then Entry.Text = Replies.Dequeue()
        Next
        ' Pressed after this tick returns, so that a box the button opens gets ticks of its own.
        Box.BeginInvoke(New MethodInvoker(Sub()
                                              Answering = Nothing
                                              If Cancelling OrElse Seen.Count > 20 Then
                                                  Box.DialogResult = DialogResult.Cancel
                                              Else
                                                  Box.AcceptButton.PerformClick()
                                              End If
                                          End Sub))
    End Sub

    ''' <summary>
    ''' Fills the six input boxes in the order the window shows them, top to bottom.
    ''' </summary>
    Public Shared Sub Enter(ByVal Main As frmCTDesign, ParamArray Values As String())
        Dim Boxes As TextBox() = {Main.txtVoltage, Main.txtFrequency, Main.txtPriCurrent, Main.txtCurDens, Main.txtRatio, Main.txtDutyCyc}
        For Index As Integer = 0 To Values.Length - 1
            Boxes(Index).Text = Values(Index)
        Next
    End Sub

    ''' <summary>
    ''' The visible output and core boxes, joined with "|": the four design outputs, residual ID,
    ''' then part number, ID, OD, Ht, Ae, le and AL.
    ''' </summary>
    Public Shared Function Outputs(ByVal Main As frmCTDesign) As String
        Return String.Join("|", {Main.txtRequiredL, Main.txtWireSize, Main.txtCore, Main.txtActualL, Main.txtResID, Main.txtPartNum, Main.txtID, Main.txtOD, Main.txtHt, Main.txtAe, Main.txtle, Main.txtAL}.Where(Function(Box) Box.Visible).Select(Function(Box) Box.Text))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
