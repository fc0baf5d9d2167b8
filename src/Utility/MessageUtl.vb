Namespace Utility
    Public Class MessageUtl
        ''' <summary>
        ''' Shows a modal OK-only warning box over owner, captioned with Application.ProductName.
        ''' </summary>
        Public Shared Sub Warning(ByVal owner As IWin32Window, ByVal message As String)
            MessageBox.Show(owner, message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub
    End Class
End Namespace
