''' <summary>
''' Provides the setup window where the user picks a target system, an action, a font color, a
''' countdown and display options, then saves those choices to application settings. Radio button
''' and checkbox handlers copy each selection into shared variables, and Continue or Exit writes
''' those variables to My.Settings. The menu opens registration, help, change log and about dialogs,
''' creates or opens a per-user text script, and runs an update check. That check downloads a
''' one-line version file to the temp folder, compares it with the current version, and can download
''' and launch a new setup executable before ending the process.
''' </summary>
Public Class LegacySetup

    Private Sub LegacySetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The registration flag and licensee name are only read here. When registered, the
        ' Register menu item is disabled so registration cannot be repeated.
        If booleanRegistered = True Then
            statusstripLicensee.Text = "Registered to " & stringLicensee
            MenuItemRegister.Enabled = False
        Else
            statusstripLicensee.Text = "Unregistered"
            MenuItemRegister.Enabled = True
        End If

    End Sub

    Private Sub radiobuttonNoAction_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonNoAction.CheckedChanged
        ' CheckedChanged fires on both the button being cleared and the one being selected, so the
        ' Checked test lets only the newly selected button write the action.
        If radiobuttonNoAction.Checked = True Then
            stringSelectedAction = "Nothing"
            ' Only "Nothing" allows continuous display. Restoring the checkbox from
            ' booleanDisplayContinuously raises its own CheckedChanged handler when the value
            ' differs, which also updates the Show Setup checkbox.
            checkboxDisplayContinuously.Enabled = True
            checkboxDisplayContinuously.Checked = booleanDisplayContinuously
        End If
    End Sub

    Private Sub radiobuttonShutdown_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonShutdown.CheckedChanged
        If radiobuttonShutdown.Checked = True Then
            stringSelectedAction = "Shutdown"
            ' Disabling leaves the checkbox's checked state and booleanDisplayContinuously
            ' untouched, so that value is still what gets saved.
            checkboxDisplayContinuously.Enabled = False
        End If
    End Sub

    Private Sub radiobuttonRestart_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonRestart.CheckedChanged
        If radiobuttonRestart.Checked = True Then
            stringSelectedAction = "Restart"
            checkboxDisplayContinuously.Enabled = False
        End If
    End Sub

    Private Sub radiobuttonLogoff_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonLogoff.CheckedChanged
        If radiobuttonLogoff.Checked = True Then
            stringSelectedAction = "Logoff"
            checkboxDisplayContinuously.Enabled = False
        End If
    End Sub

    Private Sub radiobuttonWhite_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonWhite.CheckedChanged
        If radiobuttonWhite.Checked = True Then
            colorSelectedFontColor = colorconstFontColorWhite
        End If
    End Sub

    Private Sub radiobuttonAmber_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonAmber.CheckedChanged
        If radiobuttonAmber.Checked = True Then
            colorSelectedFontColor = colorconstFontColorAmber
        End If
    End Sub

    Private Sub radiobuttonGreen_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonGreen.CheckedChanged
        If radiobuttonGreen.Checked = True Then
            colorSelectedFontColor = colorconstFontColorGreen
        End If
    End Sub

    Private Sub radiobuttonOpenVMS_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonOpenVMS.CheckedChanged
        If radiobuttonOpenVMS.Checked = True Then
            stringSelectedSystem = "OpenVMS"
        End If
    End Sub

    Private Sub radiobuttonLinux_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonLinux.CheckedChanged
        If radiobuttonLinux.Checked = True Then
            stringSelectedSystem = "Linux"
        End If
    End Sub

    Private Sub radiobuttonThisComputer_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonThisComputer.CheckedChanged
        If radiobuttonThisComputer.Checked = True Then
            stringSelectedSystem = "This Computer"
        End If
    End Sub

    Private Sub radiobuttonSAMARITAN_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonSAMARITAN.CheckedChanged
        If radiobuttonSAMARITAN.Checked = True Then
            stringSelectedSystem = "SAMARITAN"
        End If
    End Sub

    Private Sub radiobuttonTheMachine_CheckedChanged(sender As Object, e As EventArgs) Handles radiobuttonTheMachine.CheckedChanged
        If radiobuttonTheMachine.Checked = True Then
            stringSelectedSystem = "The MACHINE"
        End If
    End Sub

    Public Sub buttonContinue_Click(sender As Object, e As EventArgs) Handles buttonContinue.Click

        My.Settings.savedSystem = stringSelectedSystem
        My.Settings.savedAction = stringSelectedAction
        ' The countdown is saved as the combo box index, not as seconds, so restoring it means
        ' reselecting that index.
        My.Settings.savedFontColor = colorSelectedFontColor
        My.Settings.savedShowSetup = checkboxShowSetup.Checked
        My.Settings.savedMonOff = booleanTurnMonitorOff
        My.Settings.savedCountdownSecondsIndex = comboboxCountdown.SelectedIndex
        My.Settings.savedDispCont = booleanDisplayContinuously
        My.Settings.Save()

        Me.Close()

    End Sub

    Private Sub subCheckForNewVersion(ByRef currentVersion As String, _
                                      ByRef newVersionDownloadLink As String, _
                                      ByRef versionInfoLink As String, _
                                      ByRef versionInfoDownloadDestinationFile As String, _
                                      ByRef NewVersionDownloadDestination As String)

        Dim dialogResult As DialogResult

        Try
            ' Leftovers from an earlier check are removed first. A missing file throws, which is
            ' deliberately swallowed.
            My.Computer.FileSystem.DeleteFile(versionInfoDownloadDestinationFile)
        Catch DeleteFileEx As Exception
        End Try

        Try
            My.Computer.FileSystem.DeleteFile(NewVersionDownloadDestination & "legacysetup.exe")
        Catch DeleteFileEx As Exception
        End Try

        'downloading the latest version number txt file and storing it into versionInfo
        Try
            Cursor = Cursors.WaitCursor
        Catch Ex As Exception
        End Try

        Try
            ' This is a synchronous download on the UI thread with a 15 second timeout. On failure
            ' the cursor is reset here because the method exits before reaching its final reset.
            My.Computer.Network.DownloadFile(versionInfoLink, versionInfoDownloadDestinationFile, "", "", showUI:=False, connectionTimeout:=15000, overwrite:=True)
        Catch ex As Exception
            MessageBox.Show("Make sure that you have internet access." & Environment.NewLine & Environment.NewLine & "Error:  " & ex.Message, "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' reading the latest version number from the txt file
        Using versionInfoTextFile As IO.StreamReader = New IO.StreamReader(versionInfoDownloadDestinationFile)

            Dim versionInfo As String
            ' Only the first line is used as the version. The reader is closed before the delete
            ' because the open file would block DeleteFile.
            versionInfo = versionInfoTextFile.ReadLine
            versionInfoTextFile.Close()
            My.Computer.FileSystem.DeleteFile(versionInfoDownloadDestinationFile)

            'comparison of the two versions
            If (versionInfo <> currentVersion) And (versionInfo <> "") Then
                ' Any difference triggers the prompt, not only a higher number. With current
                ' "1.2", a file containing "1.3" or "1.1" both prompt, while "1.2" reports up to
                ' date. An empty or missing first line compares equal to "" in VB, so it also
                ' reports up to date. No is the default button.
                dialogResult = MessageBox.Show("New version available." & Environment.NewLine & Environment.NewLine & _
                        "The version that you are using:  " & currentVersion & Environment.NewLine & _
                        "The latest available version is:  " & versionInfo & Environment.NewLine & Environment.NewLine & _
                        "Do you wish to download and install the latest version?" & Environment.NewLine, _
                        "Check for Updates", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If dialogResult = DialogResult.Yes Then
                    Try
                        ' The setup file is fetched with a 10 second timeout and launched. End
                        ' then terminates this process immediately, so no code after it runs and
                        ' settings are not saved.
                        My.Computer.Network.DownloadFile(newVersionDownloadLink, NewVersionDownloadDestination & "legacysetup.exe", "", "", showUI:=False, connectionTimeout:=10000, overwrite:=True)
                        Process.Start(NewVersionDownloadDestination & "legacysetup.exe")
                        End 'I want to end the proccess so that the downloaded version will be able to replace LegacySetup.exe.

                    Catch ex As Exception
                        MessageBox.Show("Can't reach web site.  Please try again later." & Environment.NewLine & Environment.NewLine & "Error:  " & ex.Message, _
                                            "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' This path leaves the wait cursor set. The caller restores it after the
                        ' call returns.
                        Exit Sub
                    End Try
                End If
            Else
                MessageBox.Show("You are using the latest version.", "Check for Updates", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using

        Cursor = Cursors.Default

    End Sub

    Private Sub menuitemCheckForUpdates_Click(sender As Object, e As EventArgs) Handles menuitemCheckForUpdates.Click

        ' GetTempPath ends with a directory separator, so plain concatenation gives the temp
        ' folder plus "RVI.txt" for the version file and plus "legacysetup.exe" for the setup
        ' file.
        Dim downloadstringNewVersionDownloadDestination As String = System.IO.Path.GetTempPath
        Dim downloadstringVersionInfoDownloadDestinationFile As String = System.IO.Path.GetTempPath

        ' Repainting first keeps the menu from staying drawn over the form while the blocking
        ' download runs.
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        subCheckForNewVersion(stringLegacyCurrentVersion, _
                                stringLegacySetupURL, _
                                stringLegacyVersionInfoURL, _
                                downloadstringVersionInfoDownloadDestinationFile & "RVI.txt", _
                                downloadstringNewVersionDownloadDestination)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub MenuItemRegister_Click(sender As Object, e As EventArgs) Handles MenuItemRegister.Click

        ' The dialog opens only while Show Setup is on, so with it off this menu item does
        ' nothing.
        If booleanShowSetup = True Then LegacyReg.ShowDialog()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        My.Settings.savedSystem = stringSelectedSystem
        My.Settings.savedAction = stringSelectedAction
        My.Settings.savedFontColor = colorSelectedFontColor
        ' This value is overwritten a few lines below by the combo box index, which is what is
        ' actually stored.
        My.Settings.savedCountdownSecondsIndex = Convert.ToInt32(decimalCountdownSeconds)
        My.Settings.savedShowSetup = checkboxShowSetup.Checked
        My.Settings.savedMonOff = booleanTurnMonitorOff
        My.Settings.savedCountdownSecondsIndex = comboboxCountdown.SelectedIndex
        My.Settings.savedDispCont = booleanDisplayContinuously
        ' End follows Save, so the settings reach disk before the process stops without normal
        ' form closing.
        My.Settings.Save()
        End

    End Sub

    Private Sub HelpToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem1.Click

        HelpRichTextBox.ShowDialog()

    End Sub

    Private Sub ViewChangeLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewChangeLogToolStripMenuItem.Click

        ChangeLogRichTextBox.ShowDialog()

    End Sub

    Private Sub checkboxShowSetup_CheckedChanged(sender As Object, e As EventArgs) Handles checkboxShowSetup.CheckedChanged

        ' Also runs when checkboxDisplayContinuously_CheckedChanged sets Checked, which keeps
        ' booleanShowSetup in step with that forced value.
        If checkboxShowSetup.Checked = True Then 'show setup
            booleanShowSetup = True
        Else 'DON'T show setup
            booleanShowSetup = False

        End If

    End Sub

    Private Sub comboboxCountdown_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboboxCountdown.SelectedIndexChanged

        ' Each combo item must convert to a number. An item "30" gives 30.
        decimalCountdownSeconds = CDec(comboboxCountdown.SelectedItem)

    End Sub

    Private Sub checkboxTurnMonitorOff_CheckedChanged(sender As Object, e As EventArgs) Handles checkboxTurnMonitorOff.CheckedChanged

        If checkboxTurnMonitorOff.Checked = True Then 'turn monitor off
            booleanTurnMonitorOff = True
        Else 'don't turn monitor off
            booleanTurnMonitorOff = False
        End If

    End Sub

    ''' <summary>
    ''' Continuous display and Show Setup exclude each other. Turning continuous display off forces
    ''' Show Setup back on rather than restoring its earlier state.
    ''' </summary>
    Private Sub checkboxDisplayContinuously_CheckedChanged(sender As Object, e As EventArgs) Handles checkboxDisplayContinuously.CheckedChanged

        If checkboxDisplayContinuously.Checked = True Then
            checkboxShowSetup.Checked = False
            checkboxShowSetup.Enabled = False
            booleanDisplayContinuously = True
        Else
            checkboxShowSetup.Enabled = True
            checkboxShowSetup.Checked = True
            booleanDisplayContinuously = False
        End If
    End Sub

    Public Sub menuItemEditScript_Click(sender As Object, e As EventArgs) Handles menuItemEditScript.Click

        ' On the first click the file is only created with the sample text, and Notepad is not
        ' opened. A later click finds the file and opens it.
        If IO.File.Exists(Application.LocalUserAppDataPath & "\ThisComputer.txt") = False Then
            Using newfile As New IO.StreamWriter(Application.LocalUserAppDataPath & "\ThisComputer.txt")

                'The file does not exist yet.  It needs to be created before it can be edited.
                newfile.WriteLine("")
                newfile.WriteLine("          Thank you for registering Legacy")
                newfile.WriteLine("")
                newfile.WriteLine("                 W E L C O M E   t o")
                newfile.WriteLine("")
                newfile.WriteLine("      L      EEEEE   GGG     A     CCCC  Y   Y")
                newfile.WriteLine("      L      E      G       A A   C       Y Y")
                newfile.WriteLine("      L      EEEE   G  GG  AAAAA  C        Y")
                newfile.WriteLine("      L      E      G   G  A   A  C        Y")
                newfile.WriteLine("      LLLLL  EEEEE   GGG   A   A   CCC     Y")
                newfile.WriteLine("")
                newfile.WriteLine("")
                ' The double-bracket tokens are written literally as sample text for the user to
                ' edit.
                newfile.WriteLine("[[pause]]")
                newfile.WriteLine("[[pause]]")
                newfile.WriteLine("Edit this file to your liking.")
                newfile.WriteLine("")
                newfile.WriteLine("The following are examples of using placeholders.")
                newfile.WriteLine("")
                newfile.WriteLine("The current date and time on [[thiscomputer]] is [[datetime]]")
                newfile.WriteLine("[[Pause]]")
                newfile.WriteLine("")
                newfile.WriteLine("[[time]] is the current time.")
                newfile.WriteLine("")
                newfile.WriteLine("Enjoy!")
                newfile.WriteLine("")
            End Using
        Else
            'The file exists already.  It can be edited.
            Process.Start("notepad.exe", Application.LocalUserAppDataPath & "\ThisComputer.txt")
        End If

    End Sub

    Private Sub menuitemAbout_Click(sender As Object, e As EventArgs) Handles menuitemAbout.Click

        LegacyAbout.ShowDialog()

    End Sub

End Class
