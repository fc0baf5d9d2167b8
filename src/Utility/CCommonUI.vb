Namespace Utility.UIUtility
    ''' <summary>
    ''' Gives forms their texts and tooltips from My.Resources.
    ''' </summary>
    Public Class CCommonUI
        Private Const REQUIRED_MARK As String = "*"

        ''' <summary>
        ''' The form's text is UI_[form name]; a control's is UI_[form name]_[containers]_[control name],
        ''' and its tooltip that key with _ToolTip. A key without a resource leaves the text as it is.
        ''' </summary>
        Public Shared Sub InitFormCommonUi(ByVal form As Form, ByVal toolTip As ToolTip)
            initControl(form, "UI_" & form.Name, toolTip)
        End Sub

        Private Shared Sub initControl(ByVal ctrl As Control, ByVal key As String, ByVal toolTip As ToolTip)
            Dim text As String = getResourceString(key)
            If text IsNot Nothing Then
                ctrl.Text = text
            End If
            text = getResourceString(key & "_ToolTip")
            If text IsNot Nothing AndAlso toolTip IsNot Nothing Then
                toolTip.SetToolTip(ctrl, text)
            End If
            For Each child As Control In ctrl.Controls
                initControl(child, key & "_" & child.Name, toolTip)
            Next
        End Sub

        Private Shared Function getResourceString(ByVal key As String) As String
            Dim text As String = My.Resources.ResourceManager.GetString(key, My.Resources.Culture)
            If text Is Nothing Then
                Return Nothing
            End If
            Return text.Replace("<BR>", Environment.NewLine)
        End Function

        ''' <summary>
        ''' Marks each label that is also in necessaryLabels as required.
        ''' </summary>
        Public Shared Sub InitLabel(ByVal labels As Control(), ByVal necessaryLabels As Control())
            If necessaryLabels Is Nothing Then
                Return
            End If
            For Each label As Control In labels
                If Array.IndexOf(necessaryLabels, label) >= 0 Then
                    label.Text &= REQUIRED_MARK
                End If
            Next
        End Sub
    End Class
End Namespace
