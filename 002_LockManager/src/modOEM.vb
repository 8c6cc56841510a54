' ReadOEM loads branding, the update URL and the desktop reader list from Info.txt in the
' application folder into the shared OEM structure, which other modules read afterwards. The file
' is positional: five lines follow "<Software>", and "key|name" reader lines sit between the
' reader markers.
Imports System.Data.OleDb
Imports System.IO

Module modOEM


    Friend Structure myOEM
        Public SoftwareName As String
        Public Company As String
        Public CompanyWeb As String
        Public UpdateURL As String
        Public DownloadFolder As String
        Public USBReaders As List(Of KeyValuePair(Of Byte, String))
        Public ReaderGroups As List(Of String)
    End Structure

    Friend OEM As myOEM

    Friend Sub ReadOEM()
        OEM = New myOEM
        Dim lista As String()
        OEM.USBReaders = New List(Of KeyValuePair(Of Byte, String))
        ' ReadAllLines throws if Info.txt is missing, and nothing here catches it, so the
        ' exception reaches the caller.
        lista = File.ReadAllLines(My.Application.Info.DirectoryPath + "\Info.txt")
        'Read Software info
        Dim ind As Integer = Array.FindIndex(lista, Function(x) x = "<Software>")
        OEM.Company = lista(ind + 1)
        OEM.SoftwareName = lista(ind + 2)
        OEM.CompanyWeb = lista(ind + 3)
        OEM.UpdateURL = lista(ind + 4)
        OEM.DownloadFolder = lista(ind + 5)
        'read USB Readers
        Dim v As String()
        ' With both markers missing the range is 0 To -2, so no reader is added. Each line is
        ' split on "|", and v(0) is converted to Byte, so "5|Reader" adds key 5 with name
        ' "Reader".
        For i As Integer = Array.FindIndex(lista, Function(x) x = "<Desktop Readers>") + 1 To Array.FindIndex(lista, Function(x) x = "<End Desktop Readers>") - 1
            v = Split(lista(i), "|")
            OEM.USBReaders.Add(New KeyValuePair(Of Byte, String)(v(0), v(1)))
        Next


    End Sub


End Module
