Namespace CRM.ViewObjects
    ' The page's view objects. The Loan Application Request page declares them as fields only.
    Public Class LoanApplicationRequestViewObject
    End Class

    Public Class AddressViewObject
    End Class

    Public Class CustomerPhoneViewObject
    End Class

    Public Class CustomerGuarantorViewObject
    End Class

    Public Class CustomerLoanInfoViewObject
    End Class
End Namespace
