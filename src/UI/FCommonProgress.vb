' Progress dialog that runs a caller-supplied task on a background thread and closes itself with
' DialogResult.Yes once the task is reported finished. The caller passes the task to setStartProc
' and may set the expected duration with SetInitializeProcessingTime before showing the form. Load
' sizes the progress bar from that duration, Shown starts the thread, and a 100 ms timer advances
' the bar and watches for TaskEnd. SetStatusString may be called from the task thread.
Imports System.Windows.Forms
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility

Namespace UI
Public Class FCommonProgress
    Dim startDelegate As EventDelegate
    Dim myThread As Threading.Thread
    Private Const TIMER_INTERVAL As Integer = 100
    Private Const PROGRESS_VALUE As Integer = 10
    ''' <summary>
    ''' Set by TaskEnd, possibly from the task thread, and read by the timer on the UI thread.
    ''' </summary>
    Private myTaskEnd As Boolean = False

    Private m_ProcessingTime As Integer = 30
    Public Delegate Sub EventDelegate()
    Private m_Message As String

    Private Delegate Sub updateLabelDelegate(ByVal _text As String)
    Public Sub setStartProc(ByVal _proc As EventDelegate)
        startDelegate = _proc
    End Sub

    ''' <summary>
    ''' The control box is hidden and KeyPreview is on, so once Alt+F4 is swallowed, whichever
    ''' control has focus, only the timer or Cancel can close the dialog.
    ''' </summary>
    Private Sub FCommonProgress_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.Alt AndAlso (e.KeyCode = Keys.F4) Then
            e.Handled = True
        End If

    End Sub

    Public Sub SetStatusString(ByVal _text As String)
        ' Before the window handle exists no Invoke is needed, so the text is kept in m_Message
        ' for Load to show.
        If Me.InvokeRequired Then
            Dim del As New updateLabelDelegate(AddressOf SetStatusString)
            Me.Invoke(del, New Object() {_text})
        Else
            Me.m_Message = _text
            Me.lblDescription.Text = Me.m_Message
        End If
    End Sub
    Private Sub FCommonProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UIUtility.CCommonUI.InitFormCommonUi(Me, ToolTip1)

        If m_Message IsNot Nothing AndAlso m_Message.Length <> 0 Then
            Me.lblDescription.Text = m_Message
        End If
        ' ProgressBar-Maximum value calculated by executing time by seconds time power 2
        Me.ControlBox = False
        ' KeyPreview lets the Alt+F4 handler see the key while a child control such as Cancel has focus.
        Me.KeyPreview = True

        ' With the default 30 seconds this gives (30 + 5) * 10 * 10 = 3500. The timer adds 10
        ' every 100 ms, so the bar fills after 350 ticks, about 35 seconds.
        ProgressBar1.Maximum = (m_ProcessingTime + 5) * PROGRESS_VALUE * PROGRESS_VALUE

        Me.Timer1.Interval = TIMER_INTERVAL
        Me.Timer1.Start()
    End Sub
    Public Sub SetInitializeProcessingTime(ByVal value As Integer)
        m_ProcessingTime = value
    End Sub
    Private Sub executeStart()
        Me.startDelegate.Invoke()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Any exception in a tick is swallowed so the timer keeps running.
        Try
            ' Without a start delegate no thread is created, so the first tick closes the dialog
            ' with Yes.
            If (myThread Is Nothing _
                OrElse (Not myThread.IsAlive AndAlso myTaskEnd)) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
                Me.Close()
                Exit Sub
            End If
            ' The task is reported done but its thread is still alive, so the thread is aborted
            ' and dropped before closing with Yes.
            If (myTaskEnd) Then
                If myThread IsNot Nothing Then
                    Try
                        myThread.Abort()
                    Catch ex As Exception
                    Finally
                        myThread = Nothing
                    End Try
                End If

                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
                Me.Close()
                Exit Sub
            End If

            ' A full bar does not close the dialog; the bar just stops growing until the task ends
            ' or Cancel is pressed.
            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value += PROGRESS_VALUE
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Sub TaskEnd()
        Me.myTaskEnd = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes a modally shown form; nothing here touches the task thread.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub FCommonProgress_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The thread starts on Shown rather than Load, so the form is visible before the work
        ' begins.
        If startDelegate IsNot Nothing Then
            myThread = New Threading.Thread(New Threading.ThreadStart(AddressOf executeStart))
            myThread.Start()
        End If
    End Sub
End Class
End Namespace
