' Reads the customer and sub-customer IDs from the query string on every Load and stores the base
' connection string in session. On the first, non-postback request only, it clears two session
' entries, writes a log line and keeps GetAppId's result in view state, so later postbacks reuse
' the same application ID. The overrides tell the base page its application type and controller
' singleton.
Imports System.Web
Imports System.Web.UI
Imports CRM
Imports CRM.Controls
Imports CRM.Controller
Imports CRM.ViewObjects
Imports System.Web.UI.WebControls

Partial Class LoanApplicationRequest
    Inherits BasePage
#Region "Variables Declaration and Page Event"
    Dim validationResult As Boolean = False
    Dim objCustomerInfoRequest As LoanApplicationRequestViewObject
    Dim objAddressViewObject As AddressViewObject
    Dim objCustomerPhoneViewObject As CustomerPhoneViewObject
    Dim objCustomerGuarantorViewObject As CustomerGuarantorViewObject
    Dim objCustomerLoanInfoViewObject As CustomerLoanInfoViewObject
    <ThreadStatic()> Shared custID As Integer
    <ThreadStatic()> Shared subCustId As Integer
    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The query-string text is converted to Integer here. These thread-static fields are
        ' reassigned on every Load, before GetAppId reads them.
        custID = HttpContext.Current.Request.QueryString("CustomerID")
        subCustId = HttpContext.Current.Request.QueryString("SubCustID")
        Session("Connection") = MyBase.ConnString
        Message.Hide(Me)
        If Not Page.IsPostBack Then
            Session("HitCount") = Nothing
            Session("BankInfoRearrenged") = Nothing
            CreateLogFiles.ErrorLog("Page Loaded")

            ViewState("AppID") = GetAppId(custID, subCustId, "LA")
        End If

    End Sub

    Public Overloads Overrides Function GetObjectType() As AppTypes
        Return AppTypes.LoanApplicationRequest
    End Function


    Public Overloads Overrides Function Controller() As BaseController
        Return LoanApplicationRequestController.GetInstance()
    End Function

#End Region

End Class
