' Stand-in for the AJAX Control Toolkit's PopupControlExtender, which NuGet does not serve here.
' It draws no popup: the panel named by PopupControlID stays where the page puts it. Commit writes
' the chosen value into the control named by TargetControlID, as the real extender does.
Imports System.Web.UI

Namespace AjaxControlToolkit

    Public Class PopupControlExtender
        Inherits Control

        Public Property TargetControlID As String
        Public Property PopupControlID As String

        Public Sub Commit(ByVal value As String)
            CType(NamingContainer.FindControl(TargetControlID), ITextControl).Text = value
        End Sub

        ' With no popup to close, cancelling leaves the target as it is.
        Public Sub Cancel()
        End Sub

    End Class

End Namespace
