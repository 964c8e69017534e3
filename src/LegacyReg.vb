''' <summary>
''' Checks a registration key for this program and saves the registration details when the key is
''' valid. Four text boxes each take part of the key; their KeyPress handlers admit only characters
''' from the key alphabet, uppercase letters, and move focus forward group by group. The Register
''' click handler computes the expected 16-character key from the trimmed licensee name and the
''' uppercased serial, then compares it with the joined boxes. On a match it writes the name, serial
''' and code to the current user's registry, sets booleanRegistered and disables the button.
''' </summary>
Public Class LegacyReg

    ''' <summary>
    ''' Set by the Register click to the four boxes joined in order; it is public, so other code can
    ''' read the last key entered.
    ''' </summary>
    Public stringRegistrationKey As String


    Private Sub buttonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClose.Click
        Close()
    End Sub

    Private Sub textboxRegKey1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textboxRegKey1.KeyPress
        Dim stringCaseChange As String

        ' The accepted set matches the 32-character output alphabet used in buttonRegister_Click,
        ' so I, G, O, Q, S and U are refused. Control keys such as Backspace also fall to Case
        ' Else and are discarded.
        Select Case e.KeyChar
            Case "$"c, "0"c To "9"c, "?"c, "A"c To "F"c, "H"c, "J"c To "N"c, "P"c, "R"c, "T"c, "V"c To "Z"c
                e.Handled = False
                ' KeyPress runs before the character is added to the box, so a length of 3 means
                ' this keystroke is the fourth. Focus then moves to the next box, which expects
                ' groups of four.
                If textboxRegKey1.Text.Length >= 3 Then textboxRegKey2.Focus()

            Case "a"c To "f"c, "h"c, "j"c To "n"c, "p"c, "r"c, "t"c, "v"c To "z"c
                stringCaseChange = e.KeyChar
                ' Lowercase input is turned into uppercase here because the computed key is all
                ' uppercase and the comparison is case-sensitive.
                e.KeyChar = stringCaseChange.ToUpper
                e.Handled = False
                If textboxRegKey1.Text.Length >= 3 Then textboxRegKey2.Focus()

            Case Else
                e.Handled = True

        End Select
    End Sub

    Private Sub textboxRegKey2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textboxRegKey2.KeyPress
        Dim stringCaseChange As String

        Select Case e.KeyChar
            Case "$"c, "0"c To "9"c, "?"c, "A"c To "F"c, "H"c, "J"c To "N"c, "P"c, "R"c, "T"c, "V"c To "Z"c
                e.Handled = False
                If textboxRegKey2.Text.Length >= 3 Then textboxRegKey3.Focus()

            Case "a"c To "f"c, "h"c, "j"c To "n"c, "p"c, "r"c, "t"c, "v"c To "z"c
                stringCaseChange = e.KeyChar
                e.KeyChar = stringCaseChange.ToUpper
                e.Handled = False
                If textboxRegKey2.Text.Length >= 3 Then textboxRegKey3.Focus()

            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub textboxRegKey3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textboxRegKey3.KeyPress
        Dim stringCaseChange As String

        Select Case e.KeyChar
            Case "$"c, "0"c To "9"c, "?"c, "A"c To "F"c, "H"c, "J"c To "N"c, "P"c, "R"c, "T"c, "V"c To "Z"c
                e.Handled = False
                If textboxRegKey3.Text.Length >= 3 Then textboxRegKey4.Focus()

            Case "a"c To "f"c, "h"c, "j"c To "n"c, "p"c, "r"c, "t"c, "v"c To "z"c
                stringCaseChange = e.KeyChar
                e.KeyChar = stringCaseChange.ToUpper
                e.Handled = False
                If textboxRegKey3.Text.Length >= 3 Then textboxRegKey4.Focus()

            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub textboxRegKey4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textboxRegKey4.KeyPress
        Dim stringCaseChange As String

        Select Case e.KeyChar
            Case "$"c, "0"c To "9"c, "?"c, "A"c To "F"c, "H"c, "J"c To "N"c, "P"c, "R"c, "T"c, "V"c To "Z"c
                e.Handled = False
                If textboxRegKey4.Text.Length >= 3 Then buttonRegister.Focus()

            Case "a"c To "f"c, "h"c, "j"c To "n"c, "p"c, "r"c, "t"c, "v"c To "z"c
                stringCaseChange = e.KeyChar
                e.KeyChar = stringCaseChange.ToUpper
                e.Handled = False
                If textboxRegKey4.Text.Length >= 3 Then buttonRegister.Focus()

            Case Else
                ' Rejected keys are consumed, so the box never receives them.
                e.Handled = True
        End Select
    End Sub

    Private Sub buttonRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonRegister.Click
        Dim stringRegisterCode As String = ""
        Dim stringMunged As String
        Dim stringComputedKey As String = ""
        Dim Position As Integer
        Dim iCode As Integer = 0
        Dim short1 As Integer = 0
        Dim short2 As Integer = 0
        Dim stringLicensee As String
        Dim stringSerial As String
        Dim stringInputTemp As String
        Dim stringRegOutput As String = ""


        ' Only the serial is uppercased, so the licensee's letter case changes the computed key.
        stringLicensee = Me.textboxLicensee.Text.Trim
        stringSerial = Me.textboxSerial.Text.ToUpper.Trim
        stringInputTemp = "Legacy" & stringLicensee & stringSerial
        stringRegistrationKey = Me.textboxRegKey1.Text + Me.textboxRegKey2.Text + Me.textboxRegKey3.Text + Me.textboxRegKey4.Text
        stringMunged = funcGetMd5Hash(stringInputTemp).ToUpper
        ' Reverses the uppercased hash text one character at a time.
        For Position = stringMunged.Length - 1 To 0 Step -1
            stringRegisterCode = stringRegisterCode + stringMunged.Substring(Position, 1)
        Next
        ' Swaps the two 16-character halves of the reversed text. This assumes the hash text is at
        ' least 32 characters long.
        stringMunged = stringRegisterCode.Substring(16, 16) & stringRegisterCode.Substring(0, 16)
        ' Each pair of hex digits becomes one key character, so 32 digits give the 16 characters
        ' that the length check expects.
        For Position = 0 To stringMunged.Length - 1 Step 2
            short1 = "0123456789ABCDEF".IndexOf(stringMunged.Substring(Position, 1))
            short2 = "0123456789ABCDEF".IndexOf(stringMunged.Substring(Position + 1, 1))
            ' The sum of two hex digits ranges from 0 to 30. For the pair "F","A", 15+10=25, which
            ' selects "T", index 25 of the alphabet below.
            iCode = short1 + short2

            stringComputedKey = stringComputedKey + "0123456789ABCDEF$HJKLMNPRT?VWXYZ".Substring(iCode, 1)
        Next
        stringRegOutput = stringComputedKey

        ' The length is checked only after the key has been computed. A short entry clears all
        ' four boxes so the user starts again from the first box.
        If stringRegistrationKey.Length <> 16 Then
            MessageBox.Show("The key you entered is invalid.  Please re-enter.", "Registration Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.textboxRegKey1.Text = ""
            Me.textboxRegKey2.Text = ""
            Me.textboxRegKey3.Text = ""
            Me.textboxRegKey4.Text = ""
            Me.textboxRegKey1.Focus()
            Exit Sub
        End If

        ' This is a plain string comparison with the computed key. The value saved as keyRegCode
        ' is the computed key, which on this branch is equal to what the user entered.
        If stringRegistrationKey = stringRegOutput Then
            Dim entryValue As String
            entryValue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keyRegName", "")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keyRegName", stringLicensee)
            entryValue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keySerial", "")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keySerial", stringSerial)
            entryValue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keyRegCode", "")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\Legacy", "keyRegCode", stringRegOutput)
            booleanRegistered = True
            Me.buttonRegister.Enabled = False
            MessageBox.Show("Legacy has been successfully registered.", "Registration Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            MessageBox.Show("Key not valid.  Make sure you've entered the data correctly.", "Registration Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

    End Sub

End Class
