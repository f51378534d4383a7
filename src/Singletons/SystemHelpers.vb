' Shared application state and small helpers: public fields for paths, captions and settings, plus
' wrappers for INI profile files, message boxes, random text, Unix times, URL checks, edit-control
' cue banners, MD5 hex strings, fonts, busy-wait pauses and byte-size formatting. Call Initialize
' before ShowMessage, because ShowMessage uses DefaultCaption as its caption. Call Prepare before
' anything reads AccountsFile. Both user32 imports serve only SetPlaceholderText, and the two
' kernel32 imports serve only ReadIniValue and WriteIniValue.
Imports WindowsIPTVPlayer
Namespace Global.Singletons
Module SystemHelpers
    Public ApplicationTitle As String
    Public ProductName As String
    Public CompanyName As String
    Public VersionText As String
    Public AppDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    ''' <summary>
    ''' Module field initializers run in declaration order, so AppDataFolder must stay above this
    ''' line; otherwise Path.Combine would get Nothing and throw.
    ''' </summary>
    Public SettingsFolder As String = System.IO.Path.Combine(AppDataFolder, "IPTVPlayer")
    Public DefaultCaption As String
    Public ErrorPrefix As String
    Public NetworkCache As String
    Public AccountsFile As String
    Public ServerAddress As String
    Public ConfigFileName As String = "NoImage.jpg"
    Public ExportFormat As String
    Public ProfileFileNames() As String = {"All", "Worldwide", "Unknown"}
    ''' <summary>
    ''' Runs at module initialization through ComputeMd5Hash, giving 32 uppercase hex characters
    ''' derived from the machine name.
    ''' </summary>
    Public MachineId As String = ComputeMd5Hash(Environment.MachineName)

    Public LanguageId As Integer
    Public IsDebugMode As Boolean
    Public LicenseKey As String
    Public RetryCount As Integer
    Public TempFolder As String
    Public UpdateUrl As String
    Public HelpFilePath As String
    Public UserName As String
    Public SearchPattern As String
    Public DefaultSeparator As String
    Public BackupFolder As String
    Public TemplateText As String
    Public ClipboardText As String
    Public ImportPath As String
    Public ExportPath As String
    Public LastError As String
    Public SessionToken As String
    Public HostName As String
    Public PrinterName As String
    Public CultureName As String
    Public IconName As String
    Public DisplayName As String
    Public ThemeName As String
    Public HighlightColor As Color
    Public TimeoutSeconds As Integer
    Public FontFamilyName As String
    Public StatusText As String
    Public ErrorDetails As String
    Public NoteText As String
    Public ReportTitle As String
    Public ResourceKey As String
    Public HeaderText As String
    Public FooterText As String
    Public FileVersion As String

    Private Const CueBannerMessage As Integer = &H1501 'EM_SETCUEBANNER
    ''' <summary>
    ''' Prepare builds the accounts folder under this local, non-roaming folder.
    ''' </summary>
    Public UserDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

    <System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Auto)> Private Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPWStr)> ByVal lParam As String) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> Private Function FindWindowEx(ByVal parentHandle As IntPtr, ByVal childAfter As IntPtr, ByVal className As String, ByVal windowTitle As String) As IntPtr
    End Function

    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32.dll" (ByVal section As String, ByVal key As String, ByVal defaultValue As String, ByVal returnedString As System.Text.StringBuilder, ByVal size As Integer, ByVal fileName As String) As Integer
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32.dll" (ByVal section As String, ByVal key As String, ByVal value As String, ByVal fileName As String) As Long

    ''' <summary>
    ''' The caption and the saved cache (ms, written by the settings window; empty when none).
    ''' </summary>
    Public Sub Initialize()
        DefaultCaption = WindowsIPTVPlayer.My.Application.Info.Title
        NetworkCache = ReadIniValue(SettingsFolder & "", "", "")
    End Sub
    ''' <summary>
    ''' Makes the folder for the accounts file under UserDataFolder; AccountsFile is that file.
    ''' </summary>
    Public Sub Prepare()
        ' CreateDirectory creates missing parents and returns the existing folder without error,
        ' so repeated calls are harmless. FullName gives the absolute path.
        Dim folder As String = System.IO.Directory.CreateDirectory(System.IO.Path.Combine(UserDataFolder, WindowsIPTVPlayer.My.Application.Info.ProductName)).FullName
        AccountsFile = System.IO.Path.Combine(folder, "accounts.json")
    End Sub

    Public Function ReadIniValue(ByVal filePath As String, ByVal section As String, ByVal key As String) As String
        ' A 255-character buffer caps each value; longer values come back truncated, and a missing
        ' key or section gives an empty string, the default passed.
        Dim buffer As New System.Text.StringBuilder(255)
        GetPrivateProfileString(section, key, "", buffer, buffer.Capacity, filePath)
        Return buffer.ToString()
    End Function
    ''' <summary>
    ''' The API's result is ignored and the return value is always an empty string. Omitting value
    ''' writes an empty value under the key.
    ''' </summary>
    Public Function WriteIniValue(ByVal filePath As String, ByVal section As String, ByVal key As String, Optional ByVal value As String = "") As String
        WritePrivateProfileString(section, key, value, filePath)
        Return ""
    End Function

    Public Function Translate(ByVal text As String) As String
        ' Val reads only the leading numeric part of text, so "12" gives id 12 and text with no
        ' leading digits gives 0.
        Return CStr(cls_Language.xTranslate(LanguageId, CUInt(Val(text))))
    End Function
    ''' <summary>
    ''' Layout is the message, three line breaks, the translated title label followed by titleText,
    ''' two breaks, the translated URL label, two breaks, then urlText. The return value is the
    ''' DialogResult as an Integer.
    ''' </summary>
    Public Function ShowMessage(ByVal message As String, ByVal titleText As String, ByVal urlText As String, ByVal icon As MessageBoxIcon) As Integer
        Dim header As String = message & Environment.NewLine & Environment.NewLine & Environment.NewLine
        Dim titleLine As String = Translate("PageTitle") & titleText & Environment.NewLine & Environment.NewLine
        Dim urlLine As String = Translate("PageUrl") & Environment.NewLine & Environment.NewLine & urlText
        Dim fullText As String = header & titleLine & urlLine
        Return CInt(MessageBox.Show(fullText, DefaultCaption, MessageBoxButtons.OK, icon))
    End Function

    Public Function NextNumber(ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        ' Static keeps one Random for the life of the process, so calls made close together don't
        ' reseed from the same clock tick. maxValue is exclusive, and minValue greater than
        ' maxValue throws.
        Static generator As New Random
        Return generator.Next(minValue, maxValue)
    End Function
    Public Function GenerateRandomText(ByRef text As String) As String
        Dim result As String = Nothing
        ' Static keeps one Random across calls, as in NextNumber, so rapid calls differ.
        Static generator As New Random
        ' Produces one character for each 60 characters of text, counting from index 0: a
        ' 130-character text gives indices 0, 60 and 120, so three characters, and an empty text
        ' still gives one.
        For index As Integer = 0 To Len(text) Step 60
            Dim code As Integer = 0
            Do
                ' Draws from 32 to 126 and retries until the code is a digit (48–57), an uppercase
                ' letter (65–90) or a lowercase letter (97–122).
                code = generator.Next(32, 127)
            Loop Until code >= 48 And code <= 57 Or code >= 65 And code <= 90 Or code >= 97 And code <= 122
            result = result & Chr(code)
        Next
        Return result
    End Function
    Public Function ToDate(ByVal unixTime As String) As Date
        ' CDbl parses with the current culture, and non-numeric text throws. For example, "86400"
        ' gives 1970-01-02 00:00.
        Dim result As Date = DateAdd(DateInterval.Second, CDbl(unixTime), #1/1/1970#)
        ' The date has an unspecified Kind, so it is checked against the local time zone. Dates
        ' inside daylight saving time are moved forward one hour.
        If result.IsDaylightSavingTime() Then
            result = DateAdd(DateInterval.Minute, 60, result)
        End If
        Return result
    End Function

    Public Function IsInvalidUrl(ByVal url As String) As Boolean
        Dim pattern As String = "(^http://|^https://|^www\.)[\S]+\.\w{2,4}[\S]*"
        If System.Text.RegularExpressions.Regex.IsMatch(url, pattern) Then
            Return False
        Else : Return True
        End If
    End Function
    Public Sub SetPlaceholderText(ByVal target As System.Windows.Forms.Control, ByVal placeholder As String)
        If TypeOf target Is System.Windows.Forms.ComboBox Then
            ' A combo box's text area is a child window of class "Edit". A drop-down-list style
            ' has none, so the handle is zero and no message is sent.
            Dim editHandle As IntPtr = FindWindowEx(target.Handle, IntPtr.Zero, "Edit", Nothing)
            If Not editHandle = IntPtr.Zero Then
                SendMessage(editHandle, CueBannerMessage, 0, placeholder)
            End If
        ElseIf TypeOf target Is System.Windows.Forms.TextBox Then
            ' Reading Handle creates the window handle if it doesn't exist yet. Controls other
            ' than combo boxes and text boxes are ignored.
            SendMessage(target.Handle, CueBannerMessage, 0, placeholder)
        End If
    End Sub

    Public Function ComputeMd5Hash(ByVal input As String) As String
        Using md5Hasher As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            ' The 16-byte digest is written as two uppercase hex digits per byte.
            Dim hashBytes As Byte() = md5Hasher.ComputeHash(System.Text.Encoding.UTF8.GetBytes(input))
            Dim builder As New System.Text.StringBuilder()
            For index As Integer = 0 To hashBytes.Length - 1
                builder.Append(hashBytes(index).ToString("X2"))
            Next
            Return builder.ToString()
        End Using
    End Function

    Public Function CreateFont(ByVal fontName As String, ByVal size As Integer, ByVal italic As Boolean, ByVal bold As Boolean, ByVal underline As Boolean) As System.Drawing.Font
        ' Regular is zero, so when all three flags are False the style stays Regular. Each True
        ' flag is ORed in.
        Dim style As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular
        If italic Then
            style = style Or System.Drawing.FontStyle.Italic
        End If
        If bold Then
            style = style Or System.Drawing.FontStyle.Bold
        End If
        If underline Then
            style = style Or System.Drawing.FontStyle.Underline
        End If
        Return New System.Drawing.Font(fontName, size, style)
    End Function

    Public Sub PauseCycles(ByRef milliseconds As Integer)
        ' Runs CInt(ms/6)+1 iterations of a 6 ms sleep, with queued UI messages pumped between
        ' sleeps. For 100 ms that is CInt(16.67)=17, giving 18 iterations of about 108 ms. A
        ' negative value runs no iterations.
        For index As Integer = 0 To CInt(milliseconds / 6) Step 1
            System.Threading.Thread.Sleep(6)
            Application.DoEvents()
        Next
    End Sub

    Public Function FormatByteSize(ByVal byteCount As ULong) As String
        Try
            Select Case byteCount
                ' Thresholds are powers of 1024. For example, 1536 falls in the KiB case and gives
                ' "1.50KiB", and 5 gives "5.00Byte".
                Case Is >= 1099511627776 '1TiB
                    Dim size As String = CStr(byteCount / 1099511627776)
                    Return FormatNumber(size, 2) & "TiB"
                Case 1073741824 To 1099511627775 '1GiB
                    Dim size As String = CStr(byteCount / 1073741824)
                    Return FormatNumber(size, 2) & "GiB"
                Case 1048576 To 1073741823 '1MiB
                    Dim size As String = CStr(byteCount / 1048576)
                    Return FormatNumber(size, 2) & "MiB"
                Case 1024 To 1048575 '1KiB
                    Dim size As String = CStr(byteCount / 1024)
                    Return FormatNumber(size, 2) & "KiB"
                Case 1 To 1023 '1Byte
                    Dim size As String = CStr(byteCount)
                    Return FormatNumber(size, 2) & "Byte"
                ' Only zero reaches here, and it returns Nothing rather than a text. Any
                ' formatting exception also returns Nothing.
                Case Else '0Bytes
                    Return Nothing
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Module
End Namespace
