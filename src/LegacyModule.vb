''' <summary>
''' Holds program-wide constants and shared mutable state: target system and action names,
''' double-bracketed placeholder tokens, display colors, registration parameters, download
''' locations, current selections and timing values. Every field is public at module level, so each
''' form that reads or writes one shares a single copy for the life of the application. Also
''' supplies an MD5 helper that returns a hex digest of a string.
''' </summary>
Module LegacyModule
    Public Const stringconstTheMachine As String = "The MACHINE"
    Public Const stringconstSAMARITAN As String = "SAMARITAN"
    Public Const stringconstOpenVMS As String = "OpenVMS"
    Public Const stringconstLinux As String = "Linux"
    Public Const stringconstThisComputer As String = "This Computer"

    Public Const stringconstActionNothing As String = "Nothing"
    Public Const stringconstActionShutdown As String = "Shutdown"
    Public Const stringconstActionRestart As String = "Restart"
    Public Const stringconstActionLogoff As String = "Logoff"

    ''' <summary>
    ''' Placeholder tokens are wrapped in double square brackets so they stand apart from ordinary
    ''' text.
    ''' </summary>
    Public Const stringconstPHpause As String = "[[PAUSE]]"
    Public Const stringconstPHthisComputer As String = "[[THISCOMPUTER]]"
    Public Const stringconstPHdateTime As String = "[[DATETIME]]"
    Public Const stringconstPHtime As String = "[[TIME]]"

    Public Const stringconstPHfontBackColorRed As String = "[[REDBACK]]"
    Public Const stringconstPHpicFinch As String = "[[PICFINCH]]"
    Public Const stringconstPHpicReese As String = "[[PICREESE]]"
    Public Const stringconstPHpicCarter As String = "[[PICCARTER]]"

    Public Const stringALRORIOProductName As String = "Legacy"
    Public Const int32RegistrationKeyLength As Integer = 16

    ''' <summary>
    ''' stringBase32GB joins these two 16-character alphabets into 32 characters: indexes 0 to 15
    ''' give hex digits, and 16 to 31 give stringBaseGB, so index 17 yields "H".
    ''' </summary>
    Public Const stringBaseHex As String = "0123456789ABCDEF"
    Public Const stringBaseGB As String = "$HJKLMNPRT?VWXYZ"
    Public Const stringBase32GB As String = stringBaseHex & stringBaseGB

    ''' <summary>
    ''' These are fields rather than constants because Visual Basic does not allow Color as a Const
    ''' type.
    ''' </summary>
    Public colorconstFontColorWhite As Color = Color.White
    Public colorconstFontColorAmber As Color = Color.Gold
    Public colorconstFontColorGreen As Color = Color.LawnGreen
    Public colorconstFontBackColorRed As Color = Color.Red

    Public colorPrefixColor As Color = Color.Red

    ''' <summary>
    ''' The selected colors start as white text on a red background and can be changed at run time.
    ''' </summary>
    Public colorSelectedFontColor As Color = colorconstFontColorWhite
    Public colorSelectedFontBackColor As Color = colorconstFontBackColorRed

    Public stringSelectedAction As String = stringconstActionNothing
    Public stringSelectedSystem As String = stringconstOpenVMS

    Public stringMachineName As String = "" ' what machine are we connected to?
    Public stringNewChar As String = "" ' keystroke
    Public stringDisplayedChars As String = "" ' what are we displaying?
    Public stringThisComputerName As String = ""
    Public stringOpenVMSdateTime As String = ""
    Public stringOpenVMStime As String = ""
    Public stringLinuxDateTime As String = ""
    Public stringLinuxTime As String = ""
    Public stringMyComputerDateTime As String = ""
    Public stringMyComputerTime As String = ""
    Public stringSystemDateTime As String = ""
    Public stringSystemTime As String = ""

    ''' <summary>
    ''' The result is always 32 lowercase hex characters, because MD5 yields 16 bytes and each byte
    ''' becomes two digits. Encoding.Default depends on the runtime and machine, so non-ASCII input
    ''' can hash differently on another system.
    ''' </summary>
    Public Function funcGetMd5Hash(ByVal input As String) As String
        ' Create a new instance of the MD5 object.
        Dim md5Hasher As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()

        ' Convert the input string to a byte array and compute the hash.
        Dim data As Byte() = md5Hasher.ComputeHash(System.Text.Encoding.Default.GetBytes(input))

        ' Create a new Stringbuilder to collect the bytes
        ' and create a string.
        Dim sBuilder As New System.Text.StringBuilder()

        ' Loop through each byte of the hashed data 
        ' and format each one as a hexadecimal string.
        Dim i As Integer
        For i = 0 To data.Length - 1
            ' "x2" pads to two digits, so byte 10 becomes "0a", not "a".
            sBuilder.Append(data(i).ToString("x2"))
        Next i

        ' Return the hexadecimal string.
        Return sBuilder.ToString()
    End Function

    Public stringLegacyWebPageURL As String = "http://www.vendor.example/Products/Legacy/legacy.html"
    Public stringLegacyVersionInfoURL As String = "HTTP://vendor.example/legacyversioninfo.txt"
    Public stringLegacySetupURL As String = "HTTP://vendor.example/downloads_02/legacysetup.exe"

    Public stringLegacyCurrentVersion As String = My.Application.Info.Version.ToString()

    Public booleanRegistered As Boolean = False
    Public booleanShowSetup As Boolean = True
    Public booleanDisplayContinuously As Boolean = False

    Public stringLicensee As String = ""
    Public stringSerial As String = ""

    ''' <summary>
    ''' Starts at -1, the value string searches such as IndexOf return when nothing is found.
    ''' </summary>
    Public int32stringComparisonIndex As Integer = -1
    Public int32ArrayIndex As Integer = 0
    Public int32ArrayLineCounter As Integer = 0
    Public stringExtractedString As String = ""

    ''' <summary>
    ''' The D suffix makes the literal a Decimal, so 0.01 is stored exactly rather than as a binary
    ''' fraction.
    ''' </summary>
    Public wseconds As Decimal = 0.01D
    ''' <summary>
    ''' With no initializer this starts at zero.
    ''' </summary>
    Public decimalCountdownSeconds As Decimal
    Public booleanTurnMonitorOff As Boolean = False

    Public stringPrefix As String = ""
    Public stringSuffix As String = ""
    Public stringScriptFile As String = ""

    Public booleanSkipSlow As Boolean = False

    Public booleanSettingsSaved As Boolean = False

End Module
