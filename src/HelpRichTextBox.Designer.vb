<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpRichTextBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HelpRichTextBox))
        Me.richtextboxHelp = New System.Windows.Forms.RichTextBox()
        Me.buttonHelpClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'richtextboxHelp
        '
        Me.richtextboxHelp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.richtextboxHelp.BackColor = System.Drawing.Color.White
        Me.richtextboxHelp.Location = New System.Drawing.Point(8, 11)
        Me.richtextboxHelp.MaximumSize = New System.Drawing.Size(624, 419)
        Me.richtextboxHelp.MinimumSize = New System.Drawing.Size(624, 419)
        Me.richtextboxHelp.Name = "richtextboxHelp"
        Me.richtextboxHelp.ReadOnly = True
        Me.richtextboxHelp.Size = New System.Drawing.Size(624, 419)
        Me.richtextboxHelp.TabIndex = 1
        Me.richtextboxHelp.Text = ""
        '
        'buttonHelpClose
        '
        Me.buttonHelpClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.buttonHelpClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonHelpClose.Location = New System.Drawing.Point(557, 442)
        Me.buttonHelpClose.Name = "buttonHelpClose"
        Me.buttonHelpClose.Size = New System.Drawing.Size(75, 23)
        Me.buttonHelpClose.TabIndex = 2
        Me.buttonHelpClose.Text = "Close"
        Me.buttonHelpClose.UseVisualStyleBackColor = False
        '
        'HelpRichTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PapayaWhip
        Me.ClientSize = New System.Drawing.Size(641, 475)
        Me.Controls.Add(Me.buttonHelpClose)
        Me.Controls.Add(Me.richtextboxHelp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpRichTextBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Legacy Help"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents richtextboxHelp As System.Windows.Forms.RichTextBox
    Friend WithEvents buttonHelpClose As System.Windows.Forms.Button

End Class
