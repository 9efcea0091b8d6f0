Imports System.Configuration
Imports System.Data.Common

Namespace CRM.Controller
    ''' <summary>
    ''' Base of the pages' controllers. It runs their SQL against the CRM database, with values as
    ''' parameters.
    ''' </summary>
    Public MustInherit Class BaseController
        ''' <summary>
        ''' The name of the CRM database's connection string in web.config.
        ''' </summary>
        Public Const DatabaseName As String = "CRM"

        Public Function GetAppId(ByVal custID As Integer, ByVal subCustId As Integer, ByVal appCode As String) As Integer
            Dim database As ConnectionStringSettings = ConfigurationManager.ConnectionStrings(DatabaseName)
            Using conn As DbConnection = DbProviderFactories.GetFactory(database.ProviderName).CreateConnection()
                conn.ConnectionString = database.ConnectionString
                conn.Open()
                Using cmd As DbCommand = conn.CreateCommand()
                    cmd.CommandText = "SELECT AppID FROM CustomerApplication WHERE CustomerID = @CustomerID AND SubCustID = @SubCustID AND AppCode = @AppCode ORDER BY AppID DESC LIMIT 1"
                    AddParameter(cmd, "@CustomerID", custID)
                    AddParameter(cmd, "@SubCustID", subCustId)
                    AddParameter(cmd, "@AppCode", appCode)
                    Dim appId As Object = cmd.ExecuteScalar()
                    If appId Is Nothing Then Return 0
                    Return CInt(appId)
                End Using
            End Using
        End Function

        Private Shared Sub AddParameter(ByVal cmd As DbCommand, ByVal name As String, ByVal value As Object)
            Dim parameter As DbParameter = cmd.CreateParameter()
            parameter.ParameterName = name
            parameter.Value = value
            cmd.Parameters.Add(parameter)
        End Sub
    End Class

    ''' <summary>
    ''' The Loan Application Request page's controller. One instance serves every request.
    ''' </summary>
    Public NotInheritable Class LoanApplicationRequestController
        Inherits BaseController

        Private Shared ReadOnly instance As New LoanApplicationRequestController()

        Private Sub New()
        End Sub

        Public Shared Function GetInstance() As LoanApplicationRequestController
            Return instance
        End Function
    End Class
End Namespace
