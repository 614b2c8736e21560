' Shared helpers for a desktop application. They show message boxes and confirmations titled with
' the application name, append errors to a log file in the application path, and build SQL date
' fragments from typed text. They also filter input, spell rupee amounts in words, convert area
' text, and report machine facts such as Windows folders, addresses and online status. The
' application details live in Shared fields, so a value set through any instance is seen by every
' instance. AppPath should be set, ending in a separator, before Msg is asked to log. Msg is the
' common output used by RecUsed and the private shutdown routines, and AddSlash finishes both
' folder getters.
Imports System.Management

Public Class clsGen
    Private Const msgDuplicate As String = "Duplicate Entry !"
    Private Const msgSave As String = "Details saved successfully !"
    Private Const msgDel As String = "Details deleted successfully !"
    Private Const saveCon As String = "Details Modified ! Save Changes ?"
    Private Const delCon As String = "Are you sure to Delete ?"
    Private Const exCon As String = "Are you sure to Exit ?"
    Private Const RecInUse As String = "Record in use and it cannot be deleted !"
    ' Error message constants

    '****************************************************************************************************
    ' Win32API Constants
    '****************************************************************************************************
    Private Const LOCALE_SSHORTDATE As Short = 31
    ''' <summary>
    ''' RegDate broadcasts these two values so that every top-level window is told a system setting
    ''' changed.
    ''' </summary>
    Private Const WM_SETTINGCHANGE As Short = &H1A
    Private Const HWND_BROADCAST As Integer = &HFFFF
    '****************************************************************************************************
    ' Win32API Section - Standard
    '****************************************************************************************************
    Private Declare Function ExitProcess Lib "Kernel32" (ByVal uExitCode As Long)
    ''' <summary>
    ''' The ANSI entry point is used, so the format text is passed as single-byte characters. A
    ''' nonzero result, read here as True, means the setting was written.
    ''' </summary>
    Private Declare Function SetLocaleInfo Lib "kernel32" Alias "SetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String) As Boolean
    Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Declare Function GetSystemDefaultLCID Lib "kernel32" () As Integer
    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer
    '****************************************************************************************************


    ' The application's details are kept once for every clsGen, since each class of the library makes its own.
    Private Shared sAppName, sAppVER, sAppPath, sAppComp, sAppURL As String
    ''' <summary>
    ''' The file name is joined to AppPath with no separator added, so "C:\App\" gives
    ''' "C:\App\ErrLog.txt" while "C:\App" gives "C:\AppErrLog.txt".
    ''' </summary>
    Private ReadOnly Property LogFile As String
        Get
            Return sAppPath & "ErrLog.txt"
        End Get
    End Property

    Public Sub New()
        'This New Sub is called Automatically When the class is instantiated
    End Sub

    ''' <summary>
    ''' Every character becomes one byte in ASCII counting, while UTF-8 needs two to four bytes for
    ''' anything above U+007F, so the counts differ exactly when such a character is present. "abc"
    ''' gives 3 and 3 (False); "café" gives 4 and 5 (True); an empty string gives False.
    ''' </summary>
    Public Function IsUnicode(ByVal sInput As String) As Boolean
        'Expectation that a lingual sInput is most likely to be Unicode
        Dim byteCountUnicode As Integer = System.Text.Encoding.ASCII.GetByteCount(sInput)
        Dim byteCountUtf8 As Integer = System.Text.Encoding.UTF8.GetByteCount(sInput)
        IsUnicode = (byteCountUnicode <> byteCountUtf8)
    End Function

    ''' <summary>
    ''' This and the four properties below read and write the Shared fields, so every instance of
    ''' the class returns the same values.
    ''' </summary>
    Public Property AppName As String
        Get
            Return sAppName
        End Get
        Set(value As String)
            sAppName = value
        End Set
    End Property

    Public Property AppVer As String
        Get
            Return sAppVER
        End Get
        Set(value As String)
            sAppVER = value
        End Set
    End Property

    Public Property AppPath As String
        Get
            Return sAppPath
        End Get
        Set(value As String)
            sAppPath = value
        End Set
    End Property

    Public Property AppComp As String
        Get
            Return sAppComp
        End Get
        Set(value As String)
            sAppComp = value
        End Set
    End Property

    Public Property AppURL As String
        Get
            Return sAppURL
        End Get
        Set(value As String)
            sAppURL = value
        End Set
    End Property

    Public Function GetWinDir() As String
        Dim sDirectory As String
        ' The parent of the system folder, e.g. C:\Windows\System32 gives C:\Windows\; under Mono, whose system folder
        ' is "", that of GetWinSysDir's System32 folder beside the program, i.e. the program's folder.
        sDirectory = System.IO.Directory.GetParent(If(Environment.SystemDirectory <> "", Environment.SystemDirectory, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "System32"))).FullName
        GetWinDir = AddSlash(sDirectory)
    End Function

    Public Function GetWinSysDir() As String
        Dim sDirectory As String
        ' Mono has no system folder (""): the stand-in programs' System32 folder beside the program serves.
        sDirectory = If(Environment.SystemDirectory <> "", Environment.SystemDirectory, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "System32"))
        GetWinSysDir = AddSlash(sDirectory)
    End Function

    ''' <summary>
    ''' Writes the short date picture for the locale id returned by GetSystemDefaultLCID, so every
    ''' later date shown or parsed under that locale follows sDateFormat.
    ''' </summary>
    Public Sub RegDate(Optional sDateFormat As String = "dd/MM/yyyy")
        Dim iRetVal As Long
        iRetVal = GetSystemDefaultLCID()
        ' Success falls through to the broadcast. Failure shows a critical box and returns without
        ' notifying other windows.
        If SetLocaleInfo(CInt(iRetVal), LOCALE_SSHORTDATE, sDateFormat) Then
        Else
            MsgBox("Failed to Set DateFormat as " & sDateFormat & " !", MsgBoxStyle.Critical, AppName)
            Exit Sub
        End If

        '//Notify other programs of the setting change
        PostMessage(HWND_BROADCAST, WM_SETTINGCHANGE, 0, 0)
    End Sub

    ''' <summary>
    ''' A blank title falls back to AppName. blnInformation picks the information icon over the
    ''' exclamation one. Because MsgBox is modal, the log line "version : text" is written only
    ''' after the user closes the box, through clsFileOP.Write_Text_File with its third argument
    ''' True.
    ''' </summary>
    Public Sub Msg(ByVal sText As String, Optional blnInformation As Boolean = False, Optional blnErrLog As Boolean = False, Optional sMsgTitle As String = "")
        If sMsgTitle = "" Then
            sMsgTitle = AppName
        End If
        MsgBox(sText, IIf(blnInformation, vbInformation, vbExclamation), sMsgTitle)
        If blnErrLog Then
            Dim fileOP As New clsFileOP
            fileOP.Write_Text_File(LogFile, AppVer & " : " & sText & vbNewLine, True)
        End If
    End Sub

    ''' <summary>
    ''' The delimiter check is made on the untrimmed text and trimming happens afterwards. "C:\Temp"
    ''' becomes "C:\Temp\", "C:\Temp\" is returned unchanged, and an empty string becomes "\".
    ''' </summary>
    Public Function AddSlash(ByVal sPath As String, Optional sDelim As String = "\") As String
        sPath = IIf(Right(sPath, Len(sDelim)) = sDelim, Trim(sPath), Trim(sPath) & sDelim)
        AddSlash = sPath
    End Function

    Public Function OnlyAlphabet(ByVal sInput As String) As String
        If Trim(sInput) = "" Then
            OnlyAlphabet = ""
        Else
            ' Inside the character class \b means backspace. Digits, backspace, whitespace and
            ' hyphens are removed, while letters and other punctuation stay, so "A-12 b" gives
            ' "Ab". Blank or whitespace-only input returns "".
            OnlyAlphabet = System.Text.RegularExpressions.Regex.Replace(sInput, "[0-9\b\s-]", "")
        End If
    End Function

    Public Function OnlyInteger(ByVal sInput As String) As String
        If Trim(sInput) = "" Then
            OnlyInteger = ""
        Else
            ' Removes ASCII letters, backspace, whitespace, hyphens and dots, and keeps everything
            ' else, so "Rs. 1,200-" gives "1,200" with its comma.
            OnlyInteger = System.Text.RegularExpressions.Regex.Replace(sInput, "[a-zA-Z\b\s-.]", "")
        End If
    End Function

    Public Function OnlySFNo(ByVal sInput As String) As String
        'Allows Special Chars Like \s,- / in between numbers except Extreme LHS & RHS
        If Trim(sInput) = "" Then
            OnlySFNo = ""
        Else
            ' Only ASCII letters, backspace and dots are removed, so spaces, hyphens and slashes
            ' stay wherever they occur, including at the ends.
            OnlySFNo = System.Text.RegularExpressions.Regex.Replace(sInput, "[a-zA-Z\b.]", "")
        End If
    End Function

    ''' <summary>
    ''' Nothing, DBNull and empty values all return "". Otherwise the value is converted to text,
    ''' trimmed and optionally upper-cased. With the default blnRemoveSplChars, " o'neil " with
    ''' blnUCase gives "O`NEIL".
    ''' </summary>
    Public Function TrimQ(ByVal strVal As Object, Optional ByVal blnUCase As Boolean = False, Optional ByVal blnRemoveSplChars As Boolean = True) As String
        Dim strValue As String
        strValue = ""
        If strVal Is Nothing Then
        ElseIf IsDBNull(strVal) Or String.IsNullOrEmpty(strVal.ToString()) Then
        Else
            '13\09\2018 added new parameter to remove or allow ' chars 
            If blnRemoveSplChars Then
                strValue = Replace(strVal.ToString, "'", "`")
            Else
                strValue = CType(strVal, String)
            End If
            strValue = IIf(blnUCase, UCase(Trim(strValue)), Trim(strValue))
        End If
        TrimQ = strValue
    End Function

    ''' <summary>
    ''' Builds a SQL fragment. Blank or unparseable input gives the bare keyword NULL. For SQL Server
    ''' the date text is written as mm/dd/yyyy to match style 101; otherwise it follows the current
    ''' culture's short date order.
    ''' </summary>
    Public Function TrimD(ByVal sDate As String, Optional ByVal blnUseDateIfEmpty As Boolean = False, Optional blnSQLServer As Boolean = False) As String
        'Returns Date Parse which will work globally for all Regions
        'The parameters are String since, the input is from Front-End as String
        '10.Oct.2018 -blnSQLServer option added for odbc
        Select Case Trim(sDate)
            Case ""
                If blnUseDateIfEmpty Then
                    If blnSQLServer = True Then
                        TrimD = " Convert(DateTime,'" & Date.Today.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',101) "
                    Else
                        ' Date.Today is joined as text, so its form follows the current culture's
                        ' date format.
                        TrimD = " DateValue('" & Date.Today & "') "
                    End If
                Else
                    TrimD = "NULL"
                End If
            Case Else
                ' IsDate and CDate read the text with the current culture, so the same text can
                ' name a different day, or fail, on machines with other regional settings.
                If IsDate(sDate) = False Then
                    TrimD = "NULL"
                Else
                    If blnSQLServer = True Then
                        TrimD = " Convert(DateTime,'" & CDate(sDate).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',101) "
                    Else
                        TrimD = " DateValue('" & CDate(sDate) & "') "
                    End If
                End If
        End Select
    End Function
    ''' <summary>
    ''' Blank input means today. The result has an unpadded year and month and a two-digit day, so
    ''' day 7 of month 3 gives " Date('Y,3,07') " with Y the year. Text that is not a date returns
    ''' "" rather than TrimD's NULL.
    ''' </summary>
    Public Function TrimR(Optional ByVal sDate As String = "") As String
        'Returns Date Parse which will work globally for all Regions
        'The parameters are String since, the input is from Front-End as String
        Select Case Trim(sDate)
            Case ""
                ' Assigning a Date to the String writes it in the current culture, which IsDate
                ' then reads back the same way.
                sDate = Date.Today
        End Select
        If IsDate(sDate) = False Then
            TrimR = ""
        Else
            TrimR = " Date('" & Year(CDate(sDate)) & "," & Month(CDate(sDate)) & "," & Format(CDate(sDate), "dd") & "') "
        End If
    End Function
    ''' <summary>
    ''' With blnSQLServer False the result is always "". Otherwise the output is bare yyyy-MM-dd
    ''' text with no quotes or Convert wrapper, so the caller supplies the quoting. Blank input
    ''' gives today, and text that is not a date gives "".
    ''' </summary>
    Public Function TrimDateSQL(Optional ByVal sDate As String = "", Optional ByVal blnSQLServer As Boolean = True) As String
        'Returns a pure Date format 
        'used to return a date compatible with SQL Server 
        'The parameters are String since, the input is from Front-End as String
        If blnSQLServer = False Then
            TrimDateSQL = ""
            Exit Function
        End If

        Select Case Trim(sDate)
            Case ""
                TrimDateSQL = Format(Date.Today, "yyyy-MM-dd")
            Case Else
                If IsDate(sDate) = False Then
                    TrimDateSQL = ""
                Else
                    TrimDateSQL = Format(CDate(sDate), "yyyy-MM-dd")
                End If
        End Select
    End Function
    ''' <summary>
    ''' Converts the number to text and puts a dot before its last character: 125 gives "12.5", 5
    ''' gives ".5", and 12.5 gives "12..5". That last form is the two-dot text HectAres_Num accepts.
    ''' </summary>
    Public Function HectAres_Text(ByVal dblNum As Double) As String
        Dim dblHectAres_Text As Double
        Dim strHectAres As String

        dblHectAres_Text = 0
        strHectAres = ""

        dblHectAres_Text = dblNum
        strHectAres = (dblHectAres_Text)
        strHectAres = strHectAres.Substring(0, Len(strHectAres) - 1) + "." + Right(strHectAres, 1)
        HectAres_Text = strHectAres
    End Function
    Public Function HectAres_Num(ByVal sHectAres As String) As Double
        Dim dblHectAres_Num As Double
        Dim sCopyHectAres As String
        dblHectAres_Num = 0
        sCopyHectAres = sHectAres
        If CountCharacter(sHectAres, ".") = 2 Then
            sCopyHectAres = sHectAres
            sCopyHectAres = sHectAres.Substring(0, sHectAres.IndexOf(".") + 1) + sHectAres.Substring(sHectAres.IndexOf(".") + 1).Replace(".", "")
        End If

        dblHectAres_Num = Val(sCopyHectAres)
        HectAres_Num = dblHectAres_Num
    End Function

    ''' <summary>
    ''' Counts matches with a LINQ predicate over the string's characters; a Nothing value has no
    ''' characters to enumerate and throws.
    ''' </summary>
    Public Function CountCharacter(ByVal value As String, ByVal ch As Char) As Integer
        Return value.Count(Function(c As Char) c = ch)
    End Function

    ''' <summary>
    ''' Spells an amount in Indian grouping. The last three digits are hundreds, then pairs of
    ''' digits become Thousand, Lakhs and Crores. For 123456.75 the loop builds "Four Hundred Fifty
    ''' Six", then "Twenty Three Thousand", then "One Lakhs". The result is " Rupees One Lakhs
    ''' Twenty Three Thousand Four Hundred Fifty Six and Seventy Five Paise Only", with extra spaces
    ''' where words meet. Zero or non-numeric text gives "No Rupees Only".
    ''' </summary>
    Public Function SpellNumber(ByVal MyNumber As String) As String
        MyNumber = Val(MyNumber)
        Dim Rupees As String = ""
        Dim Paise As String = ""
        Dim Text As String = ""

        Dim myPlaces() As String
        ReDim myPlaces(9)

        myPlaces(2) = " Thousand "
        myPlaces(3) = " Lakhs "
        myPlaces(4) = " Crores "
        myPlaces(5) = " Trillion "

        ' Str puts a leading space before non-negative numbers, which Trim removes so the length
        ' tests below see only digits and the dot.
        MyNumber = Trim(Str(MyNumber))

        If CDbl(MyNumber) > 999999999.99 Then SpellNumber = "Digit exceed Maximum limit" : Exit Function 'Use Maximum of 9 digits
        ' Convert the Paise and set the string MyNumber to the Rupees amount.
        Dim myDecimal = InStr(MyNumber, ".")
        If myDecimal > 0 Then
            ' The fraction is padded and cut to two digits, so ".5" becomes "50" (Fifty Paise) and
            ' ".07" becomes "07" (Seven Paise); further digits are dropped.
            Paise = GetTens(Left(Mid(MyNumber, myDecimal + 1) & "00", 2))
            MyNumber = Trim(Left(MyNumber, myDecimal - 1))
        End If

        Dim Count As Object = 1
        While (MyNumber <> "")
            Dim ThisPart As Integer
            ' From the second group on, only two digits are taken each pass. The first pass takes
            ' up to three, so "1005" yields "005", which is 5 and is spelled "Five".
            If Count >= 2 Then
                'Get the value except hundreds
                ThisPart = CInt(Right(MyNumber, 2))
            Else
                'Hundreds
                If Len(MyNumber) = 2 Then
                    ThisPart = CInt(Right(MyNumber, 2))
                ElseIf Len(MyNumber) = 1 Then
                    ThisPart = CInt(Right(MyNumber, 1))
                Else
                    ThisPart = CInt(Right(MyNumber, 3))
                End If
            End If

            If ThisPart > 99 Then
                'Hundreds
                ThisPart = CInt(Right(MyNumber, 3))
                Text = GetHundreds(ThisPart)
            ElseIf ThisPart <= 99 And ThisPart > 9 Then
                'Tens
                ThisPart = CInt(Right(MyNumber, 2))
                Text = GetTens(ThisPart)
            ElseIf ThisPart < 10 Then
                'Units
                ThisPart = CInt(Right(MyNumber, 2))
                Text = GetDigit(ThisPart)
            End If

            ' A group that spells to "" (all zeros) adds neither words nor its place name.
            ' myPlaces(1) is unset and adds nothing after the hundreds.
            If Text <> "" Then Rupees = Text & myPlaces(Count) & Rupees
            ' Count decides how many digits are cut: three after the hundreds, two after thousands
            ' and lakhs, and the fourth pass clears the rest. That limits the loop to crores and
            ' matches the nine-digit maximum.
            If Count = 2 Then
                If Len(MyNumber) = 1 Then
                    MyNumber = ""
                Else
                    MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                End If
            ElseIf Count = 3 Then
                If Len(MyNumber) >= 3 Then
                    MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                Else
                    MyNumber = ""
                End If
            ElseIf Count = 4 Then
                MyNumber = ""
            Else
                If Len(MyNumber) > 2 Then
                    MyNumber = Left(MyNumber, Len(MyNumber) - 3)
                Else
                    MyNumber = ""
                End If
            End If

            Count += 1
        End While
        If Rupees <> "" Then
            ' Only an amount of exactly one rupee uses the singular form; every other amount gets
            ' " Rupees " in front.
            Rupees = If(Rupees = "One", "One Rupee", " Rupees " & Rupees)
        Else
            Rupees = "No Rupees"
        End If
        If Paise <> "" Then
            Paise = If(Paise = "One", " and One Paise", " and " & Paise & " Paise")
        Else
            Paise = ""
        End If

        SpellNumber = Rupees & Paise & " Only"

    End Function

    ''' <summary>
    ''' Pads the value to three digits. A nonzero first digit gives "X Hundred ". A nonzero middle
    ''' digit hands the last two digits to GetTens; otherwise only the last digit is spelled. 405
    ''' gives "Four Hundred Five", and 0 gives "".
    ''' </summary>
    Private Function GetHundreds(MyNumber) As String
        Dim Result As String = ""
        If Val(MyNumber) <> 0 Then
            MyNumber = Right("000" & MyNumber, 3)
            ' Convert the hundreds place.
            If Mid(MyNumber, 1, 1) <> "0" Then
                Result = GetDigit(Mid(MyNumber, 1, 1)) & " Hundred "
            End If
            ' Convert the tens and ones place.
            If Mid(MyNumber, 2, 1) <> "0" Then
                Result = Result & GetTens(Mid(MyNumber, 2))
            Else
                Result = Result & GetDigit(Mid(MyNumber, 3))
            End If
        End If
        GetHundreds = Result
    End Function

    ''' <summary>
    ''' A leading 1 selects the teen words. Any other leading digit gives its tens word plus the
    ''' spelled last digit, so "07" gives "Seven" and "00" gives "".
    ''' </summary>
    Private Function GetTens(TensText) As String
        Dim Result As String = ""
        If Val(Left(TensText, 1)) = 1 Then
            Select Case Val(TensText)
                Case 10 : Result = "Ten"
                Case 11 : Result = "Eleven"
                Case 12 : Result = "Twelve"
                Case 13 : Result = "Thirteen"
                Case 14 : Result = "Fourteen"
                Case 15 : Result = "Fifteen"
                Case 16 : Result = "Sixteen"
                Case 17 : Result = "Seventeen"
                Case 18 : Result = "Eighteen"
                Case 19 : Result = "Nineteen"
                Case Else
            End Select
        Else
            Select Case Val(Left(TensText, 1))
                Case 2 : Result = "Twenty "
                Case 3 : Result = "Thirty "
                Case 4 : Result = "Forty "
                Case 5 : Result = "Fifty "
                Case 6 : Result = "Sixty "
                Case 7 : Result = "Seventy "
                Case 8 : Result = "Eighty "
                Case 9 : Result = "Ninety "
                Case Else
            End Select
            Result = Result & GetDigit(Right(TensText, 1))
        End If
        GetTens = Result
    End Function

    ''' <summary>
    ''' Only values 1 to 9 have words; zero and anything else give "", which callers rely on to skip
    ''' empty places.
    ''' </summary>
    Private Function GetDigit(Digit) As String
        Dim strDigit As String = ""
        Select Case Val(Digit)
            Case 1 : strDigit = "One"
            Case 2 : strDigit = "Two"
            Case 3 : strDigit = "Three"
            Case 4 : strDigit = "Four"
            Case 5 : strDigit = "Five"
            Case 6 : strDigit = "Six"
            Case 7 : strDigit = "Seven"
            Case 8 : strDigit = "Eight"
            Case 9 : strDigit = "Nine"
            Case Else : strDigit = ""
        End Select
        GetDigit = strDigit
    End Function

    ''' <summary>
    ''' The name is matched without its ".exe" extension, and every matching process is terminated.
    ''' An exception from Kill is not caught here, so processes later in the list are then left
    ''' running.
    ''' </summary>
    Public Sub KillProc(ByVal sProcessName As String)
        Dim processList() As Process
        Dim myProcess As Process
        processList = Process.GetProcessesByName(sProcessName)
        For Each myProcess In processList
            myProcess.Kill()
        Next
    End Sub

    Public Sub WebOpen(ByVal sWebsite As String)
        Try

            If Trim(sWebsite) = "" Then
            Else
                ' Blank text does nothing. Otherwise the quoted text is handed to explorer.exe,
                ' which opens it with its default handler; a failure to start is shown in a
                ' critical box.
                System.Diagnostics.Process.Start("explorer.exe", """" & sWebsite & """")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppName)
        End Try
    End Sub

    Public Function IPAddress() As String
        Dim strIP As String = "", strHostName As String = System.Net.Dns.GetHostName()
        Dim ipHostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(strHostName)
        Dim myAddress() As System.Net.IPAddress = ipHostEntry.AddressList()

        ' Returns the last entry of the host's address list, which may be IPv4 or IPv6 depending
        ' on the order the resolver gives. An empty list makes GetUpperBound return -1 and the
        ' index fails.
        strIP = myAddress(myAddress.GetUpperBound(0)).ToString
        Return strIP
    End Function

    Public Function GetMACAddress() As String
        Dim sMAC As String = ""
        Dim MacObj As ManagementObjectSearcher
        Dim Mac As ManagementObject
        ' Mono has no WMI: there Linux shows each network interface's MAC in /sys/class/net/<name>/address (all
        ' zeros where it has none, as the loopback).
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            For Each sAddr As String In IO.Directory.GetDirectories("/sys/class/net").OrderBy(Function(s) s).Select(Function(s) IO.File.ReadAllText(s & "/address").Trim.ToUpper)
                ' Trimming zeros and colons from both ends leaves nothing only when the address
                ' has no other characters, so those entries are skipped.
                If sAddr.Trim("0"c, ":"c) <> "" Then sMAC = sMAC & " " & sAddr
            Next
            Return Trim(sMAC)
        End If
        MacObj = New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapter")
        ' Every adapter WMI lists with a MACAddress value is included, virtual ones too, joined by
        ' spaces, and the leading space is trimmed on return.
        For Each Mac In MacObj.Get
            If Mac("MACAddress") IsNot Nothing Then
                sMAC = sMAC & " " & Mac("MACAddress").ToString
            End If
        Next
        Return Trim(sMAC)
    End Function

    Public Function IsOnlineNow() As Boolean
        ' The address asked can be set in the program's settings (OnlineCheckUrl).
        Dim objURL As New System.Uri(If(System.Configuration.ConfigurationManager.AppSettings("OnlineCheckUrl"), "http://www.google.com/"))
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objURL)
        Dim objResp As System.Net.WebResponse = Nothing
        Try
            ' Any failure, such as a DNS error, a timeout or an HTTP error status raised as an
            ' exception, returns False. The response is closed on both paths.
            objResp = objWebReq.GetResponse()
            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            If objResp IsNot Nothing Then objResp.Close()
            objResp = Nothing
            objWebReq = Nothing
            Return False
        End Try
    End Function

    Private Sub LogOff()
        Dim iRet As Single
        ' The moniker asks for the Shutdown privilege that Win32Shutdown needs. Flag 0 here logs
        ' off, 6 in Restart is a forced reboot, and 12 in Shutdown is a forced power off.
        Dim objWMIService As Object = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
        Dim objOS As Object
        For Each objOS In objWMIService.InstancesOf("Win32_OperatingSystem")
            iRet = objOS.Win32Shutdown(0, 0)
            ' A nonzero WMI return value means the request failed and is reported through Msg.
            If iRet <> 0 Then
                Msg("Error occurred!!!")
            End If
        Next
    End Sub
    Private Sub Restart()
        Dim iRet As Single
        Dim objWMIService As Object = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
        Dim objOS As Object
        For Each objOS In objWMIService.InstancesOf("Win32_OperatingSystem")
            iRet = objOS.Win32Shutdown(6, 0)
            If iRet <> 0 Then
                Msg("Error occurred!!!")
            End If
        Next
    End Sub
    Private Sub Shutdown()
        Dim iRet As Single
        Dim objWMIService As Object = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
        Dim objOS As Object
        For Each objOS In objWMIService.InstancesOf("Win32_OperatingSystem")
            iRet = objOS.Win32Shutdown(12, 0)
            If iRet <> 0 Then
                Msg("Error occurred!!!")
            End If
        Next
    End Sub

    'Message related CODE SNIPPETS
    Public Sub RecUsed()
        Msg(RecInUse)
    End Sub
    Public Sub RecUsed(ByVal sCustomMsg As String, Optional blnCantDel As Boolean = True)
        ' By default the custom text gets " and it cannot be deleted !" on a new line. With
        ' blnCantDel False the text is shown alone, using Msg's exclamation icon and no logging.
        Msg(Trim(sCustomMsg) & IIf(blnCantDel, vbNewLine & " and it cannot be deleted !", ""))
    End Sub

    Public Function SaveConfirm() As Boolean
        ' Only Yes returns True.
        SaveConfirm = (MsgBox(saveCon, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, AppName) = MsgBoxResult.Yes)
    End Function
    Public Function DelConfirm() As Boolean
        ' Only Yes returns True; No returns False.
        DelConfirm = (MsgBox(delCon, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, AppName) = MsgBoxResult.Yes)
    End Function

    'Validations
    Public Function IsValidCreditCard(ByVal strCardNo As String) As Boolean
        Dim intSum As Integer = 0
        Dim c As Char
        Dim numericValue As Integer
        Dim i As Integer
        Dim intLength As Integer
        intLength = Len(strCardNo)
        Dim myMod As Integer = intLength Mod 2
        ' Luhn check. myMod makes the doubling start at the second digit from the right.
        ' "79927398713" sums to 70 and passes. An empty string or any non-digit fails.
        If intLength = 0 Then Return False
        For i = 0 To intLength - 1 Step 1
            c = strCardNo.Chars(i)
            If Not Char.IsDigit(c) Then Return False
            numericValue = CInt(Char.GetNumericValue(c))
            If (i Mod 2) = myMod Then numericValue = numericValue * 2
            ' Subtracting 9 from a doubled digit equals adding its two digits, so 8 doubled is 16,
            ' which becomes 7 (1 + 6).
            If numericValue > 9 Then numericValue = numericValue - 9
            intSum = intSum + numericValue
        Next
        Return (intSum Mod 10) = 0
    End Function
    Public Function ValidateEmail(ByVal emailAddress) As Boolean
        ' The pattern is anchored, so the whole text must be a single address. The
        ' top-level domain must be 2 to 7 letters.
        Dim pattern As New System.Text.RegularExpressions.Regex("^([\w-+]+(?:\.[\w-+]+)*@(?:[\w-]+\.)+[a-zA-Z]{2,7})$")
        ' \w also accepts non-ASCII letters and digits. The untyped parameter is converted to text
        ' for IsMatch, and Nothing there throws.
        ValidateEmail = pattern.IsMatch(emailAddress)
    End Function

End Class
