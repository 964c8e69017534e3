<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formLegacy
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
        Me.buttonAbort = New System.Windows.Forms.Button()
        Me.richtextboxDisplay = New System.Windows.Forms.RichTextBox()
        Me.buttonSetup = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'buttonAbort
        '
        Me.buttonAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonAbort.BackColor = System.Drawing.Color.Black
        Me.buttonAbort.FlatAppearance.BorderSize = 0
        Me.buttonAbort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonAbort.ForeColor = System.Drawing.Color.LightGray
        Me.buttonAbort.Location = New System.Drawing.Point(955, 775)
        Me.buttonAbort.Name = "buttonAbort"
        Me.buttonAbort.Size = New System.Drawing.Size(75, 23)
        Me.buttonAbort.TabIndex = 0
        Me.buttonAbort.Text = "Abort"
        Me.buttonAbort.UseVisualStyleBackColor = False
        '
        'richtextboxDisplay
        '
        Me.richtextboxDisplay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.richtextboxDisplay.BackColor = System.Drawing.Color.DimGray
        Me.richtextboxDisplay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richtextboxDisplay.Font = New System.Drawing.Font("QuickType II Mono", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richtextboxDisplay.ForeColor = System.Drawing.Color.Gold
        Me.richtextboxDisplay.HideSelection = False
        Me.richtextboxDisplay.Location = New System.Drawing.Point(13, 13)
        Me.richtextboxDisplay.Name = "richtextboxDisplay"
        Me.richtextboxDisplay.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.richtextboxDisplay.Size = New System.Drawing.Size(1017, 756)
        Me.richtextboxDisplay.TabIndex = 1
        Me.richtextboxDisplay.Text = ""
        '
        'buttonSetup
        '
        Me.buttonSetup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonSetup.BackColor = System.Drawing.Color.Black
        Me.buttonSetup.FlatAppearance.BorderSize = 0
        Me.buttonSetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonSetup.ForeColor = System.Drawing.Color.LightGray
        Me.buttonSetup.Location = New System.Drawing.Point(874, 775)
        Me.buttonSetup.Name = "buttonSetup"
        Me.buttonSetup.Size = New System.Drawing.Size(75, 23)
        Me.buttonSetup.TabIndex = 2
        Me.buttonSetup.Text = "Setup"
        Me.buttonSetup.UseVisualStyleBackColor = False
        '
        'formLegacy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1032, 799)
        Me.Controls.Add(Me.buttonSetup)
        Me.Controls.Add(Me.richtextboxDisplay)
        Me.Controls.Add(Me.buttonAbort)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "formLegacy"
        Me.Text = "Legacy"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents buttonAbort As System.Windows.Forms.Button
    Friend WithEvents richtextboxDisplay As System.Windows.Forms.RichTextBox
    Friend WithEvents buttonSetup As System.Windows.Forms.Button

End Class
