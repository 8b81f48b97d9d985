''' <summary>
''' Start program: does what the package's main menu does before it opens the Customer Contacts
''' screen (session values from App.config), then runs the screen.
''' </summary>
Module Start
    Sub Main()
        Dim cfg = ConfigurationManager.AppSettings
        sStartupPath = Application.StartupPath
        sComponentPath = Application.StartupPath
        IO.Directory.CreateDirectory(IO.Path.Combine(sStartupPath, "parameters"))
        sCompName = cfg("CompName")
        scompnameprint = cfg("CompNamePrint")
        sUserId = cfg("UserId")
        sAccess = cfg("Access")
        sMenudesc = cfg("MenuDesc")
        sBranCode = cfg("BranCode")
        sYearTag = cfg("YearTag")
        DBFunctions.dsnCompType = cfg("dsnCompType")
        DBFunctions.dsnCompStr = cfg("dsnCompStr")
        Application.Run(New OECUSTCONT.OECustCont)
    End Sub
End Module
