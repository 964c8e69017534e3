Imports System.IO
Imports System.Reflection

''' <summary>
''' Full-screen player for a login script: Shown loads the script, types it line by line, waits the
''' countdown, then can turn the monitor off and log off, restart or shut down before the process
''' ends.
''' </summary>
Public Class formLegacy

    'Declarations
    'For API calls
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Together with SC_MONITORPOWER, this is the system command that sets the monitor power state.
    ''' </summary>
    Const WM_SYSCOMMAND = &H112
    Const SC_MONITORPOWER = &HF170

    'For array to read in display lines.
    '200 lines max.
    Private arrayDisplayText(200) As String
    Private int32TotalArrayLines As Int32 = 0

    'Dims for embedded resources.
    Private _imageStream As Stream
    ''' <summary>
    ''' Shown replaces this on each pass with the reader for the chosen script.
    ''' </summary>
    Private _textStreamReader As StreamReader
    Private _assembly As [Assembly]

    Private Sub formLegacy_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Set default BackColor so no white flash on initial display.
        richtextboxDisplay.BackColor = Color.Black

        'Get this computer name.
        stringThisComputerName = System.Environment.MachineName

        'Read settings, assign to form controls and variables.
        stringSelectedSystem = My.Settings.savedSystem
        ' A saved system matching no case selects no script in Shown, so no lines are displayed.
        Select Case stringSelectedSystem
            Case "OpenVMS"
                LegacySetup.radiobuttonOpenVMS.Checked = True
            Case "Linux"
                LegacySetup.radiobuttonLinux.Checked = True
            Case "SAMARITAN"
                LegacySetup.radiobuttonSAMARITAN.Checked = True
            Case "The MACHINE"
                LegacySetup.radiobuttonTheMachine.Checked = True
            Case "This Computer"
                LegacySetup.radiobuttonThisComputer.Checked = True
        End Select

        stringSelectedAction = My.Settings.savedAction
        ' Only "Nothing" allows continuous display, because the other actions end the session.
        ' Shown later reapplies the saved Checked value but not Enabled.
        Select Case stringSelectedAction
            Case "Nothing"
                LegacySetup.radiobuttonNoAction.Checked = True
                LegacySetup.checkboxDisplayContinuously.Enabled = True
                LegacySetup.checkboxDisplayContinuously.Checked = True
            Case "Restart"
                LegacySetup.radiobuttonRestart.Checked = True
                LegacySetup.checkboxDisplayContinuously.Enabled = False
                LegacySetup.checkboxDisplayContinuously.Checked = False
            Case "Shutdown"
                LegacySetup.radiobuttonShutdown.Checked = True
                LegacySetup.checkboxDisplayContinuously.Enabled = False
                LegacySetup.checkboxDisplayContinuously.Checked = False
            Case "Logoff"
                LegacySetup.radiobuttonLogoff.Checked = True
                LegacySetup.checkboxDisplayContinuously.Enabled = False
                LegacySetup.checkboxDisplayContinuously.Checked = False
        End Select

        colorSelectedFontColor = My.Settings.savedFontColor
        ' A colour matching none of the three constants leaves every option unchecked but is still
        ' applied to the display in Shown.
        Select Case colorSelectedFontColor
            Case colorconstFontColorWhite
                LegacySetup.radiobuttonWhite.Checked = True
            Case colorconstFontColorAmber
                LegacySetup.radiobuttonAmber.Checked = True
            Case colorconstFontColorGreen
                LegacySetup.radiobuttonGreen.Checked = True
        End Select

        'Setup combobox for countdown seconds.
        For int32ComboboxAddIndex = 0 To 300
            ' The item text equals its index, so the selected index is the number of countdown
            ' seconds, from 0 to 300.
            LegacySetup.comboboxCountdown.Items.Add(int32ComboboxAddIndex.ToString)
            LegacySetup.comboboxCountdown.SelectedIndex = 0
        Next

        'Get Registration key from registry.
        'Clear vars.
        Dim stringLicenseeName As String = ""
        ' These start empty on every load because the key is built by appending characters.
        Dim stringAllParts As String = ""
        Dim stringKey As String = ""
        Dim stringCodePart As String = ""
        Dim int32firstNumber As Int32 = 0
        Dim int32secondNumber As Int32 = 0
        Dim int32total As Int32 = 0
        Dim stringReadRegistryCode As String = ""

        ' A read failure only shows its message, and the code is then checked with whatever values
        ' were read.
        Try
            stringLicensee = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keyRegName", "")
            stringSerial = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keySerial", "")
            stringReadRegistryCode = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keyRegCode", "")
        Catch ex As Exception
            'No such Key.
            MessageBox.Show("Error accessing registry" & System.Environment.NewLine & ex.Message)
        End Try
        'Override with the only accepted serial.
        stringSerial = "CBMB-998".ToUpper

        'Compare and determine if there's a match.
        'Regardless how the "key" or "registration code" is formulated,
        'it's just a comparison to stringAllParts and stringKey.
        'It "triggers" the booleanRegistered = True and is used throughout the program.
        'Also set "Edit Script" enabled = True.
        If Not String.IsNullOrEmpty(stringReadRegistryCode) Then
            'Build string of stringAllParts for comparison.
            'In order to make this work for all computers, registration keys and serial numbers we
            'must be specific (as below), using "Legacy" first,
            'since the code is derived partly from the program name!
            If stringReadRegistryCode.Length = 16 Then
                'So we have a string so far, something like:
                'LegacyJOE EXAMPLECBMB-998

                Dim stringTheKey As String = ("Legacy" & stringLicensee & stringSerial)

                'Get MD5Hash called "MD 5".
                Dim stringMD5 As String = funcGetMd5Hash(stringTheKey).ToUpper

                'Reversed MD5Hash.
                For i As Int32 = (stringMD5.Length - 1) To 0 Step -1
                    ' Reversed character by character, so the last hash character becomes the
                    ' first character of stringAllParts.
                    stringAllParts = (stringAllParts & stringMD5.Substring(i, 1))
                Next

                'Half Swapped
                'Now here swap the two halves of stringAllParts, moving the second half to the beginning.
                Dim stringHalfSwapped As String = stringAllParts.Substring(16, 16) & stringAllParts.Substring(0, 16)

                ' Each pair of hex digits (0 to 15 each) sums to 0 to 30 and picks one character
                ' of the 32-character table, so 32 hash characters give the 16-character key that
                ' the length test expects. For example "F3" gives 15 + 3 = 18, which is "J", and
                ' "00" gives "0"; the final "Z" at index 31 is never reached.
                For i As Int32 = 0 To (stringHalfSwapped.Length - 1) Step 2

                    'Decimal
                    'Get decimal equivalent.
                    int32firstNumber = "0123456789ABCDEF".IndexOf(stringHalfSwapped.Substring(i, 1))
                    ' IndexOf matches only the uppercase digits here, which is why the hash was
                    ' uppercased before this loop.
                    int32secondNumber = "0123456789ABCDEF".IndexOf(stringHalfSwapped.Substring(i + 1, 1))
                    'Add them together.
                    int32total = (int32firstNumber + int32secondNumber)
                    'Key
                    stringKey = (stringKey & "0123456789ABCDEF$HJKLMNPRT?VWXYZ".Substring(int32total, 1))
                Next

                'We now have
                'stringKey (next, see above).

                'At this point we can compare stringReadRegistryCode to stringKey to decide to allow program to run.
                'It sets "Edit Script" enabled.
                stringCodePart = stringKey

                'Compare codes.
                If stringReadRegistryCode = stringCodePart Then
                    'It's a match! Registered.
                    booleanRegistered = True 'Global variable boolean.
                    ' This is the only place that enables script editing in the Setup form.
                    LegacySetup.menuItemEditScript.Enabled = True
                Else
                    ' booleanRegistered is set only inside this block; a stored code that is empty
                    ' or not 16 characters long leaves it unchanged.
                    booleanRegistered = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The whole sequence runs here. With the "Nothing" action and continuous display it queues
    ''' itself again and only stops when Abort ends the process.
    ''' </summary>
    Private Sub formLegacy_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        'Initialize with all blank/no text.
        richtextboxDisplay.Clear()

        'Read settings, assign to form controls and variables.
        LegacySetup.checkboxShowSetup.Checked = My.Settings.savedShowSetup
        LegacySetup.checkboxTurnMonitorOff.Checked = My.Settings.savedMonOff
        LegacySetup.checkboxDisplayContinuously.Checked = My.Settings.savedDispCont
        ' This must be an index from 0 to 300 to match the items added in Load, which runs before
        ' Shown.
        LegacySetup.comboboxCountdown.SelectedIndex = My.Settings.savedCountdownSecondsIndex

        'Get seconds to wait for next action, if any.
        decimalCountdownSeconds = LegacySetup.comboboxCountdown.SelectedItem
        booleanShowSetup = My.Settings.savedShowSetup
        booleanTurnMonitorOff = My.Settings.savedMonOff
        booleanDisplayContinuously = My.Settings.savedDispCont

        'Show the Setup is desired, when run without CommandLine parameter.
        If booleanShowSetup Then
            ' The dialog is modal, so the colour and script below are applied only after it
            ' closes.
            LegacySetup.ShowDialog()
        End If

        richtextboxDisplay.ForeColor = colorSelectedFontColor
        'Give focus to the Display text box.
        richtextboxDisplay.Focus()

        'Read in resource for the selected system.
        Select Case stringSelectedSystem
            ' GetManifestResourceStream returns Nothing for an unknown name, and the StreamReader
            ' constructor then throws, which the Catch reports.
            Case "OpenVMS"
                'Embedded text for OpenVMS login displayDline.
                Try
                    _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                    _textStreamReader = New StreamReader(_assembly.GetManifestResourceStream("Legacy.OpenVMS.txt"))
                Catch ex As Exception
                    MessageBox.Show("OpenVMS resource wasn't found!", "Error")
                End Try
            Case "OpenVMS"
                'Embedded text for OpenVMS login displayDlines.
                Try
                    _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                    _textStreamReader = New StreamReader(_assembly.GetManifestResourceStream("Legacy.OpenVMS.txt"))
                Catch ex As Exception
                    MessageBox.Show("OpenVMS resource wasn't found!", "Error")
                End Try
            Case "Linux"
                'Embedded text for Linux login displayDlines.
                Try
                    _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                    _textStreamReader = New StreamReader(_assembly.GetManifestResourceStream("Legacy.Linux.txt"))
                Catch ex As Exception
                    MessageBox.Show("Linux resource wasn't found!", "Error")
                End Try
            Case "SAMARITAN"
                'Embedded text for SAMARITAN login displayDlines.
                Try
                    _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                    _textStreamReader = New StreamReader(_assembly.GetManifestResourceStream("Legacy.SAMARITAN.txt"))
                Catch ex As Exception
                    MessageBox.Show("SAMARITAN resource wasn't found!", "Error")
                End Try
            Case "The MACHINE"
                'Embedded text for The MACHINE login displayDlines.
                Try
                    _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                    _textStreamReader = New StreamReader(_assembly.GetManifestResourceStream("Legacy.TheMachine.txt"))
                Catch ex As Exception
                    MessageBox.Show("THH MACHINE resource wasn't found!", "Error")
                End Try
            Case "This Computer"
                'If registered use the text file saved in the application folder for
                'user to customize the login/system displayDlines.
                'The file is opened as ReadOnly.
                'Otherwise show a registration screen.
                If booleanRegistered Then
                    'Check for the script file.
                    If Not System.IO.File.Exists(Application.LocalUserAppDataPath & "\ThisComputer.txt") Then
                        'Open Setup (intialize file).
                        LegacySetup.menuItemEditScript_Click(sender, e)
                    End If
                    ' The file must exist after the Setup call, because this open has no Try
                    ' around it.
                    _textStreamReader = New StreamReader(Application.LocalUserAppDataPath & "\ThisComputer.txt")
                Else
                    'Embedded text for Unregistered computer login displayDlines.
                    _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                    ' Unregistered users who choose this system see the embedded script in place
                    ' of their own file.
                    _textStreamReader = New StreamReader(_assembly.GetManifestResourceStream("Legacy.UnRegComputer.txt"))
                End If
        End Select

        'Load text resource into array for display.
        'Clear the display line counter.
        int32ArrayIndex = 0
        ' Peek returns -1 at the end of the stream. Any read error, including having no reader,
        ' ends the loop and keeps the lines read so far.
        Try
            'Read each line from input txt stream and populate array.
            Do While _textStreamReader.Peek <> -1
                'Read each line.
                arrayDisplayText(int32ArrayIndex) = _textStreamReader.ReadLine
                'Increment the array index.
                int32ArrayIndex += 1
            Loop
        Catch ex As Exception
            'Do nothing.
        Finally
            ' Each pass opens a new reader, so this one is closed here.
            If Not _textStreamReader Is Nothing Then _textStreamReader.Close()
            'Get the total count of arrayDisplayText. Used below
            'to stop the For Each loop to read each arrayDisplayText.
            'Assign to total count of lines in input stream.
            int32TotalArrayLines = int32ArrayIndex
        End Try

        'Clear the display line counter.
        int32ArrayLineCounter = 0
        'Display the array (text resource) one line at a time.
        'Read array into Display.
        For int32Index = 0 To int32TotalArrayLines - 1
            ' Slots never filled by the read stay Nothing and are skipped.
            If Not arrayDisplayText(int32Index) Is Nothing Then
                ' A line that holds only the pause tag, in any case and with any surrounding
                ' spaces, waits one second and prints nothing.
                If arrayDisplayText(int32Index).ToUpper.Trim = "[[PAUSE]]" Then
                    'Pause.
                    wait(1)
                Else
                    If Not arrayDisplayText(int32Index) Is Nothing Then
                        ' The tag is found anywhere in the line, but exactly its length is cut
                        ' from the start, so it must open the line.
                        If arrayDisplayText(int32Index).ToUpper.Contains("[[REDBACK]]") Then
                            'Highlight with Redback.
                            arrayDisplayText(int32Index) = arrayDisplayText(int32Index).Substring("[[REDBACK]]".Length)
                            richtextboxDisplay.SelectionLength = arrayDisplayText(int32Index).Length
                            richtextboxDisplay.SelectionBackColor = Color.Red
                        End If
                        ' Tags match in any case, but only the first occurrence of each tag on a
                        ' line is replaced.
                        If arrayDisplayText(int32Index).ToUpper.Contains("[[DATETIME]]") Then
                            'Display Date-Time.
                            Select Case stringSelectedSystem
                                ' OpenVMS formats with the current culture, so day and month names
                                ' follow the user's language; the other systems use invariant
                                ' English names. "ff" gives hundredths of a second.
                                Case "OpenVMS"
                                    stringSystemDateTime = Date.Now.ToString("ddd MMM dd HH:mm:ss yyyy")
                                    stringSystemTime = Date.Now.ToString("HH:mm:ss.ff")
                                Case "Linux"
                                    stringSystemDateTime = Date.Now.ToString("MMM dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                                    stringSystemTime = Date.Now.ToString("HH:mm:ss.ff")
                                Case "SAMARITAN"
                                    'Yeah... really? Standardized (sic).
                                    stringSystemDateTime = Date.Now.ToString("MMM dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                                    stringSystemTime = Date.Now.ToString("HH:mm:ss.ff")
                                Case "The MACHINE"
                                    'Yeah... really? Standardized (sic).
                                    stringSystemDateTime = Date.Now.ToString("MMM dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                                    stringSystemTime = Date.Now.ToString("HH:mm:ss.ff")
                                Case "This Computer"
                                    stringSystemDateTime = Date.Now.ToString("MMM dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                                    stringSystemTime = Date.Now.ToString("HH:mm:ss.ff")
                            End Select
                            int32stringComparisonIndex = arrayDisplayText(int32Index).IndexOf("[[DATETIME]]", StringComparison.OrdinalIgnoreCase)
                            stringPrefix = arrayDisplayText(int32Index).Substring(0, int32stringComparisonIndex)
                            stringSuffix = arrayDisplayText(int32Index).Substring(int32stringComparisonIndex + "[[DATETIME]]".Length)
                            arrayDisplayText(int32Index) = stringPrefix & stringSystemDateTime & stringSuffix
                        End If
                        ' stringSystemTime is set only in the [[DATETIME]] branch, so a script
                        ' needs a [[DATETIME]] line earlier in it or on the same line before
                        ' [[TIME]] can show a current value.
                        If arrayDisplayText(int32Index).ToUpper.Contains("[[TIME]]") Then
                            'Display Time.
                            int32stringComparisonIndex = arrayDisplayText(int32Index).IndexOf("[[TIME]]", StringComparison.OrdinalIgnoreCase)
                            stringPrefix = arrayDisplayText(int32Index).Substring(0, int32stringComparisonIndex)
                            stringSuffix = arrayDisplayText(int32Index).Substring(int32stringComparisonIndex + "[[TIME]]".Length)
                            arrayDisplayText(int32Index) = stringPrefix & stringSystemTime & stringSuffix
                        End If
                        If arrayDisplayText(int32Index).ToUpper.Contains("[[THISCOMPUTER]]") Then
                            'Display this computer name.
                            int32stringComparisonIndex = arrayDisplayText(int32Index).IndexOf("[[THISCOMPUTER]]", StringComparison.OrdinalIgnoreCase)
                            stringPrefix = arrayDisplayText(int32Index).Substring(0, int32stringComparisonIndex)
                            stringSuffix = arrayDisplayText(int32Index).Substring(int32stringComparisonIndex + "[[THISCOMPUTER]]".Length)
                            'Get this computer name.
                            stringThisComputerName = System.Environment.MachineName
                            arrayDisplayText(int32Index) = stringPrefix & stringThisComputerName & stringSuffix
                        End If
                        ' The picture goes in through the clipboard, which replaces whatever the
                        ' user had copied. The line is then emptied so only a line break is typed
                        ' after the picture.
                        If arrayDisplayText(int32Index).ToUpper.Contains("[[PICFINCH]]") Then
                            'Read and display the image resource.
                            _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                            _imageStream = _assembly.GetManifestResourceStream("Legacy.PICfinch.jpg")
                            Dim displayImageFormatBitMap = DataFormats.GetFormat(DataFormats.Bitmap)
                            Clipboard.Clear()
                            Try
                                ' A missing resource leaves the stream as Nothing, so the failure
                                ' shows up here as a message box.
                                Using displayImage = Image.FromStream(_imageStream)
                                    Clipboard.SetImage(displayImage)
                                    richtextboxDisplay.Paste(displayImageFormatBitMap)
                                End Using
                                _imageStream.Close()
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                            'Append a Line Return after the image paste,
                            'otherwise it will follow on the same line as the image.
                            richtextboxDisplay.AppendText(Environment.NewLine)
                            'Scroll to Bottom.
                            richtextboxDisplay.ScrollToCaret()
                            'Reset this line.
                            arrayDisplayText(int32Index) = ""
                        End If
                        If arrayDisplayText(int32Index).ToUpper.Contains("[[PICREESE]]") Then
                            'Read and display the image resource.
                            _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                            _imageStream = _assembly.GetManifestResourceStream("Legacy.PICreese.jpg")
                            Dim displayImageFormatBitMap = DataFormats.GetFormat(DataFormats.Bitmap)
                            Clipboard.Clear()
                            Try
                                Using displayImage = Image.FromStream(_imageStream)
                                    Clipboard.SetImage(displayImage)
                                    richtextboxDisplay.Paste(displayImageFormatBitMap)
                                End Using
                                _imageStream.Close()
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                            'Append a Line Return after the image paste,
                            'otherwise it will follow on the same line as the image.
                            richtextboxDisplay.AppendText(Environment.NewLine)
                            'Scroll to Bottom.
                            richtextboxDisplay.ScrollToCaret()
                            'Reset this line.
                            arrayDisplayText(int32Index) = ""
                        End If
                        If arrayDisplayText(int32Index).ToUpper.Contains("[[PICCARTER]]") Then
                            'Read and display the image resource.
                            _assembly = System.Reflection.Assembly.GetExecutingAssembly()
                            _imageStream = _assembly.GetManifestResourceStream("Legacy.PICcarter.jpg")
                            Dim displayImageFormatBitMap = DataFormats.GetFormat(DataFormats.Bitmap)
                            Clipboard.Clear()
                            Try
                                Using displayImage = Image.FromStream(_imageStream)
                                    Clipboard.SetImage(displayImage)
                                    richtextboxDisplay.Paste(displayImageFormatBitMap)
                                End Using
                                _imageStream.Close()
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                            'Append a Line Return after the image paste,
                            'otherwise it will follow on the same line as the image.
                            richtextboxDisplay.AppendText(Environment.NewLine)
                            'Scroll to Bottom.
                            richtextboxDisplay.ScrollToCaret()
                            'Reset this line.
                            arrayDisplayText(int32Index) = ""
                        End If
                    Else
                        'Append a Line Return.
                        'We just need a line return only.
                        richtextboxDisplay.AppendText(Environment.NewLine)
                    End If
                    'Display the line slowly, and allow to be cancelled.
                    subDisplayLineSlowly(arrayDisplayText(int32Index))
                    ' Ends any red highlight, so that it covers its own line only.
                    richtextboxDisplay.SelectionBackColor = richtextboxDisplay.BackColor
                End If
            End If
        Next

        'Scroll to Bottom.
        richtextboxDisplay.ScrollToCaret()

        'Get seconds to wait for next action, if any.
        'Note that this will immmediately advance to the next statement
        'if decimalSeconds = 0 or nothing is passed in.
        wait(decimalCountdownSeconds)

        ' This runs after the countdown and before any system action.
        If booleanTurnMonitorOff Then
            'Turn monitor off immediately.
            subButtonMonOff_Click(sender, e)
        End If

        ' For shutdown.exe, -l logs off, -r restarts, -s shuts down, and -t 00 sets no delay.
        Select Case stringSelectedAction
            Case "Nothing"
                ' This repeats the full sequence, including rereading the script and waiting the
                ' countdown again.
                If booleanDisplayContinuously Then
                    'Display continuously.
                    ' Queued, so that this pass returns before the next begins and the stack
                    ' does not grow.
                    BeginInvoke(New EventHandler(AddressOf formLegacy_Shown), sender, e)
                    Exit Sub
                Else
                    'Do nothing.
                End If
            Case "Logoff"
                'Logoff.
                System.Diagnostics.Process.Start("shutdown", "-l -t 00")
            Case "Restart"
                'Restart.
                System.Diagnostics.Process.Start("shutdown", "-r -t 00")
            Case "Shutdown"
                'Shutdown.
                System.Diagnostics.Process.Start("shutdown", "-s -t 00")
        End Select

        ' Any run that does not repeat ends the process here.
        subButtonAbort_Click(sender, e)

    End Sub

    Private Sub buttonSetup_Click(sender As Object, e As EventArgs) Handles buttonSetup.Click
        'Show Setup form.
        LegacySetup.ShowDialog()
    End Sub

    ''' <summary>
    ''' This is a busy wait that keeps pumping messages, so Abort and Setup clicks are handled while
    ''' the script types. It always makes at least one pass, so 0 or a negative value returns at
    ''' once. The return value is always 0.
    ''' </summary>
    Public Function wait(Optional ByVal decimalSeconds As Decimal = 0.01) As Object
        Dim dateEnd As Date = Date.Now.AddSeconds(decimalSeconds)
        Do
            System.Windows.Forms.Application.DoEvents()
        Loop Until Date.Now > dateEnd
        Return 0
    End Function

    ''' <summary>
    ''' Nothing produces no output and no line break, while an empty string still adds a line break.
    ''' </summary>
    Private Sub subDisplayLineSlowly(ByVal stringLine As String)
        'Display the Line Slowly.
        If Not stringLine Is Nothing Then
            For int32DisplayStringIndex = 0 To (stringLine.Length - 1)
                richtextboxDisplay.AppendText(stringLine.Substring(int32DisplayStringIndex, 1))
                ' At 0.01 seconds per character, a 40-character line takes at least 0.4 seconds.
                wait(wseconds)
            Next
            'Append Line Return.
            richtextboxDisplay.AppendText(Environment.NewLine)
            'Scroll to Bottom.
            richtextboxDisplay.ScrollToCaret()
        End If
    End Sub

    Private Sub subButtonMonOff_Click(sender As Object, e As EventArgs)
        'Turn the monitor off.
        Call Cmonitor(2)
    End Sub

    ''' <summary>
    ''' This returns 2 whatever SendMessage reports.
    ''' </summary>
    Public Function Cmonitor(ByVal state As Int32) As Int32
        'Call API to turn monitor off.
        ' The state is passed as lParam. In the well-known Win32 convention, 2 is off, 1 is low
        ' power and -1 is on.
        SendMessage(Me.Handle.ToInt32, WM_SYSCOMMAND, SC_MONITORPOWER, state)
        'Return something other than image source to eliminate "No-Source" message.
        Return 2
    End Function

    ''' <summary>
    ''' End stops the process at once, so form closing events do not run.
    ''' </summary>
    Private Sub subButtonAbort_Click(sender As Object, e As EventArgs) Handles buttonAbort.Click
        'Close the form and app.
        End
    End Sub

End Class
