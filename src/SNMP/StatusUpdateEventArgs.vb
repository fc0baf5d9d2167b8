' Event data carrying a single status text string for status updates.
Namespace SNMP
Public Class StatusUpdateEventArgs
    Inherits EventArgs

    Private m_StatusString As String
    Public Property StatusString() As String
        Get
            Return m_StatusString
        End Get
        Set(ByVal value As String)
            m_StatusString = value
        End Set
    End Property

End Class
End Namespace
