<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal forms a test opens, as a user would: each form that opens gets the next
''' answer in turn. A timer finds the form; the answer runs posted to it, so that a modal box the
''' answer itself opens is answered too.
''' </summary>
Public NotInheritable Class ModalAnswers
    Implements IDisposable

    Private ReadOnly m_Timer As New Timer With {.Interval = 50}
    Private ReadOnly m_Answers As New Queue(Of Action(Of Form))
    Private ReadOnly m_Seen As New HashSet(Of Form)

    Public Sub New(ParamArray answers As Action(Of Form)())
        For Each answer As Action(Of Form) In answers
            m_Answers.Enqueue(answer)
        Next
        For Each form As Form In Application.OpenForms
            m_Seen.Add(form)
        Next
        AddHandler m_Timer.Tick, AddressOf FindNewForm
        m_Timer.Start()
    End Sub

    ''' <summary>
    ''' Closes a message box with the given answer.
    ''' </summary>
    Public Shared Function Box(result As DialogResult) As Action(Of Form)
        Return Sub(form) form.DialogResult = result
    End Function

    Private Sub FindNewForm(sender As Object, e As EventArgs)
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If form.Visible AndAlso m_Seen.Add(form) AndAlso m_Answers.Count > 0 Then
                form.BeginInvoke(m_Answers.Dequeue(), form)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
        Assert.Empty(m_Answers)
    End Sub
End Class
