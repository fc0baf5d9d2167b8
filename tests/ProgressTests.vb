Imports System.Threading

Public Class ProgressTests

    <Fact>
    Public Sub TheStartProcedureRunsOnItsOwnThreadAndTaskEndClosesWithYes()
        Using progress As New FCommonProgress()
            ' Starts as the test thread's id, and the start procedure overwrites it from the
            ' thread it runs on.
            Dim worker As Integer = Thread.CurrentThread.ManagedThreadId
            progress.setStartProc(Sub()
                                      worker = Thread.CurrentThread.ManagedThreadId
                                      progress.SetStatusString("10.0.0.1")
                                      progress.TaskEnd()
                                  End Sub)

            ' ShowDialog blocks until TaskEnd closes the form, with Yes as its result.
            Assert.Equal(DialogResult.Yes, progress.ShowDialog())
            Assert.NotEqual(Thread.CurrentThread.ManagedThreadId, worker)
            Assert.Equal("10.0.0.1", progress.lblDescription.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CancelClosesWithCancel()
        Using progress As New FCommonProgress(), release As New ManualResetEvent(False)
            ' The procedure blocks until release is set or 10 seconds pass, keeping the form open
            ' for the cancel click.
            progress.setStartProc(Sub() release.WaitOne(10000))
            Using New ModalAnswers(Sub(f) DirectCast(f, FCommonProgress).btnCancel.PerformClick())
                Assert.Equal(DialogResult.Cancel, progress.ShowDialog())
            End Using
            ' Lets the start procedure return before release is disposed.
            release.Set()
        End Using
    End Sub
End Class
