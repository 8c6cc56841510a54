' Fetches the update details text from OEM.UpdateURL with a blocking WebClient call, so ReadOEM
' must have filled OEM first. Any failure is swallowed and Nothing is returned, and callers must
' check for it.
Imports System.Net

Module modCheckForSoftwareUpdate

    Friend Function DownloadUpdateFileAsync() As String
        Dim spiskUpdateSoftwera As String
        Try
            'download update details
            Using client As New WebClient()
                spiskUpdateSoftwera = client.DownloadString(OEM.UpdateURL)
            End Using
            Return spiskUpdateSoftwera

        Catch ex As Exception

        End Try
        Return Nothing
    End Function

End Module
