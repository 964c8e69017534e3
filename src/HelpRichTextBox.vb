''' <summary>
''' Loads help text stored as rich text in the application resources into a rich text box when the
''' form opens, and shows a warning if it cannot be loaded. The click handlers close the form, and
''' the OK and Cancel ones first set DialogResult so a caller using ShowDialog gets that result.
''' </summary>
Public Class HelpRichTextBox

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub HelpTextBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Assigning to Rtf parses the resource string as rich text, so malformed content fails
            ' here and reaches the general handler below.
            richtextboxHelp.Rtf = My.Resources.LegacyHelp

        Catch ex As System.IO.FileNotFoundException
            ' The form stays open with an empty box in this case.
            MessageBox.Show("Legacy change log not found.", "No change log File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex As Exception
            ' Any other failure shows the full exception text and then closes the form.
            MessageBox.Show("Help File Error:  " + ex.ToString, "No Help", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()

        End Try
    End Sub

    Private Sub buttonHelpClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonHelpClose.Click
        Me.Close()
    End Sub
End Class
