''' <summary>
''' Shared global state used across forms. It holds the logged-in user's fields, the scratch tables
''' dt and dt2 with their column/value arrays, DValid ("" or "Error" from QExecuteJSON_POS), ResConf
''' (read after SDialog), and the company, tax and invoice-footer settings.
''' </summary>
Module MVariable
    Public LoginUser(6) As String
    Public VUserName As String = ""
    Public VFirstName As String = ""
    Public VRight As String = ""
    Public VPwd As String = ""
    Public GlobalProductData(2) As String
    Public dt, dt2 As DataTable
    Public TempCol(), TempVal(), TempWHR() As String
    Public TempCol2(), TempVal2(), TempWHR2() As String
    Public DValid As String

    Public ResConf As String
    Public dtResultJson As DataTable
    Public VarSearchProductAll, VarSearchProductPriceList, VarSearchCustomer, VarUserCustType As String
    Public GlobalTax As Double
    Public GlobalCompanyName As String
    Public GlobalCompanyAddress As String
    Public GlobalInvoiceFooter As String


End Module
