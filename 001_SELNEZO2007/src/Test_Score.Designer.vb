<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Test_Score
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
        Me.BaseTextBox = New System.Windows.Forms.TextBox()
        Me.ScoreTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ScoreLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BaseTextBox
        '
        Me.BaseTextBox.Location = New System.Drawing.Point(244, 29)
        Me.BaseTextBox.Name = "Txt_Base"
        Me.BaseTextBox.Size = New System.Drawing.Size(71, 20)
        Me.BaseTextBox.TabIndex = 16
        Me.BaseTextBox.Text = "100"
        '
        'ScoreTextBox
        '
        Me.ScoreTextBox.Location = New System.Drawing.Point(80, 29)
        Me.ScoreTextBox.Name = "txt_Score"
        Me.ScoreTextBox.Size = New System.Drawing.Size(71, 20)
        Me.ScoreTextBox.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(207, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Base"
        '
        'ScoreLabel
        '
        Me.ScoreLabel.AutoSize = True
        Me.ScoreLabel.Location = New System.Drawing.Point(13, 32)
        Me.ScoreLabel.Name = "lbl_Score"
        Me.ScoreLabel.Size = New System.Drawing.Size(35, 13)
        Me.ScoreLabel.TabIndex = 17
        Me.ScoreLabel.Text = "Score"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(16, 59)
        Me.OkButton.Name = "Btn_Ok"
        Me.OkButton.Size = New System.Drawing.Size(135, 23)
        Me.OkButton.TabIndex = 19
        Me.OkButton.Text = "Çıkar"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(180, 59)
        Me.CancelButton.Name = "Btn_Cancel"
        Me.CancelButton.Size = New System.Drawing.Size(135, 23)
        Me.CancelButton.TabIndex = 19
        Me.CancelButton.Text = "Vazgeç"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'Test_Score
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 94)
        Me.ControlBox = False
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ScoreLabel)
        Me.Controls.Add(Me.BaseTextBox)
        Me.Controls.Add(Me.ScoreTextBox)
        Me.Name = "Test_Score"
        Me.ShowInTaskbar = False
        Me.Text = "Score : "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BaseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScoreTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ScoreLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
End Class
