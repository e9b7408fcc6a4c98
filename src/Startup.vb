''' <summary>
''' Sets the session from App.config and opens the list of returnable documents.
''' </summary>
Module Startup
    Sub Main()
        Dim cfg = System.Configuration.ConfigurationManager.AppSettings
        dsnCompStr = My.MySettings.Default.MyConnStr
        sCompName = cfg("CompName")
        sBranCode = cfg("BranCode")
        sUserId = cfg("UserId")
        sAccess = cfg("Access")
        sMenudesc = cfg("Menudesc")
        sStartupPath = Application.StartupPath
        Application.Run(New ICUpdtStatus)
    End Sub
End Module
