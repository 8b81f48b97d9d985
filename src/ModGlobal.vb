''' <summary>
''' Session values of the package. Its main menu (here the start program) sets them before it
''' opens a screen.
''' </summary>
Public Module ModGlobal
    Public sStartupPath As String = ""
    Public sComponentPath As String = ""
    Public sMenudesc As String = ""
    Public sCompName As String = ""
    Public scompnameprint As String = ""
    Public sUserId As String = ""
    Public sAccess As String = ""
    Public sBranCode As String = ""
    Public sYearTag As String = ""
    ' Display format of the date pickers.
    Public sDTDefaultFMT As String = "dd/MMM/yyyy"
    ' Form written to the parameter files; it reads back as the same date.
    Public sDtQuery As String = "yyyy-MM-dd"
    ' Eight-digit form that matches convert(varchar(8),date,112).
    Public sdtqueryiso As String = "yyyyMMdd"
    Public mdatefm As Date = Today
    Public mdateto As Date = Today
End Module
