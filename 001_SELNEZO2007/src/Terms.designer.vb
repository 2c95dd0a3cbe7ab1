<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Terms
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
        Me.AcceptButton = New System.Windows.Forms.Button
        Me.DeclineButton = New System.Windows.Forms.Button
        Me.TermsTextBox = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'AcceptButton
        '
        Me.AcceptButton.Location = New System.Drawing.Point(17, 266)
        Me.AcceptButton.Name = "Btn_Accept"
        Me.AcceptButton.Size = New System.Drawing.Size(129, 29)
        Me.AcceptButton.TabIndex = 0
        Me.AcceptButton.Text = "I Accept"
        Me.AcceptButton.UseVisualStyleBackColor = True
        '
        'DeclineButton
        '
        Me.DeclineButton.Location = New System.Drawing.Point(383, 266)
        Me.DeclineButton.Name = "Btn_Decline"
        Me.DeclineButton.Size = New System.Drawing.Size(129, 29)
        Me.DeclineButton.TabIndex = 0
        Me.DeclineButton.Text = "I Decline"
        Me.DeclineButton.UseVisualStyleBackColor = True
        '
        'TermsTextBox
        '
        Me.TermsTextBox.Location = New System.Drawing.Point(17, 13)
        Me.TermsTextBox.Name = "RT_Terms"
        Me.TermsTextBox.Size = New System.Drawing.Size(495, 243)
        Me.TermsTextBox.TabIndex = 1
        Me.TermsTextBox.Text = ""
        '
        'Terms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 304)
        Me.ControlBox = False
        Me.Controls.Add(Me.TermsTextBox)
        Me.Controls.Add(Me.DeclineButton)
        Me.Controls.Add(Me.AcceptButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Terms"
        Me.Text = "Terms && Conditions"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AcceptButton As System.Windows.Forms.Button
    Friend WithEvents DeclineButton As System.Windows.Forms.Button
    Friend WithEvents TermsTextBox As System.Windows.Forms.RichTextBox
End Class
