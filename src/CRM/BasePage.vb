Imports System.Configuration
Imports System.Web.SessionState
Imports CRM.Controller

Namespace CRM
    ''' <summary>
    ''' The kinds of application page. Each page answers its own through GetObjectType.
    ''' </summary>
    Public Enum AppTypes
        LoanApplicationRequest
    End Enum

    ''' <summary>
    ''' Base of the CRM pages. Each page names its own controller, which runs the page's SQL.
    ''' Pages keep values in Session, so this class asks for session state.
    ''' </summary>
    Public MustInherit Class BasePage
        Inherits System.Web.UI.Page
        Implements IRequiresSessionState

        ''' <summary>
        ''' The connection string of the CRM database that web.config names.
        ''' </summary>
        Public ReadOnly Property ConnString() As String
            Get
                Return ConfigurationManager.ConnectionStrings(BaseController.DatabaseName).ConnectionString
            End Get
        End Property

        Public MustOverride Function GetObjectType() As AppTypes

        Public MustOverride Function Controller() As BaseController

        ''' <summary>
        ''' The AppID of the sub-customer's newest application with this code, or 0 where it has none.
        ''' </summary>
        Public Function GetAppId(ByVal custID As Integer, ByVal subCustId As Integer, ByVal appCode As String) As Integer
            Return Controller().GetAppId(custID, subCustId, appCode)
        End Function
    End Class
End Namespace
