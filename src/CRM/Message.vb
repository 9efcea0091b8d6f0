Imports System.Web.UI

Namespace CRM.Controls
    ''' <summary>
    ''' The message label that a CRM page shows its user, uxMessageInfo in the page's content.
    ''' </summary>
    Public NotInheritable Class Message
        Private Sub New()
        End Sub

        Public Shared Sub Hide(ByVal page As Page)
            page.Master.FindControl("CPH_HelpDesk").FindControl("uxMessageInfo").Visible = False
        End Sub
    End Class
End Namespace
