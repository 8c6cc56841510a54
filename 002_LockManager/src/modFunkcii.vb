Imports System.IO
Imports System.Security.Cryptography

Module modFunkcii

#Region "Encryption"
    ''' <summary>
    ''' AES-128 on one 16-byte block, no padding, with the given 16-byte key and AESIV. A new
    ''' array is returned; the block passed in is left as it was.
    ''' </summary>
    Friend Function fnEncrypt(ByVal byteData As Byte(), ByVal byteKey As Byte()) As Byte()
        Using aes As New RijndaelManaged With {.KeySize = 128, .BlockSize = 128, .Mode = CipherMode.CBC, .Padding = PaddingMode.None, .Key = byteKey, .IV = AESIV}
            Using enc As ICryptoTransform = aes.CreateEncryptor()
                Return enc.TransformFinalBlock(byteData, 0, 16)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Undoes fnEncrypt with the same key.
    ''' </summary>
    Friend Function fnDecrypt(ByVal byteData As Byte(), ByVal byteKey As Byte()) As Byte()
        Using aes As New RijndaelManaged With {.KeySize = 128, .BlockSize = 128, .Mode = CipherMode.CBC, .Padding = PaddingMode.None, .Key = byteKey, .IV = AESIV}
            Using dec As ICryptoTransform = aes.CreateDecryptor()
                Return dec.TransformFinalBlock(byteData, 0, 16)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Bytes as the hex text kept in SISTEM (HEPass, AccessPass): {&amp;H0A, &amp;HFF} gives "0AFF".
    ''' </summary>
    Friend Function fnArrayToString(ByVal byteData As Byte()) As String
        Dim sb As New System.Text.StringBuilder(byteData.Length * 2)
        For Each b As Byte In byteData
            sb.Append(b.ToString("X2"))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' The hex text back to bytes: "0AFF" gives {&amp;H0A, &amp;HFF}.
    ''' </summary>
    Friend Function fnStringToArray(ByVal strHex As String) As Byte()
        Dim byteData As Byte() = New Byte(strHex.Length \ 2 - 1) {}
        For i As Integer = 0 To byteData.Length - 1
            byteData(i) = Convert.ToByte(strHex.Substring(i * 2, 2), 16)
        Next
        Return byteData
    End Function

    ''' <summary>
    ''' A new site access password: a random number of three bytes, kept as a 16-byte block
    ''' encrypted under kluc (its first three bytes are the password, low byte first).
    ''' </summary>
    Friend Function fnGeneratePass() As stPassword
        Dim rnd As Byte() = New Byte(3) {}
        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            Do
                rng.GetBytes(rnd)
                rnd(3) = 0
            Loop While BitConverter.ToInt32(rnd, 0) = 0
        End Using
        Dim block As Byte() = New Byte(15) {}
        Array.Copy(rnd, block, 3)
        Dim p As New stPassword
        p.intPass = BitConverter.ToInt32(rnd, 0)
        p.strPass = fnArrayToString(fnEncrypt(block, kluc))
        Return p
    End Function

    ''' <summary>
    ''' First start of a site: makes its card key HEP and its access password and puts both, encrypted
    ''' under kluc, into tblSistem (HEPass, AccessPass). FirstStartup is cleared so that later starts
    ''' read HEP back. The caller writes tblSistem to the database.
    ''' </summary>
    Friend Sub GenerateHEP()
        HEP = System.Guid.NewGuid().ToByteArray()
        tblSistem.Select("Parameter = 'HEPass'").First.Item("Value1") = fnArrayToString(fnEncrypt(HEP, kluc))
        Dim p As stPassword = fnGeneratePass()
        HotelPass = p.intPass
        tblSistem.Select("Parameter = 'AccessPass'").First.Item("Value1") = p.strPass
        tblSistem.Select("Parameter = 'FirstStartup'").First.Item("Value1") = "False"
    End Sub
#End Region

#Region "Texts"
    ''' <summary>
    ''' The resource string of that name, or Nothing when there is none (or it is no string).
    ''' </summary>
    Private Function fnResourceText(ByVal strKey As String) As String
        If String.IsNullOrEmpty(strKey) Then Return Nothing
        Try
            Return My.Resources.ResourceManager.GetString(strKey, My.Resources.Culture)
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sets the form's title from "&lt;form&gt;_Text" and each control's, tool strip item's, menu
    ''' item's and grid column's text from the resource named like it. A text with no resource stays.
    ''' </summary>
    Friend Sub subResourcesInitialization(ByVal objControl As Object, ByVal intLevel As Integer, ByVal strFormName As String)
        Dim ctrl As Control = CType(objControl, Control)
        Dim strText As String
        If intLevel = 0 Then
            strText = fnResourceText(strFormName & "_Text")
            If strText Is Nothing Then strText = fnResourceText(strFormName & "_text")
        Else
            strText = fnResourceText(ctrl.Name)
        End If
        If strText IsNot Nothing Then ctrl.Text = strText

        If TypeOf ctrl Is ToolStrip Then subToolStripItemsTexts(CType(ctrl, ToolStrip).Items)
        If ctrl.ContextMenuStrip IsNot Nothing Then subToolStripItemsTexts(ctrl.ContextMenuStrip.Items)
        If TypeOf ctrl Is DataGridView Then
            For Each col As DataGridViewColumn In CType(ctrl, DataGridView).Columns
                strText = fnResourceText(col.Name)
                If strText IsNot Nothing Then col.HeaderText = strText
            Next
        End If

        For Each child As Control In ctrl.Controls
            subResourcesInitialization(child, intLevel + 1, strFormName)
        Next
    End Sub

    Private Sub subToolStripItemsTexts(ByVal items As ToolStripItemCollection)
        For Each item As ToolStripItem In items
            Dim strText As String = fnResourceText(item.Name)
            If strText IsNot Nothing Then item.Text = strText
            If TypeOf item Is ToolStripDropDownItem Then subToolStripItemsTexts(CType(item, ToolStripDropDownItem).DropDownItems)
        Next
    End Sub

    ''' <summary>
    ''' True (the key is swallowed) for a character a file name cannot hold; site names become file
    ''' names.
    ''' </summary>
    Friend Function fnCheckNameBoxKeypress(ByVal chrKey As Char) As Boolean
        Return "\/:*?""<>|".IndexOf(chrKey) >= 0
    End Function

    ''' <summary>
    ''' The days set in a weekday mask (bit 6 Monday ... bit 1 Saturday, bit 0 Sunday), Monday first,
    ''' e.g. &amp;H41 gives "Monday, Sunday".
    ''' </summary>
    Friend Function fnWeekdaysStringFromByte(ByVal byteDays As Byte) As String
        Dim strDays As String() = {strSunday, strSaturday, strFriday, strThursday, strWednesday, strTuesday, strMonday}
        Dim lst As New List(Of String)
        For intBit As Integer = 6 To 0 Step -1
            If (byteDays And (1 << intBit)) <> 0 Then lst.Add(strDays(intBit))
        Next
        Return String.Join(", ", lst)
    End Function

    ''' <summary>
    ''' The hours set in a 24-bit mask (bit n = hour n) held low byte first in three bytes from
    ''' intStart, as runs of hours: bits 8 to 11 and 14 give "08-11, 14".
    ''' </summary>
    Friend Function fnValidityHoursStringFromArray(ByVal byteData As Byte(), ByVal intStart As Integer) As String
        Dim intHours As Integer = byteData(intStart) Or (CInt(byteData(intStart + 1)) << 8) Or (CInt(byteData(intStart + 2)) << 16)
        Dim lst As New List(Of String)
        Dim h As Integer = 0
        While h < 24
            If (intHours And (1 << h)) <> 0 Then
                Dim hEnd As Integer = h
                While hEnd < 23 AndAlso (intHours And (1 << (hEnd + 1))) <> 0
                    hEnd += 1
                End While
                lst.Add(If(hEnd = h, h.ToString("00"), h.ToString("00") & "-" & hEnd.ToString("00")))
                h = hEnd + 1
            Else
                h += 1
            End If
        End While
        Return String.Join(", ", lst)
    End Function
#End Region

#Region "Images"
    Friend Function fnImageToBytes(ByVal img As Image) As Byte()
        Using ms As New MemoryStream
            img.Save(ms, Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        End Using
    End Function

    Friend Function fnImageFromBytes(ByVal imgData As Byte()) As Image
        If imgData Is Nothing OrElse imgData.Length = 0 Then Return Nothing
        Using ms As New MemoryStream(imgData)
            Using img As Image = Image.FromStream(ms)
                Return New Bitmap(img)
            End Using
        End Using
    End Function
#End Region

#Region "Settings"
    ''' <summary>
    ''' Reads the repository folder and zip password (SyncOptions) and the card printer
    ''' (gstrDefaultCardPrinter, else the system's default printer) from My.Settings.
    ''' </summary>
    Friend Sub subGetSettings()
        Try
            SyncOptions.Folder = My.Settings.RepositoryFolder
            SyncOptions.ZIPPassword = If(My.Settings.ZIPPassword = "", "", New Simple3DES().DecryptData(My.Settings.ZIPPassword))
            gstrDefaultCardPrinter = My.Settings.DefaultCardPrinter
            If gstrDefaultCardPrinter = "" Then gstrDefaultCardPrinter = New Printing.PrinterSettings().PrinterName
        Catch ex As Exception
            MsgBox(My.Resources.FailReadingSettings & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes SyncOptions and gstrDefaultCardPrinter to My.Settings and saves all settings (the
    ''' language among them) for the next start.
    ''' </summary>
    Friend Sub subSaveSettings()
        Try
            My.Settings.RepositoryFolder = SyncOptions.Folder
            My.Settings.ZIPPassword = If(String.IsNullOrEmpty(SyncOptions.ZIPPassword), "", New Simple3DES().EncryptData(SyncOptions.ZIPPassword))
            My.Settings.DefaultCardPrinter = gstrDefaultCardPrinter
            ' Mono writes a setting left at its default as empty, which a Date cannot read back.
            For Each p As Configuration.SettingsProperty In My.Settings.Properties
                My.Settings(p.Name) = My.Settings(p.Name)
            Next
            My.Settings.Save()
        Catch ex As Exception
            MsgBox(My.Resources.FailSaveSettings & vbCrLf & ex.Message)
        End Try
    End Sub
#End Region

End Module
