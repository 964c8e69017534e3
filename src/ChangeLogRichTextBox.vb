' Shows a dialog that loads the LegacyChangeLog resource into a rich text box as RTF when the form
' loads, and closes when its close button is clicked.
Imports System.IO

Public Class ChangeLogRichTextBox

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ChangeLogTextBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A FileNotFoundException only shows a warning and leaves the form open with an empty box.
        ' Any other failure, such as text that is not valid RTF, shows the full exception text and
        ' closes the form.
        Try
            richtextboxChangeLog.Rtf = My.Resources.LegacyChangeLog
        Catch ex2 As FileNotFoundException
            MessageBox.Show("Legacy change log not found.", "No change log File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Catch exChangeLog As Exception
            MessageBox.Show("Help File Error:  " & exChangeLog.ToString, "No Help", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
        End Try

    End Sub

    Private Sub buttonChangeLogClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonChangeLogClose.Click
        Me.Close()
    End Sub
End Class
