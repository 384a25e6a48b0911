Namespace TIC
Public Class vellatixAssemblyInfo
    Public Const COPYRIGHT_YEAR As String = " (2011)"
    Public Const COMPANY_NAME As String = "vellatix technologies (UK) limited"
End Class
End Namespace
