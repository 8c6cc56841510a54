''' <summary>
''' Sets the connection string for the global site name, then checks the database version.
''' </summary>
Module modLoadSite
    Friend Sub subLoadSite(ByVal SiteName As String)
        ConnectionStringAccess(g_SiteName)
        CheckDBVersion()
    End Sub
End Module
