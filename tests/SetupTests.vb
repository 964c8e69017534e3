<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The Setup dialog and what its menus open, in this process, each dialog opened and answered as a
''' user would: through the program's own default instances, menus and buttons.
''' </summary>
Public Class SetupTests

    ''' <summary>
    ''' Forms and Settings reach the program's own default instances, so each test drives the same
    ''' form objects and settings store the program itself uses; reading Forms.LegacySetup builds a
    ''' new dialog whenever its slot holds Nothing.
    ''' </summary>
    Private Shared ReadOnly Forms As Global.Legacy.My.MyProject.MyForms = Global.Legacy.My.MyProject.Forms
    Private Shared ReadOnly Settings As Global.Legacy.My.MySettings = Global.Legacy.My.Settings

    ''' <summary>Each test starts as a fresh start of the program would, from the saved defaults.</summary>
    Sub New()
        ' Resetting the settings and clearing the LegacySetup slot keep choices from an earlier
        ' test out of this one, and booleanShowSetup then takes its value from the just-reset
        ' setting.
        Settings.Reset()
        Forms.LegacySetup = Nothing
        booleanShowSetup = Settings.savedShowSetup
    End Sub

    ''' <summary>formLegacy with Load raised as at the program's start, but never shown, so that Shown's playback does not run.</summary>
    Private Class LoadedLegacy
        Inherits formLegacy
        ''' <summary>
        ''' Load is raised straight from the constructor; the form is never shown, so Shown never
        ''' fires.
        ''' </summary>
        Sub New()
            OnLoad(EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, while Answer hands the Setup dialog to the first
    ''' handler and each window opened after it to the next handler, in order.
    ''' </summary>
    Private Shared Sub InSetup(ParamArray handlers() As Action(Of Form))
        Answer(Sub() Forms.LegacySetup.ShowDialog(), handlers)
    End Sub

    <Fact>
    Public Sub ContinueSavesTheChoicesThatTheNextLoadPutsBack()
        ' Creating and disposing a loaded formLegacy runs Load once before the Setup dialog is
        ' first read.
        Using display As New LoadedLegacy()
        End Using
        InSetup(Sub(form)
                    Dim setup As LegacySetup = DirectCast(form, LegacySetup)
                    setup.radiobuttonTheMachine.Checked = True
                    setup.radiobuttonLogoff.Checked = True
                    setup.radiobuttonGreen.Checked = True
                    setup.checkboxTurnMonitorOff.Checked = True
                    setup.checkboxShowSetup.Checked = False
                    ' This index is checked again, as savedCountdownSecondsIndex, after the
                    ' settings are reloaded.
                    setup.comboboxCountdown.SelectedIndex = 12
                    setup.buttonContinue.PerformClick()
                End Sub)

        ' Reload rereads what Continue saved, and clearing the slot makes the next Load and the
        ' next read of Forms.LegacySetup work on a new dialog, so the checks below see only saved
        ' values.
        Settings.Reload()
        Forms.LegacySetup = Nothing
        Using display As New LoadedLegacy()
        End Using
        Dim again As LegacySetup = Forms.LegacySetup
        Assert.True(again.radiobuttonTheMachine.Checked)
        Assert.True(again.radiobuttonLogoff.Checked)
        Assert.True(again.radiobuttonGreen.Checked)
        ' Choosing the Green radio button is expected to save Color.LawnGreen.
        Assert.Equal(Color.LawnGreen, Settings.savedFontColor)
        Assert.True(Settings.savedMonOff)
        Assert.False(Settings.savedShowSetup)
        Assert.Equal(12, Settings.savedCountdownSecondsIndex)
    End Sub

    <Fact>
    Public Sub HelpAndChangeLogShowTheirText()
        Dim help As String = Nothing, changeLog As String = Nothing
        ' The first handler clicks both menu items on Setup; the help window and then the change
        ' log window open in that order and go to the second and third handlers.
        InSetup(Sub(setup)
                    DirectCast(setup, LegacySetup).HelpToolStripMenuItem1.PerformClick()
                    DirectCast(setup, LegacySetup).ViewChangeLogToolStripMenuItem.PerformClick()
                End Sub,
                Sub(window) help = DirectCast(window, HelpRichTextBox).richtextboxHelp.Text,
                Sub(window) changeLog = DirectCast(window, ChangeLogRichTextBox).richtextboxChangeLog.Text)
        Assert.Contains("[[THISCOMPUTER]] shows the name of this computer.", help)
        ' The help text is expected to hold no \par, the RTF paragraph word, so it must arrive as
        ' plain text.
        Assert.DoesNotContain("\par", help)
        Assert.Contains("Version 1.0.0.0", changeLog)
    End Sub

    <Fact>
    Public Sub AboutShowsProductVersionCopyrightAndCompany()
        Dim shown As String() = Nothing
        InSetup(Sub(setup) DirectCast(setup, LegacySetup).menuitemAbout.PerformClick(),
                Sub(window)
                    Dim about As LegacyAbout = DirectCast(window, LegacyAbout)
                    shown = {about.LabelProductName.Text, about.LabelVersion.Text, about.LabelCopyright.Text, about.LabelCompanyName.Text}
                End Sub)
        Assert.Equal({"Legacy™", "Version 1.0.0.0", "Copyright © 2026 ALRORIO Software", "ALRORIO Software"}, shown)
    End Sub

    <Fact>
    Public Sub RegisterRefusesAKeyOfTheWrongLengthAndOneThatDoesNotMatch()
        ' Each message box's text is added in the order the boxes open: one after the short key,
        ' one after the ZZZZ key.
        Dim said As New List(Of String)
        Dim keyAfterShortOne As String = Nothing
        InSetup(Sub(setup) DirectCast(setup, LegacySetup).MenuItemRegister.PerformClick(),
                Sub(window)
                    Dim reg As LegacyReg = DirectCast(window, LegacyReg)
                    reg.textboxLicensee.Text = "Joe Example"
                    reg.textboxSerial.Text = "cbmb-998"
                    reg.textboxRegKey1.Text = "0123"
                    reg.textboxRegKey2.Text = "45"
                    reg.buttonRegister.PerformClick()
                    keyAfterShortOne = reg.textboxRegKey1.Text & reg.textboxRegKey2.Text
                    ' Z is in the key alphabet but no computed key holds it.
                    reg.textboxRegKey1.Text = "ZZZZ"
                    reg.textboxRegKey2.Text = "ZZZZ"
                    reg.textboxRegKey3.Text = "ZZZZ"
                    reg.textboxRegKey4.Text = "ZZZZ"
                    reg.buttonRegister.PerformClick()
                End Sub,
                Sub(box) said.Add(MessageText(box)),
                Sub(box) said.Add(MessageText(box)))
        Assert.Equal({"The key you entered is invalid.  Please re-enter.", "Key not valid.  Make sure you've entered the data correctly."}, said)
        ' After the six-character key is refused, both of the first two key boxes are expected to
        ' be empty.
        Assert.Equal("", keyAfterShortOne)
        Assert.False(booleanRegistered)
        ' Registry.GetValue returns Nothing when the value is absent, so a refused key must leave
        ' nothing stored.
        Assert.Null(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keyRegCode", Nothing))
    End Sub

    <Fact>
    Public Sub KeyBoxesTakeOnlyTheKeyAlphabetAndUpperCaseIt()
        ' OnKeyPress is protected, so it is called through reflection to raise KeyPress on each
        ' box as if typed, without showing the form.
        Dim onKeyPress As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using reg As New LegacyReg()
            For Each box As TextBox In {reg.textboxRegKey1, reg.textboxRegKey2, reg.textboxRegKey3, reg.textboxRegKey4}
                ' The first eleven characters are expected to be taken and upper-cased; the eleven
                ' from the dash on must be refused, with Handled set.
                For Each typed As Char In "$?09AFHZahz-GIOQSUgiu "
                    Dim press As New KeyPressEventArgs(typed)
                    onKeyPress.Invoke(box, {press})
                    Dim taken As Boolean = "$?09AFHZahz".Contains(typed)
                    Assert.Equal(Not taken, press.Handled)
                    If taken Then Assert.Equal(Char.ToUpperInvariant(typed), press.KeyChar)
                Next
            Next
        End Using
    End Sub

    ''' <summary>The update server stand-in is reached through http_proxy, which Mono reads once, so one port serves every case.</summary>
    Private Shared ReadOnly UpdatePort As Integer = FreePort()

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system choose a free loopback port; the probe is stopped so the update
        ' server can bind that port later.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        ' Setting http_proxy while UpdatePort is initialized puts it in place before any update
        ' check in this process reads it.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        Return port
    End Function

    <Theory>
    <InlineData("2.0.0.0", "New version available.")>
    <InlineData("1.0.0.0", "You are using the latest version.")>
    <InlineData(Nothing, "Make sure that you have internet access.")>
    Public Sub CheckForUpdatesComparesTheVendorsVersion(latest As String, expected As String)
        Dim server As Process = Nothing
        ' With no version no server runs, so nothing answers on the proxy port and the check
        ' should report missing internet access.
        If latest IsNot Nothing Then
            server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1} {2}", Path.Combine(LegacyRun.Stubs, "bin", "Debug", "net48", "UpdateServer.exe"), UpdatePort, latest)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' The server prints one line only after its listener starts, so waiting for it keeps
            ' the request from arriving before anything listens.
            server.StandardOutput.ReadLine()
        End If
        Try
            Dim said As String = Nothing
            InSetup(Sub(setup) DirectCast(setup, LegacySetup).menuitemCheckForUpdates.PerformClick(),
                    Sub(box) said = MessageText(box))
            Assert.StartsWith(expected, said)
        Finally
            ' The server loops forever, so it is killed here to free the port for the next case.
            server?.Kill()
        End Try
    End Sub

End Class
