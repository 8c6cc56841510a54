''' <summary>
''' The pages the PDF printer (CUPS-PDF) prints land in ~/PDF; their text is read back with
''' pdftotext (poppler-utils).
''' </summary>
Module PrintedPdf

    Friend ReadOnly Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Friend Function Count() As Integer
        Return If(Directory.Exists(Folder), Directory.GetFiles(Folder, "*.pdf").Length, 0)
    End Function

    ''' <summary>The text of the PDF printed after there were <paramref name="before"/> of them, once it is whole.</summary>
    Friend Function TextOfNext(ByVal before As Integer) As String
        For i = 1 To 60
            If Count() > before Then
                Dim newest = New DirectoryInfo(Folder).GetFiles("*.pdf").OrderBy(Function(f) f.LastWriteTimeUtc).Last
                Using p = Process.Start(New ProcessStartInfo("pdftotext", $"""{newest.FullName}"" -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Dim text = p.StandardOutput.ReadToEnd
                    p.WaitForExit()
                    If p.ExitCode = 0 Then Return text
                End Using
            End If
            Threading.Thread.Sleep(500)
        Next
        Throw New Xunit.Sdk.XunitException("no PDF landed in " & Folder)
    End Function

End Module
